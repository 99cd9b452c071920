Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Math
Imports csHamsterII.erc_csHamster
Imports csHamsterII.erc_csSeguridad
Imports ZKFPEngXControl
Imports VariablesDeIniciacion


Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Public csFechaCaducada As New VariablesDeIniciacion.csFechaCaducada
    Private _isInitialized As Boolean = False
    Private _statusMessage As String = String.Empty
    Private _norrivoFunctions As New Funciones_Norrivo
    Private _visorConsultas As New FrmVisorDeConsultas
    Private _visorConsultasExt As New FrmVisordeConsultaExt
    Public Conexión As String = "CONNECTION_STRING_PLACEHOLDER"

    Public Sub New()
        ' Errors from InitializeComponent are shown and then rethrown, so no partly built
        ' form is returned to the caller.
        Try
            InitializeComponent()
        Catch ex As InvalidOperationException
            MsgBox("No se pudo iniciar la ventana principal.", MsgBoxStyle.OkOnly)
            Throw
        Catch ex As Exception
            MsgBox("Ocurrió un error al iniciar la ventana principal.", MsgBoxStyle.OkOnly)
            Throw
        End Try
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is released even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, never from the finalizer.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
