''' <summary>
''' Copies a filled CustomersBO through BinaryFormatter, which stores and restores the table and
''' CurrentRowIndex using BusinessLayer's GetObjectData and its serialization constructor.
''' </summary>
Public Class SerializationTests

    <Fact>
    Public Sub CopyKeepsTheRowsAndTheCurrentRow()
        CreateDatabase(2)
        Dim Customers As New CustomersBO()
        Customers.FillTop100()
        Customers.CurrentRowIndex = 1
        Dim Stream As New MemoryStream()
#Disable Warning SYSLIB0011
        Dim Formatter As New BinaryFormatter()
        Formatter.Serialize(Stream, Customers)
        Stream.Position = 0
        Dim Copy As CustomersBO = CType(Formatter.Deserialize(Stream), CustomersBO)
#Enable Warning SYSLIB0011
        Assert.Equal(2, Copy.Count)
        Assert.Equal(1, Copy.CurrentRowIndex)
        Assert.Equal(Customers.cust_pk, Copy.cust_pk)
        Assert.Equal(Customers.cust_LastName, Copy.cust_LastName)
        Copy.cust_LastName = "Smith"
        Assert.Equal("Smith", Copy.cust_LastName)
        ' Both objects move to row 0, so the check also covers a row other than the one that was
        ' current when the object was copied.
        Copy.CurrentRowIndex = 0
        Customers.CurrentRowIndex = 0
        Assert.Equal(Customers.cust_Email, Copy.cust_Email)
    End Sub ' CopyKeepsTheRowsAndTheCurrentRow

End Class
