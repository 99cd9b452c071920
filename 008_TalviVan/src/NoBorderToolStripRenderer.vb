Namespace TalviVan
''' <summary>
''' Tool strip renderer that draws everything except the strip border.
''' </summary>
Public Class NoBorderToolStripRenderer
    Inherits ToolStripSystemRenderer

    Protected Overrides Sub OnRenderToolStripBorder(e As ToolStripRenderEventArgs)
    End Sub
End Class
End Namespace
