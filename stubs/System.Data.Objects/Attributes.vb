' Stand-in for the early data-access framework's mapping attributes: each keeps what it is given.

Namespace System.Data.Objects

    Public Enum RelationshipKind
        Association
    End Enum

    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class EntityTypeAttribute
        Inherits Attribute
        Public Property SchemaName As String
        Public Property TypeName As String
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class RelationshipAttribute
        Inherits Attribute
        Public Property Kind As RelationshipKind
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public NotInheritable Class ScalarFieldAttribute
        Inherits Attribute
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public NotInheritable Class NullableConstraintAttribute
        Inherits Attribute
        Public ReadOnly IsNullable As Boolean
        Public Sub New(ByVal isNullable As Boolean)
            Me.IsNullable = isNullable
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public NotInheritable Class MaxLengthConstraintAttribute
        Inherits Attribute
        Public ReadOnly MaxLength As Integer
        Public Sub New(ByVal maxLength As Integer)
            Me.MaxLength = maxLength
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public NotInheritable Class PrecisionAndScaleConstraintAttribute
        Inherits Attribute
        Public ReadOnly Precision As Integer
        Public ReadOnly Scale As Integer
        Public Sub New(ByVal precision As Integer, ByVal scale As Integer)
            Me.Precision = precision
            Me.Scale = scale
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public NotInheritable Class DateTimeRangeConstraintAttribute
        Inherits Attribute
        Public ReadOnly Minimum As String
        Public ReadOnly Maximum As String
        Public Sub New(ByVal minimum As String, ByVal maximum As String)
            Me.Minimum = minimum
            Me.Maximum = maximum
        End Sub
    End Class

End Namespace
