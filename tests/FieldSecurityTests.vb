''' <summary>
''' These tests go through the field descriptors that TypeDescriptor gets from the business object's
''' description provider, and through GetFieldPermission. GetFieldPermission starts from Granted, or
''' from the signed-in user's permission when the field has a permission key. It then hands a typed
''' CheckFieldSecurity argument to the handlers and returns the permission as they leave it.
''' </summary>
Public Class FieldSecurityTests

    <Fact>
    Public Sub BindingByNameReadsAndWritesTheCurrentRow()
        ' Add builds the table from the schema, so the descriptors can read and write a row
        ' without any database.
        Dim Customers As New CustomersBO()
        Customers.Add()
        Dim Fields As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Customers)
        ' The provider replaces the class's own properties with the business object's field
        ' descriptors, one for each field. The table built by Add also has 21 columns.
        Assert.Equal(21, Fields.Count)
        Dim LastName As PropertyDescriptor = Fields("cust_LastName")
        Assert.Equal(GetType(String), LastName.PropertyType)
        Assert.False(LastName.IsReadOnly)
        LastName.SetValue(Customers, "Smith")
        Assert.Equal(Of Object)("Smith", Customers.CurrentRow("cust_LastName"))
        Customers.cust_LastName = "Jones"
        Assert.Equal(Of Object)("Jones", LastName.GetValue(Customers))
    End Sub ' BindingByNameReadsAndWritesTheCurrentRow

    <Fact>
    Public Sub HandlerGetsTheTypedFieldAndItsDenialIsReturned()
        Dim Customers As New CustomersBO()
        ' cust_Email has no permission key and no handler is attached yet, so the starting value
        ' of Granted is returned unchanged.
        Assert.Equal(PermissionInfo.Granted, Customers.GetFieldPermission("cust_Email"))
        ' Field starts as CUSTOM_FIELD, so the final check can only pass if the handler received
        ' the real field.
        Dim Field As CustomersBO.CustomersBOFieldNames = CustomersBO.CustomersBOFieldNames.CUSTOM_FIELD
        AddHandler Customers.CheckFieldSecurity,
            Sub(sender, e)
                Field = e.Field
                e.Permission = PermissionInfo.Denied
            End Sub
        Assert.Equal(PermissionInfo.Denied, Customers.GetFieldPermission("cust_Email"))
        Assert.Equal(CustomersBO.CustomersBOFieldNames.cust_Email, Field)
    End Sub ' HandlerGetsTheTypedFieldAndItsDenialIsReturned

    <Fact>
    Public Sub PermissionKeyTakesTheSignedInUsersPermission()
        Dim Customers As New CustomersBO()
        Customers.FieldPermissionKeys.Add("cust_Bin", "ViewBin")
        Try
            ' Once the field has a key, the permission comes from CurrentUser.GetPermission, which
            ' returns Denied for a key the user does not hold.
            Assert.Equal(PermissionInfo.Denied, Customers.GetFieldPermission("cust_Bin"))
            CurrentUser.Permissions("ViewBin") = PermissionInfo.ReadOnly
            Assert.Equal(PermissionInfo.ReadOnly, Customers.GetFieldPermission("cust_Bin"))
        Finally
            ' CurrentUser.Permissions is shared, so both entries are removed to leave the
            ' permissions as they were for the other tests.
            Customers.FieldPermissionKeys.Remove("cust_Bin")
            CurrentUser.Permissions.Remove("ViewBin")
        End Try
    End Sub ' PermissionKeyTakesTheSignedInUsersPermission

    <Fact>
    Public Sub NameThatIsNoFieldArrivesAsCustomField()
        Dim Customers As New CustomersBO()
        Dim Arguments As CheckFieldSecurityEventArgs(Of CustomersBO.CustomersBOFieldNames) = Nothing
        AddHandler Customers.CheckFieldSecurity, Sub(sender, e) Arguments = e
        ' The name is not in FieldEnums, so the handler receives the CUSTOM_FIELD enum value and
        ' the name is passed in CustomField.
        Customers.GetFieldPermission("cust_FullName")
        Assert.Equal(CustomersBO.CustomersBOFieldNames.CUSTOM_FIELD, Arguments.Field)
        Assert.Equal("cust_FullName", Arguments.CustomField)
    End Sub ' NameThatIsNoFieldArrivesAsCustomField

End Class
