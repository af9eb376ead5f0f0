' Gives the partial application class a constructor that only calls its base constructor.
Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

End Namespace
