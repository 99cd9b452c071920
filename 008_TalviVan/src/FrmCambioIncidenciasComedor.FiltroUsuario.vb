Namespace TalviVan
Partial Public Class FrmCambioIncidenciasComedor

    ' Condition appended to the schedule filter in CargarHorarios: only the rows of the user of
    ' the session, written as the form writes it when it marks EmpleadoACambio rows deleted.
    Private ReadOnly Property in_sql_usuario As String
        Get
            Return " AND IdUsuario = " & gl_Ad.idUsuario
        End Get
    End Property

End Class
End Namespace
