Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAsistenciasManuales
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents ssPermisos As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumEmpleadosRegs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegsEmpleadosConPermiso As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsPermisos As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBusquedaCodigoF3 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNombreF4 As System.Windows.Forms.Button
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TxtHora As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCabeceraSuperior As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbModificar As ToolStripButton
    Friend WithEvents dgvEmpleados As DataGridView
    Friend WithEvents gbLineaDeCaptura As GroupBox
    Friend WithEvents dgvEventosManualesPorEmpleado As DataGridView
    Friend WithEvents LblBack As Label
    Friend WithEvents TxtObservaciones As TextBox
    Friend WithEvents txtObservacionesCaptura As TextBox
    Friend WithEvents dtpHora As DateTimePicker
    Friend WithEvents lblOtorgante As Label
    Friend WithEvents btnBusquedaPinF5 As Button
    Friend WithEvents dtpFechaInicial As DateTimePicker
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents tsmiAgregar As ToolStripButton
    Friend WithEvents tsmiBorrar As ToolStripButton
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents dtpFechaFinal As DateTimePicker
    Friend WithEvents tsbFiltroAistencias As ToolStripDropDownButton
    Friend WithEvents tsmiFiltroActivas As ToolStripMenuItem
    Friend WithEvents tsmiFiltroInactivas As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents dgvEliminados As DataGridView
    Friend WithEvents idAsistenciaManual As DataGridViewTextBoxColumn
    Friend WithEvents idEmpleadoRegistrado As DataGridViewTextBoxColumn
    Friend WithEvents Consecutivo As DataGridViewTextBoxColumn
    Friend WithEvents FechaHora As DataGridViewTextBoxColumn
    Friend WithEvents Observaciones As DataGridViewTextBoxColumn
    Friend WithEvents NombreUsuario As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents dtpFechaFinalAgr As DateTimePicker
    Friend WithEvents dtpFechaInicialAgr As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents cmbFiltroEvento As ComboBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents dgvEventosManualesPorEmpleadoManuales As DataGridView

    Public blnEventosManualesAnteriores As Boolean
    Public blnEventosManualesPosteriores As Boolean
    Private _queryViewer As FrmVisorDeConsultas
    Private _dataSet As System.Data.DataSet
    Private ManualEventRows As System.Data.DataTable
    Private EmployeeEventRows As System.Data.DataTable
    Private StagingRows As System.Data.DataTable
    Private _dataView As System.Data.DataView
    Private CapturedAt As System.DateTime
    Private _selectedEmployeeCode As String
    Private _selectedEmployeeName As String
    Private _auxiliaryDatePicker As New System.Windows.Forms.DateTimePicker
    Private ActiveFilter As String
End Class
End Namespace
