' Holds one shared string constant for the REPORTING namespace.
Namespace REPORTING
''' <summary>
''' Module members can be referenced without the Globales qualifier.
''' </summary>
Module Globales
    Public Const ClaveInterna As String = "CLAVE_INTERNA_PLACEHOLDER"
End Module
End Namespace
