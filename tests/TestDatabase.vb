' The tests share StrataFrameSample.db in the working directory, so none run at the same time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Makes StrataFrameSample.db anew from src/StrataFrameSample.sql.
''' </summary>
Friend Module TestDatabase

    ''' <summary>
    ''' The day that customer 0 was created; customer n was created n days later.
    ''' </summary>
    Public ReadOnly FirstCreated As New DateTime(2024, 1, 1, 9, 30, 0)

    ''' <summary>
    ''' Creates the Customers table with customers 1 to CustomerCount. Customer n has company
    ''' "Company n", last name "Last n", e-mail "n@example.com", creation date FirstCreated plus n
    ''' days and the bytes {n, 255}; its other text fields hold NULL.
    ''' </summary>
    Public Sub CreateDatabase(ByVal CustomerCount As Integer)
        Using Connection As New SqliteConnection("Data Source=StrataFrameSample.db")
            Connection.Open()
            Using Command As New SqliteCommand("DROP TABLE IF EXISTS Customers;" & File.ReadAllText("StrataFrameSample.sql"), Connection)
                Command.ExecuteNonQuery()
            End Using
            For Number As Integer = 1 To CustomerCount
                Using Command As New SqliteCommand("INSERT INTO Customers (cust_Company, cust_LastName, cust_Email, cust_PhoneDayType, cust_Created, cust_Bin) VALUES ($Company, $LastName, $Email, $PhoneDayType, $Created, $Bin)", Connection)
                    Command.Parameters.AddWithValue("$Company", "Company " & Number)
                    Command.Parameters.AddWithValue("$LastName", "Last " & Number)
                    Command.Parameters.AddWithValue("$Email", Number & "@example.com")
                    Command.Parameters.AddWithValue("$PhoneDayType", Number)
                    Command.Parameters.AddWithValue("$Created", FirstCreated.AddDays(Number))
                    Command.Parameters.AddWithValue("$Bin", New Byte() {CByte(Number Mod 256), 255})
                    Command.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub ' CreateDatabase

End Module
