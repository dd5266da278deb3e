''' <summary>
''' Checks that both entity sets read back the seeded rows, whether the context is opened from the
''' config file (the null case) or from a provider connection string, and that a context given its
''' own connection leaves it closed or open as found.
''' </summary>
Public Class ContextTests

    <Theory>
    <InlineData(Nothing)>
    <InlineData("provider=Microsoft.Data.Sqlite;provider connection string=""" & ProviderConnectionString & """")>
    Public Sub ReadsBothEntitySets(connectionString As String)
        Dim db = Open(connectionString)
        Assert.Equal(People, db.SalesPerson.Select(Function(e) Describe(e)))
        Dim query = db.SalesOrder
        Assert.Equal(Orders, query.Select(Function(e) Describe(e)))
        ' A second enumeration of the same query gives the same rows again.
        Assert.Equal(Orders, query.Select(Function(e) Describe(e)))
    End Sub

    <Fact>
    Public Sub OverAGivenConnectionLeavesItAsItWas()
        ' Makes sure the shared in-memory database exists before this separate connection reaches
        ' it.
        Open()
        Using connection As New SqliteConnection(ProviderConnectionString)
            Dim db As New AdventureWorksV3(connection, New Global.System.Data.Metadata.MetadataWorkspace())
            Assert.Equal(People, db.SalesPerson.Select(Function(e) Describe(e)))
            Assert.Equal(ConnectionState.Closed, connection.State)
            connection.Open()
            Assert.Equal(Orders, db.SalesOrder.Select(Function(e) Describe(e)))
            Assert.Equal(ConnectionState.Open, connection.State)
        End Using
    End Sub

End Class
