''' <summary>
''' The sign-in form that FrmChecador declares (cyFrmInicioSesion). Nothing in the kiosk opens it
''' and no file says what it asks, so it is an empty form.
''' </summary>
Public Class FrmInicioSesion
    Inherits System.Windows.Forms.Form
End Class
