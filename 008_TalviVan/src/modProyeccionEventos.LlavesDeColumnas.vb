Namespace TalviVan
''' <summary>
''' Column names of the tables the event projection reads (employees, shifts, settings and the
''' event catalogue) and writes (CrearEstructura_tbProyeccionDeEventos). Each key holds the name
''' it carries after "gl_key_", as the catalogue sort "Id_Evento" does.
''' </summary>
Partial Module modProyeccionEventos

#Region "Llaves de columnas"
    Public Const gl_key_idEmpresaRegistrada As String = "idEmpresaRegistrada"
    Public Const gl_key_idEmpleadoRegistrado As String = "idEmpleadoRegistrado"
    Public Const gl_key_IdDeEmpleado As String = "IdDeEmpleado"
    Public Const gl_key_idHorarioMaestro As String = "idHorarioMaestro"
    Public Const gl_key_idHorarioDetalle As String = "idHorarioDetalle"
    Public Const gl_key_idPeriodoHorario As String = "idPeriodoHorario"
    ''' <summary>
    ''' Column and operator of the settings filter; the period id of the shift is appended.
    ''' </summary>
    Public Const gl_key_Periodo_Horarios As String = gl_key_idPeriodoHorario & " = "

    Public Const gl_key_fechaInicio As String = "fechaInicio"
    Public Const gl_key_fechaComida As String = "fechaComida"
    Public Const gl_key_fechaTermina As String = "fechaTermina"
    Public Const gl_key_byPerfilRotativo As String = "byPerfilRotativo"
    Public Const gl_key_byComidaRotativa As String = "byComidaRotativa"
    Public Const gl_key_byChecadaLibre As String = "byChecadaLibre"
    Public Const gl_key_PerfilRotativo_idHorarioMaestro As String = "PerfilRotativo_idHorarioMaestro"

    Public Const gl_key_ToleranciaEntradaInicia As String = "ToleranciaEntradaInicia"
    Public Const gl_key_ToleranciaEntradaTermina As String = "ToleranciaEntradaTermina"
    Public Const gl_key_ToleranciaSalidaComida1Inicia As String = "ToleranciaSalidaComida1Inicia"
    Public Const gl_key_ToleranciaRegresoComida1Inicia As String = "ToleranciaRegresoComida1Inicia"
    Public Const gl_key_ToleranciaRegresoComida1Termina As String = "ToleranciaRegresoComida1Termina"
    Public Const gl_key_ToleranciaSalidaInicia As String = "ToleranciaSalidaInicia"
    Public Const gl_key_ToleranciaSalidaTermina As String = "ToleranciaSalidaTermina"
    Public Const gl_key_AjusteDeComida1 As String = "AjusteDeComida1"

    Public Const gl_key_NumeroDeDiaSemana As String = "NumeroDeDiaSemana"
    Public Const gl_key_NombreDeDia As String = "NombreDeDia"
    Public Const gl_key_FechaHoraInicia As String = "FechaHoraInicia"
    Public Const gl_key_FechaHoraInicia_str As String = "FechaHoraInicia_str"
    Public Const gl_key_NumeroDeDiaSemanaTermina As String = "NumeroDeDiaSemanaTermina"
    Public Const gl_key_NombreDeDiaTermina As String = "NombreDeDiaTermina"
    Public Const gl_key_FechaHoraTermina As String = "FechaHoraTermina"
    Public Const gl_key_FechaHoraTermina_str As String = "FechaHoraTermina_str"
    Public Const gl_key_Id_Evento As String = "Id_Evento"
    Public Const gl_key_Evento As String = "Evento"
    Public Const gl_key_Descripcion As String = "Descripcion"
    Public Const gl_key_ConcurrenciaDeEventos As String = "ConcurrenciaDeEventos"
    Public Const gl_key_FechaHoraInsercion As String = "FechaHoraInsercion"
    Public Const gl_key_FechaHoraUltimaModificacion As String = "FechaHoraUltimaModificacion"
    Public Const gl_key_idUsuarioInserto As String = "idUsuarioInserto"
    Public Const gl_key_idUsuarioModifico As String = "idUsuarioModifico"
#End Region

    ''' <summary>
    ''' Text form of the window times; CDate reads it back in any culture.
    ''' </summary>
    Public Const gl_FormatFechaHoraSegundos_yyyy_mm_dd_HH_nn_ss As String = "yyyy-MM-dd HH:mm:ss"

    ''' <summary>
    ''' Event that is not looked up in the catalogue (fixed id 4).
    ''' </summary>
    Public Const gl_NombreDetipoDeEvento_Proxima As String = "Proxima"

#Region "Nombres de los dias"
    Public Const Nombre_DiasSemana_Lunes_3_letras As String = "Lun"
    Public Const Nombre_DiasSemana_Martes_3_letras As String = "Mar"
    Public Const Nombre_DiasSemana_Miercoles_3_letras As String = "Mie"
    Public Const Nombre_DiasSemana_Jueves_3_letras As String = "Jue"
    Public Const Nombre_DiasSemana_Viernes_3_letras As String = "Vie"
    Public Const Nombre_DiasSemana_Sabado_3_letras As String = "Sab"
    Public Const Nombre_DiasSemana_Domingo_3_letras As String = "Dom"
#End Region

End Module
End Namespace
