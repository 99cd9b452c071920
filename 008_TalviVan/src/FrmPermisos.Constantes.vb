Namespace TalviVan
Partial Public Class FrmPermisos

    ' SQL pieces the queries of this form are joined from.
    Private Const GENERAL_FROM As String = " FROM "
    Private Const GENERAL_WHERE As String = " WHERE "
    Private Const GENERAL_IGUAL As String = " = "
    Private Const GENERAL_CORCHETE_IZQ As String = "["
    Private Const GENERAL_CORCHETE_DER As String = "]"
    Private Const GENERAL_SIGNO_MAYOR_QUE As String = ">"
    ' Separates the statements of the catalogue batch, so each one comes back as its own table
    ' (employees in Tables(0), FechaUltimoCorte in Tables(4)).
    Private Const GENERAL_UNION As String = ";" & vbCrLf
    ' Row filter and sort of the DataViews over the loaded tables: empty keeps every row in the
    ' order the query returned.
    Private Const GENERAL_SELECT As String = ""
    ' Keys sent with SendKeys: Enter, and Shift+Up.
    Private Const GENERAL_ENTER As String = "{ENTER}"
    Private Const GENERAL_SHIFT_UP As String = "+{UP}"

    ' Tables and columns.
    Private Const TABLA_Colaboradores As String = "Colaboradores"
    Private Const TABLA_Checadas As String = "Checadas"
    Private Const TABLA_PermisosGerentes As String = "PermisosGerentes"
    Private Const TABLA_Permisos_Autorizacion As String = "Permisos_Autorizacion"
    Private Const CAMPO_Permisos_Autorizacion_nivel As String = "nivel"
    Private Const CAMPO_EMP_CodigoEmpleado As String = "CodigoEmpleado"
    Private Const CAMPO_EMP_Nombre As String = "Nombre"
    Private Const CAMPO_EMP_ApPaterno As String = "ApPaterno"
    Private Const CAMPO_EMP_Status As String = "Status"
    Private Const CAMPO_EMP_Completo As String = "NombreCompleto"
    Private Const CAMPO_EMP_CodigoEmpresa As String = "CodigoEmpresa"
    Private Const CAMPO_EMP_Completo_Ordenado As String = "NombreCompleto"

    ' Field lists and statements of the queries.
    Private Const CAMPOS_Permisos_SeleccionarVigenciaPermisos As String = "[nivel]"
    Private Const CAMPOS_CATALOGO_NUEVO As String = "[CodigoEmpleado], [Nombre], [ApPaterno], [Status], [NombreCompleto]"
    Private Const CAMPOS_Checadas_SELECT_ConsultaGridEmpleados As String = "SELECT [CodigoEmpleado], [Nombre], [ApPaterno], [Status], [NombreCompleto] FROM [Colaboradores]"
    Private Const CAMPOS_CHECADAS_COMPLETA_SELECT As String = "SELECT * FROM [Colaboradores]"
    Private Const CAMPOS_PermisosGerentes_Directorios As String = "[IdUsuario], [CodigoEmpleado], [nivel]"
    Private Const SQL_Permisos_SeleccionarRegistradoRFC As String = "SET NOCOUNT ON"
    ' Employee filter when only earlier (level 0) or only later (level 1) permits may be
    ' registered.
    Private Const SQL_Permisos_HabilitarSoloPermisosAnteriores As String = " AND [nivel] = '0'"
    Private Const SQL_Permisos_HabilitarSoloPermisosPosteriores As String = " AND [nivel] = '1'"

    ' Authorisation levels (compared trimmed and upper-cased): 1 allows permits after the last
    ' cut-off, 0 before it.
    Private Const PERMISO_NIVEL_1 As String = "1"
    Private Const PERMISO_NIVEL_0 As String = "0"

    ' Employee grid: the whole table (empty filter, also no simple view for the F4 search), its
    ' number and name columns.
    Private Const ENCABEZADO_CHECADAS_CEDULAS As String = ""
    Private Const idx_EmplNumero As Integer = 0
    Private Const idx_EmplNombre As Integer = 4
    ' Layout of the employee grid for ConfiguraDgv. Its layouts are keyed by hidden strings
    ' (ResourceStringLoaderSix), so the value can only be known from hidden text: left as the
    ' plainest value.
    Private Const CONFIGURACION_NUEVA_GRILLA_NUMEMP As String = ""

    ' Searches F3 / F4 / F5.
    Private Const STR_F3_BUSQUEDA_POR_CODIGO As String = "CODIGO"
    Private Const STR_F4_BUSQUEDA_POR_NOMBRE As String = "NOMBRE"
    Private Const STR_F5_BUSQUEDA_POR_PIN As String = "PIN"

    ' Status bar and labels.
    Private Const STR_NO_EMPLEADOS_CON_CHECADAS As String = "0"
    Private Const MENSAJE_USUARIO_REGISTRAR_PERMISOS_POSTERIORES_Y_ANTERIORES_INICIO As String = "Puede registrar permisos anteriores y posteriores al último corte: "
    Private Const MENSAJE_USUARIO_REGISTRAR_PERMISOS_POSTERIORES_INICIO As String = "Puede registrar permisos posteriores al último corte: "
    Private Const MENSAJE_USUARIO_REGISTRAR_PERMISOS_ANTERIORES_INICIO As String = "Puede registrar permisos anteriores al último corte: "
    Private Const MENSAJE_USUARIO_TSSL_SELECCIONA_PERMISOS_PARA_ACTUALIZAR As String = "Seleccione el permiso que desea actualizar"
    Private Const MENSAJE_USUARIO_FINAL_LOS_PERMISOS_SE_REFLEJAN_EN_PERMISOS As String = "Los permisos se reflejan en la consulta de permisos"
    Private Const MENSAJE_USUARIO_ESTE_PERMISO_SE_APLICA_EN_DIAS_DE_DESCANSO As String = "Este permiso se aplica también en días de descanso"
    Private Const MENSAJE_USUARIO_CMB_DIAS_DE_DESCANSO As String = "Indique si el permiso se aplica en días de descanso"
    Private Const MENSAJE_USUARIO_BOTON_BUSQUEDA As String = "Búsqueda de empleados: F3 por código, F4 por nombre, F5 por PIN"
    Private Const MENSAJE_USUARIO_CMB_TIPO_PERMISO As String = "Seleccione el tipo de permiso"

End Class
End Namespace
