Namespace TalviVan
Partial Public Class FrmHorariosAjustes

    ''' <summary>Mode the caller opens the adjustments in.</summary>
    Public strModoConf As String
    ''' <summary>Caption of the window, set by the caller before IniciarForma.</summary>
    Public strNombreVentana As String
    ''' <summary>
    ''' Employee whose settings are shown when the form is opened from the events; -1 takes the
    ''' employee of the current row of the registered-employee grid.
    ''' </summary>
    Public intIdEmpleadoRegistradoDesdeEventos As Integer = -1

    ''' <summary>Employees registered in the schedule, as the employee grid shows them.</summary>
    Private _vistaEmpleados As DataView

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Loads the adjustments of schedule intIdHorarioMaestro with the window caption, the shifts
    ''' of the schedule (the first one current) and the registered employees. When the data cannot
    ''' be read, the employee count stays 0 and the callers do not open the form.
    ''' </summary>
    Public Sub IniciarForma()
        Me.Text = strNombreVentana
        RefrescaDataset()
        If _ajustesDataSet Is Nothing Then Exit Sub
        Refrescar_dtHorario(_ajustesDataSet.Tables(5), String.Empty)
        LlenarElGridDeEmpleadosRegistrados()
    End Sub

    ''' <summary>
    ''' Binds the registered employees (table 3 of the adjustments) to their grid and shows how
    ''' many there are, with four digits (7 shows as 0007).
    ''' </summary>
    Public Sub LlenarElGridDeEmpleadosRegistrados()
        If _ajustesDataSet Is Nothing Then Exit Sub
        _vistaEmpleados = New DataView(_ajustesDataSet.Tables(3), "", "", DataViewRowState.CurrentRows)
        dgvEmpleadosRegistrados.DataSource = _vistaEmpleados
        tsslNumeroDeRegistros.Text = Format(_vistaEmpleados.Count, "0000")
    End Sub

    ''' <summary>The shifts of the schedule in the order the shift grid shows them.</summary>
    Private ReadOnly Property _vistaTurnos As DataView
        Get
            Return _horariosTable.DefaultView
        End Get
    End Property

    ''' <summary>
    ''' The two previous criteria of the schedule (table 4 of the adjustments) that
    ''' bntCargar2Anteriores_Click applies.
    ''' </summary>
    Private ReadOnly Property _vistaCriterios As DataView
        Get
            Return _ajustesDataSet.Tables(4).DefaultView
        End Get
    End Property

    ' The saved settings of each section of the screen, one table of the adjustments each: a
    ' section without saved rows keeps what the screen shows.
    Private ReadOnly Property _registrosToleranciaAjustes As DataView
        Get
            Return _ajustesDataSet.Tables(0).DefaultView
        End Get
    End Property

    Private ReadOnly Property _registrosHorasExtra As DataView
        Get
            Return _ajustesDataSet.Tables(1).DefaultView
        End Get
    End Property

    Private ReadOnly Property _registrosRetardoFalta As DataView
        Get
            Return _ajustesDataSet.Tables(2).DefaultView
        End Get
    End Property

    Private ReadOnly Property _registrosFormatoLiquidacion As DataView
        Get
            Return _ajustesDataSet.Tables(5).DefaultView
        End Get
    End Property

    Private ReadOnly Property _registrosTurnoDoble As DataView
        Get
            Return _ajustesDataSet.Tables(10).DefaultView
        End Get
    End Property

End Class
End Namespace
