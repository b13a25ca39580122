''' <summary>
''' A CustomersBO whose default-value and rule handlers are written as CustomersBO's own would be.
''' </summary>
Public Class RuledCustomersBO
    Inherits CustomersBO

    ''' <summary>
    ''' The handlers are attached in each instance's constructor, so every RuledCustomersBO raises
    ''' its own defaults and rules.
    ''' </summary>
    Public Sub New()
        AddHandler Me.SetDefaultValues, AddressOf Me.RuledCustomersBO_SetDefaultValues
        AddHandler Me.CheckRulesOnCurrentRow, AddressOf Me.RuledCustomersBO_CheckRulesOnCurrentRow
    End Sub 'New

    Private Sub RuledCustomersBO_SetDefaultValues()
        ' Add raises SetDefaultValues after it makes the new row current, so this writes the
        ' country of the new row.
        Me.cust_Country = "USA"
    End Sub 'RuledCustomersBO_SetDefaultValues

    Private Sub RuledCustomersBO_CheckRulesOnCurrentRow(ByVal e As CheckRulesEventArgs)
        ' CheckRules sets CurrentRowIndex before it raises the event, so CurrentRow is the row
        ' being checked. This rule runs before the last-name rule, which fixes the order in which
        ' the two are reported.
        If IsDBNull(CurrentRow("cust_Email")) Then AddBrokenRule(CustomersBOFieldNames.cust_Email, "The e-mail is required.")
        ' AddBrokenRuleByKey stores the key itself as the message.
        If IsDBNull(CurrentRow("cust_LastName")) Then AddBrokenRuleByKey(CustomersBOFieldNames.cust_LastName, "LastNameRequired")
    End Sub 'RuledCustomersBO_CheckRulesOnCurrentRow

End Class

Public Class RulesTests

    <Fact>
    Public Sub AddGivesANewCurrentRowWithItsDefaultValues()
        CreateDatabase(2)
        Dim Customers As New RuledCustomersBO()
        Customers.FillTop100()
        ' Two loaded rows plus the added row give a Count of 3. The new row is current at index 2,
        ' and its key stays DBNull because nothing writes it.
        Customers.Add()
        Assert.Equal(3, Customers.Count)
        Assert.Equal(2, Customers.CurrentRowIndex)
        Assert.Equal(21, Customers.CurrentRow.Table.Columns.Count)
        Assert.True(IsDBNull(Customers.CurrentRow("cust_pk")))
        Assert.Equal("USA", Customers.cust_Country)
    End Sub ' AddGivesANewCurrentRowWithItsDefaultValues

    <Fact>
    Public Sub CheckRulesBreaksOnAnEmptyRequiredField()
        Dim Customers As New CustomersBO()
        ' Without a required field, CheckRules adds no rule of its own for a plain CustomersBO.
        Customers.RequiredFields.Add("cust_LastName")
        Customers.Add()
        Assert.False(Customers.CheckRules())
        Assert.Equal("cust_LastName", Assert.Single(Customers.BrokenRules).FieldName)
        ' An empty string counts as missing in the same way as DBNull.
        Customers.cust_LastName = ""
        Assert.False(Customers.CheckRules())
        Customers.cust_LastName = "Smith"
        ' CheckRules clears BrokenRules at the start of each call, so the rules from the earlier
        ' calls are gone.
        Assert.True(Customers.CheckRules())
        Assert.Empty(Customers.BrokenRules)
    End Sub ' CheckRulesBreaksOnAnEmptyRequiredField

    <Fact>
    Public Sub RuleHandlerRunsOnEveryRowAndKeepsTheTypedFields()
        CreateDatabase(1)
        Dim Customers As New RuledCustomersBO()
        Customers.FillTop100()
        Customers.Add()
        Customers.CurrentRowIndex = 0
        Assert.False(Customers.CheckRules())
        ' CheckRules moves through every row but afterwards restores the index the caller had set.
        Assert.Equal(0, Customers.CurrentRowIndex)
        Assert.Collection(Customers.BrokenRules,
            Sub(Rule)
                Assert.Equal("cust_Email", Rule.FieldName)
                Assert.Equal("The e-mail is required.", Rule.Message)
            End Sub,
            Sub(Rule)
                Assert.Equal("cust_LastName", Rule.FieldName)
                Assert.Equal("LastNameRequired", Rule.Message)
            End Sub)
    End Sub ' RuleHandlerRunsOnEveryRowAndKeepsTheTypedFields

End Class
