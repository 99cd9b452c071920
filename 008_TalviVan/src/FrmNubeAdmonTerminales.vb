' Handles the cloud calls for terminal administration. ConsultaTokenCliente stores the client
' token for _numeroSerie in _tokenCliente. GetTerminales_Cliente then uses that token to load the
' client's terminals of type _tipoTerminal into _terminales. GetTerminalToken requests a token for
' one terminal serial.
Imports LibreriaTC.Models.TCCloud
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmNubeAdmonTerminales
    Inherits System.Windows.Forms.Form

    Private Async Function GetTerminales_Cliente() As Task
        Dim oCliente As New LibreriaTC.LibTC.Clientes
        Dim oPeticion As New LibreriaTC.Models.LibTC.PetTerminalesCliente

        ' _tokenCliente must already hold the client token, so ConsultaTokenCliente has to complete before
        ' this runs.
        oPeticion.Token = _tokenCliente
        oPeticion.TipoTerminal = _tipoTerminal

        _terminales = (Await oCliente.GetTerminalesCliente(oPeticion)).ToList

    End Function

    ''' <summary>
    ''' Sends only the serial and a fixed Modo of 2, with no client token, and returns the service's
    ''' string unchanged.
    ''' </summary>
    Private Async Function GetTerminalToken(ns As String) As Task(Of String)
        Dim oTerminales As New LibreriaTC.LibTC.Terminales
        Dim oPeticion As New LibreriaTC.Models.LibTC.PetTerminal
        Dim res As String

        oPeticion.NS = ns
        oPeticion.Modo = 2

        res = Await oTerminales.GetTerminalToken(oPeticion)
        Return res
    End Function

    Private Async Function ConsultaTokenCliente() As Task
        Dim oCliente As New LibreriaTC.LibTC.Clientes
        _tokenCliente = Await oCliente.GetTokenCliente(_numeroSerie)
    End Function
End Class
End Namespace
