Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPermisosHoraConsulta
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblCentroCostoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents LblAreaSeleccionada As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblTiposDeHorarioSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroTipoPeriodo As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroTipoEmpleado As System.Windows.Forms.Label
    Friend WithEvents LblPuestoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblTipoEmpleadoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblDepartamentoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroHorario As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroDepartamento As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroPuesto As System.Windows.Forms.Label
    Friend WithEvents LblTipoPeriodoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblHorarioSeleccionado As System.Windows.Forms.Label
    Friend WithEvents dgvPermisos As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslPermisos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFiltroPermisos As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiPermisoSinGoce As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPermisoConGoce As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiActivas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiInactivas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblSoloAlEmpleado As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents tsbAgregar As ToolStripButton
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents rbPSH As RadioButton
    Friend WithEvents rbPCH As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents dtpHoraFinal As DateTimePicker
    Friend WithEvents dtpHoraInicial As DateTimePicker
    Friend WithEvents tsbFiltroEmpleados As ToolStripButton
    Friend WithEvents Label9 As Label
    Friend WithEvents txtMotivo As TextBox
    Friend WithEvents tsbEmpleadosSegunFiltro As ToolStripButton
    Friend WithEvents tsbConsultaEmpleadoHorario As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents LblEtiquetaFiltroEstado As Label
    Friend WithEvents LblEstadoSeleccionado As Label
    Friend WithEvents chkPermisoPorDia As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblNota As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents chkbHoras As CheckBox
    Friend WithEvents chkbDia As CheckBox

    Private _consultaEmpleados As String
    Private _filtroEmpleados As String
    Private _filtroSoloEmpleado As String
    Private _permisosTable As System.Data.DataTable
    Private _idEmpleadoSeleccionado As Integer
    Private _allSelected As Boolean
End Class
End Namespace
