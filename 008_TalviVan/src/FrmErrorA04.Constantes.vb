Namespace TalviVan
Partial Public Class FrmErrorA04

    ' Extraction keys btnInactivar passes to SELECT_Extraccion / Obtener_dsDeSQL: the companies
    ' (A07) with their COI key, the company list itself and the employee sequence.
    Private Const cNombreTablaA07Empresas As String = "A07Empresas"
    Private Const cNombreTablaA07ClaveEmpresaCOI As String = "ClaveEmpresaCOI"
    Private Const cDataBaseWindows As String = "DataBaseWindows"
    Private Const cNombreDeSecuencia As String = "Secuencia"
    ' Closes the sequence statement.
    Private Const cFin As String = ";"

    ' Mode handed to FrmLicencia.IniciarForma. The modes FrmLicencia knows are hidden strings
    ' (FrmPrincipal passes them through ToolTipTextReader2), so this one can only be known from
    ' hidden text: left as the plainest value.
    Private Const cTituloMensajes As String = ""

End Class
End Namespace
