' Opens the terminal record-extraction form from the main form, running its cloud initialization
' first when the terminal type is Reporte_Nube. It then uses the form's registered-employee count
' to decide whether to show the form modally or to explain why it cannot.
Imports System.Data.SqlClient
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Facultades"
#Region "Crear nueva terminal"
    Private Async Sub BtnNuevaTerminal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Application.DoEvents()

        Dim frmExtraccion As New FrmZKExtraccionDeRegistrosDesdeTerminales

        frmExtraccion.IniciarForma(strTipoTerminal)
        If strTipoTerminal = "Reporte_Nube" Then
            Dim Cantidad_Empleados = Await frmExtraccion.IniciarForma_Nube
        End If

        ' A count above zero opens the dialog; 0 and -1 each show their own message, and any other
        ' negative value closes the form silently.
        If frmExtraccion.intCantidadEmpleadosRegistrados > 0 Then
            frmExtraccion.ShowDialog()
            frmExtraccion.Dispose()
        Else
            If frmExtraccion.intCantidadEmpleadosRegistrados = 0 Then
                MsgBox("Necesita registrar los 'EMPLEADOS'", MsgBoxStyle.Information, "Terminal Vacia")
            Else
                If frmExtraccion.intCantidadEmpleadosRegistrados = -1 Then
                    MsgBox("Falta la clave del 'ADMIN'", MsgBoxStyle.Information, "Agregar clave Admin")
                End If
            End If
            frmExtraccion.Dispose()
        End If

    End Sub

#End Region
#End Region

End Class
End Namespace
