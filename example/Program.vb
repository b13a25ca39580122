''' <summary>
''' Plays the part of a form: loads the customers of StrataFrameSample.db in the working directory
''' and prints them.
''' </summary>
Module Program

    Sub Main()
        Dim Customers As New CustomersBO()
        Customers.FillTop100()
        For Index As Integer = 0 To Customers.Count - 1
            Customers.CurrentRowIndex = Index
            Console.WriteLine("{0}: {1} {2}, {3}, {4}", Customers.cust_pk, Customers.cust_FirstName, Customers.cust_LastName, Customers.cust_Company, Customers.cust_Email)
        Next
        Console.WriteLine("CheckRules: {0}", Customers.CheckRules())
        If Customers.Count > 0 Then
            Dim LastName As PropertyDescriptor = TypeDescriptor.GetProperties(Customers)("cust_LastName")
            Console.WriteLine("{0} of the current customer, by its descriptor: {1}", LastName.Name, LastName.GetValue(Customers))
        End If
    End Sub ' Main

End Module
