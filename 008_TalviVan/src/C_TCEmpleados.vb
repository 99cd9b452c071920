' Carries an employee record as auto-implemented properties with no logic; every value-type
' property is Nullable, so an unset field reads as Nothing rather than zero or False.
Namespace TalviVan
Public Class C_TCEmpleados
    Property id As Integer?
    Property clienteId As Integer?
    Property serieId As Integer?
    Property pin As Integer?
    Property nsterminal As String
    Property codigoPrivilegios As Integer?
    Property nombre As String
    Property password As String
    Property faceGroupId As Integer?
    Property accGroupId As Integer?
    Property deptId As Integer?
    Property isGroupTz As Integer?
    Property verifyType As Integer?
    Property mainCard As String
    Property viceCard As String
    Property fechaExpiracion As Date?
    Property tz As String
    Property nombreFoto As String
    Property tamanoFoto As Integer?
    ''' <summary>
    ''' The photo content is a String, not a byte array, so any encoding is left to whoever fills
    ''' it, and nothing checks it against tamanoFoto.
    ''' </summary>
    Property contenidoFoto As String
    Property accesoMovil As Boolean?
    Property amusuario As String
    Property ampassword As String
    Property idAccMovil As Integer?

End Class
End Namespace
