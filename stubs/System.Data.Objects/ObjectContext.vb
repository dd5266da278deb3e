' Stand-in for the early data-access framework's ObjectContext: opens the database through
' a registered ADO.NET provider and hands out queries over its entity sets.

Namespace System.Data.Objects

    Public Class ObjectContext

        Friend ReadOnly Connection As DbConnection

        ' connectionString is "name=X" (the config file's connection string X) or
        ' provider=<invariant name>;provider connection string="<the provider's own string>".
        Public Sub New(ByVal connectionString As String, ByVal defaultContainerName As String)
            Dim builder As New DbConnectionStringBuilder() With {.ConnectionString = connectionString}
            Dim name As Object = Nothing
            If builder.TryGetValue("name", name) Then
                builder.ConnectionString = ConfigurationManager.ConnectionStrings(CStr(name)).ConnectionString
            End If
            Connection = DbProviderFactories.GetFactory(CStr(builder("provider"))).CreateConnection()
            Connection.ConnectionString = CStr(builder("provider connection string"))
        End Sub

        Public Sub New(ByVal connection As DbConnection, ByVal workspace As Metadata.MetadataWorkspace)
            Me.Connection = connection
        End Sub

        ' The entity set names the table that holds its rows.
        Protected Function GetQuery(Of T As {Entity, New})(ByVal entitySetName As String, ByVal parameters As QueryParameter()) As Query(Of T)
            Return New Query(Of T)(Me, "SELECT * FROM " & entitySetName, parameters)
        End Function

    End Class

End Namespace
