Namespace TalviVan
Partial Public Class FrmEliminacionMasivaDeEmpleados

    ' Title of this form's message boxes.
    Private Const gl_tituloMensajeAEmpleados As String = "Eliminación masiva de empleados"

    ' Pieces of the UPDATE batch EliminacionExitosa builds: the schema of the employee tables and
    ' the key condition the employee value is compared with.
    Private Const EsquemaTablas As String = "dbo."
    Private Const CondicionIdEmpleado As String = "where IdEmpleado"

    ' Grid columns read per selected row: the employee id (first column, as in the activation and
    ' inactivation forms) and the national id that keys Norrivo_EmpleadosAign.
    Private Const gc_Seleccionado As Integer = 0
    Private Const ColumnaIdEmpleado As Integer = 0
    Private Const ColumnaCedula As String = "CedulaDeIdentificacionNacional"

    ' Suffix of the tag passed with each batch.
    Private Const gl_ExceptionDatos As String = "-Datos"

    ' Help folder of the application, as FrmNotificacionesMaestro passes it.
    Private ReadOnly Property gc_NombreDeLaAplicacion As String
        Get
            Return ini_Ad.NombreDelSistemaChecador
        End Get
    End Property

End Class
End Namespace
