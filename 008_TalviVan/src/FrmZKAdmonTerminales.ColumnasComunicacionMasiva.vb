Namespace TalviVan
Partial Public Class FrmZKAdmonTerminales

    ' Columns of the terminal grid the mass connection reads: device number, terminal name, IP
    ' and port.
    Private Const columnNumber As String = "colNumeroDispositivo"
    Private Const columnDeviceName As String = "colTerminal"
    Private Const columnIP As String = "colIP"
    Private Const columnPort As String = "colTCP"

End Class
End Namespace
