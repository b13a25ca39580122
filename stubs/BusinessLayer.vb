' Stand-in for the business-layer framework that CustomersBO is written on; that framework can't
' be had here. Its data access hands the SQL on to SQLite (Microsoft.Data.Sqlite) in place of
' SQL Server.

Namespace MicroFour.StrataFrame.Business

    ''' <summary>
    ''' The base of a business object: the rows of one table, one of them current.
    ''' </summary>
    <TypeDescriptionProvider(GetType(BusinessLayerTypeDescriptionProvider))>
    Public MustInherit Class BusinessLayer
        Inherits Component
        Implements ISerializable

        Private _DataTable As DataTable
        Private _RequiredFields As New RequiredFieldsCollection()
        Private _ParentRelationship As IBusinessParentRelationship

        Public Event CheckRulesOnCurrentRow(ByVal e As CheckRulesEventArgs)
        Public Event SetDefaultValues()

        Public Sub New()
            MyBase.New()
        End Sub 'New

        ''' <summary>
        ''' Restores the rows and the current row index that GetObjectData stored.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New()
            _DataTable = CType(info.GetValue("DataTable", GetType(DataTable)), DataTable)
            CurrentRowIndex = info.GetInt32("CurrentRowIndex")
        End Sub 'New

        ' GetObjectData
        Public Overridable Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
            info.AddValue("DataTable", _DataTable)
            info.AddValue("CurrentRowIndex", CurrentRowIndex)
        End Sub ' GetObjectData

        Protected MustOverride ReadOnly Property AllFieldNames() As String
        Public MustOverride ReadOnly Property Database() As String
        Public MustOverride ReadOnly Property PrimaryKeyFields() As String()
        Public MustOverride ReadOnly Property TableName() As String
        Public MustOverride ReadOnly Property TableSchema() As String
        Protected MustOverride Function CreateTableSchema() As DataColumn()
        Public MustOverride ReadOnly Property AllFieldsList() As List(Of String)
        Public MustOverride ReadOnly Property FieldDbTypes() As Dictionary(Of String, DbType)
        Public MustOverride ReadOnly Property FieldEnums() As BusinessLayerFieldEnumDictionary
        Public MustOverride ReadOnly Property FieldLengths() As Dictionary(Of String, Integer)
        Public MustOverride ReadOnly Property FieldNativeDbTypes() As Dictionary(Of String, Integer)
        Public MustOverride ReadOnly Property FieldPermissionKeys() As Dictionary(Of String, String)
        Public MustOverride Function GetFieldEnumType() As System.Type
        Protected MustOverride Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As PermissionInfo) As CheckFieldSecurityEventArgsBase
        Protected MustOverride Sub OnCheckFieldSecurity(ByVal e As CheckFieldSecurityEventArgsBase)
        Protected MustOverride ReadOnly Property AreCustomDescriptorsEvaluated() As Boolean
        Protected Friend MustOverride ReadOnly Property PropertyDescriptors() As PropertyDescriptorDictionary

        Public Overridable Property RequiredFields() As RequiredFieldsCollection
            Get
                Return _RequiredFields
            End Get
            Set(ByVal Value As RequiredFieldsCollection)
                _RequiredFields = Value
            End Set
        End Property ' RequiredFields

        Public Overridable Property ParentRelationship() As IBusinessParentRelationship
            Get
                Return _ParentRelationship
            End Get
            Set(ByVal Value As IBusinessParentRelationship)
                _ParentRelationship = Value
            End Set
        End Property ' ParentRelationship

        ''' <summary>
        ''' The index of the current row; set it to walk the rows.
        ''' </summary>
        Public Property CurrentRowIndex() As Integer

        ''' <summary>
        ''' The number of rows loaded.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                If _DataTable Is Nothing Then Return 0
                Return _DataTable.Rows.Count
            End Get
        End Property ' Count

        Public ReadOnly Property CurrentRow() As DataRow
            Get
                Return _DataTable.Rows(CurrentRowIndex)
            End Get
        End Property ' CurrentRow

        ''' <summary>
        ''' Runs the SQL on the SQLite file named after Database in the working directory and loads
        ''' its rows; T-SQL's SELECT TOP n becomes SQLite's LIMIT n. The first row becomes current.
        ''' </summary>
        Protected Sub FillDataTable(ByVal SqlText As String)
            Dim Top As Match = Regex.Match(SqlText, "^\s*SELECT\s+TOP\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Top.Success Then SqlText = "SELECT " & Top.Groups(2).Value & " LIMIT " & Top.Groups(1).Value
            Dim Table As DataTable = NewDataTable()
            Using Connection As New SqliteConnection("Data Source=" & Database & ".db")
                Connection.Open()
                Using Command As New SqliteCommand(SqlText, Connection), Reader As SqliteDataReader = Command.ExecuteReader()
                    While Reader.Read()
                        Dim Row As DataRow = Table.NewRow()
                        For Index As Integer = 0 To Reader.FieldCount - 1
                            Row(Reader.GetName(Index)) = Reader.GetValue(Index)
                        Next
                        Table.Rows.Add(Row)
                    End While
                End Using
            End Using
            Table.AcceptChanges()
            _DataTable = Table
            CurrentRowIndex = 0
        End Sub ' FillDataTable

        ' NewDataTable
        Private Function NewDataTable() As DataTable
            Dim Table As New DataTable(TableName)
            Table.Columns.AddRange(CreateTableSchema())
            Return Table
        End Function ' NewDataTable

        ''' <summary>
        ''' The rules that the last CheckRules found broken.
        ''' </summary>
        Public ReadOnly Property BrokenRules() As New List(Of BrokenRule)

        ''' <summary>
        ''' Appends a new row, makes it current and raises SetDefaultValues.
        ''' </summary>
        Public Sub Add()
            If _DataTable Is Nothing Then _DataTable = NewDataTable()
            _DataTable.Rows.Add(_DataTable.NewRow())
            CurrentRowIndex = _DataTable.Rows.Count - 1
            RaiseEvent SetDefaultValues()
        End Sub ' Add

        ''' <summary>
        ''' Checks every row in turn: each required field must hold a value, and the
        ''' CheckRulesOnCurrentRow handlers add their own rules. Returns True when no rule is broken.
        ''' </summary>
        Public Function CheckRules() As Boolean
            BrokenRules.Clear()
            Dim CurrentIndex As Integer = CurrentRowIndex
            For Index As Integer = 0 To Count - 1
                CurrentRowIndex = Index
                For Each FieldName As String In RequiredFields
                    Dim Value As Object = CurrentRow(FieldName)
                    If IsDBNull(Value) OrElse (TypeOf Value Is String AndAlso CStr(Value) = "") Then
                        AddBrokenRule(FieldName, FieldName & " is required.")
                    End If
                Next
                RaiseEvent CheckRulesOnCurrentRow(New CheckRulesEventArgs())
            Next
            CurrentRowIndex = CurrentIndex
            Return BrokenRules.Count = 0
        End Function ' CheckRules

        ''' <summary>
        ''' The permission on a field, by its name: the signed-in user's for the field's permission
        ''' key (granted where it has none), as the CheckFieldSecurity handlers leave it.
        ''' </summary>
        Public Function GetFieldPermission(ByVal FieldName As String) As PermissionInfo
            Dim Field As System.Enum = Nothing
            Dim CustomField As String = ""
            If Not FieldEnums.TryGetValue(FieldName, Field) Then
                Field = FieldEnums("CUSTOM_FIELD")
                CustomField = FieldName
            End If
            Dim PermissionKey As String = Nothing
            If Not FieldPermissionKeys.TryGetValue(FieldName, PermissionKey) Then PermissionKey = ""
            Dim Perm As PermissionInfo = If(PermissionKey = "", PermissionInfo.Granted, CurrentUser.GetPermission(PermissionKey))
            Dim e As CheckFieldSecurityEventArgsBase = CreateNewFieldSecurityEventArgs(Field, CustomField, PermissionKey, Perm)
            OnCheckFieldSecurity(e)
            Return e.Permission
        End Function ' GetFieldPermission

        Protected Sub AddBrokenRule(ByVal Field As System.Enum, ByVal ErrorMessage As String)
            AddBrokenRule(Field.ToString(), ErrorMessage)
        End Sub ' AddBrokenRule

        Protected Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
            BrokenRules.Add(New BrokenRule(FieldName, ErrorMessage))
        End Sub ' AddBrokenRule

        ''' <summary>
        ''' The stand-in has no store of messages, so the key stands as the message.
        ''' </summary>
        Protected Sub AddBrokenRuleByKey(ByVal Field As System.Enum, ByVal ErrorMessageKey As String)
            AddBrokenRule(Field.ToString(), ErrorMessageKey)
        End Sub ' AddBrokenRuleByKey

        Protected Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
            AddBrokenRule(FieldName, ErrorMessageKey)
        End Sub ' AddBrokenRuleByKey

    End Class

    ''' <summary>
    ''' Hands a form's binding the field descriptors of a business object in place of its
    ''' properties.
    ''' </summary>
    Friend Class BusinessLayerTypeDescriptionProvider
        Inherits TypeDescriptionProvider

        Public Sub New()
            MyBase.New(TypeDescriptor.GetProvider(GetType(Component)))
        End Sub 'New

        Public Overrides Function GetTypeDescriptor(ByVal objectType As System.Type, ByVal instance As Object) As ICustomTypeDescriptor
            Dim Descriptor As ICustomTypeDescriptor = MyBase.GetTypeDescriptor(objectType, instance)
            If instance Is Nothing Then Return Descriptor
            Return New FieldsTypeDescriptor(Descriptor, CType(instance, BusinessLayer))
        End Function ' GetTypeDescriptor
    End Class

    Friend Class FieldsTypeDescriptor
        Inherits CustomTypeDescriptor

        Private ReadOnly _BusinessObject As BusinessLayer

        Public Sub New(ByVal parent As ICustomTypeDescriptor, ByVal BusinessObject As BusinessLayer)
            MyBase.New(parent)
            _BusinessObject = BusinessObject
        End Sub 'New

        Public Overrides Function GetProperties() As PropertyDescriptorCollection
            Return New PropertyDescriptorCollection(_BusinessObject.PropertyDescriptors.Values.ToArray())
        End Function ' GetProperties

        Public Overrides Function GetProperties(ByVal attributes() As Attribute) As PropertyDescriptorCollection
            Return GetProperties()
        End Function ' GetProperties
    End Class

End Namespace
