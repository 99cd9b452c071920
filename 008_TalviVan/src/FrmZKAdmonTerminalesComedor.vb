' Sets up the form's state: the constructor creates three companion forms, marks no terminal as
' selected and clears the status text before building controls, and Dispose frees the component
' container before the base form.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmZKAdmonTerminalesComedor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Private _showWindow As FrmShowWindow
    Private _createdByForm As FrmCreadoPor
    Private _requestForm As FrmSolicitud
    Private _terminalDataSet As DataSet
    Private _employeeDataSet As DataSet
    Private _selectedTerminalId As Integer
    Private _connectionStatus As String

    Public Sub New()
        _showWindow = New FrmShowWindow
        _createdByForm = New FrmCreadoPor
        _requestForm = New FrmSolicitud

        ' -1 stands for no terminal selected yet.
        _selectedTerminalId = -1
        _connectionStatus = String.Empty

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally still runs the base Dispose if disposing the container throws.
        Try
            ' The container is disposed only on explicit disposal, and is skipped when it was
            ' never created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
