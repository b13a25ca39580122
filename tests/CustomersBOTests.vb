''' <summary>
''' Each test builds the shared sample database with a known number of customers, loads it with
''' FillTop100 and reads the loaded rows through the typed field properties, which always act on the
''' row at CurrentRowIndex. Customer n is made from n alone, so every expected value can be worked
''' out from the key that was read. The last test needs no database: it only checks the constructor
''' that takes a container.
''' </summary>
Public Class CustomersBOTests

    <Fact>
    Public Sub FillTop100OnAnEmptyTableGivesNoRows()
        CreateDatabase(0)
        Dim Customers As New CustomersBO()
        Customers.FillTop100()
        Assert.Equal(0, Customers.Count)
    End Sub ' FillTop100OnAnEmptyTableGivesNoRows

    <Fact>
    Public Sub FillTop100GivesEveryCustomerWithTheTypesOfItsFields()
        CreateDatabase(3)
        Dim Customers As New CustomersBO()
        Customers.FillTop100()
        Dim Keys As New List(Of Integer)
        For Index As Integer = 0 To Customers.Count - 1
            Customers.CurrentRowIndex = Index
            Dim Number As Integer = Customers.cust_pk
            Keys.Add(Number)
            Assert.Equal("Company " & Number, Customers.cust_Company)
            Assert.Equal("Last " & Number, Customers.cust_LastName)
            Assert.Equal(Number & "@example.com", Customers.cust_Email)
            Assert.Equal(Number, Customers.cust_PhoneDayType)
            Assert.Equal(FirstCreated.AddDays(Number), Customers.cust_Created)
            Assert.Equal(New Byte() {CByte(Number), 255}, Customers.cust_Bin)
        Next
        ' The rows come back in no order the test fixes, so the keys are sorted before they are
        ' compared.
        Keys.Sort()
        Assert.Equal({1, 2, 3}, Keys)
    End Sub ' FillTop100GivesEveryCustomerWithTheTypesOfItsFields

    <Fact>
    Public Sub FillTop100StopsAtOneHundred()
        CreateDatabase(150)
        Dim Customers As New CustomersBO()
        Customers.FillTop100()
        Assert.Equal(100, Customers.Count)
    End Sub ' FillTop100StopsAtOneHundred

    <Fact>
    Public Sub TypedPropertyWritesTheCurrentRowAndDBNullThrows()
        CreateDatabase(2)
        Dim Customers As New CustomersBO()
        Customers.FillTop100()
        ' Row 1 is the second of the two customers, so this shows that the typed setter writes the
        ' current row and not the first one.
        Customers.CurrentRowIndex = 1
        Customers.cust_LastName = "Smith"
        Assert.Equal(Of Object)("Smith", Customers.CurrentRow("cust_LastName"))
        Assert.Equal("Smith", Customers.cust_LastName)
        ' No customer is given a middle name, so the field holds DBNull, and the typed getter
        ' throws when it casts that value.
        Assert.Throws(Of InvalidCastException)(Function() Customers.cust_MiddleName)
    End Sub ' TypedPropertyWritesTheCurrentRowAndDBNullThrows

    <Fact>
    Public Sub ContainerHoldsTheObjectAndDisposesIt()
        ' Disposing the container must dispose every component it holds, so the Disposed handler
        ' shows that the constructor registered the business object.
        Dim Components As New Container()
        Dim Customers As New CustomersBO(Components)
        Dim Disposed As Boolean = False
        AddHandler Customers.Disposed, Sub() Disposed = True
        Assert.Same(Customers, Components.Components(0))
        Components.Dispose()
        Assert.True(Disposed)
    End Sub ' ContainerHoldsTheObjectAndDisposesIt

End Class
