' The host's part: registers the SQLite provider, opens the database and prints every row.
Module Program

    Sub Main(args As String())
        ' Comes before the context is made, because a connection string's provider keyword is
        ' looked up by this invariant name.
        DbProviderFactories.RegisterFactory("Microsoft.Data.Sqlite", Microsoft.Data.Sqlite.SqliteFactory.Instance)
        ' With no argument the parameterless constructor is used; otherwise the first argument is
        ' the whole connection string, such as provider=Microsoft.Data.Sqlite;provider connection
        ' string="Data Source=...".
        Dim db = If(args.Length = 0, New AdventureWorksV3(), New AdventureWorksV3(args(0)))
        For Each person In db.SalesPerson
            Print(person)
            For Each order In FK_SalesOrder_SalesPerson.GetSalesOrderEntities(person)
                Console.Write("    ")
                Print(order)
            Next
        Next
        For Each order In db.SalesOrder
            Print(order)
            ' Gives Nothing for an order whose sales person is unset, hence the check below.
            Dim person = FK_SalesOrder_SalesPerson.GetSalesPerson(order)
            If person IsNot Nothing Then
                Console.Write("    ")
                Print(person)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Nullable fields that are null print as blanks, and numbers and dates follow the current
    ''' culture.
    ''' </summary>
    Private Sub Print(person As SalesPerson)
        Console.WriteLine($"SalesPerson {person.SalesPersonID}: FirstName={person.FirstName}, MiddleName={person.MiddleName}, LastName={person.LastName}, Title={person.Title}, HireDate={person.HireDate}, SalesQuota={person.SalesQuota}, Bonus={person.Bonus}, SalesYTD={person.SalesYTD}, SalesLastYear={person.SalesLastYear}")
    End Sub

    Private Sub Print(order As SalesOrder)
        Console.WriteLine($"SalesOrder {order.SalesOrderID}: OrderDate={order.OrderDate}, Status={order.Status}, OnlineOrderFlag={order.OnlineOrderFlag}, AccountNumber={order.AccountNumber}, TaxAmt={order.TaxAmt}, TotalDue={order.TotalDue}")
    End Sub

End Module
