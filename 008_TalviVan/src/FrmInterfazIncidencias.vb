' Declares the controls and working state of a Windows Forms window: a toolbar, a status strip,
' nested split panels, labels for period and filter values, and a data grid. Alongside them it
' keeps references to helper forms, data sets, views, tables, counters, flags and loosely typed
' values as private fields. Because the class is Partial, every part of it reads and writes these
' fields. Dispose releases the component container before the base form is disposed.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents means
    ''' that assigning a different object to the field moves any Handles-based event handlers from
    ''' the old object to the new one.
    ''' </summary>
    Friend WithEvents StatusInterfaz As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEmpleados As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents scEmpleados_EventosIncidencias As SplitContainer
    Friend WithEvents scInterfaz As SplitContainer
    Friend WithEvents ToolStripInterfaz As ToolStrip
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents tsbFiltro As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbPeriodo As ToolStripButton
    Friend WithEvents LblEjercicio As Label
    Friend WithEvents LblPeriodoLargo As Label
    Friend WithEvents LblEtiquetaPeriodo As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LblTipoPeriodo As Label
    Friend WithEvents LblDesde As Label
    Friend WithEvents LblHasta As Label
    Friend WithEvents LblNumeroPeriodo As Label
    Friend WithEvents LblIdPeriodo As Label
    Friend WithEvents LblEtiquetaFiltroEstado As Label
    Friend WithEvents LblEtiquetaFiltroTipoEmpleado As Label
    Friend WithEvents LblEstadoSeleccionado As Label
    Friend WithEvents LblTipoEmpleadoSeleccionado As Label
    Friend WithEvents LblDepartamentoSeleccionado As Label
    Friend WithEvents LblEtiquetaFiltroHorario As Label
    Friend WithEvents LblEtiquetaFiltroDepartamento As Label
    Friend WithEvents LblEtiquetaFiltroPuesto As Label
    Friend WithEvents LblHorarioSeleccionado As Label
    ''' <summary>
    ''' This grid is the only DataGridView declared here, so any grid-related events in the class
    ''' can come only from it.
    ''' </summary>
    Friend WithEvents dgvInterfaz As DataGridView
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEventos As ToolStripStatusLabel
    Friend WithEvents LblPeriodoPasadoVigenteFuturo As Label
    Friend WithEvents tsbEnviar As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents tsslIncidenciasGenCal As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeIncidencias As ToolStripStatusLabel
    Friend WithEvents scEventos_Incidencias As SplitContainer
    Friend WithEvents scEventos As SplitContainer
    Friend WithEvents MovimientoDYHPorPeriodoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsbEnviarExt As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator

    ''' <summary>
    ''' These helper-form fields start as Nothing, and each stays that way until some code assigns
    ''' an instance. Code must create one before calling members on it, or a NullReferenceException
    ''' follows.
    ''' </summary>
    Private _periodFilterForm As FrmFiltraPeriodos
    Private _employeeFilterForm As FrmFiltraEmpleados
    Private _incidenceObservationForm As FrmObservacionDeIncidencia
    Private _horasExtrasForm As FrmHorasExtras
    Private _interfaceDataForm As FrmInterfaz_Datos
    ''' <summary>
    ''' The DataSet, DataView and DataTable fields are also Nothing by default, so the order of
    ''' calls matters: a method that reads one of them needs an earlier step that filled it.
    ''' </summary>
    Private _incidenceData As DataSet
    Private _dataSetSecondary As DataSet
    Private _dataSet As DataSet
    Private _vacationsAndDisabilitiesView As DataView
    Private _dataViewSecond As DataView
    Private _talviVanHistoricIncidencesView As DataView
    Private _payrollIncidencesView As DataView
    Private IncidentTable As DataTable
    Private TimeEntryTable As DataTable
    Private _workingDataSet As DataSet
    Private SplitRowsTable As DataTable
    Private _delaysTable As DataTable
    Private _checkerEventsTable As DataTable
    ''' <summary>
    ''' Integer fields start at 0. A count or index that is read before it is set therefore looks
    ''' like zero, not like a missing value.
    ''' </summary>
    Private _firstColumnIndex As Integer
    Private _dayOffset As Integer
    Private _intValue3 As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Comparisons and concatenations treat
    ''' them as an empty string, but calling instance methods on them such as Trim throws an
    ''' exception.
    ''' </summary>
    Private _employeeFilter As String
    Private _generationMode As String
    ''' <summary>
    ''' Boolean fields start as False, so each flag is off until code sets it.
    ''' </summary>
    Private _boolFlag1 As Boolean
    Private _boolFlag2 As Boolean
    Private _stringValue3 As String
    Private _stringValue4 As String
    Private _stringValue5 As String
    Private _applyOvertimeRanges As Boolean
    Private _stringValue6 As String
    Private _stringValue7 As String
    Private _loadedPeriodId As Integer
    Private _cellEditingEnabled As Boolean
    Private _canInsertDeleteIncidences As Boolean
    Private _intValue5 As Integer
    Private _stringValue8 As String
    Private _intValue6 As Integer
    Private _intValue7 As Integer
    Private _intValue8 As Integer
    Private _freeDateFound As Boolean
    Private _logMessage As String
    Private _incidenciasList As String
    Private _extraNote As String
    Private _boolFlag7 As Boolean
    Private _stringValue12 As String
    Private _examinedPairCount As Integer
    Private _intValue10 As Integer
    Private _logDetail As String
    Private _incidentSummary As String
    Private _stringValue15 As String
    Private _currentEmployeeId As String
    Private _accumulatedWorkedMinutes As Integer
    Private _accumulatedDelayMinutes As Integer
    Private _consecutiveShiftMinutes As Integer
    Private _deletePeriodBeforeAdding As Boolean
    Private _validatedRowFound As Boolean
    Private _talviVanIncidenceCount As Integer
    Private _interfaceIncidenceCount As Integer
    Private _payrollIncidenceCount As Integer
    Private _dayConfirmed As Integer
    Private _payrollDaysDeleted As Integer
    Private _unconfirmedPayrollRows As Integer
    Private _calculatedMismatches As Integer
    Private _manualMismatches As Integer
    Private _incidentCount As Integer
    Private _historicIncidenceCount As Integer
    Private _focusState As Integer
    Private _incidencesToSendTable As DataTable
    Private _recalculationMode As String
    Private _applyInNorrivo As Boolean
    ''' <summary>
    ''' Fields typed As Object can hold any boxed value, Nothing or DBNull.Value. Readers must
    ''' convert them before doing arithmetic or comparing times.
    ''' </summary>
    Private _shiftEntryTime As Object
    Private _shiftExitTime As Object
    Private _minutesRoundingStep As Object
    ''' <summary>
    ''' Helper-object fields of this kind are Nothing until constructed, just like the form
    ''' references above.
    ''' </summary>
    Private _overtimeLimitFunctions As Funciones_Incidencias_HorasExtrasTope
    Private _boolFlag11 As Boolean
    Private _lastResult As Object
    Private _carryOverMinutes As Object
    Private _overtimeProrationFunctions As Funciones_Incidencias_ProrrateoHorasExtras
    Private _objectValue6 As Object
    Private _ignoreFirstCheck As Object
    Private _objectValue8 As Object
    Private _objectValue9 As Object
    Private _objectValue10 As Object
    Private _compensationType As Object
    Private _currentView As DataView
    Private _intValue25 As Integer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures that the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is released only when disposing is True, meaning Dispose was called
            ' explicitly rather than from a finalizer. The Nothing check covers forms whose
            ' designer never created the container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base Form.Dispose disposes the child controls in its Controls collection and
            ' frees the window handle. Running it last keeps the components valid while they are
            ' being released.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
