' Stand-in for the early data-access framework's entity base: checks each value against its
' column's rules, reports each change, and keeps the context that read the entity.

Namespace System.Data.Objects

    Public Interface IEntity
    End Interface

    Public MustInherit Class DataObject

        Public Shared Function GetPropertyInfo(ByVal type As Type, ByVal name As String) As PropertyInfo
            Return type.GetProperty(name)
        End Function

        Friend Shared Function ScalarFields(ByVal type As Type) As IEnumerable(Of PropertyInfo)
            Return type.GetProperties().Where(Function(p) p.IsDefined(GetType(ScalarFieldAttribute)))
        End Function

        ' An entity's key is its scalar field that is not nullable.
        Friend Shared Function KeyOf(ByVal type As Type) As PropertyInfo
            Return ScalarFields(type).First(Function(p) Not p.GetCustomAttribute(Of NullableConstraintAttribute)().IsNullable)
        End Function

    End Class

    Public MustInherit Class Entity
        Inherits DataObject
        Implements IEntity, INotifyPropertyChanging, INotifyPropertyChanged

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Friend Context As ObjectContext

        Private _relationships As RelationshipManager
        Public ReadOnly Property Relationships As RelationshipManager
            Get
                Return _relationships
            End Get
        End Property

        ' Runs once the most derived constructor is done.
        Protected Sub DoFinalConstruction()
            _relationships = New RelationshipManager(Me)
        End Sub

        Protected Sub ReportPropertyChanging(ByVal [property] As PropertyInfo, ByVal oldValue As Object)
            RaiseEvent PropertyChanging(Me, New PropertyChangingEventArgs([property].Name))
        End Sub

        Protected Sub ReportPropertyChanged(ByVal [property] As PropertyInfo, ByVal newValue As Object)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs([property].Name))
        End Sub

        Protected Function SetValidValue(ByVal value As Integer) As Integer
            Return value
        End Function

        Protected Function SetValidValue(ByVal value As Byte?) As Byte?
            Return value
        End Function

        Protected Function SetValidValue(ByVal value As Boolean?) As Boolean?
            Return value
        End Function

        Protected Function SetValidValue(ByVal value As DateTime?, ByVal kind As DateTimeKind, ByVal isNullable As Boolean) As DateTime?
            If Not value.HasValue Then Return CheckNull(value, isNullable)
            Return DateTime.SpecifyKind(value.Value, kind)
        End Function

        ''' <summary>
        ''' Unlike the framework's SetValidValue, which checks strings only for null, this stub also
        ''' throws ConstraintException when the value is longer than maxLength; isUnicode is
        ''' ignored.
        ''' </summary>
        Protected Function SetValidValue(ByVal value As String, ByVal isNullable As Boolean, ByVal maxLength As Integer, ByVal isUnicode As Boolean) As String
            If value Is Nothing Then Return CheckNull(value, isNullable)
            If value.Length > maxLength Then
                Throw New ConstraintException(String.Format("The value is longer than {0} characters.", maxLength))
            End If
            Return value
        End Function

        ''' <summary>
        ''' The framework does not check decimals here; this stub throws for 1.234 at scale 2, or
        ''' for 1000 at decimal(5, 2), since 10^3 bounds the integer part.
        ''' </summary>
        Protected Function SetValidValue(ByVal value As Decimal?, ByVal precision As Integer, ByVal scale As Integer) As Decimal?
            If value.HasValue AndAlso (Decimal.Round(value.Value, scale) <> value.Value OrElse
                    Math.Abs(Decimal.Truncate(value.Value)) >= CDec(10 ^ (precision - scale))) Then
                Throw New ConstraintException(String.Format("The value does not fit a decimal({0}, {1}).", precision, scale))
            End If
            Return value
        End Function

        Private Shared Function CheckNull(Of T)(ByVal value As T, ByVal isNullable As Boolean) As T
            If Not isNullable Then Throw New ConstraintException("The value may not be null.")
            Return value
        End Function

    End Class

End Namespace
