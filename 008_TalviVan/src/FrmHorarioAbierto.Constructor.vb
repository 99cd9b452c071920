Namespace TalviVan
Partial Public Class FrmHorarioAbierto

    ''' <summary>
    ''' Opens the open schedule pIdHorarioMaestro in mode pModo (the callers pass "Nuevo" with -1,
    ''' "Modificacion" and the consult modes). An existing schedule is loaded here; the title and
    ''' the editable controls follow the mode. The numeric boxes take digits only.
    ''' </summary>
    Public Sub New(ByVal pModo As String, ByVal pIdHorarioMaestro As Integer)
        InitializeComponent()
        _mode = pModo
        _currentId = pIdHorarioMaestro
        _allowedKeyChars = "0123456789"
        UpdateFormTitle()
        If _currentId > 0 Then LoadSchedule()
        SetControlsEnabled()
    End Sub

End Class
End Namespace
