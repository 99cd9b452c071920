Namespace TalviVan
Partial Public Class FrmDescansosRotativos_Dias

    ' Columns of the rest-day rows (cat_DiasDescanso, the table FrmDescansosRotativos passes in as
    ' dtFechas and whose employee column is cds_IdEmpleado).
    Private Const gc_strConstCampo_IdEmpleadoReloj As String = "cds_IdEmpleado"
    Private Const gc_strConstCampo_FechaSQLD As String = "cds_Fecha"
    Private Const gc_strConstCampo_FechaDS As String = "cds_Fecha"
    Private Const gc_strConstCampo_FechaD As String = "cds_FechaTexto"
    Private Const gc_strConstCampo_DiaSemanaL As String = "cds_DiaSemana"
    Private Const gc_strCampoIdHorarioMAestro As String = "cds_IdHorarioMaestro"
    Private Const gc_strConstCampo_IDUsuarioAlta As String = "cds_IdUsuarioAlta"

    ' Help folder and file that tsbAyuda opens through RutasTempoAyuda.
    Private Const rt_TempoApoyo_h As String = "DescansosRotativos"
    Private Const Tipo_ayuda_h As String = "DescansosRotativos_Dias.pdf"

End Class
End Namespace
