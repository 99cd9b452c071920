Namespace TalviVan
Partial Public Class FrmGafete

    ' Issue and expiry dates are written with the culture's short date pattern, which is what
    ' CType reads back when the expiry date is worked out from the issue-date text.
    Private Const gc_FormatoFechaATexto As String = "d"

    ' Family of the Code 39 barcode font used for the PIN (the text is wrapped in asterisks, the
    ' Code 39 start/stop character). Without that font installed GDI+ substitutes its default.
    Private Const gc_FuenteCode39 As String = "Code 39"

End Class
End Namespace
