''' <summary>
''' Follows the link between orders and sales people both ways over the seeded rows, where orders 1
''' and 2 belong to person 1 and order 3 to nobody, and checks that entities built in code, never
''' read by a context, find nothing related.
''' </summary>
Public Class RelationshipTests

    <Fact>
    Public Sub FindsAnOrdersSalesPerson()
        Dim orders = Open().SalesOrder.ToList()
        Assert.Equal(People(0), Describe(FK_SalesOrder_SalesPerson.GetSalesPerson(orders(0))))
        Assert.Equal(People(0), Describe(FK_SalesOrder_SalesPerson.GetSalesPersonRef(orders(1)).Value))
        Assert.Null(FK_SalesOrder_SalesPerson.GetSalesPerson(orders(2)))
        Assert.Null(FK_SalesOrder_SalesPerson.GetSalesPersonRef(orders(2)).Value)
        ' A null order is refused with the parameter named salesOrder rather than giving Nothing.
        Assert.Equal("salesOrder", Assert.Throws(Of ArgumentNullException)(Function() FK_SalesOrder_SalesPerson.GetSalesPerson(Nothing)).ParamName)
    End Sub

    <Fact>
    Public Sub ListsASalesPersonsOrders()
        Dim listed = Open().SalesPerson.Select(Function(p) String.Join("|", FK_SalesOrder_SalesPerson.GetSalesOrderEntities(p).Select(Function(o) Describe(o)))).ToList()
        Assert.Equal({Orders(0) & "|" & Orders(1), ""}, listed)
    End Sub

    <Fact>
    Public Sub EntitiesMadeInCodeHaveNoneRelated()
        Open()
        Assert.Null(FK_SalesOrder_SalesPerson.GetSalesPerson(New SalesOrder(1)))
        Assert.Empty(FK_SalesOrder_SalesPerson.GetSalesOrderEntities(New SalesPerson(1)))
    End Sub

End Class
