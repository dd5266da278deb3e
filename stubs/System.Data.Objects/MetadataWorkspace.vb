' Stand-in for the early data-access framework's metadata workspace: the model is
' compiled in, so the workspace carries nothing.

Namespace System.Data.Metadata

    Public Class MetadataWorkspace
    End Class

End Namespace
