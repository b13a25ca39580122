' Stand-in for the business-layer framework that CustomersBO is written on; that framework can't
' be had here. These are the smaller types that CustomersBO names.
Namespace MicroFour.StrataFrame.Business

    ''' <summary>
    ''' The names of the fields that must hold a value.
    ''' </summary>
    Public Class RequiredFieldsCollection
        Inherits System.Collections.ObjectModel.Collection(Of String)
    End Class

    Public Interface IBusinessParentRelationship
    End Interface

    Public Class BusinessLayerFieldEnumDictionary
        Inherits Dictionary(Of String, System.Enum)

        Public Sub New(ByVal capacity As Integer)
            MyBase.New(capacity)
        End Sub 'New
    End Class

    Public Class PropertyDescriptorDictionary
        Inherits Dictionary(Of String, PropertyDescriptor)

        Public Sub New(ByVal capacity As Integer)
            MyBase.New(capacity)
        End Sub 'New
    End Class

    ''' <summary>
    ''' Describes one field of a business object; the business object's own subclass reads and
    ''' writes the value.
    ''' </summary>
    Public MustInherit Class FieldPropertyDescriptor(Of T)
        Inherits PropertyDescriptor

        Public Sub New(ByVal field As T, ByVal fieldType As System.Type)
            MyBase.New(field.ToString(), Nothing)
            Me.Field = field
            Me.PropertyType = fieldType
        End Sub 'New

        Public ReadOnly Property Field() As T

        Public Overrides ReadOnly Property IsReadOnly() As Boolean
            Get
                Return False
            End Get
        End Property ' IsReadOnly

        Public Overrides ReadOnly Property PropertyType() As System.Type

        Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
            Return False
        End Function ' CanResetValue

        Public Overrides Sub ResetValue(ByVal component As Object)
        End Sub ' ResetValue

        Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
            Return False
        End Function ' ShouldSerializeValue
    End Class

    Public Class BusinessLayerException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub 'New
    End Class

    Public Class CheckRulesEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A rule that a field breaks, and its message.
    ''' </summary>
    Public Class BrokenRule

        Public Sub New(ByVal FieldName As String, ByVal Message As String)
            Me.FieldName = FieldName
            Me.Message = Message
        End Sub 'New

        Public ReadOnly Property FieldName() As String
        Public ReadOnly Property Message() As String
    End Class

    Public Class CheckFieldSecurityEventArgsBase
        Inherits EventArgs

        Public Sub New(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As PermissionInfo)
            Me.Field = Field
            Me.CustomField = CustomField
            Me.PermissionKey = PermissionKey
            Me.Permission = Perm
        End Sub 'New

        Public ReadOnly Property Field() As System.Enum

        ''' <summary>
        ''' The name asked for, where it is no field of the business object.
        ''' </summary>
        Public ReadOnly Property CustomField() As String
        Public ReadOnly Property PermissionKey() As String

        ''' <summary>
        ''' The permission on the field; a handler may change it.
        ''' </summary>
        Public Property Permission() As PermissionInfo
    End Class

    Public Class CheckFieldSecurityEventArgs(Of T)
        Inherits CheckFieldSecurityEventArgsBase

        Public Sub New(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As PermissionInfo)
            MyBase.New(Field, CustomField, PermissionKey, Perm)
        End Sub 'New

        ''' <summary>
        ''' The field as the business object's field enum.
        ''' </summary>
        Public Shadows ReadOnly Property Field() As T
            Get
                Return CType(CObj(MyBase.Field), T)
            End Get
        End Property ' Field
    End Class

End Namespace

Namespace MicroFour.StrataFrame.Security

    ''' <summary>
    ''' Whether access to a field is granted, read-only or denied.
    ''' </summary>
    Public Enum PermissionInfo
        Granted
        [ReadOnly]
        Denied
    End Enum

    ''' <summary>
    ''' A plain stand-in for the framework's security module: the signed-in user's permissions,
    ''' by permission key, as a caller fills them.
    ''' </summary>
    Public NotInheritable Class CurrentUser

        Public Shared ReadOnly Property Permissions() As New Dictionary(Of String, PermissionInfo)

        ''' <summary>
        ''' The user's permission for the key; denied where the user holds none.
        ''' </summary>
        Public Shared Function GetPermission(ByVal PermissionKey As String) As PermissionInfo
            Dim Perm As PermissionInfo
            If Permissions.TryGetValue(PermissionKey, Perm) Then Return Perm
            Return PermissionInfo.Denied
        End Function ' GetPermission
    End Class

End Namespace

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    ''' <summary>
    ''' Marks a business object's field for the field editors of the framework's forms.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property)>
    Public Class BusinessFieldDisplayInEditorAttribute
        Inherits Attribute
    End Class

End Namespace
