''' <summary>
''' The help folder and file that RutasTempoAyuda.ruta_tempoayuda(carpeta, archivo) opens for the
''' system as a whole (the TalviVan folder and its general help file).
''' </summary>
Public Class TempoAyuda
    Public Const IdSistemaTempoAyuda As String = "TalviVan"
    Public Const NombreSistemaTempoAyuda As String = "Tempo_AyudaGeneral.chm"
End Class
