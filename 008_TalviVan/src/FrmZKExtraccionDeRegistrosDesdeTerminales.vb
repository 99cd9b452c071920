' Declares the designer-side half of a partial Windows Forms form. It holds the form's working
' state: data tables and views, two child forms, a date range, a busy flag and filter values. The
' constructor builds the controls, and Dispose releases the designer component container before
' the base form.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Public intCantidadEmpleadosRegistrados As Integer = 0
    ''' <summary>
    ''' Both child forms are created together with this form, so each is a single instance kept for
    ''' the form's lifetime.
    ''' </summary>
    Private _notFoundForm As FrmZKExtraccionNoEncontrados = New FrmZKExtraccionNoEncontrados()
    Private _eventosForm As FrmZKEventosGenerados = New FrmZKEventosGenerados()
    Private _registrosTable As DataTable = New DataTable()
    Private _filteredRecords As DataTable = New DataTable()
    Private _registrosView As DataView
    Private _dataSet As DataSet
    Dim _bitacoraText As String = String.Empty
    Dim _selectedTerminalId As Long = 0
    Dim _excludedKeys As String = String.Empty
    Private _employeeFilter As FrmAsistencias.FiltroEmpleados = Nothing
    Private _cloudDataSet As DataSet = New DataSet()
    Private _tipoTerminal As String
    Private _clientSeries As String = String.Empty
    Private _isBusy As Boolean = False
    Private _cloudTerminalTable As DataTable = New DataTable()
    ''' <summary>
    ''' Both date bounds start at 1 January 1990, and with day and month both 01, CDate gives that
    ''' same date under day-first or month-first culture settings.
    ''' </summary>
    Private _fechaInicial As Date = CDate("01/01/1990")
    Private _endDate As Date = CDate("01/01/1990")
    Private _cloudDataView As DataView

    Sub New()
        InitializeComponent()
        'Contructor del formulario
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose (disposing True) and only when
            ' the designer created one.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
