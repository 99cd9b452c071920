' Dialog that edits overtime thresholds for a day and for a week, each held as total minutes, plus
' a multiple value and an overtime incidence. The constructor fills the incidence combo from one
' of two queries, chosen by gl_Ad.PerteneceAContpaq, and splits each minute value into hour and
' minute controls. It then copies the incoming values into the public fields. Save rebuilds the
' minutes from the controls, writes the day, week and multiple fields, and closes, so the caller
' reads those fields after the form closes. Cancel and Escape close without writing anything.
Namespace TalviVan
Public Class FrmHorarioAbierto_HEAvanzado

    ''' <summary>
    ''' Holds total minutes, taken from the constructor and replaced on save with hours*60+minutes
    ''' read from the controls.
    ''' </summary>
    Public intHE3ApartirDeDia As Integer = 0
    Public intHE3ApartirDeSemana As Integer = 0
    Public intMultiplosDe As Integer = 0
    Private mstrModo As String = "Desarrollo"

    Public Sub New(pModo As String, pAplicaHorasExtras As Boolean, pHE3ApartirDeDia As Integer, pHE3ApartirDeSemana As Integer, pMultiplosDe As Integer, pIncidenciaHEE As String)
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        mstrModo = pModo
        ' Controls are disabled before the values are loaded, so in "Presencial" mode, or when
        ' overtime does not apply, the values still appear but cannot be edited.
        If pModo = "Presencial" Or Not pAplicaHorasExtras Then Me.habilita_Deshabilita_Pantalla_HA(False)

        'Carga Incidencias HEE
        Me.fbITEMPO_09_Llena_cmbIncidenciaHEE()

        'Dependiendo del tipo sistema, se ponen el display y el value
        If gl_Ad.PerteneceAContpaq Then
            ' These column names must match the columns returned by the query in
            ' fbITEMPO_09_Llena_cmbIncidenciaHEE for the same flag.
            cmbIncidenciaHEE.DisplayMember = "Descripcion"
            cmbIncidenciaHEE.ValueMember = "ID"
        Else
            cmbIncidenciaHEE.DisplayMember = "Nombre"
            cmbIncidenciaHEE.ValueMember = "idIncidencia_HEE"
        End If

        'Muestra la configuracion de horas extraordinarias
        Me.ITEMPO_09_Muestra_Control_Avanzado_HE(nupHorasHE3ApartirDeDia.Name, pHE3ApartirDeDia)
        Me.ITEMPO_09_Muestra_Control_Avanzado_HE(nupHorasApartirDeSemana.Name, pHE3ApartirDeSemana)

        'Si el valor llega en cero, se muestra 1
        nupMultiplosDe.Value = IIf(pMultiplosDe = 0, 1, pMultiplosDe)

        'Se alimentan las propiedades publicas del form
        Me.intHE3ApartirDeDia = pHE3ApartirDeDia
        Me.intHE3ApartirDeSemana = pHE3ApartirDeSemana
        Me.intMultiplosDe = pMultiplosDe

        'Si el objeto llega vacio, se muestra la opcion por defecto
        cmbIncidenciaHEE.Text = IIf(pIncidenciaHEE.Length = 0, "Horas extras", pIncidenciaHEE)

    End Sub


    Private Sub fbITEMPO_09_Llena_cmbIncidenciaHEE()
        Dim dtsIncidencias As DataSet = Nothing
        If gl_Ad.PerteneceAContpaq Then

            'Llena el combo de incidencias
            dtsIncidencias = modLMDs.EjecutaConsulta(modLMDs.SELECT_Extraccion("Temp_Incidencias", "Descripcion,ID", " ", "Descripcion", ini_Ad.NombreDelSistemaDeNominas), Nothing, ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada)

        Else

            dtsIncidencias = modLMDs.EjecutaConsulta(modLMDs.SeleccionaQuery("Incidencias_Texto_HEE"), Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

        End If
        ' Binds the first table of whichever result set the flag selected.
        cmbIncidenciaHEE.DataSource = dtsIncidencias.Tables(0)

    End Sub
    ''' <summary>
    ''' Walks only the form's top-level controls; nested controls follow their container's Enabled
    ''' state. LinkLabels stay enabled so the help link keeps working.
    ''' </summary>
    Private Sub habilita_Deshabilita_Pantalla_HA(pModo As Boolean)
        'Se activan o desactivan los controles segun el modo
        Dim ctlLos_controles As Control
        For Each ctlLos_controles In Me.Controls
            If Not TypeOf (ctlLos_controles) Is LinkLabel Then
                ctlLos_controles.Enabled = pModo
            End If
        Next
    End Sub

    Private Sub ITEMPO_09_Muestra_Control_Avanzado_HE(pControl As String, pDuracion As Integer)
        'Carga el valor en el componente numerico
        Dim intHoras As Integer = CInt(Fix(pDuracion / 60))
        Dim intMinutos As Integer = pDuracion - (intHoras * 60)

        'Se carga el control segun la duracion y segun la condicion 
        Select Case pControl

            ' The control's Name is the selector; any other name leaves every control unchanged.
            Case nupHorasHE3ApartirDeDia.Name

                nupHorasHE3ApartirDeDia.Value = intHoras
                nupMinutosHE3ApartirDeDia.Value = intMinutos

            Case nupHorasApartirDeSemana.Name

                nupHorasApartirDeSemana.Value = intHoras
                nupMinutosHE3ApartirDeSemana.Value = intMinutos

        End Select

    End Sub

    ''' <summary>
    ''' Inverse of the split: 8 hours and 20 minutes give 500. A name that matches neither case
    ''' returns the Integer default of 0.
    ''' </summary>
    Private Function ITEMPO_09_Minutos_de_Horas_Configuradas(pDia As String) As Integer

        Select Case pDia
            Case nupHorasHE3ApartirDeDia.Name
                Return CInt((nupHorasHE3ApartirDeDia.Value * 60) + nupMinutosHE3ApartirDeDia.Value)
            Case nupHorasApartirDeSemana.Name
                Return CInt((nupHorasApartirDeSemana.Value * 60) + nupMinutosHE3ApartirDeSemana.Value)
        End Select

    End Function

#Region "Barra de herramientas"


    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        'Se alimentan las propiedades del objeto
        Me.intHE3ApartirDeDia = ITEMPO_09_Minutos_de_Horas_Configuradas(nupHorasHE3ApartirDeDia.Name)
        Me.intHE3ApartirDeSemana = ITEMPO_09_Minutos_de_Horas_Configuradas(nupHorasApartirDeSemana.Name)
        Me.intMultiplosDe = CInt(nupMultiplosDe.Value)

        Me.Close()
    End Sub

    Private Sub tsbCancelar_Click(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A form-level KeyDown receives keys from a focused child control only when KeyPreview is
    ''' enabled.
    ''' </summary>
    Private Sub FrmHorarioAbierto_HEAvanzado_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub llbOpcionesAvanzadas_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbOpcionesAvanzadas.LinkClicked

        Dim mensajeAyuda = "En proceso..."

        'Muestra el mensaje informativo
        MessageBox.Show(mensajeAyuda, "Ayuda horas extras", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

#End Region

End Class
End Namespace
