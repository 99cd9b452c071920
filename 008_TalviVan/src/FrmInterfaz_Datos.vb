' Shows a given DataTable in a grid sorted by system date, and places the form on screen when it
' loads.
Namespace TalviVan
Public Class FrmInterfaz_Datos
  Sub IniciaForma(ByVal pDT As DataTable)
    dgvInterfaz_Datos.DataSource = Nothing
    dgvInterfaz_Datos.DataSource = pDT
    ' Needs a column named Fecha_Sistema in the table.
    dgvInterfaz_Datos.Sort(Me.dgvInterfaz_Datos.Columns("Fecha_Sistema"), System.ComponentModel.ListSortDirection.Ascending)
  End Sub

  Private Sub CenterToScreen(sender As Object, e As EventArgs) Handles Me.Load
    ' Centers vertically, then shifts 27 pixels down: height 1000 and form 600 gives 227.
    Top = CInt((Screen.PrimaryScreen.WorkingArea.Height + 27 - Height + 27) / 2)
    Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2)
  End Sub
End Class
End Namespace
