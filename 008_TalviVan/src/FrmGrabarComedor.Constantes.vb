Namespace TalviVan
Partial Public Class FrmGrabarComedor

    ' Names the meal-schedule queries hand to Obtener_dsDeSQL between the statement and the
    ' system name. They land in its extraction, filter and sort, where any text would replace the
    ' statement just built (SELECT ... FROM TblHorarioComedor), and their own values are not in
    ' the project: so they are the plainest value, empty.
    Private Const gc_NombreBaseTempoMantenimiento As String = ""
    Private Const gc_TempoMantenimiento As String = ""

End Class
End Namespace
