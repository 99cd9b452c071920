''' <summary>
''' The library's own globals. INICIA is refreshed by every csInicializacion.Extraer... call and
''' gives the library (and callers that ask for it) the connection and licence values; iniMANTExt
''' holds the external payroll API settings.
''' </summary>
Public Module modVariables
    Public INICIA As New nsVariablesDeIniciacion.csVariablesDeIniciacion
    Public iniMANTExt As New Iniciacion_Clases.csMANTExt
End Module
