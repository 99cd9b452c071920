' Declares the controls, state fields and disposal logic of a Windows Forms window built around a
' schedule grid, a rotation count and a slider, with a toolbar and a status strip. The constructor
' builds the control tree, and the fields keep selection, mode and data between calls. The
' DataSets and DataViews stay Nothing until other code assigns them, while the two DataTables and
' the adjustments form exist from construction.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmHorariosRotativos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers with Handles clauses can bind to it,
    ''' and Friend so that other code in the assembly can reach it.
    ''' </summary>
    Friend WithEvents tsHorarios As ToolStrip
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbConfigurarHorario As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents txt0 As TextBox
    Friend WithEvents txt3 As TextBox
    Friend WithEvents cmbDiaEntradaTurno As ComboBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents txt6 As TextBox
    Friend WithEvents dtpEntradaTurno As DateTimePicker
    Friend WithEvents cmbDiaSalidaComida As ComboBox
    Friend WithEvents cmbDiaEntradaComida As ComboBox
    Friend WithEvents txt8 As TextBox
    Friend WithEvents txtHorasMinutosDuraComida As TextBox
    Friend WithEvents txtHorasLaboralesDelDia As TextBox
    Friend WithEvents cmbAplicaTurno As ComboBox
    Friend WithEvents Text29 As TextBox
    Friend WithEvents Text7 As TextBox
    Friend WithEvents dtpEntradaComida As DateTimePicker
    Friend WithEvents cmbDiaSalidaTurno As ComboBox
    Friend WithEvents dtpSalidaComida As DateTimePicker
    Friend WithEvents cmbAplicaComida As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents dtpSalidaTurno As DateTimePicker
    Friend WithEvents txtSumaHorasLaborales As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents LblStatusHorarioMaestroPic As Label
    Friend WithEvents LblStatusHorarioMaestro As Label
    Friend WithEvents dgvHorariosRotativos As DataGridView
    Friend WithEvents txtHorario As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents StatusHorarios As StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeElementos As ToolStripStatusLabel
    Friend WithEvents sepFechaRegistro As ToolStripStatusLabel
    Friend WithEvents tsslFechaRegistro As ToolStripStatusLabel
    Friend WithEvents sepFechaModificacion As ToolStripStatusLabel
    Friend WithEvents tsslFechaModificacion As ToolStripStatusLabel
    Friend WithEvents septsslMensaje As ToolStripStatusLabel
    Friend WithEvents tsslMensaje As ToolStripStatusLabel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents nupHorariosRotar As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents bHorarioSeleccionado As TrackBar
    Friend WithEvents Label4 As Label
    Friend WithEvents LabelEight As Label
    Friend WithEvents LabelTwo As Label
    Friend WithEvents LabelThree As Label
    Friend WithEvents LabelFour As Label
    Friend WithEvents LabelFive As Label
    Friend WithEvents LabelSix As Label
    Friend WithEvents LabelSeven As Label
    Friend WithEvents lblACHorariosARotar As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LabelNine As Label
    Friend WithEvents LabelTen As Label
    Friend WithEvents LabelEleven As Label
    Friend WithEvents LabelTwelve As Label
    Friend WithEvents LabelThirteen As Label
    Friend WithEvents lblID As Label
    Friend WithEvents lblTXTID As Label

#Region "variables"
    ''' <summary>
    ''' Created by a field initializer, so every instance of this form owns exactly one
    ''' FrmHorariosAjustes from the moment it is constructed.
    ''' </summary>
    Private _adjustmentsForm As New FrmHorariosAjustes

    ''' <summary>
    ''' These fields are Public, so a caller holding the form can set or read them before or after
    ''' showing it. Each starts at -1 until assigned.
    ''' </summary>
    Public intIdEmpleadoRegistradoDesdeEventos As Integer = -1
    Public intIdHorarioMaestro As Integer = -1
    Public intIdHorarioDetalle As Integer = -1
    Public intCurrentRow As Integer = -1

    Private _initialStep As Integer = 1
    Private _canNavigate As Boolean = True
    Private _previousMasterScheduleId As Integer = -1
    ''' <summary>
    ''' The mode starts empty, so any check that compares it against a specific mode fails until it
    ''' is set.
    ''' </summary>
    Public strModo As String = String.Empty
    Private _validationFailed As Integer = 0

    ''' <summary>
    ''' These DataSets and DataViews are left as Nothing by the declaration. Reading them before
    ''' they are assigned yields Nothing rather than an empty set.
    ''' </summary>
    Private _scheduleDataSet As DataSet
    Private _detailDataSet As DataSet
    Private _ctrlHorariosData As DataView
    Private _detailDataView As DataView
    Private _assignmentsView As DataView
    Private _hasUnsavedChanges As Boolean = False

    Private _currentScheduleIndex As Integer

    ''' <summary>
    ''' Unlike the DataSets above, both tables are created at construction, so they are never
    ''' Nothing, even before any data is loaded.
    ''' </summary>
    Private _localDataTable As DataTable = New DataTable

    Private _detailTable As DataTable = New DataTable

    ''' <summary>
    ''' Read once, during construction, from EmbeddedStringDecoder with three integer arguments.
    ''' Because the field is ReadOnly, it cannot be reassigned after the constructor.
    ''' </summary>
    Private ReadOnly _titleText As String = EmbeddedStringDecoder.ReadDecodedString(2006637749, 1108125637, 1314721423)
#End Region

    ''' <summary>
    ''' In Visual Basic the field initializers run before the statements in this body, so the
    ''' adjustments form and both tables already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit dispose and are skipped when
            ' disposing is False. The Nothing check covers a form that never created a container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
