''' <summary>
''' Exercises the entity setters without a database: the value rules, the change events and the
''' constructor that takes a key. A refused value throws ConstraintException and leaves the property
''' as it was.
''' </summary>
Public Class EntityTests

    <Fact>
    Public Sub BuildsAnEntityInCode()
        Dim order As New SalesOrder(7) With {.OrderDate = New DateTime(2024, 1, 2, 0, 0, 0, DateTimeKind.Utc), .AccountNumber = "AN-7", .TaxAmt = 1.5D}
        Assert.Equal("SalesOrder 7: 2024-01-02 00:00:00,,,AN-7,1.5,", Describe(order))
        ' The setter stores the date with Unspecified kind even though a UTC value was given.
        Assert.Equal(DateTimeKind.Unspecified, order.OrderDate.Value.Kind)
    End Sub

    <Fact>
    Public Sub StringsLongerThanTheirColumnAreRefused()
        Dim order As New SalesOrder()
        order.AccountNumber = New String("a"c, 15)
        ' AccountNumber allows 15 characters, so 16 is refused and the earlier value stays.
        Assert.Throws(Of ConstraintException)(Sub() order.AccountNumber = New String("b"c, 16))
        Assert.Equal(New String("a"c, 15), order.AccountNumber)
        order.AccountNumber = Nothing
        Assert.Null(order.AccountNumber)
        Dim person As New SalesPerson()
        Assert.Throws(Of ConstraintException)(Sub() person.FirstName = New String("c"c, 51))
    End Sub

    <Fact>
    Public Sub DecimalsBeyondPrecisionOrScaleAreRefused()
        Dim order As New SalesOrder()
        order.TaxAmt = 12.3456D
        ' Five decimal places exceed the scale of four, and 1234567890123456 has 16 digits before
        ' the point, one more than the 15 that the accepted bound below shows are allowed.
        Assert.Throws(Of ConstraintException)(Sub() order.TaxAmt = 12.34567D)
        Assert.Throws(Of ConstraintException)(Sub() order.TaxAmt = 1234567890123456D)
        Assert.Equal(12.3456D, order.TaxAmt)
        order.TaxAmt = -999999999999999.9999D
        Assert.Equal(-999999999999999.9999D, order.TaxAmt)
    End Sub

    <Fact>
    Public Sub EachSetIsReportedToListeners()
        Dim order As New SalesOrder()
        Dim heard As New List(Of String)
        AddHandler order.PropertyChanging, Sub(sender, e) heard.Add("changing " & e.PropertyName)
        AddHandler order.PropertyChanged, Sub(sender, e) heard.Add("changed " & e.PropertyName)
        order.AccountNumber = "AN-1"
        order.AccountNumber = "AN-2"
        ' The second set is reported too, each one as a changing then a changed event.
        Assert.Equal({"changing AccountNumber", "changed AccountNumber", "changing AccountNumber", "changed AccountNumber"}, heard)
    End Sub

End Class
