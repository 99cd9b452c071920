' Holds a client token with start, end and assignment dates as plain properties; no code relates
' or validates the dates.
Namespace TalviVan
Public Class C_TCMAccMovil
    Property id As Integer
    Property idCliente As Integer
    Property token As String
    Property fechaInicio As Date
    Property fechaTermino As Date
    Property fechaAsignacion As Date
    Property idUlitimoUsuario As Integer
    Property fechaModificacion As Date
End Class
End Namespace
