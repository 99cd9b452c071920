' Covers a calling form with a borderless overlay that is hidden from the taskbar and has the same
' size and position. It shifts its picture and label so their designer layout sits centred, and it
' refuses user closes, so code must close it.
Namespace TalviVan
Public Class frmPreload
    Private mPos_AjaxInitial As Point
    Private mPos_LabelInitial As Point
    Private mSize_ActualControl As Size
    Private mOffsetX As Integer
    Private mOffsetY As Integer

    Public Sub New(_formInvocador As Form)

        ' Agregar cualquier inicialización después de la llamada a InitializeComponent().
        InitializeComponent()

        Call InitForm(_formInvocador)

    End Sub

#Region "Control Eventos"
    ''' <summary>
    ''' Only user-initiated closes are cancelled, so closing from code or for other close reasons
    ''' still works.
    ''' </summary>
    Private Sub DontClose(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If (e.CloseReason = CloseReason.UserClosing) Then
            e.Cancel = True
        End If

    End Sub

#End Region

    Private Sub InitForm(_form As Form)
        SuspendLayout()

        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False

        mPos_AjaxInitial = picAjax.Location
        mPos_LabelInitial = lbTextoPreload.Location

        ' Keep the designer size before resizing, because the centring offsets need it.
        mSize_ActualControl = Me.Size

        Size = _form.Size
        Location = _form.Location

        ' A form of 800x600 and a designed size of 400x300 give offsets of (200,150), and both
        ' controls move by those amounts. A smaller caller gives negative offsets.
        mOffsetX = CInt((_form.Size.Width - mSize_ActualControl.Width) / 2)
        mOffsetY = CInt((_form.Size.Height - mSize_ActualControl.Height) / 2)

        mPos_AjaxInitial.X += mOffsetX
        mPos_AjaxInitial.Y += mOffsetY

        mPos_LabelInitial.X += mOffsetX
        mPos_LabelInitial.Y += mOffsetY

        picAjax.Location = New Point(mPos_AjaxInitial.X, mPos_AjaxInitial.Y)
        lbTextoPreload.Location = New Point(mPos_LabelInitial.X, mPos_LabelInitial.Y)

        ResumeLayout()
    End Sub

End Class
End Namespace
