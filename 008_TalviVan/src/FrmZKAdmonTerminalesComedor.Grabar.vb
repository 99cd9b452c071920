' Saves the dining-room terminal configuration when the toolbar Save button is clicked. The save
' only goes ahead after a connection test to a fixed address passes and ValidarDatos accepts the
' form. It then checks the enabling code with VerificarCodigoHabilitacion, except under a DEMO or
' PRUEBA license when the code box is editable and empty. After GrabacionExitosa succeeds, the
' same steps run on every path: controls are re-enabled, code entry is locked through
' ActivaVerificacionCodigo(False), the status labels are reset, a restart message is shown and the
' data is reloaded.
Namespace TalviVan
Partial Public Class FrmZKAdmonTerminalesComedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The gates run in order: connection, data validation, then code verification. If the
    ''' connection test or ValidarDatos fails, this method ends without saving and shows nothing
    ''' itself.
    ''' </summary>
    Private Sub ValidateAndEnableTerminal(sender As Object, e As EventArgs) Handles tsbGrabar.Click

        If ProbarConexion("192.168.6.91") = True Then

            If ValidarDatos() Then

                'Validacion de Codigo de Habilitacion
                If Not txtCodigoHabilitacion.ReadOnly And txtCodigoHabilitacion.TextLength = 0 Then

                    ' Under demo or trial licenses the empty code is accepted. For example,
                    ' LicTipoLicencia "PRUEBA" with a blank editable code goes straight to
                    ' GrabacionExitosa.
                    If ini_Ad.LicTipoLicencia.Equals("DEMO") Or ini_Ad.LicTipoLicencia.Equals("PRUEBA") Then

                        ' When the save fails, focus returns to the description so the user can
                        ' correct it and retry.
                        If GrabacionExitosa() Then
                            HabilitarControles("COMEDOR")
                            ActivaVerificacionCodigo(False)
                            AuthStatusLabel.ForeColor = Color.Black
                            AuthStatusLabel.BackColor = Color.LightSteelBlue
                            AuthStatusLabel.Text = "Información del Sistema"

                            lblInformacionDeHabilitacion.ForeColor = Color.Black
                            lblInformacionDeHabilitacion.BackColor = Color.LightSteelBlue
                            lblInformacionDeHabilitacion.Text = "Configuración Guardada con Éxito"

                            MsgBox("Deberá Reiniciar el Modulo para a Configuración, Surta Efecto", vbInformation, "Modificación")
                            Me.dgvTerminales.Focus()
                            ' MsgBox is modal, so the reload runs only after the user dismisses
                            ' the restart notice.
                            Obtener_DesdeTalviVan()
                        Else
                            Me.txtDescripcion.Focus()
                        End If

                    Else
                        ' Any other license type with a blank editable code still needs
                        ' verification, which is called with the empty code text.
                        If VerificarCodigoHabilitacion(True, True, Me.txtModelo.Text, Me.txtNumeroSerie.Text, Me.txtCodigoHabilitacion.Text) = True Then
                            If GrabacionExitosa() Then
                                HabilitarControles("COMEDOR")
                                ActivaVerificacionCodigo(False)
                                AuthStatusLabel.ForeColor = Color.Black
                                AuthStatusLabel.BackColor = Color.LightSteelBlue
                                AuthStatusLabel.Text = "Información del Sistema"

                                lblInformacionDeHabilitacion.ForeColor = Color.Black
                                lblInformacionDeHabilitacion.BackColor = Color.LightSteelBlue
                                lblInformacionDeHabilitacion.Text = "Configuración Guardada con Éxito"

                                MsgBox("Deberá Reiniciar el Modulo para a Configuración, Surta Efecto", vbInformation, "Modificación")
                                Me.dgvTerminales.Focus()
                                Obtener_DesdeTalviVan()
                            Else
                                Me.txtDescripcion.Focus()
                            End If

                        Else
                            ' When verification fails, code entry is reopened (red flag, verify
                            ' button shown) and the method exits without saving.
                            ActivaVerificacionCodigo(True)
                            Exit Sub
                        End If

                    End If

                Else
                    'Validacion de Codigo Habilitacion
                    If VerificarCodigoHabilitacion(True, True, Me.txtModelo.Text, Me.txtNumeroSerie.Text, Me.txtCodigoHabilitacion.Text) = True Then

                        ' This branch is reached when the code box is read-only or already holds
                        ' text, and the save happens only after the verification above has passed.
                        If GrabacionExitosa() Then

                            HabilitarControles("COMEDOR")
                            ActivaVerificacionCodigo(False)
                            AuthStatusLabel.ForeColor = Color.Black
                            AuthStatusLabel.BackColor = Color.LightSteelBlue
                            AuthStatusLabel.Text = "Información del Sistema"

                            lblInformacionDeHabilitacion.ForeColor = Color.Black
                            lblInformacionDeHabilitacion.BackColor = Color.LightSteelBlue
                            lblInformacionDeHabilitacion.Text = "Configuración Guardada con Éxito"

                            MsgBox("Deberá Reiniciar el Modulo para a Configuración, Surta Efecto", vbInformation, "Modificación")
                            Me.dgvTerminales.Focus()
                            Obtener_DesdeTalviVan()

                        Else
                            Me.txtDescripcion.Focus()
                        End If

                    Else
                        ' This is the same failure handling as the editable-empty branch: code
                        ' entry is reopened and nothing is saved.
                        ActivaVerificacionCodigo(True)
                        Exit Sub
                    End If


                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' True means a code must be entered: the field becomes editable, the flag turns red and the
    ''' verify button appears. False reverses all three and shows a green flag.
    ''' </summary>
    Public Sub ActivaVerificacionCodigo(pAccion As Boolean)

        txtCodigoHabilitacion.ReadOnly = Not pAccion

        If pAccion Then
            pbHabilitacion.Image = My.Resources.flag_red_cuadrado

        Else
            pbHabilitacion.Image = My.Resources.flag_green_cuadrado

        End If

        ' Enabled and Visible follow the same flag, so the button is shown exactly when it can be
        ' clicked.
        btnVerificarCodigo.Enabled = pAccion
        btnVerificarCodigo.Visible = pAccion

    End Sub

End Class
End Namespace
