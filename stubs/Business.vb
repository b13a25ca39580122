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

        Public Sub New(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo)
        End Sub 'New
    End Class

    Public Class CheckFieldSecurityEventArgs(Of T)
        Inherits CheckFieldSecurityEventArgsBase

        Public Sub New(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo)
            MyBase.New(Field, CustomField, PermissionKey, Perm)
        End Sub 'New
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
