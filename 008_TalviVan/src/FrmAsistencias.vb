' Declares the designer-side half of a Windows Forms attendance window, holding its controls and a
' small set of data fields. The controls cover a toolbar with filter and extract drop-downs, a
' status strip, a context menu, and nine day panels, each built from a date label, a day label and
' a grid. The data fields are two DataSets, two DataViews, a filter object and a few flags, all
' shared across the partial class. The constructor builds the controls before anything else
' touches them. Dispose releases the component container and then hands off to the base form.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAsistencias
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers anywhere in the partial class attach through Handles clauses, and
    ''' assigning a new control to one of these fields moves those handlers to the new instance
    ''' automatically.
    ''' </summary>
    Friend WithEvents _statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents _toolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents _manualAttendanceButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _modifyButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _deactivateButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _firstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _employeeFilterButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _secondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _thirdSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _helpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _fourthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _codeLabel As System.Windows.Forms.Label
    Friend WithEvents _pinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _codeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _reportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _fifthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _attendanceGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _lblRetroceder2 As System.Windows.Forms.Label
    Friend WithEvents _advanceLabel As System.Windows.Forms.Label
    Friend WithEvents _attendanceHeaderLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The day panels are numbered triples of date label, day label and grid. Their field names
    ''' switch styles partway down the list, so match a panel's labels to its grid by the digit in
    ''' the name rather than by prefix.
    ''' </summary>
    Friend WithEvents _dateLabel9 As System.Windows.Forms.Label
    Friend WithEvents _dayLabel9 As System.Windows.Forms.Label
    Friend WithEvents _attendanceGrid9 As System.Windows.Forms.DataGridView
    Friend WithEvents _dateLabel8 As System.Windows.Forms.Label
    Friend WithEvents _dayLabel8 As System.Windows.Forms.Label
    Friend WithEvents _attendanceGrid8 As System.Windows.Forms.DataGridView
    Friend WithEvents _dateLabel7 As System.Windows.Forms.Label
    Friend WithEvents _dayLabel7 As System.Windows.Forms.Label
    Friend WithEvents _attendanceGrid7 As System.Windows.Forms.DataGridView
    Friend WithEvents _lblFecha62 As System.Windows.Forms.Label
    Friend WithEvents _lblDia62 As System.Windows.Forms.Label
    Friend WithEvents dgvAsistencias6 As System.Windows.Forms.DataGridView
    Friend WithEvents _lblDia52 As System.Windows.Forms.Label
    Friend WithEvents _lblFecha42 As System.Windows.Forms.Label
    Friend WithEvents _lblDia42 As System.Windows.Forms.Label
    Friend WithEvents dgvAsistencias4 As System.Windows.Forms.DataGridView
    Friend WithEvents _lblFecha32 As System.Windows.Forms.Label
    Friend WithEvents _lblDia32 As System.Windows.Forms.Label
    Friend WithEvents dgvAsistencias3 As System.Windows.Forms.DataGridView
    Friend WithEvents _lblFecha22 As System.Windows.Forms.Label
    Friend WithEvents _lblDia22 As System.Windows.Forms.Label
    Friend WithEvents dgvAsistencias2 As System.Windows.Forms.DataGridView
    Friend WithEvents _lblFecha12 As System.Windows.Forms.Label
    Friend WithEvents _lblDia12 As System.Windows.Forms.Label
    Friend WithEvents _dtpFecha52 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The context menu and its three items are plain fields. Declaring them here only makes them
    ''' available; it does not decide which grid shows the menu.
    ''' </summary>
    Friend WithEvents cmsAsistencias As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NuevoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InactivarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _dgvEmpleados2 As System.Windows.Forms.DataGridView
    Friend WithEvents ttEmpleados As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each filter kind is its own menu item field under this drop-down. Adding a new kind means
    ''' adding a field here and giving it handling of its own.
    ''' </summary>
    Friend WithEvents tsbFiltroAistencias As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _tsmiFiltroHuella2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tsmiFiltroRostro2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tsmiFiltroPassword2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tsmiFiltroManual2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tsmiFiltroAutomatica2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The extraction drop-down has one menu item per source kind, declared below it.
    ''' </summary>
    Friend WithEvents tsbExtraerAsistencias As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiExtraerTerminales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExtraerUSB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblAsistencias1 As System.Windows.Forms.Label
    Friend WithEvents _lblAsistencias92 As System.Windows.Forms.Label
    Friend WithEvents _lblAsistencias82 As System.Windows.Forms.Label
    Friend WithEvents _lblAsistencias72 As System.Windows.Forms.Label
    Friend WithEvents lblAsistencias6 As System.Windows.Forms.Label
    Friend WithEvents lblAsistencias5 As System.Windows.Forms.Label
    Friend WithEvents lblAsistencias4 As System.Windows.Forms.Label
    Friend WithEvents lblAsistencias3 As System.Windows.Forms.Label
    Friend WithEvents lblAsistencias2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _tsmiFiltroActivas2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tsmiFiltroInactivas2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _dgvAsistencias12 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvAsistencias5 As System.Windows.Forms.DataGridView
    Friend WithEvents _tsbActivar2 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Status labels come in pairs: a fixed caption followed by a value label, such as the employee
    ''' count and the shown attendance count, plus column and row indicators.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _lblCantidadEmpleados2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblCantidadAsistenciasMostradas As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _tsslColumna2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _tsslRenglon2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents _tsbSalir2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents AsistenciasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tsmiFiltroTarjeta2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tsmiFiltroCompuesto2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroPalma As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separatorField As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _filterAccMovilItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _filterWhatsAppItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Both DataSets start as Nothing. Any code that reads them must run only after they have been
    ''' assigned, or it will raise a NullReferenceException.
    ''' </summary>
    Private _dataSetEmpleados As DataSet
    Private _dataSetChecadas As DataSet

    ''' <summary>
    ''' The views are created along with the form, so they are never Nothing. Until a Table is
    ''' assigned they expose no rows, and any RowFilter set on them has nothing to apply to.
    ''' </summary>
    Private _dataViewEmpleados As New DataView
    Private _dataViewAuxiliar As New DataView

    ''' <summary>
    ''' The filter object is created right away from the nested FiltroEmpleados type, so code can
    ''' read and change it without a null check.
    ''' </summary>
    Private _filtroEmpleados As FrmAsistencias.FiltroEmpleados = New FrmAsistencias.FiltroEmpleados

    ''' <summary>
    ''' Starts False, so nothing counts as all-checked until code explicitly sets it.
    ''' </summary>
    Private _allChecked As Boolean = False

    ''' <summary>
    ''' Both strings start empty rather than Nothing, so comparisons and concatenation work before
    ''' any mode or selection has been stored. The selected identifiers are kept as a single string,
    ''' not as a collection.
    ''' </summary>
    Private _attendanceMode As String = String.Empty
    Private _selectedIds As String = String.Empty

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents field above stays Nothing until
    ''' it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' disposing is False when the call comes from finalization, and the container is left
            ' alone in that case. The container itself may be Nothing if no components were ever
            ' registered.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base form release its own handles and child
            ' controls in the same pass.
            MyBase.Dispose(disposing)
        End Try

    End Sub
End Class
End Namespace
