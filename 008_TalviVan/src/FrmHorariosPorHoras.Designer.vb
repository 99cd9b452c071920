Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmHorariosPorHoras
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

    Friend WithEvents StatusHorarios As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents septsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsHorarios As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbConfigurarHorario As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtHorario As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDiaEntradaTurno As System.Windows.Forms.ComboBox
    Friend WithEvents dtpEntradaTurno As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSalidaTurno As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvHorariosPorHoras As System.Windows.Forms.DataGridView
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    Friend WithEvents txtHorasLaboralesDelDia As System.Windows.Forms.TextBox
    Friend WithEvents txt8 As System.Windows.Forms.TextBox
    Friend WithEvents cmbAplicaTurno As System.Windows.Forms.ComboBox
    Friend WithEvents txt9 As System.Windows.Forms.TextBox
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeElementos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txt0 As System.Windows.Forms.TextBox
    Friend WithEvents LblStatusHorarioMaestroPic As System.Windows.Forms.Label
    Friend WithEvents LblStatusHorarioMaestro As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents sepFechaRegistro As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslFechaRegistro As ToolStripStatusLabel
    Friend WithEvents sepFechaModificacion As ToolStripStatusLabel
    Friend WithEvents tsslFechaModificacion As ToolStripStatusLabel
    Friend WithEvents cmbDiaSalidaTurno As System.Windows.Forms.ComboBox
    Friend WithEvents txtSumaHorasLaborales As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cmbTipoTurno As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbTipoPeriodo As System.Windows.Forms.ComboBox
    Friend WithEvents lblBETA As Label
    Friend WithEvents lblID As Label
    Friend WithEvents lblTXTID As Label

    Private _eventProjectionForm As FrmProyeccionDeEventos
    Private _adjustmentsForm As FrmHorariosAjustes
    Private _previousIdHorarioMaestro As Integer

    Public intIdEmpleadoRegistradoDesdeEventos As Integer
    Public intIdHorarioMaestro As Integer
    Public intIdHorarioDetalle As Integer
    Public strModo As String

    Private _dataSet As DataSet
    Private _dataSetHorarios As DataSet
    Private _scheduleView As DataView
    Private _detailView As DataView
    Private _configuracionView As DataView
    Private _scheduleTable As DataTable
    Private _detailTable As DataTable
    Private ReadOnly _allowedKeyChars As String
End Class
End Namespace
