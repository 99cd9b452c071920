Namespace TalviVan
Partial Public Class FrmMovilIntegracionMasiva

    ' Source of the employee list: the employee table of the time-clock database.
    Private ReadOnly Property RUTA_SISTEMASWIN As String
        Get
            Return ini_Ad.BaseDatosInstanciaTalviVan & ".dbo."
        End Get
    End Property
    Private Const NombreTablaEmpl_TC As String = "Tabla_Empleados"
    Private Const ESTATUS_ACTIVO As String = "Activo"
    Private Const ESTATUS_INACTIVO As String = "Inactivo"

    ' Columns of the cloud employee tables (C_TCEmpleados as a DataTable): the PIN the local
    ' employee is matched by, the cloud id and the mobile-access flag.
    Private Const NombreCol_idEmpleado As String = "pin"
    Private Const NombreCol_Id As String = "id"
    Private Const NombreCol_Estatus As String = "accesoMovil"

    ' Actions on the cloud employee (ActivarInactivar_Modificar_Empleado_AccMovil) and on its
    ' mobile user (ModificarUsuarioEmpleado).
    Private Const ACCION_ACTIVAR_EMPLEADO As String = "ACTIVAR_EMPLEADO"
    Private Const ACCION_INACTIVAR_EMPLEADO As String = "INACTIVAR_EMPLEADO"
    Private Const ACCION_REVERTIR_ESTATUS As String = "REVERTIR_ESTATUS"
    Private Const ACCION_ACTIVARUSUARIO As String = "ACTIVAR_USUARIO"
    Private Const ACCION_DESACTIVARUSUARIO As String = "DESACTIVAR_USUARIO"
    Private Const ACCION_MODIFICARPASSWORD As String = "MODIFICAR_PASSWORD"
    Private Const ACCION_MODIFICAR_USER As String = "MODIFICAR_USUARIO"

    ' Heading of the log entry of the employees that could not be integrated.
    Private Const strConfigND_TCMOVIL As String = "Integración masiva TC Móvil. "

End Class
End Namespace
