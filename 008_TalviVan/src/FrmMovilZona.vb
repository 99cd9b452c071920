' Provides a form for entering a named GPS zone (latitude, longitude, radius and description) and
' saving it through the API. A caller sets the zone type and detail id with iniciarFormulario. To
' edit an existing zone, the caller fills modelo_UbiGPS and calls EditarFormulario, which copies
' it into the controls and switches to update mode. The save button validates the fields and then
' either registers or modifies the zone via Funciones_UbicaGPS, using the session token. Both
' paths rebuild modelo_UbiGPS from the controls, and modoActualizacion and idUbicacion decide
' which call runs.
Imports TalviVan.modVariables

Namespace TalviVan
Public Class FrmMovilZona
    Public modelo_UbiGPS As New UbicaGPSDto
    Private funcionesUbicacionGPS As New Funciones_UbicaGPS

    ''' <summary>
    ''' Makes save update instead of register. It is set by EditarFormulario and after a successful
    ''' register.
    ''' </summary>
    Dim modoActualizacion As Boolean = False
    Dim idUbicacion As Int16 = 0

    ''' <summary>
    ''' When the zone type is "Autorizada", both save paths send IdDetAccMovil as 0. Any other value
    ''' sends idDetAccMovil, so another type with detail 15 sends 15. The type also appears in the
    ''' save messages.
    ''' </summary>
    Dim iTipoZona As String = "Autorizada"
    Dim idDetAccMovil As Integer = 0

    Public Sub iniciarFormulario(tipozona As String, detAccMovil As Integer)
        iTipoZona = tipozona
        idDetAccMovil = detAccMovil
    End Sub

    Public Sub EditarFormulario()
        ' modelo_UbiGPS must be assigned before this call. Its Id is kept so that a later update
        ' targets the same record.
        With modelo_UbiGPS
            Me.tbxNombreUbicacion.Text = .Nombre
            Me.tbxLatitud.Text = .Latitud
            Me.tbxLongitud.Text = .Longitud
            Me.nudRadio.Value = .Radio
            Me.tbxDescripcion.Text = .DescripcionLarga
            idUbicacion = .Id
        End With
        modoActualizacion = True
    End Sub

    Private Function validarCampos() As Boolean
        ' The description is optional, and the radius must be at least 1.
        If Me.tbxNombreUbicacion.Text = "" Or
                Me.tbxLatitud.Text = "" Or
                Me.tbxLongitud.Text = "" Or
                Me.nudRadio.Value < 1 Then
            Return False
        Else
            Return True
        End If
    End Function

#Region "Botones"

    Private Sub tsbGuardar_Click(sender As Object, e As EventArgs) Handles tsbGuardar.Click
        If validarCampos() Then
            If modoActualizacion = True Then
                If actualizarUbicacion() Then
                    MessageBox.Show("Ubicacion " + iTipoZona + " actualizada con éxito", "Completado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Hubo un error al actualizar la ubicacion " + iTipoZona, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                If registrarUbicacion() Then
                    MessageBox.Show("Ubicacion " + iTipoZona + " guardada con éxito", "Completado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Hubo un error al registrar la ubicacion " + iTipoZona, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Else
            MessageBox.Show("Favor de proporcionar todos los datos.", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


#End Region

#Region "Consultas"

    Private Function registrarUbicacion() As Boolean
        With modelo_UbiGPS
            ' Id 0 marks a new record. Status "A" is set on both save paths.
            .Id = 0
            .IdDetAccMovil = IIf(iTipoZona = "Autorizada", 0, idDetAccMovil)
            .idTCSerie = Api_Resources.model_TCSerie_Dto.id
            .Nombre = Me.tbxNombreUbicacion.Text
            .DescripcionLarga = Me.tbxDescripcion.Text
            .Longitud = Me.tbxLongitud.Text
            .Latitud = Me.tbxLatitud.Text
            .Radio = Me.nudRadio.Value
            .Status = "A"
            ' The API result replaces the form's model; a Nothing result reports failure and
            ' keeps the model as it was sent.
            Dim resultado As UbicaGPSDto = funcionesUbicacionGPS.RegistrarUbicacionGPS(Api_Resources.jwtoken, modelo_UbiGPS)
            If resultado Is Nothing Then Return False
            modelo_UbiGPS = resultado
        End With
        ' Switching to update mode with the returned id makes a second save modify this record
        ' rather than register a duplicate.
        idUbicacion = modelo_UbiGPS.Id
        modoActualizacion = True
        Return True
    End Function

    Private Function actualizarUbicacion() As Boolean
        With modelo_UbiGPS
            .Id = idUbicacion
            .IdDetAccMovil = IIf(iTipoZona = "Autorizada", 0, idDetAccMovil)
            .idTCSerie = Api_Resources.model_TCSerie_Dto.id
            .Nombre = Me.tbxNombreUbicacion.Text
            .DescripcionLarga = Me.tbxDescripcion.Text
            .Longitud = Me.tbxLongitud.Text
            .Latitud = Me.tbxLatitud.Text
            .Radio = Me.nudRadio.Value
            .Status = "A"
            ' Returns the API's boolean directly. The model keeps the form values whether the
            ' update succeeds or not.
            Return funcionesUbicacionGPS.ModificarUbicacionGPS(Api_Resources.jwtoken, modelo_UbiGPS)
        End With
    End Function

#End Region

End Class
End Namespace
