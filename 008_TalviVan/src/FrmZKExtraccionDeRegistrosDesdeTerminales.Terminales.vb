' Loads worker and terminal data from SQL Server into the form's shared _dataSet and binds the
' terminals to a grid. It also flags terminals that fail the enablement check as inactive and
' stops extraction when the worker count exceeds the licensed number of users.
' RefrescaDataSet_Nube fills _dataSet, _registrosView and intCantidadEmpleadosRegistrados. The
' verification, grid and extraction routines then read those tables.
#Region "Librerias"
#Region "Librerias Utilizadas"

Imports System.Data
Imports System.Data.OleDb
Imports ExcelDataReader

#End Region
#End Region

Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits System.Windows.Forms.Form


#Region "Funciones y Procedimientos"

    ''' <summary>
    ''' The check is skipped for UNIVERSAL and VAR licenses. For every other license, each row of
    ''' the first table is checked by its device number, name and key, and a failing row has ACTIVO
    ''' set to the string "False" in place.
    ''' </summary>
    Public Sub VerificarTerminalesHabilitadas()
        If Not ((ini_Ad.LicTipoLicencia.Equals("UNIVERSAL") Or ini_Ad.LicTipoLicencia.Equals("VAR"))) Then
            For Each ldr_Terminal As Object In _dataSet.Tables(0).Rows
                If VerificarCodigoHabilitacion(False, True, ldr_Terminal("No_DEVICE"), ldr_Terminal("NOMBRE"), ldr_Terminal("CLAVE")) = False Then
                    ldr_Terminal("ACTIVO") = "False"
                End If
            Next
        End If

    End Sub
    Sub LlenarElGridDeTerminales()

        ' No row filter is applied, and rows are sorted by the CONCATENAR column built in
        ' RefrescaDataSet_Nube.
        dgvTerminales.DataSource = New DataView(Me._dataSet.Tables(0), "", "CONCATENAR", DataViewRowState.CurrentRows)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvTerminales, "Dgv_Terminales")
        ' The row count is shown with thousands grouping, so 1500 terminals appear as 1,500.
        Me.tsslNumeroDeTerminales.Text = Format(Me.dgvTerminales.Rows.Count, "Terminales:   #,###")


    End Sub

    Sub RefrescaDataSet_Nube(ByVal pTipoTerminal As String)

        Me.Cursor = Cursors.WaitCursor
        Dim ls_CamposEmpleados = "ID_EMPLEADO"

        'De Tempo Nominas se traen los trabajadores
        If gl_Ad.PerteneceAContpaq Then
            ' Contpaq installations read from the Contpaq database, while others query only the
            ' selected company's row from Empresas.
            _cloudDataView = New DataView(Obtener_dsDeSQL(strCadenaSqlVisor, ini_Ad.Servidor_Sql, ini_Ad.BaseDeDatosContpaq, ini_Ad.Usuario_SQL, ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), "", "", DataViewRowState.CurrentRows)
        Else
            _cloudDataView = New DataView(Obtener_dsDeSQL(strCadenaSqlVisor, ini_Ad.Servidor_Sql, "SELECT * FROM Empresas where ID_EMPRESA=" & gl_Ad.IdEmpresaRegistradaSeleccionada & " ORDER BY Numero_Indice_En_SyncroData", ini_Ad.Usuario_SQL, ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), "", "", DataViewRowState.CurrentRows)
        End If


        ' Three statements are joined with " ; " so that a single call to Obtener_dsDeSQL returns
        ' several result tables.
        Dim strCadenaSQL As String = String.Empty
        strCadenaSQL &= SELECT_Extraccion("", ls_CamposEmpleados, "Empleados", ini_Ad.NombreDelSistemaChecador)    '--------0 TRABAJADORES ACTIVOS DE CONTPAQ
        strCadenaSQL &= " ; "
        strCadenaSQL &= SELECT_Extraccion("IdEmpleadoFinal", "TerminalesSerial_No", "TerminalesDeCapturaDeRegistros", ini_Ad.NombreDelSistemaChecador)     '--------1 TRABAJADORES CON REGISTROS
        '--Se Lee la TABLA DE DE TERMINALES ACTIVAS
        strCadenaSQL &= " ; "
        strCadenaSQL &= "SELECT *,'Asistente: '+NOMBRE AS [CONCATENAR]  " &
                        "FROM [dbo].[Terminales] ord "

        _dataSet = Obtener_dsDeSQL(strCadenaSQL, ini_Ad.Servidor_Sql, ini_Ad.BaseDeDatosDeVariables, ini_Ad.Usuario_SQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' A count above the licensed number of users is stored as -1. For example, with 50
        ' licensed users, 51 rows give -1.
        _registrosView = New DataView(_dataSet.Tables(1), "", "", DataViewRowState.CurrentRows)
        intCantidadEmpleadosRegistrados = Me._registrosView.Count
        If intCantidadEmpleadosRegistrados > ini_Ad.LicNoUsuarios Then
            intCantidadEmpleadosRegistrados = -1
        End If
        Me.Cursor = Cursors.Default
    End Sub

#End Region


    ''' <summary>
    ''' Full-row selection is set before SelectAll so that whole terminal rows are selected.
    ''' </summary>
    Private Sub SelectAllTerminals(sender As Object, e As EventArgs) Handles tsbSeleccionarTodas.Click

        Me.dgvTerminales.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Select()
        Me.dgvTerminales.SelectAll()
    End Sub


    Private Sub StartExtraction()

        Dim ln_Cantidad As Integer = _dataSet.Tables(1).Rows.Count

        ' With 100 licensed users and 120 rows, the warning is shown and extraction never starts.
        If ln_Cantidad > CInt(ini_Ad.LicNoUsuarios) Then

            MsgBox("El contrato tempo es solo para " & ini_Ad.LicNoUsuarios & " TRABAJADORES, Usted excedio su licencia " &
                   "" & ln_Cantidad & ". Se deshabilitara el módulo.", MsgBoxStyle.Exclamation, "AVISO")
            Exit Sub

        End If


        ' The regular extraction runs first, then the non-synchronized one, and only after both
        ' are the buttons re-enabled and the grids recolored.
        ExtraerRegistrosDesdeTerminales()
        'Se lanza la Extraccion NO sincronizada
        LanzarExtraccionNoSincronizada()
        HabilitarBotones("Extraer_TerminalZK")
        Call ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
        Call ColorearGRILLA(dgvRegistros, Color.White, Color.Lavender)

    End Sub


End Class
End Namespace
