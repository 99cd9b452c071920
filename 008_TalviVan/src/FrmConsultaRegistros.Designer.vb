Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmConsultaRegistros
    Inherits System.Windows.Forms.Form

    'Descartar invalidaciones de formulario generadas por el diseñador de Windows Forms para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents btnFotografia As System.Windows.Forms.Button
    Friend WithEvents lblEmpleado As System.Windows.Forms.Label
    Friend WithEvents txtEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents lblHorario As System.Windows.Forms.Label
    Friend WithEvents txtHorario As System.Windows.Forms.TextBox
    Friend WithEvents lblDepartamento As System.Windows.Forms.Label
    Friend WithEvents txtDepartamento As System.Windows.Forms.TextBox
    Friend WithEvents lblPuesto As System.Windows.Forms.Label
    Friend WithEvents txtPuesto As System.Windows.Forms.TextBox
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents lblCentroDeCostos As System.Windows.Forms.Label
    Friend WithEvents txtCentroDeCostos As System.Windows.Forms.TextBox
    Friend WithEvents dtpFechaInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFechaInicial As System.Windows.Forms.Label
    Friend WithEvents lblFechaFinal As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnMostrarRegistros As System.Windows.Forms.Button
    Friend WithEvents dgvRegistros As System.Windows.Forms.DataGridView
    Friend WithEvents btnEscojerEmpleado As System.Windows.Forms.Button
    Friend WithEvents dgvTurnos As System.Windows.Forms.DataGridView
    Friend WithEvents Label49 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents pnlRenglonHorario As Panel
    Friend WithEvents btnAjustesHorario As Button
    Friend WithEvents dgvAbierto As DataGridView
    Friend WithEvents lblLunesAbierto As Label
    Friend WithEvents lblDescansoAbierto As Label
    Friend WithEvents lblDomingoAbierto As Label
    Friend WithEvents lblSabadoAbierto As Label
    Friend WithEvents lblViernesAbierto As Label
    Friend WithEvents lblJuevesAbierto As Label
    Friend WithEvents lblMiercolesAbierto As Label
    Friend WithEvents lblMartesAbierto As Label
    Friend WithEvents pnlHorarioAbiertoDGV As Panel
    Friend WithEvents btnAjustesAbierto As Button

    Private _employeesDataSet As DataSet
    Private _employeeQuery As String
    Private _employeesView As DataView
    Private SelectedRowView As DataView
    Private _adjustmentDataSet As DataSet
    Private _normalScheduleDataSet As DataSet
    Private _normalScheduleView As DataView
    Private _dataView4 As DataView
    Private AdjustmentsDataSet As DataSet
    Private TableFiveView As DataView
    Private PrimaryRecordsView As DataView
    Private ThirdRecordsView As DataView
    Private SecondaryRecordsView As DataView
    Private TableTenView As DataView
    Private TableNineView As DataView
    Private RotativeScheduleDataSet As DataSet
    Private RotativeScheduleView As DataView
    Private _intValue1 As Integer
    Private _boolFlag1 As Boolean
    Private _hourlyScheduleDataSet As DataSet
    Private _hourlyScheduleView As DataView
    Private TableFourView As DataView
    Private TableThreeView As DataView
    Private _recordsDataSet As DataSet
    Private _recordsTable As DataTable
    Private ServerTable As DataTable
End Class
End Namespace
