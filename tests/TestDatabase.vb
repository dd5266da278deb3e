' A shared in-memory SQLite database made from src/AdventureWorksV3.sql, alive while Keeper is open:
' two sales people and three orders; person 2 has no orders and order 3 no sales person.
Module TestDatabase

    ''' <summary>
    ''' Every connection using this Data Source name with shared cache reaches the same in-memory
    ''' database, which SQLite keeps only while at least one connection to it is open.
    ''' </summary>
    Public Const ProviderConnectionString = "Data Source=AdventureWorksV3Tests;Mode=Memory;Cache=Shared"

    ''' <summary>
    ''' Expected Describe output for each row in key order; an empty field marks a NULL column, such
    ''' as Ann's middle name and bonus.
    ''' </summary>
    Public ReadOnly People As String() = {
        "SalesPerson 1: Ann,,Lee,Sales Rep,2020-03-04 00:00:00,250000,,1234567.8912,0.5",
        "SalesPerson 2: Bob,J,Kim,,,,,,"}

    Public ReadOnly Orders As String() = {
        "SalesOrder 1: 2024-01-02 10:30:00,5,True,AN-1,12.3456,100.25",
        "SalesOrder 2: ,,False,,,",
        "SalesOrder 3: 2024-02-03 00:00:00,1,,AN-3,1,2"}

    ''' <summary>
    ''' Stays open once made, which keeps the in-memory database and its rows alive between
    ''' contexts.
    ''' </summary>
    Private ReadOnly Keeper As SqliteConnection = Create()

    Private Function Create() As SqliteConnection
        DbProviderFactories.RegisterFactory("Microsoft.Data.Sqlite", SqliteFactory.Instance)
        Dim connection As New SqliteConnection(ProviderConnectionString)
        connection.Open()
        ' The schema script is read from the test output folder and must create both tables before
        ' the inserts below.
        Execute(connection, File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "AdventureWorksV3.sql")))
        Const person = "INSERT INTO SalesPerson (SalesPersonID, FirstName, MiddleName, LastName, Title, HireDate, SalesQuota, Bonus, SalesYTD, SalesLastYear) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)"
        Execute(connection, person, 1, "Ann", Nothing, "Lee", "Sales Rep", New DateTime(2020, 3, 4), 250000D, Nothing, 1234567.8912D, 0.5D)
        Execute(connection, person, 2, "Bob", "J", "Kim", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Const order = "INSERT INTO SalesOrder (SalesOrderID, OrderDate, Status, OnlineOrderFlag, AccountNumber, TaxAmt, TotalDue, SalesPersonID) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)"
        ' The last value is SalesPersonID: orders 1 and 2 point at person 1, while order 3 has
        ' none.
        Execute(connection, order, 1, New DateTime(2024, 1, 2, 10, 30, 0), CByte(5), True, "AN-1", 12.3456D, 100.25D, 1)
        Execute(connection, order, 2, Nothing, Nothing, False, Nothing, Nothing, Nothing, 1)
        Execute(connection, order, 3, New DateTime(2024, 2, 3), CByte(1), Nothing, "AN-3", 1D, 2D, Nothing)
        Return connection
    End Function

    Private Sub Execute(connection As SqliteConnection, sql As String, ParamArray values As Object())
        Using command = connection.CreateCommand()
            command.CommandText = sql
            For i = 0 To values.Length - 1
                ' Nothing is bound as DBNull.Value, so a missing value is stored as NULL.
                command.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub

    ' Opens the database from the config file or from a connection string.
    Public Function Open(Optional connectionString As String = Nothing) As AdventureWorksV3
        GC.KeepAlive(Keeper) ' the database exists once Keeper is made
        Return If(connectionString Is Nothing, New AdventureWorksV3(), New AdventureWorksV3(connectionString))
    End Function

    ' Every field of an entity, NULLs as blanks.
    Public Function Describe(person As SalesPerson) As String
        ' Invariant formatting keeps the text the same on any machine culture, so 1234567.8912
        ' keeps its point and HireDate reads 2020-03-04 00:00:00, while a null HireDate formats as
        ' blank.
        Return FormattableString.Invariant($"SalesPerson {person.SalesPersonID}: {person.FirstName},{person.MiddleName},{person.LastName},{person.Title},{person.HireDate:yyyy-MM-dd HH:mm:ss},{person.SalesQuota},{person.Bonus},{person.SalesYTD},{person.SalesLastYear}")
    End Function

    Public Function Describe(order As SalesOrder) As String
        Return FormattableString.Invariant($"SalesOrder {order.SalesOrderID}: {order.OrderDate:yyyy-MM-dd HH:mm:ss},{order.Status},{order.OnlineOrderFlag},{order.AccountNumber},{order.TaxAmt},{order.TotalDue}")
    End Function

End Module
