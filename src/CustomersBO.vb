' Maps the dbo.Customers table onto a StrataFrame business object whose typed properties read and
' write the columns of the current row. Column metadata (names, ADO.NET types, lengths, native
' type codes and enum values) lives in shared collections that the shared constructor fills once,
' before any instance or shared member is used. The overridden read-only properties then hand
' those same collections to the base class. A nested property descriptor dispatches on the field
' enum to the typed properties, so binding code can get and set fields through descriptors. Each
' instance constructor ends in AddHandlers, and FillTop100 loads rows with a fixed query.
Imports MicroFour.StrataFrame
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Security
Imports System.ComponentModel
''' <summary>
''' The attribute marks the class for runtime serialization, and the protected constructor taking
''' SerializationInfo rebuilds an instance from that data.
''' </summary>
<Serializable()> _
Public Class CustomersBO
    Inherits BusinessLayer
#Region "Generated Code"

    ''' <summary>
    ''' Never assigned in the code shown, so it stays Nothing unless designer code fills it; Dispose
    ''' checks for that before disposing it.
    ''' </summary>
    Private components As IContainer

    ' Dispose
    'This code was generated and will be overwritten
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check guards the common case where no designer components were added; only
        ' managed components are released, and only on an explicit Dispose.
        If disposing AndAlso Not (components Is Nothing) Then components.Dispose()
        ' Always runs, whatever disposing is, so the base class can release what it owns.
        MyBase.Dispose(disposing)
    End Sub

    ' InitializeComponent 
    'This code was generated and will be overwritten
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitializeComponent()
        'NOTE: The following procedure is required by the Component Designer
        'It can be modified using the Component Designer.  Do not modify it
        'using the code editor.
    End Sub 'InitializeComponent 

    ' BusinessLayer Properties
    'This code was generated and will be overwritten
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property RequiredFields() As RequiredFieldsCollection
        Get
            ' Pass-through to the base; the attributes above keep the designer from showing or
            ' serializing the property.
            Return MyBase.RequiredFields
        End Get
        Set(ByVal Value As RequiredFieldsCollection)
            MyBase.RequiredFields = Value
        End Set
    End Property ' RequiredFields

    ' BusinessLayer Methods
    'This code was generated and will be overwritten
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property ParentRelationship() As IBusinessParentRelationship
        Get
            ' Pass-through to the base; the relationship object is kept by the base class, not by
            ' this class.
            Return MyBase.ParentRelationship
        End Get
        Set(ByVal Value As IBusinessParentRelationship)
            MyBase.ParentRelationship = Value
        End Set
    End Property

    ' AllFieldNames
    ' NOTE: Changes to this property will be overwritten.
    Protected Overrides ReadOnly Property AllFieldNames() As String
        Get
            ' Lists the 21 columns, each wrapped in square brackets (the T-SQL quoted-identifier
            ' form). They are in the same order as CreateTableSchema and the enum values 0 to 20,
            ' so a renamed or added column must change all three.
            Return "[cust_pk],[cust_Company],[cust_Prefix],[cust_FirstName],[cust_MiddleName],[cust_LastName],[cust_Suffix],[cust_Address1],[cust_Address2],[cust_City],[cust_State],[cust_Postal],[cust_Country],[cust_Email],[cust_PhoneDay],[cust_PhoneDayType],[cust_PhoneNight],[cust_PhoneNightType],[cust_Created],[cust_Version],[cust_Bin]"
        End Get
    End Property ' AllFieldNames

    ' Database
    ' NOTE: Changes to this property will be overwitten.
    Public Overrides ReadOnly Property Database() As String
        Get
            ' A fixed name; every instance returns the same string.
            Return "StrataFrameSample"
        End Get
    End Property ' Database

    ' PrimaryKeyFields
    ' NOTE: Changes to this property may be overwritten.
    Shared _PrimaryKeyFields() As String = {"cust_pk"}
    ''' <summary>
    ''' Returns the shared array itself, so each call and each instance gets the same array
    ''' instance. It holds one key column, cust_pk, which the schema types as Int32.
    ''' </summary>
    Public Overrides ReadOnly Property PrimaryKeyFields() As String()
        Get
            Return _PrimaryKeyFields
        End Get
    End Property

    ' TableName
    ' NOTE: Changes to this property will be overwritten.
    Public Overrides ReadOnly Property TableName() As String
        Get
            ' Paired with TableSchema to give dbo.Customers; FillTop100 names the table without
            ' the schema.
            Return "Customers"
        End Get
    End Property ' TableName

    ' TableSchema
    ' NOTE: Changes to this property may be overwritten.
    Public Overrides ReadOnly Property TableSchema() As String
        Get
            ' Schema part of the table name reported to the base class.
            Return "dbo"
        End Get
    End Property ' TableSchema

    ' CreateTableSchema
    'This code was generated and may be overwritten.
    Protected Overrides Function CreateTableSchema() As DataColumn()
        ' In VB the number in New DataColumn(20) is the upper bound, so the array holds 21 columns
        ' (indexes 0 to 20), one per enum value up to cust_Bin. New column objects are built on
        ' each call, and each one's CLR type must agree with the cast in the matching typed
        ' property.
        Return New DataColumn(20) {New DataColumn("cust_pk", GetType(Int32)) _
            , New DataColumn("cust_Company", GetType(String)) _
            , New DataColumn("cust_Prefix", GetType(String)) _
            , New DataColumn("cust_FirstName", GetType(String)) _
            , New DataColumn("cust_MiddleName", GetType(String)) _
            , New DataColumn("cust_LastName", GetType(String)) _
            , New DataColumn("cust_Suffix", GetType(String)) _
            , New DataColumn("cust_Address1", GetType(String)) _
            , New DataColumn("cust_Address2", GetType(String)) _
            , New DataColumn("cust_City", GetType(String)) _
            , New DataColumn("cust_State", GetType(String)) _
            , New DataColumn("cust_Postal", GetType(String)) _
            , New DataColumn("cust_Country", GetType(String)) _
            , New DataColumn("cust_Email", GetType(String)) _
            , New DataColumn("cust_PhoneDay", GetType(String)) _
            , New DataColumn("cust_PhoneDayType", GetType(Int32)) _
            , New DataColumn("cust_PhoneNight", GetType(String)) _
            , New DataColumn("cust_PhoneNightType", GetType(Int32)) _
            , New DataColumn("cust_Created", GetType(DateTime)) _
            , New DataColumn("cust_Version", GetType(Int32)) _
            , New DataColumn("cust_Bin", GetType(Byte()))}
    End Function ' CreateTableSchema

    ' AddBrokenRule
    Protected Overloads Sub AddBrokenRule(ByVal Field As CustomersBOFieldNames, ByVal ErrorMessage As String)
        ' The enum overload lets rule code name a field without a string literal; both forms go
        ' unchanged to the base class.
        MyBase.AddBrokenRule(Field, ErrorMessage)
    End Sub ' AddBrokenRule

    ' AddBrokenRule
    Protected Overloads Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
        ' String form, for names that have no member in CustomersBOFieldNames.
        MyBase.AddBrokenRule(FieldName, ErrorMessage)
    End Sub ' AddBrokenRule

    ' AddBrokenRuleByKey
    Protected Overloads Sub AddBrokenRuleByKey(ByVal Field As CustomersBOFieldNames, ByVal ErrorMessageKey As String)
        ' Same as AddBrokenRule but passes a message key instead of message text, with the field
        ' given by enum.
        MyBase.AddBrokenRuleByKey(Field, ErrorMessageKey)
    End Sub ' AddBrokenRuleByKey

    ' AddBrokenRuleByKey
    Protected Overloads Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
        ' String-named form of AddBrokenRuleByKey, forwarded unchanged.
        MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
    End Sub ' AddBrokenRuleByKey


    ' AllFieldsList
    'This code was generated and will be overwritten
    Shared _AllFieldsList As List(Of String)
    ''' <summary>
    ''' Returns the shared list built in the shared constructor. It holds the 21 column names and
    ''' leaves out CUSTOM_FIELD. Every instance gets the same list object.
    ''' </summary>
    Public Overrides ReadOnly Property AllFieldsList() As List(Of String)
        Get
            Return _AllFieldsList
        End Get
    End Property


    ' This code was generated and will be overwritten
    Shared _FieldDbTypes As Dictionary(Of String, DbType)
    ''' <summary>
    ''' Maps each column name to its ADO.NET DbType; shared and filled once in the shared
    ''' constructor.
    ''' </summary>
    Public Overrides ReadOnly Property FieldDbTypes() As Dictionary(Of String, DbType)
        Get
            Return _FieldDbTypes
        End Get
    End Property

    ' FieldEnums
    'This code was generated and will be overwritten
    Shared _FieldEnums As BusinessLayerFieldEnumDictionary

    ''' <summary>
    ''' The only name table that also holds CUSTOM_FIELD, so it has 22 entries against 21 in the
    ''' others.
    ''' </summary>
    Public Overrides ReadOnly Property FieldEnums() As BusinessLayerFieldEnumDictionary
        Get
            Return _FieldEnums
        End Get
    End Property

    ' FieldLengths
    'This code was generated and will be overwritten
    Shared _FieldLengths As Dictionary(Of String, Integer)

    ''' <summary>
    ''' Shared map from column name to length, filled in the shared constructor.
    ''' </summary>
    Public Overrides ReadOnly Property FieldLengths() As Dictionary(Of String, Integer)
        Get
            Return _FieldLengths
        End Get
    End Property

    ' FieldNativeDbTypes
    'This code was generated and will be overwritten
    Shared _FieldNativeDbTypes As Dictionary(Of String, Integer)

    ''' <summary>
    ''' Shared map from column name to an integer type code, filled in the shared constructor.
    ''' </summary>
    Public Overrides ReadOnly Property FieldNativeDbTypes() As Dictionary(Of String, Integer)
        Get
            Return _FieldNativeDbTypes
        End Get
    End Property

    ' FieldPermissionKeys
    'This code was generated and will be overwritten
    Shared _FieldPermissionKeys As Dictionary(Of String, String)

    ''' <summary>
    ''' The shared constructor creates this dictionary but adds no entries, so it comes back empty.
    ''' </summary>
    Public Overrides ReadOnly Property FieldPermissionKeys() As Dictionary(Of String, String)
        Get
            Return _FieldPermissionKeys
        End Get
    End Property

    ' cust_pk
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_pk")> _
    Public Property cust_pk() As Int32
        Get
            ' Reads the column from CurrentRow and casts it with CType; a DBNull stored in the row
            ' cannot be cast to Int32, so reading a null key throws InvalidCastException.
            Return CType(CurrentRow("cust_pk"), Int32)
        End Get
        Set(ByVal Value As Int32)
            ' Writes straight into CurrentRow under the same column name the getter reads; both
            ' literals must match the DataColumn name in CreateTableSchema.
            CurrentRow("cust_pk") = Value
        End Set
    End Property ' cust_pk


    ' cust_Company
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Company")> _
    Public Property cust_Company() As String
        Get
            ' CType of DBNull to String throws in VB, so a null company in the row makes this
            ' getter throw rather than return Nothing.
            Return CType(CurrentRow("cust_Company"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_Company") = Value
        End Set
    End Property ' cust_Company


    ' cust_Prefix
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Prefix")> _
    Public Property cust_Prefix() As String
        Get
            ' Same read pattern as cust_Company; the stored text is limited to 20 by FieldLengths.
            Return CType(CurrentRow("cust_Prefix"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_Prefix") = Value
        End Set
    End Property ' cust_Prefix


    ' cust_FirstName
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_FirstName")> _
    Public Property cust_FirstName() As String
        Get
            ' String column with length 60 in FieldLengths.
            Return CType(CurrentRow("cust_FirstName"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_FirstName") = Value
        End Set
    End Property ' cust_FirstName


    ' cust_MiddleName
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_MiddleName")> _
    Public Property cust_MiddleName() As String
        Get
            ' String column with length 60 in FieldLengths.
            Return CType(CurrentRow("cust_MiddleName"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_MiddleName") = Value
        End Set
    End Property ' cust_MiddleName


    ' cust_LastName
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_LastName")> _
    Public Property cust_LastName() As String
        Get
            ' String column with length 60 in FieldLengths.
            Return CType(CurrentRow("cust_LastName"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_LastName") = Value
        End Set
    End Property ' cust_LastName


    ' cust_Suffix
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Suffix")> _
    Public Property cust_Suffix() As String
        Get
            ' String column with length 20 in FieldLengths.
            Return CType(CurrentRow("cust_Suffix"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_Suffix") = Value
        End Set
    End Property ' cust_Suffix


    ' cust_Address1
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Address1")> _
    Public Property cust_Address1() As String
        Get
            ' String column with length 150 in FieldLengths.
            Return CType(CurrentRow("cust_Address1"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_Address1") = Value
        End Set
    End Property ' cust_Address1


    ' cust_Address2
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Address2")> _
    Public Property cust_Address2() As String
        Get
            ' Second address line, also length 150, read the same way as cust_Address1.
            Return CType(CurrentRow("cust_Address2"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_Address2") = Value
        End Set
    End Property ' cust_Address2


    ' cust_City
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_City")> _
    Public Property cust_City() As String
        Get
            ' String column with length 60 in FieldLengths.
            Return CType(CurrentRow("cust_City"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_City") = Value
        End Set
    End Property ' cust_City


    ' cust_State
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_State")> _
    Public Property cust_State() As String
        Get
            ' String column with length 128 in FieldLengths.
            Return CType(CurrentRow("cust_State"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_State") = Value
        End Set
    End Property ' cust_State


    ' cust_Postal
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Postal")> _
    Public Property cust_Postal() As String
        Get
            ' One of four columns mapped to DbType.AnsiString rather than DbType.String.
            Return CType(CurrentRow("cust_Postal"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_Postal") = Value
        End Set
    End Property ' cust_Postal


    ' cust_Country
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Country")> _
    Public Property cust_Country() As String
        Get
            ' String column with length 120 in FieldLengths.
            Return CType(CurrentRow("cust_Country"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_Country") = Value
        End Set
    End Property ' cust_Country


    ' cust_Email
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Email")> _
    Public Property cust_Email() As String
        Get
            ' AnsiString column with length 100 in FieldLengths.
            Return CType(CurrentRow("cust_Email"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_Email") = Value
        End Set
    End Property ' cust_Email


    ' cust_PhoneDay
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_PhoneDay")> _
    Public Property cust_PhoneDay() As String
        Get
            ' AnsiString column with length 20 in FieldLengths.
            Return CType(CurrentRow("cust_PhoneDay"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_PhoneDay") = Value
        End Set
    End Property ' cust_PhoneDay


    ' cust_PhoneDayType
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_PhoneDayType")> _
    Public Property cust_PhoneDayType() As Int32
        Get
            ' Int32 column; like cust_pk, a DBNull in the row makes the cast throw.
            Return CType(CurrentRow("cust_PhoneDayType"), Int32)
        End Get
        Set(ByVal Value As Int32)
            CurrentRow("cust_PhoneDayType") = Value
        End Set
    End Property ' cust_PhoneDayType


    ' cust_PhoneNight
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_PhoneNight")> _
    Public Property cust_PhoneNight() As String
        Get
            ' AnsiString column with length 20, read the same way as cust_PhoneDay.
            Return CType(CurrentRow("cust_PhoneNight"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("cust_PhoneNight") = Value
        End Set
    End Property ' cust_PhoneNight


    ' cust_PhoneNightType
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_PhoneNightType")> _
    Public Property cust_PhoneNightType() As Int32
        Get
            ' Int32 column read the same way as cust_PhoneDayType.
            Return CType(CurrentRow("cust_PhoneNightType"), Int32)
        End Get
        Set(ByVal Value As Int32)
            CurrentRow("cust_PhoneNightType") = Value
        End Set
    End Property ' cust_PhoneNightType


    ' cust_Created
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Created")> _
    Public Property cust_Created() As DateTime
        Get
            ' The schema types this column as DateTime, so the cast unboxes the stored value; a
            ' DBNull throws.
            Return CType(CurrentRow("cust_Created"), DateTime)
        End Get
        Set(ByVal Value As DateTime)
            CurrentRow("cust_Created") = Value
        End Set
    End Property ' cust_Created


    ' cust_Version
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Version")> _
    Public Property cust_Version() As Int32
        Get
            ' Int32 column with FieldLengths 0, like the other Int32 columns.
            Return CType(CurrentRow("cust_Version"), Int32)
        End Get
        Set(ByVal Value As Int32)
            CurrentRow("cust_Version") = Value
        End Set
    End Property ' cust_Version


    ' cust_Bin
    'This code was generated and will be overwritten
    <Browsable(False), _
    MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("cust_Bin")> _
    Public Property cust_Bin() As Byte()
        Get
            ' Returns the array held in the row, not a fresh array, since CType on a Byte() does
            ' not copy it.
            Return CType(CurrentRow("cust_Bin"), Byte())
        End Get
        Set(ByVal Value As Byte())
            ' The array is stored by reference, so later changes to the caller's array are seen
            ' through this column.
            CurrentRow("cust_Bin") = Value
        End Set
    End Property ' cust_Bin


    ' GetFieldEnumType
    'This function was generated and should not be modified.
    Public Overrides Function GetFieldEnumType() As System.Type
        ' Returns the enum type that FieldEnums, the field descriptors and the security event args
        ' are all built on.
        Return GetType(CustomersBOFieldNames)
    End Function ' GetFieldEnumType

    ' CreateNewFieldSecurityEventArgs
    'This code was generated and will be overwritten
    Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As PermissionInfo) As CheckFieldSecurityEventArgsBase
        ' Builds args typed on CustomersBOFieldNames. OnCheckFieldSecurity casts back to exactly
        ' this type, so the two must name the same generic type.
        Return New CheckFieldSecurityEventArgs(Of CustomersBOFieldNames)(Field, CustomField, PermissionKey, Perm)
    End Function

    ' BusinessLayer Enumeration
    'This code was generated and will be overwritten
    Public Enum CustomersBOFieldNames
        ''' <summary>
        ''' Values 0 to 20 equal each column's position in CreateTableSchema and AllFieldNames; for
        ''' example cust_Email = 13 is the fourteenth column in both.
        ''' </summary>
        cust_pk = 0
        cust_Company = 1
        cust_Prefix = 2
        cust_FirstName = 3
        cust_MiddleName = 4
        cust_LastName = 5
        cust_Suffix = 6
        cust_Address1 = 7
        cust_Address2 = 8
        cust_City = 9
        cust_State = 10
        cust_Postal = 11
        cust_Country = 12
        cust_Email = 13
        cust_PhoneDay = 14
        cust_PhoneDayType = 15
        cust_PhoneNight = 16
        cust_PhoneNightType = 17
        cust_Created = 18
        cust_Version = 19
        cust_Bin = 20
        ''' <summary>
        ''' One past the last column. The shared constructor uses it as a count: converted to
        ''' Integer it gives 21, the capacity of the 21-entry list and dictionaries. It has no
        ''' column, property or descriptor, so FieldDescriptor throws for it.
        ''' </summary>
        CUSTOM_FIELD = 21
    End Enum 'CustomersBOFieldNames


    ' BusinessLayer Events

    Public Delegate Sub CheckFieldSecurityEventHandler(ByVal sender As Object, ByVal e As CheckFieldSecurityEventArgs(Of CustomersBOFieldNames)) ' CheckFieldSecurityEventHandler
    ''' <summary>
    ''' Handlers receive args typed on this class's field enum instead of the base args type.
    ''' </summary>
    Public Event CheckFieldSecurity As CheckFieldSecurityEventHandler ' CheckFieldSecurity
    Protected Overrides Sub OnCheckFieldSecurity(ByVal e As CheckFieldSecurityEventArgsBase)
        ' The cast holds for args made by CreateNewFieldSecurityEventArgs, and any other args type
        ' would throw InvalidCastException; RaiseEvent with no handlers attached does nothing.
        RaiseEvent CheckFieldSecurity(Me, CType(e, CheckFieldSecurityEventArgs(Of CustomersBOFieldNames)))
    End Sub

    ' Business Object Property Descriptors
    'This code was generated and may be overwritten.
    Protected Overrides ReadOnly Property AreCustomDescriptorsEvaluated() As Boolean
        Get
            ' Read-then-set: the first read returns False and flips the shared flag, so every
            ' later read from any instance returns True. For example, read one returns False and
            ' read two returns True.
            Dim Temp As Boolean = _AreCustomDescriptorsEvaluated
            ' Setting the flag inside a getter means merely reading the property changes state; it
            ' is shared, so this holds across all instances.
            _AreCustomDescriptorsEvaluated = True
            Return Temp
        End Get
    End Property ' AreCustomDescriptorsEvaluated

    ''' <summary>
    ''' Shared, so it starts False once per process and not once per instance.
    ''' </summary>
    Shared _AreCustomDescriptorsEvaluated As Boolean = False
    ''' <summary>
    ''' Filled with 21 descriptors in the shared constructor.
    ''' </summary>
    Shared _PropertyDescriptors As PropertyDescriptorDictionary
    Protected Overrides ReadOnly Property PropertyDescriptors() As PropertyDescriptorDictionary
        Get
            ' Every instance returns the same dictionary built in the shared constructor.
            Return _PropertyDescriptors
        End Get
    End Property

    ' FieldDescriptor
    'This class is generated. It will not be overwritten.
    Private Class FieldDescriptor
        Inherits FieldPropertyDescriptor(Of CustomersBOFieldNames)

        ''' <summary>
        ''' The field says which typed property GetValue and SetValue dispatch to, and fieldType is
        ''' the CLR type reported for it; the shared constructor passes types that match
        ''' CreateTableSchema.
        ''' </summary>
        Public Sub New(ByVal field As CustomersBOFieldNames, ByVal fieldType As System.Type)
            MyBase.New(field, fieldType)
        End Sub

        ''' <summary>
        ''' Casts the component to CustomersBO, so any other object throws InvalidCastException,
        ''' then returns the typed property picked by Me.Field; value types come back boxed.
        ''' </summary>
        Public Overrides Function GetValue(ByVal component As Object) As Object
            ' Dispatches on the enum value held by this descriptor, with one Case per column.
            Select Case Me.Field
                Case CustomersBOFieldNames.cust_pk
                    Return CType(component, CustomersBO).cust_pk
                Case CustomersBOFieldNames.cust_Company
                    Return CType(component, CustomersBO).cust_Company
                Case CustomersBOFieldNames.cust_Prefix
                    Return CType(component, CustomersBO).cust_Prefix
                Case CustomersBOFieldNames.cust_FirstName
                    Return CType(component, CustomersBO).cust_FirstName
                Case CustomersBOFieldNames.cust_MiddleName
                    Return CType(component, CustomersBO).cust_MiddleName
                Case CustomersBOFieldNames.cust_LastName
                    Return CType(component, CustomersBO).cust_LastName
                Case CustomersBOFieldNames.cust_Suffix
                    Return CType(component, CustomersBO).cust_Suffix
                Case CustomersBOFieldNames.cust_Address1
                    Return CType(component, CustomersBO).cust_Address1
                Case CustomersBOFieldNames.cust_Address2
                    Return CType(component, CustomersBO).cust_Address2
                Case CustomersBOFieldNames.cust_City
                    Return CType(component, CustomersBO).cust_City
                Case CustomersBOFieldNames.cust_State
                    Return CType(component, CustomersBO).cust_State
                Case CustomersBOFieldNames.cust_Postal
                    Return CType(component, CustomersBO).cust_Postal
                Case CustomersBOFieldNames.cust_Country
                    Return CType(component, CustomersBO).cust_Country
                Case CustomersBOFieldNames.cust_Email
                    Return CType(component, CustomersBO).cust_Email
                Case CustomersBOFieldNames.cust_PhoneDay
                    Return CType(component, CustomersBO).cust_PhoneDay
                Case CustomersBOFieldNames.cust_PhoneDayType
                    Return CType(component, CustomersBO).cust_PhoneDayType
                Case CustomersBOFieldNames.cust_PhoneNight
                    Return CType(component, CustomersBO).cust_PhoneNight
                Case CustomersBOFieldNames.cust_PhoneNightType
                    Return CType(component, CustomersBO).cust_PhoneNightType
                Case CustomersBOFieldNames.cust_Created
                    Return CType(component, CustomersBO).cust_Created
                Case CustomersBOFieldNames.cust_Version
                    Return CType(component, CustomersBO).cust_Version
                Case CustomersBOFieldNames.cust_Bin
                    Return CType(component, CustomersBO).cust_Bin
                ' Reached for CUSTOM_FIELD or any value outside 0 to 20.
                Case Else
                    ' Throws instead of returning Nothing, so an unknown field is never read as an
                    ' empty value.
                    Throw New BusinessLayerException("Field not supported.")
            End Select
        End Function

        ''' <summary>
        ''' Converts the value with CType before assigning. For example, the string "42" for cust_pk
        ''' becomes 42, and Nothing for an Int32 field becomes 0. Text that is not a number throws
        ''' InvalidCastException before the row is touched.
        ''' </summary>
        Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
            ' Uses the same dispatch as GetValue; a field added to one Select must also be added
            ' to the other.
            Select Case Me.Field
                Case CustomersBOFieldNames.cust_pk
                    CType(component, CustomersBO).cust_pk = CType(value, Int32)
                Case CustomersBOFieldNames.cust_Company
                    CType(component, CustomersBO).cust_Company = CType(value, String)
                Case CustomersBOFieldNames.cust_Prefix
                    CType(component, CustomersBO).cust_Prefix = CType(value, String)
                Case CustomersBOFieldNames.cust_FirstName
                    CType(component, CustomersBO).cust_FirstName = CType(value, String)
                Case CustomersBOFieldNames.cust_MiddleName
                    CType(component, CustomersBO).cust_MiddleName = CType(value, String)
                Case CustomersBOFieldNames.cust_LastName
                    CType(component, CustomersBO).cust_LastName = CType(value, String)
                Case CustomersBOFieldNames.cust_Suffix
                    CType(component, CustomersBO).cust_Suffix = CType(value, String)
                Case CustomersBOFieldNames.cust_Address1
                    CType(component, CustomersBO).cust_Address1 = CType(value, String)
                Case CustomersBOFieldNames.cust_Address2
                    CType(component, CustomersBO).cust_Address2 = CType(value, String)
                Case CustomersBOFieldNames.cust_City
                    CType(component, CustomersBO).cust_City = CType(value, String)
                Case CustomersBOFieldNames.cust_State
                    CType(component, CustomersBO).cust_State = CType(value, String)
                Case CustomersBOFieldNames.cust_Postal
                    CType(component, CustomersBO).cust_Postal = CType(value, String)
                Case CustomersBOFieldNames.cust_Country
                    CType(component, CustomersBO).cust_Country = CType(value, String)
                Case CustomersBOFieldNames.cust_Email
                    CType(component, CustomersBO).cust_Email = CType(value, String)
                Case CustomersBOFieldNames.cust_PhoneDay
                    CType(component, CustomersBO).cust_PhoneDay = CType(value, String)
                Case CustomersBOFieldNames.cust_PhoneDayType
                    CType(component, CustomersBO).cust_PhoneDayType = CType(value, Int32)
                Case CustomersBOFieldNames.cust_PhoneNight
                    CType(component, CustomersBO).cust_PhoneNight = CType(value, String)
                Case CustomersBOFieldNames.cust_PhoneNightType
                    CType(component, CustomersBO).cust_PhoneNightType = CType(value, Int32)
                Case CustomersBOFieldNames.cust_Created
                    CType(component, CustomersBO).cust_Created = CType(value, DateTime)
                Case CustomersBOFieldNames.cust_Version
                    CType(component, CustomersBO).cust_Version = CType(value, Int32)
                Case CustomersBOFieldNames.cust_Bin
                    ' CType on Byte() does no conversion, so the value must already be a byte
                    ' array; the array is stored without copying.
                    CType(component, CustomersBO).cust_Bin = CType(value, Byte())
                Case Else
                    ' Same failure as in GetValue, so reads and writes reject the same fields.
                    Throw New BusinessLayerException("Field not supported.")
            End Select
        End Sub


        ''' <summary>
        ''' Shared and fixed to CustomersBO, so every descriptor reports the same component type.
        ''' </summary>
        Private Shared _ComponentType As System.Type = GetType(CustomersBO)

        ''' <summary>
        ''' Tells binding code that these descriptors apply to CustomersBO objects only.
        ''' </summary>
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class ' FieldDescriptor

#End Region ' Generated Code

    'BECAUSE THIS IS A SHARED LIST, YOU CANNOT APPEND ANYTHING TO IT IN
    'BUSINESSLAYER_LOADED.
    'DO IT HERE IN THE GENERATED SECTION.
    Shared Sub New()
        'FIELD DESCRIPTORS.
        'NOTE: This is done here because it appears that when I did this in
        'the sub new() of the generated code, then the custom descriptors were not
        'set up correctly. Doing the initialization of constant enum-indexed
        'objects so early in the class life cycle appears to cause an issue with
        'the custom class descriptors requiring the classname to be the same as the
        'bo name.
        _PropertyDescriptors = New PropertyDescriptorDictionary(26)
        ' Descriptors are keyed by the property name, and each pairs the enum value with the same
        ' CLR type used in CreateTableSchema.
        _PropertyDescriptors.Add("cust_pk", New FieldDescriptor(CustomersBOFieldNames.cust_pk, GetType(Int32)))
        _PropertyDescriptors.Add("cust_Company", New FieldDescriptor(CustomersBOFieldNames.cust_Company, GetType(String)))
        _PropertyDescriptors.Add("cust_Prefix", New FieldDescriptor(CustomersBOFieldNames.cust_Prefix, GetType(String)))
        _PropertyDescriptors.Add("cust_FirstName", New FieldDescriptor(CustomersBOFieldNames.cust_FirstName, GetType(String)))
        _PropertyDescriptors.Add("cust_MiddleName", New FieldDescriptor(CustomersBOFieldNames.cust_MiddleName, GetType(String)))
        _PropertyDescriptors.Add("cust_LastName", New FieldDescriptor(CustomersBOFieldNames.cust_LastName, GetType(String)))
        _PropertyDescriptors.Add("cust_Suffix", New FieldDescriptor(CustomersBOFieldNames.cust_Suffix, GetType(String)))
        _PropertyDescriptors.Add("cust_Address1", New FieldDescriptor(CustomersBOFieldNames.cust_Address1, GetType(String)))
        _PropertyDescriptors.Add("cust_Address2", New FieldDescriptor(CustomersBOFieldNames.cust_Address2, GetType(String)))
        _PropertyDescriptors.Add("cust_City", New FieldDescriptor(CustomersBOFieldNames.cust_City, GetType(String)))
        _PropertyDescriptors.Add("cust_State", New FieldDescriptor(CustomersBOFieldNames.cust_State, GetType(String)))
        _PropertyDescriptors.Add("cust_Postal", New FieldDescriptor(CustomersBOFieldNames.cust_Postal, GetType(String)))
        _PropertyDescriptors.Add("cust_Country", New FieldDescriptor(CustomersBOFieldNames.cust_Country, GetType(String)))
        _PropertyDescriptors.Add("cust_Email", New FieldDescriptor(CustomersBOFieldNames.cust_Email, GetType(String)))
        _PropertyDescriptors.Add("cust_PhoneDay", New FieldDescriptor(CustomersBOFieldNames.cust_PhoneDay, GetType(String)))
        _PropertyDescriptors.Add("cust_PhoneDayType", New FieldDescriptor(CustomersBOFieldNames.cust_PhoneDayType, GetType(Int32)))
        _PropertyDescriptors.Add("cust_PhoneNight", New FieldDescriptor(CustomersBOFieldNames.cust_PhoneNight, GetType(String)))
        _PropertyDescriptors.Add("cust_PhoneNightType", New FieldDescriptor(CustomersBOFieldNames.cust_PhoneNightType, GetType(Int32)))
        _PropertyDescriptors.Add("cust_Created", New FieldDescriptor(CustomersBOFieldNames.cust_Created, GetType(DateTime)))
        _PropertyDescriptors.Add("cust_Version", New FieldDescriptor(CustomersBOFieldNames.cust_Version, GetType(Int32)))
        ' Last descriptor; CUSTOM_FIELD gets none because FieldDescriptor cannot read or write it.
        _PropertyDescriptors.Add("cust_Bin", New FieldDescriptor(CustomersBOFieldNames.cust_Bin, GetType(Byte())))

        ' FIELD NAMES GETS ADDED HERE SO CAN IGNORE GENERATED CODE
        _AllFieldsList = New List(Of String)(CustomersBOFieldNames.CUSTOM_FIELD)
        ' Names are added in column order. List.Add does not reject duplicates, so a repeated name
        ' would appear twice.
        _AllFieldsList.Add("cust_pk")
        _AllFieldsList.Add("cust_Company")
        _AllFieldsList.Add("cust_Prefix")
        _AllFieldsList.Add("cust_FirstName")
        _AllFieldsList.Add("cust_MiddleName")
        _AllFieldsList.Add("cust_LastName")
        _AllFieldsList.Add("cust_Suffix")
        _AllFieldsList.Add("cust_Address1")
        _AllFieldsList.Add("cust_Address2")
        _AllFieldsList.Add("cust_City")
        _AllFieldsList.Add("cust_State")
        _AllFieldsList.Add("cust_Postal")
        _AllFieldsList.Add("cust_Country")
        _AllFieldsList.Add("cust_Email")
        _AllFieldsList.Add("cust_PhoneDay")
        _AllFieldsList.Add("cust_PhoneDayType")
        _AllFieldsList.Add("cust_PhoneNight")
        _AllFieldsList.Add("cust_PhoneNightType")
        _AllFieldsList.Add("cust_Created")
        _AllFieldsList.Add("cust_Version")
        _AllFieldsList.Add("cust_Bin")


        ' FIELD DB TYPES GETS ADDED HERE SO CAN IGNORE GENERATED CODE
        _FieldDbTypes = New Dictionary(Of String, DbType)(CustomersBOFieldNames.CUSTOM_FIELD)
        ' Dictionary.Add throws on a duplicate key. Inside a shared constructor that turns into a
        ' TypeInitializationException, and every later use of CustomersBO fails.
        _FieldDbTypes.Add("cust_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("cust_Company", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_Prefix", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_FirstName", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_MiddleName", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_LastName", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_Suffix", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_Address1", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_Address2", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_City", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_State", System.Data.DbType.String)
        ' AnsiString is ADO.NET's non-Unicode text type, while String is Unicode; cust_Postal,
        ' cust_Email, cust_PhoneDay and cust_PhoneNight are the only AnsiString columns.
        _FieldDbTypes.Add("cust_Postal", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_Country", System.Data.DbType.String)
        _FieldDbTypes.Add("cust_Email", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_PhoneDay", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_PhoneDayType", System.Data.DbType.Int32)
        _FieldDbTypes.Add("cust_PhoneNight", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_PhoneNightType", System.Data.DbType.Int32)
        _FieldDbTypes.Add("cust_Created", System.Data.DbType.DateTime)
        _FieldDbTypes.Add("cust_Version", System.Data.DbType.Int32)
        ' The Byte() column maps to DbType.Binary.
        _FieldDbTypes.Add("cust_Bin", System.Data.DbType.Binary)

        ' ADD FIELD ENUMS HERE SO CAN IGNORE GENERATED CODE
        _FieldEnums = New BusinessLayerFieldEnumDictionary(22)
        ' Unlike the other tables, this one also gets CUSTOM_FIELD, giving 22 entries; the
        ' capacity of 22 given above matches that count.
        _FieldEnums.Add("cust_pk", CustomersBOFieldNames.cust_pk)
        _FieldEnums.Add("cust_Company", CustomersBOFieldNames.cust_Company)
        _FieldEnums.Add("cust_Prefix", CustomersBOFieldNames.cust_Prefix)
        _FieldEnums.Add("cust_FirstName", CustomersBOFieldNames.cust_FirstName)
        _FieldEnums.Add("cust_MiddleName", CustomersBOFieldNames.cust_MiddleName)
        _FieldEnums.Add("cust_LastName", CustomersBOFieldNames.cust_LastName)
        _FieldEnums.Add("cust_Suffix", CustomersBOFieldNames.cust_Suffix)
        _FieldEnums.Add("cust_Address1", CustomersBOFieldNames.cust_Address1)
        _FieldEnums.Add("cust_Address2", CustomersBOFieldNames.cust_Address2)
        _FieldEnums.Add("cust_City", CustomersBOFieldNames.cust_City)
        _FieldEnums.Add("cust_State", CustomersBOFieldNames.cust_State)
        _FieldEnums.Add("cust_Postal", CustomersBOFieldNames.cust_Postal)
        _FieldEnums.Add("cust_Country", CustomersBOFieldNames.cust_Country)
        _FieldEnums.Add("cust_Email", CustomersBOFieldNames.cust_Email)
        _FieldEnums.Add("cust_PhoneDay", CustomersBOFieldNames.cust_PhoneDay)
        _FieldEnums.Add("cust_PhoneDayType", CustomersBOFieldNames.cust_PhoneDayType)
        _FieldEnums.Add("cust_PhoneNight", CustomersBOFieldNames.cust_PhoneNight)
        _FieldEnums.Add("cust_PhoneNightType", CustomersBOFieldNames.cust_PhoneNightType)
        _FieldEnums.Add("cust_Created", CustomersBOFieldNames.cust_Created)
        _FieldEnums.Add("cust_Version", CustomersBOFieldNames.cust_Version)
        _FieldEnums.Add("cust_Bin", CustomersBOFieldNames.cust_Bin)
        ' The only place CUSTOM_FIELD is given a name in any table.
        _FieldEnums.Add("CUSTOM_FIELD", CustomersBOFieldNames.CUSTOM_FIELD)


        'ADD FEILD LENGTHS HERE SO CAN IGNORE GENERATED CODE
        _FieldLengths = New Dictionary(Of String, Integer)(CustomersBOFieldNames.CUSTOM_FIELD)
        ' String columns carry their length here; cust_pk and the other Int32 and DateTime columns
        ' carry 0.
        _FieldLengths.Add("cust_pk", 0)
        _FieldLengths.Add("cust_Company", 150)
        _FieldLengths.Add("cust_Prefix", 20)
        _FieldLengths.Add("cust_FirstName", 60)
        _FieldLengths.Add("cust_MiddleName", 60)
        _FieldLengths.Add("cust_LastName", 60)
        _FieldLengths.Add("cust_Suffix", 20)
        _FieldLengths.Add("cust_Address1", 150)
        _FieldLengths.Add("cust_Address2", 150)
        _FieldLengths.Add("cust_City", 60)
        _FieldLengths.Add("cust_State", 128)
        _FieldLengths.Add("cust_Postal", 20)
        _FieldLengths.Add("cust_Country", 120)
        _FieldLengths.Add("cust_Email", 100)
        _FieldLengths.Add("cust_PhoneDay", 20)
        _FieldLengths.Add("cust_PhoneDayType", 0)
        _FieldLengths.Add("cust_PhoneNight", 20)
        _FieldLengths.Add("cust_PhoneNightType", 0)
        _FieldLengths.Add("cust_Created", 0)
        _FieldLengths.Add("cust_Version", 0)
        ' cust_Bin is the only column with -1.
        _FieldLengths.Add("cust_Bin", -1)

        ' ADD FEILD DataTypeEnums HERE SO CAN IGNORE GENERATED CODE
        _FieldNativeDbTypes = New Dictionary(Of String, Integer)(CustomersBOFieldNames.CUSTOM_FIELD)
        ' The codes follow the DbType groups above: 8 for every Int32 column, 12 for every String
        ' column, 22 for the four AnsiString columns, 4 for cust_Created and 21 for cust_Bin.
        _FieldNativeDbTypes.Add("cust_pk", 8)
        _FieldNativeDbTypes.Add("cust_Company", 12)
        _FieldNativeDbTypes.Add("cust_Prefix", 12)
        _FieldNativeDbTypes.Add("cust_FirstName", 12)
        _FieldNativeDbTypes.Add("cust_MiddleName", 12)
        _FieldNativeDbTypes.Add("cust_LastName", 12)
        _FieldNativeDbTypes.Add("cust_Suffix", 12)
        _FieldNativeDbTypes.Add("cust_Address1", 12)
        _FieldNativeDbTypes.Add("cust_Address2", 12)
        _FieldNativeDbTypes.Add("cust_City", 12)
        _FieldNativeDbTypes.Add("cust_State", 12)
        _FieldNativeDbTypes.Add("cust_Postal", 22)
        _FieldNativeDbTypes.Add("cust_Country", 12)
        _FieldNativeDbTypes.Add("cust_Email", 22)
        _FieldNativeDbTypes.Add("cust_PhoneDay", 22)
        _FieldNativeDbTypes.Add("cust_PhoneDayType", 8)
        _FieldNativeDbTypes.Add("cust_PhoneNight", 22)
        _FieldNativeDbTypes.Add("cust_PhoneNightType", 8)
        _FieldNativeDbTypes.Add("cust_Created", 4)
        _FieldNativeDbTypes.Add("cust_Version", 8)
        ' Last entry; the dictionary ends with 21 entries, one per column.
        _FieldNativeDbTypes.Add("cust_Bin", 21)



        ' ADD PERMISSION KEYS HERE SO CAN IGNORE GENERATED CODE
        _FieldPermissionKeys = New Dictionary(Of String, String)(CustomersBOFieldNames.CUSTOM_FIELD)

    End Sub 'New

    ' Constructor
    'This code was NOT generated - it may be modified by the developer.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' By the time this runs the shared constructor has already filled every shared table, so
        ' instance code can rely on them.
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        AddHandlers()

    End Sub 'New

    ''' <summary>
    ''' Designer form of the constructor. Container must not be Nothing, or Container.Add throws
    ''' before handlers are wired.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As IContainer)
        ' Runs the base constructor before the object joins the container.
        MyBase.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
        InitializeComponent()

        ' Wired last, after InitializeComponent, matching the parameterless constructor.
        AddHandlers()

    End Sub

    ''' <summary>
    ''' Rebuilds an object from serialized data; the base constructor restores state from info and
    ''' context.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

        InitializeComponent()

        ' Called here too, so an object rebuilt from serialized data gets the same handlers as one
        ' made with New.
        AddHandlers()
    End Sub


#Region " Your custom code "

    ''' <summary>
    ''' Adds all the event handlers to the Business Layer class.
    ''' </summary>
    Private Sub AddHandlers()

        ' Subscribes the handler that base-class rule checking raises for the current row.
        AddHandler Me.CheckRulesOnCurrentRow, AddressOf Me.CustomersBO_CheckRulesOnCurrentRow
        ' Subscribes the handler for the base SetDefaultValues event; a second AddHandlers call on
        ' the same object would subscribe each handler twice.
        AddHandler Me.SetDefaultValues, AddressOf Me.CustomersBO_SetDefaultValues

    End Sub 'AddHandlers

    ''' <summary>
    ''' Fills the datatable with the top 100 records
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FillTop100()
        ' Passes a fixed query with TOP 100 and no ORDER BY, so which rows come back, up to 100,
        ' is left to the database; an empty table yields no rows.
        Me.FillDataTable("SELECT TOP 100 * FROM Customers")
    End Sub 'FillTop100

#Region " Business Object Rule Handlers "

    ''' <summary>
    ''' Runs for each CheckRulesOnCurrentRow event; rule code here can report failures through the
    ''' AddBrokenRule and AddBrokenRuleByKey overloads above.
    ''' </summary>
    Private Sub CustomersBO_CheckRulesOnCurrentRow(ByVal e As CheckRulesEventArgs)

    End Sub 'CustomersBO_CheckRulesOnCurrentRow

    ''' <summary>
    ''' Runs for each SetDefaultValues event raised by the base class.
    ''' </summary>
    Private Sub CustomersBO_SetDefaultValues()

    End Sub 'CustomersBO_SetDefaultValues

#End Region ' Business Object Rule Handlers

#End Region ' Your Custom Code

End Class
