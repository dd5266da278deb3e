' Stand-in for the early data-access framework's query: each enumeration runs its SQL
' afresh and builds one entity a row through the entity's own setters.

Namespace System.Data.Objects

    Public Class Query(Of T As {Entity, New})
        Implements IEnumerable(Of T)

        Private ReadOnly _context As ObjectContext
        Private ReadOnly _commandText As String
        Private ReadOnly _parameters As QueryParameter()

        Friend Sub New(ByVal context As ObjectContext, ByVal commandText As String, ByVal parameters As QueryParameter())
            _context = context
            _commandText = commandText
            _parameters = parameters
        End Sub

        Public Iterator Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Dim connection = _context.Connection
            Dim opened = connection.State = ConnectionState.Closed
            If opened Then connection.Open()
            Try
                Using command = connection.CreateCommand()
                    command.CommandText = _commandText
                    For Each p In _parameters
                        Dim parameter = command.CreateParameter()
                        parameter.ParameterName = p.Name
                        parameter.Value = p.Value
                        command.Parameters.Add(parameter)
                    Next
                    Dim fields = DataObject.ScalarFields(GetType(T)).ToArray()
                    Using reader = command.ExecuteReader()
                        While reader.Read()
                            ' Every row becomes a new instance, even for a key already read. The
                            ' framework's context would instead hand back the one object it
                            ' already tracks for that key.
                            Dim entity As New T()
                            For Each field In fields
                                Dim value = reader(field.Name)
                                Dim type = If(Nullable.GetUnderlyingType(field.PropertyType), field.PropertyType)
                                field.SetValue(entity, If(IsDBNull(value), Nothing, Convert.ChangeType(value, type, CultureInfo.InvariantCulture)))
                            Next
                            entity.Context = _context
                            Yield entity
                        End While
                    End Using
                End Using
            Finally
                If opened Then connection.Close()
            End Try
        End Function

        Private Function GetUntypedEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

    End Class

    Public Class QueryParameter

        Friend ReadOnly Name As String
        Friend ReadOnly Value As Object

        Friend Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub

    End Class

End Namespace
