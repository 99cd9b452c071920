Namespace TalviVan
Partial Public Class FrmPermutarHorarios

    ' Marks the handlers read from AccessibleName: LimpiaDatosHorario and the rotation picker
    ' only act once the employee grid has set these.
    Private Const CÓDIGO_DEL_TURNO As String = "CODIGO_DEL_TURNO"
    Private Const PERFIL_ROTATIVO As String = "PERFIL_ROTATIVO"
    Private Const DIA As String = "DIA"

    ' Legends of the second employee's side.
    Private Const CAPTION_SELECCIONE_UN_TURNO As String = "Seleccione el turno que se asignará"
    Private Const CAPTION_PARA_INTERCAMBIAR_TURNOS As String = "Seleccione el empleado con quien se intercambia el turno"
    Private Const CAPTION_PARA_EXTENDER As String = "Seleccione el empleado cuyo turno se extiende"
    Private Const CAPTION_NO_EXISTE_TURNO_PARA_ESTA_FECHA As String = "NO EXISTE TURNO PARA ESTA FECHA"

    ''' <summary>
    ''' Builds the working tables of the swaps and clears the guards, so the selection handlers
    ''' stay quiet while the data loads.
    ''' </summary>
    Private Sub PrepareForm()
        CreaColumnasDT()
        cbHorarios.AccessibleName = String.Empty
        nupPerfilRotativo.AccessibleName = String.Empty
    End Sub

    ''' <summary>
    ''' Shows the shift of the second employee for the chosen date.
    ''' </summary>
    Private Sub LoadEmployee2Shift()
        MostrarHorarioEmpleado2()
    End Sub

End Class
End Namespace
