' Defines the WCF data contracts for system-administration data and the entity wrappers that carry
' them between caller and service through the DataContractSerializer. The record classes
' (VendorPeerGroupWeight, Institution, VendorReference, ClaimErrorCode and the reduced
' InstitutionReadonly and ClaimErrorCodeReadonly) each hold one row's values. The DatasetEntity
' classes bundle arrays of those records. Each entity has one or two pairs of a List array and a
' DeletedList array of the same element type, plus a SessionID, and on several of them a
' Disconnected flag and ServiceMessages strings. On the wire the serializer reads and writes each
' DataMember property through its getter and setter. No property here does more than store its
' value, so no call order is needed.
Option Strict On
Option Explicit On


Namespace Services.SystemAdministration.BusinessObjects
    
    ''' <summary>
    ''' The serializer matches this class to the other side's contract by the Name and Namespace
    ''' given here, not by the VB class name. Changing either string makes messages stop binding to
    ''' this type even when every member is unchanged. All classes in this namespace use one
    ''' Namespace value. Later classes split it into two literals joined with &amp;, and each split
    ''' yields the same string. DebuggerStepThroughAttribute makes the debugger step over these
    ''' accessors instead of into them.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="VendorPeerGroupWeight", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class VendorPeerGroupWeight
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' A free-form string with no validation or allowed-value check anywhere in this class; any
        ''' string, including Nothing, is stored and sent as given.
        ''' </summary>
        Private CalcTypeCdField As String
        
        ''' <summary>
        ''' Decimal keeps exact base-10 digits, so a weight such as 0.1 survives serialization as
        ''' 0.1 rather than the nearest binary fraction a Double would store. An unset value is 0,
        ''' which cannot be told apart from an explicit zero.
        ''' </summary>
        Private CalcValueNrField As Decimal
        
        ''' <summary>
        ''' Another unchecked string code carried beside CalcTypeCd; nothing in this class ties the
        ''' two together or restricts their combinations.
        ''' </summary>
        Private GeographyTypeCdField As String
        
        ''' <summary>
        ''' Guid is a value type, so ID can never be Nothing. Code cannot test for Nothing to find a
        ''' record whose ID was never assigned.
        ''' </summary>
        Private IDField As System.Guid
        
        ''' <summary>
        ''' Date is a value type, so if a message omits this member, or no code sets it, it holds
        ''' Date.MinValue rather than Nothing.
        ''' </summary>
        Private InsertDtField As Date
        
        ''' <summary>
        ''' Unlike Institution and ClaimErrorCode, this class has insert members but no ModifyDt or
        ''' ModifyStfpID, so it carries no modify time or modifier ID at all.
        ''' </summary>
        Private InsertStfpIDField As System.Guid
        
        Private StatusField As String
        
        ''' <summary>
        ''' The attribute is on the property, so the serializer gets and sets the value through
        ''' these accessors, and any logic added to a setter also runs while a message is read. The
        ''' wire name defaults to the property name, and members with no Order are written
        ''' alphabetically. Renaming a property therefore changes both its name and its position in
        ''' the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CalcTypeCd() As String
            Get
                Return Me.CalcTypeCdField
            End Get
            Set
                ' The setter stores the value as is, with no trimming, length limit or null check.
                Me.CalcTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CalcValueNr() As Decimal
            Get
                Return Me.CalcValueNrField
            End Get
            Set
                ' Any Decimal is accepted here, negative values included; no range is enforced by
                ' this class.
                Me.CalcValueNrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GeographyTypeCd() As String
            Get
                Return Me.GeographyTypeCdField
            End Get
            Set
                Me.GeographyTypeCdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An ID not marked IsRequired may be missing from a message without any error; the field
        ''' then keeps its default value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Status is a plain string; this class defines no set of allowed values and no transitions
        ''' between them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Institution carries ten members, including both insert and modify stamps, Comment and
    ''' VendorCount. InstitutionReadonly below keeps four of them.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="Institution", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Bus"& _ 
        "inessObjects"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Institution
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' Comment is not present on InstitutionReadonly, so it is lost when a record is
        ''' represented in the reduced form.
        ''' </summary>
        Private CommentField As String
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        ''' <summary>
        ''' Kept as a String rather than a number, so a value such as "007" keeps its leading zeros
        ''' instead of becoming 7.
        ''' </summary>
        Private InstitutionNrField As String
        
        ''' <summary>
        ''' ModifyDt and ModifyStfpID are plain values set by whoever fills the object; nothing in
        ''' this class updates them when another property changes.
        ''' </summary>
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        Private NameField As String
        
        Private StatusField As String
        
        ''' <summary>
        ''' Nullable so that "no count supplied" (HasValue False, written as nil in the message) is
        ''' distinct from a count of 0. Reading .Value while HasValue is False throws
        ''' InvalidOperationException, so callers should test HasValue or use GetValueOrDefault.
        ''' </summary>
        Private VendorCountField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Comment() As String
            Get
                Return Me.CommentField
            End Get
            Set
                Me.CommentField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InstitutionNr() As String
            Get
                Return Me.InstitutionNrField
            End Get
            Set
                Me.InstitutionNrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                Me.NameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning Nothing clears the value, and the serializer then emits a nil element rather
        ''' than omitting the member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorCount() As System.Nullable(Of Integer)
            Get
                Return Me.VendorCountField
            End Get
            Set
                Me.VendorCountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' VendorReference has four members and, unlike the other record classes here, no insert or
    ''' modify stamps.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="VendorReference", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Bus"& _ 
        "inessObjects"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class VendorReference
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' AliasName and StoreName are separate unchecked strings; either may be Nothing
        ''' independently of the other.
        ''' </summary>
        Private AliasNameField As String
        
        ''' <summary>
        ''' An Integer identifier kept alongside the Guid ID; nothing here links or cross-checks the
        ''' two. An unset value is 0.
        ''' </summary>
        Private FFVendorIDField As Integer
        
        Private IDField As System.Guid
        
        Private StoreNameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AliasName() As String
            Get
                Return Me.AliasNameField
            End Get
            Set
                Me.AliasNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Being Integer, this member cannot carry "absent" as a separate state the way VendorCount
        ''' on Institution can; a missing value reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FFVendorID() As Integer
            Get
                Return Me.FFVendorIDField
            End Get
            Set
                Me.FFVendorIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StoreName() As String
            Get
                Return Me.StoreNameField
            End Get
            Set
                Me.StoreNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' ClaimErrorCode has thirteen members. ClaimErrorCodeReadonly below repeats nine of them and
    ''' omits InsertDt, InsertStfpID, ModifyDt and ModifyStfpID.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ClaimErrorCode", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.Bu"& _ 
        "sinessObjects"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class ClaimErrorCode
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        ''' <summary>
        ''' The code fields here (ARFD5TypeCd, FileRecordTypeCd, X993VersionCd) are unchecked
        ''' strings; their allowed values are not defined in this class.
        ''' </summary>
        Private ARFD5TypeCdField As String
        
        Private CodeDescField As String
        
        ''' <summary>
        ''' CodeValue is a String, so comparisons elsewhere are text comparisons. "01" and "1" are
        ''' different values here.
        ''' </summary>
        Private CodeValueField As String
        
        Private FileRecordTypeCdField As String
        
        Private IDField As System.Guid
        
        Private InsertDtField As Date
        
        Private InsertStfpIDField As System.Guid
        
        Private ModifyDtField As Date
        
        Private ModifyStfpIDField As System.Guid
        
        ''' <summary>
        ''' POSErrorIn, VendorPerfIn and VendorPrePaymentIn are plain Booleans. An omitted member
        ''' arrives as False and cannot be told apart from an explicit False.
        ''' </summary>
        Private POSErrorInField As Boolean
        
        Private VendorPerfInField As Boolean
        
        Private VendorPrePaymentInField As Boolean
        
        ''' <summary>
        ''' Because members are ordered alphabetically, X993VersionCd is written last in this
        ''' contract, after VendorPrePaymentIn.
        ''' </summary>
        Private X993VersionCdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ARFD5TypeCd() As String
            Get
                Return Me.ARFD5TypeCdField
            End Get
            Set
                Me.ARFD5TypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodeDesc() As String
            Get
                Return Me.CodeDescField
            End Get
            Set
                Me.CodeDescField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodeValue() As String
            Get
                Return Me.CodeValueField
            End Get
            Set
                Me.CodeValueField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileRecordTypeCd() As String
            Get
                Return Me.FileRecordTypeCdField
            End Get
            Set
                Me.FileRecordTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Changing any of these flags to Nullable(Of Boolean) would change the member's wire type,
        ''' and the other side would need the same change to keep reading it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POSErrorIn() As Boolean
            Get
                Return Me.POSErrorInField
            End Get
            Set
                Me.POSErrorInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPerfIn() As Boolean
            Get
                Return Me.VendorPerfInField
            End Get
            Set
                Me.VendorPerfInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPrePaymentIn() As Boolean
            Get
                Return Me.VendorPrePaymentInField
            End Get
            Set
                Me.VendorPrePaymentInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property X993VersionCd() As String
            Get
                Return Me.X993VersionCdField
            End Get
            Set
                Me.X993VersionCdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Despite the name, every property keeps a public setter, so nothing in the type prevents
    ''' changes. It differs from Institution only by carrying just ID, InstitutionNr, Name and
    ''' Status.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="InstitutionReadonly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministratio"& _ 
        "n.BusinessObjects"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class InstitutionReadonly
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private IDField As System.Guid
        
        ''' <summary>
        ''' Same name and type as on Institution, so values copied between the two classes need no
        ''' conversion.
        ''' </summary>
        Private InstitutionNrField As String
        
        Private NameField As String
        
        Private StatusField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InstitutionNr() As String
            Get
                Return Me.InstitutionNrField
            End Get
            Set
                Me.InstitutionNrField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                Me.NameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                Me.StatusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The nine members match the same-named members of ClaimErrorCode in name and type. Like
    ''' InstitutionReadonly, all setters are public, so the type does not enforce read-only use.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ClaimErrorCodeReadonly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministrat"& _ 
        "ion.BusinessObjects"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ClaimErrorCodeReadonly
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private ARFD5TypeCdField As String
        
        Private CodeDescField As String
        
        Private CodeValueField As String
        
        Private FileRecordTypeCdField As String
        
        ''' <summary>
        ''' The ID here is the same Guid-typed member as on ClaimErrorCode, which lets the reduced
        ''' record be paired with a full one by matching IDs.
        ''' </summary>
        Private IDField As System.Guid
        
        Private POSErrorInField As Boolean
        
        Private VendorPerfInField As Boolean
        
        Private VendorPrePaymentInField As Boolean
        
        Private X993VersionCdField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ARFD5TypeCd() As String
            Get
                Return Me.ARFD5TypeCdField
            End Get
            Set
                Me.ARFD5TypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodeDesc() As String
            Get
                Return Me.CodeDescField
            End Get
            Set
                Me.CodeDescField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodeValue() As String
            Get
                Return Me.CodeValueField
            End Get
            Set
                Me.CodeValueField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileRecordTypeCd() As String
            Get
                Return Me.FileRecordTypeCdField
            End Get
            Set
                Me.FileRecordTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POSErrorIn() As Boolean
            Get
                Return Me.POSErrorInField
            End Get
            Set
                Me.POSErrorInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPerfIn() As Boolean
            Get
                Return Me.VendorPerfInField
            End Get
            Set
                Me.VendorPerfInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPrePaymentIn() As Boolean
            Get
                Return Me.VendorPrePaymentInField
            End Get
            Set
                Me.VendorPrePaymentInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property X993VersionCd() As String
            Get
                Return Me.X993VersionCdField
            End Get
            Set
                Me.X993VersionCdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This entity pairs two VendorViolationType arrays with a SessionID and an EntityException.
    ''' Unlike several other entities, it has no Disconnected flag or ServiceMessages.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="VendorViolationsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.System"& _ 
        "Administration.BusinessObjects"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class VendorViolationsDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Holds the members received in a message that match no DataMember here. The serializer
        ''' writes them back when this same object is sent again, so unknown data survives a round
        ''' trip through this class.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Typed as System.Exception. If a derived exception type is assigned, the serializer must
        ''' know that type (for example through a known-type declaration), or serializing the entity
        ''' fails.
        ''' </summary>
        Private EntityExceptionField As System.Exception
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Arrays start as Nothing, not empty, and stay Nothing when a message omits them. Code
        ''' reading either list must check for Nothing before using Length or looping.
        ''' </summary>
        Private VendorViolationTypeDeletedListField() As VendorViolationType
        
        Private VendorViolationTypeListField() As VendorViolationType
        
        ''' <summary>
        ''' This property is not marked DataMember. The serializer fills and reads it through the
        ''' IExtensibleDataObject interface rather than as a named member, so adding the attribute
        ''' would expose it as an ordinary field.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityException() As System.Exception
            Get
                Return Me.EntityExceptionField
            End Get
            Set
                Me.EntityExceptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SessionID is carried as an ordinary member; this class does not compare it with anything
        ''' or check that it was set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored array itself, not a copy, so changing an element through the returned
        ''' array changes this entity's contents.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorViolationTypeDeletedList() As VendorViolationType()
            Get
                Return Me.VendorViolationTypeDeletedListField
            End Get
            Set
                Me.VendorViolationTypeDeletedListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Alphabetical ordering places the DeletedList member before the List member, because
        ''' after the shared prefix "D" sorts before "L".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorViolationTypeList() As VendorViolationType()
            Get
                Return Me.VendorViolationTypeListField
            End Get
            Set
                Me.VendorViolationTypeListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This entity carries two VendorStatusCode arrays plus Disconnected, ServiceMessages and
    ''' SessionID. The same trio appears on InstitutionDatasetEntity, ClaimErrorCodeDatasetEntity
    ''' and InstitutionReadonlyDatasetEntity.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="VendorStatusCodeDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.System"& _ 
        "Administration.BusinessObjects"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class VendorStatusCodeDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A plain Boolean carried in the message; no member of this class reads or reacts to it,
        ''' and an omitted member arrives as False.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' An array of strings with no fixed length; it may be Nothing, empty or hold any number of
        ''' entries, and none is inspected here.
        ''' </summary>
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Holds the same element type as VendorStatusCodeList, so an item can be moved from one
        ''' array to the other without conversion; nothing here prevents one item from appearing in
        ''' both.
        ''' </summary>
        Private VendorStatusCodeDeletedListField() As VendorStatusCode
        
        Private VendorStatusCodeListField() As VendorStatusCode
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this property replaces the whole array reference; to add an item, a caller must
        ''' build a new, longer array, since arrays do not grow.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorStatusCodeDeletedList() As VendorStatusCode()
            Get
                Return Me.VendorStatusCodeDeletedListField
            End Get
            Set
                Me.VendorStatusCodeDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorStatusCodeList() As VendorStatusCode()
            Get
                Return Me.VendorStatusCodeListField
            End Get
            Set
                Me.VendorStatusCodeListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This entity has only a SessionID and one List/DeletedList pair of VendorPeerGroupCalcRange
    ''' items, with no Disconnected flag or ServiceMessages.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="PeergroupMinMaxDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministra"& _ 
        "tion.BusinessObjects"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class PeergroupMinMaxDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' Like the other array fields, this stays Nothing until something assigns it; a fresh
        ''' entity sends nil for both arrays.
        ''' </summary>
        Private VendorPeerGroupCalcRangeDeletedListField() As VendorPeerGroupCalcRange
        
        Private VendorPeerGroupCalcRangeListField() As VendorPeerGroupCalcRange
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPeerGroupCalcRangeDeletedList() As VendorPeerGroupCalcRange()
            Get
                Return Me.VendorPeerGroupCalcRangeDeletedListField
            End Get
            Set
                Me.VendorPeerGroupCalcRangeDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPeerGroupCalcRangeList() As VendorPeerGroupCalcRange()
            Get
                Return Me.VendorPeerGroupCalcRangeListField
            End Get
            Set
                Me.VendorPeerGroupCalcRangeListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This entity carries two independent pairs: one of VendorPeerGroupGeography items and one of
    ''' the VendorPeerGroupWeight records declared at the top of this namespace. Nothing here links
    ''' a weight to a geography.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="PeergroupWeightFactorsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Service"& _ 
        "s.SystemAdministration.BusinessObjects"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class PeergroupWeightFactorsDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private SessionIDField As System.Guid
        
        Private VendorPeerGroupGeographyDeletedListField() As VendorPeerGroupGeography
        
        Private VendorPeerGroupGeographyListField() As VendorPeerGroupGeography
        
        ''' <summary>
        ''' Elements are full VendorPeerGroupWeight objects, so each carries its own ID, CalcValueNr
        ''' and insert stamps inside the array.
        ''' </summary>
        Private VendorPeerGroupWeightDeletedListField() As VendorPeerGroupWeight
        
        Private VendorPeerGroupWeightListField() As VendorPeerGroupWeight
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Members serialize alphabetically across both pairs, so the geography arrays precede the
        ''' weight arrays, with each DeletedList before its List.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPeerGroupGeographyDeletedList() As VendorPeerGroupGeography()
            Get
                Return Me.VendorPeerGroupGeographyDeletedListField
            End Get
            Set
                Me.VendorPeerGroupGeographyDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPeerGroupGeographyList() As VendorPeerGroupGeography()
            Get
                Return Me.VendorPeerGroupGeographyListField
            End Get
            Set
                Me.VendorPeerGroupGeographyListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPeerGroupWeightDeletedList() As VendorPeerGroupWeight()
            Get
                Return Me.VendorPeerGroupWeightDeletedListField
            End Get
            Set
                Me.VendorPeerGroupWeightDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorPeerGroupWeightList() As VendorPeerGroupWeight()
            Get
                Return Me.VendorPeerGroupWeightListField
            End Get
            Set
                Me.VendorPeerGroupWeightListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This entity bundles two pairs, one of full Institution records and one of VendorReference
    ''' records, along with Disconnected, ServiceMessages and SessionID. The two pairs are filled
    ''' and read independently.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="InstitutionDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdmi"& _ 
        "nistration.BusinessObjects"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class InstitutionDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' Holds full Institution objects, including the audit stamps and VendorCount, rather than
        ''' the reduced InstitutionReadonly form.
        ''' </summary>
        Private InstitutionDeletedListField() As Institution
        
        Private InstitutionListField() As Institution
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        ''' <summary>
        ''' The VendorReference arrays sit beside the Institution arrays with no key in either type
        ''' linking a reference to an institution.
        ''' </summary>
        Private VendorReferenceDeletedListField() As VendorReference
        
        Private VendorReferenceListField() As VendorReference
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InstitutionDeletedList() As Institution()
            Get
                Return Me.InstitutionDeletedListField
            End Get
            Set
                Me.InstitutionDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InstitutionList() As Institution()
            Get
                Return Me.InstitutionListField
            End Get
            Set
                Me.InstitutionListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other array setters, this accepts Nothing, which the serializer writes as a nil
        ''' member rather than an empty list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorReferenceDeletedList() As VendorReference()
            Get
                Return Me.VendorReferenceDeletedListField
            End Get
            Set
                Me.VendorReferenceDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VendorReferenceList() As VendorReference()
            Get
                Return Me.VendorReferenceListField
            End Get
            Set
                Me.VendorReferenceListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This entity carries full ClaimErrorCode records, with their four insert and modify members,
    ''' not the reduced ClaimErrorCodeReadonly form.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ClaimErrorCodeDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemA"& _ 
        "dministration.BusinessObjects"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ClaimErrorCodeDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' In the message this field's property comes first: "ClaimErrorCodeDeletedList" sorts
        ''' ahead of "ClaimErrorCodeList", then Disconnected, ServiceMessages and SessionID.
        ''' </summary>
        Private ClaimErrorCodeDeletedListField() As ClaimErrorCode
        
        Private ClaimErrorCodeListField() As ClaimErrorCode
        
        ''' <summary>
        ''' Same plain flag as on the other entities; it defaults to False and is not read by this
        ''' class.
        ''' </summary>
        Private DisconnectedField As Boolean
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClaimErrorCodeDeletedList() As ClaimErrorCode()
            Get
                Return Me.ClaimErrorCodeDeletedListField
            End Get
            Set
                Me.ClaimErrorCodeDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClaimErrorCodeList() As ClaimErrorCode()
            Get
                Return Me.ClaimErrorCodeListField
            End Get
            Set
                Me.ClaimErrorCodeListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This entity carries InstitutionReadonly items, each holding just ID, InstitutionNr, Name and
    ''' Status. Values such as Comment or VendorCount cannot travel in this entity.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="InstitutionReadonlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.S"& _ 
        "ystemAdministration.BusinessObjects"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class InstitutionReadonlyDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private DisconnectedField As Boolean
        
        ''' <summary>
        ''' Even the reduced records may be placed in a DeletedList, since each still has an ID;
        ''' nothing in this class restricts that array to being empty.
        ''' </summary>
        Private InstitutionReadonlyDeletedListField() As InstitutionReadonly
        
        Private InstitutionReadonlyListField() As InstitutionReadonly
        
        Private ServiceMessagesField() As String
        
        Private SessionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set
                Me.DisconnectedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InstitutionReadonlyDeletedList() As InstitutionReadonly()
            Get
                Return Me.InstitutionReadonlyDeletedListField
            End Get
            Set
                Me.InstitutionReadonlyDeletedListField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InstitutionReadonlyList() As InstitutionReadonly()
            Get
                Return Me.InstitutionReadonlyListField
            End Get
            Set
                Me.InstitutionReadonlyListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' May be Nothing on receipt if the message omits it, so callers should check before
        ''' iterating.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set
                Me.ServiceMessagesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last member written for this entity, since "SessionID" sorts after "ServiceMessages"
        ''' alphabetically.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                Me.SessionIDField = value
            End Set
        End Property
    End Class
End Namespace
