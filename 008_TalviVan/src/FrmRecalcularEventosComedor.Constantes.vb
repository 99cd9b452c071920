Namespace TalviVan
Partial Public Class FrmRecalcularEventosComedor

    ' Text of a cleared label or description.
    Private Const gl_vacio As String = ""

End Class
End Namespace
