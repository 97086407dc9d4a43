''' <summary>
''' Reuses the error dialog's layout, showing IllegalCopyMessage under its own title.
''' </summary>
Public Class frmIllegalCopy
    Inherits frmUnexpectedError

    Public Sub New()
        MyBase.New(IllegalCopyMessage, "Illegal Copy")
    End Sub

End Class
