' Declares the designer-managed half of a Windows Forms window: toolbar buttons and menu items for
' extracting, saving, deleting, selecting, help and exit, status labels for terminal and record
' counts, and two grids for terminals and records. It also holds form-level state that the other
' partial's handlers share, such as helper objects, data tables and views, date bounds, paging
' counters and an API token. The constructor calls InitializeComponents after all field
' initializers have run. Dispose releases the component container, then always defers to the base
' form.
Imports System.ComponentModel
Imports DateTimePicker
Imports TalviVan.FrmAsistencias
Imports TalviVan.Movil

Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMovilExtraccionAsistencias
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the other partial bind to these controls, and assigning a
    ''' new control to a field moves its handlers to the new instance.
    ''' </summary>
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRangoDeFechas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbExtraer As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiFechasSegunPeriodo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTerminales_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSeleccionarTodas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVolver As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsslNumRegistrosNoSincronizados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusTerminales_ZK As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslNumRegistrosTodasTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Terminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_ActivoInactivo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblFechaFinal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRegistrosDeLasTerminales As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvTerminales As System.Windows.Forms.DataGridView
    Friend WithEvents dgvRegistros As System.Windows.Forms.DataGridView
    Friend WithEvents lblFechaInicial As System.Windows.Forms.Label

    ''' <summary>
    ''' These helpers are created once per form instance, during construction and before
    ''' InitializeComponents runs, so all handlers on this form share the same objects.
    ''' </summary>
    Dim _terminalFunctions As New Funciones_Terminales
    Dim _attendanceFunctions As New Funciones_Asistencias
    Public intCantidadEmpleadosRegistrados As Integer = 0
    ''' <summary>
    ''' Both secondary forms are built as soon as this form is, even if they are never shown.
    ''' </summary>
    Dim _notFoundExtractionForm As New FrmZKExtraccionNoEncontrados
    Dim _generatedEventsForm As New FrmZKEventosGenerados
    Dim _recordsTable As New DataTable
    Dim _filteredEmployees As New DataTable
    Dim _dataView As DataView
    Dim _dataSet As DataSet
    Dim _logMessages As String = String.Empty
    Dim _lastClickedTerminal As Integer = 0
    Dim _employeeKeyList As String = String.Empty
    ''' <summary>
    ''' Starts as Nothing, so any member access before it is assigned raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim _employeeFilter As FrmAsistencias.FiltroEmpleados = Nothing
    Dim _resultSet As New DataSet
    Dim _textValue As String
    ''' <summary>
    ''' This value is copied once when the form is built. Later changes to ini_Ad.LicNS_TalviVan
    ''' don't reach an open form.
    ''' </summary>
    Dim _licenseSerial As String = ini_Ad.LicNS_TalviVan
    ''' <summary>
    ''' Empty until set, unlike the public jwtoken below, which has no initial value and stays
    ''' Nothing until a caller assigns it.
    ''' </summary>
    Dim _clientToken As String = String.Empty
    Dim _isLoading As Boolean = False
    Dim _pendingTable As New DataTable
    Dim _terminals As New List(Of CTCTerminales)
    Dim _pageIndex As Integer
    Dim _lastValue As String = String.Empty
    Dim _rowCount As Integer

    'INGRESAR EL TOKEN PARA HACER LLAMADO A LA API
    Public jwtoken As String

    Dim _batchCount As Integer = 0
    Dim _eventsTable As New DataTable
    Dim _exceptionsTable As New DataTable
    Dim _terminalMode As Integer
    ''' <summary>
    ''' Each of the four date bounds is parsed by CDate from a decoded resource string when the form
    ''' is constructed. CDate follows the current culture and throws InvalidCastException on text
    ''' that is not a date, which makes New fail.
    ''' </summary>
    Dim _startDate As Date = CDate(ResourceStringLoaderTen.DecodeString(101125546, 1905418462, 1377805732))
    Dim _endDate As Date = CDate(ResourceStringLoaderTen.DecodeString(126492445, 1905418292, 1377805732))
    Dim _fromDate As Date = CDate(ResourceStringLoaderTen.DecodeString(557533502, 1905418250, 1377805732))
    Dim _toDate As Date = CDate(ResourceStringLoaderTen.DecodeString(2034294993, 1905418336, 1377805732))
    Dim _filteredView As DataView

    ''' <summary>
    ''' Field initializers, including the date parsing and the eager form creation above, run before
    ''' this body.
    ''' </summary>
    Public Sub New()
        InitializeComponents()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' Components are skipped when disposing is False, which is the finalizer path. The
            ' null check covers a form that never created a container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
