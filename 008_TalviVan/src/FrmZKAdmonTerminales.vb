' Declares the control fields of a Windows Forms form and its Dispose override, as one part of a
' partial class. Every control field is declared WithEvents, so handlers in other parts of the
' class can attach to them through Handles clauses. The form also holds private state shared
' across the class: three DataSet fields, an integer identifier, a status string and references to
' three other form types. Dispose releases the component container before the base form disposes
' itself.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmZKAdmonTerminales
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Dispose still runs if disposing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), not
            ' from a finalizer; the Nothing check covers a form whose container was never created.
            If disposing AndAlso _componentContainer IsNot Nothing Then
                _componentContainer.Dispose()
            End If
        Finally
            ' The base call tears down the window handle and child controls, so it must run last
            ' and in every case.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private _componentContainer As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to one of these fields moves its Handles-bound
    ''' event handlers to the new instance.
    ''' </summary>
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents StatusTerminales_ZK As StatusStrip
    Friend WithEvents ToolStripTerminales_ZK As ToolStrip
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents txtObservaciones As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbUsoTerminal As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents gbTerminales As GroupBox
    Friend WithEvents dgvTerminales As DataGridView
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents tsbNuevo As ToolStripButton
    Friend WithEvents tsbModificar As ToolStripButton
    Friend WithEvents tsbEliminar As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents gbComunicacion As GroupBox
    Friend WithEvents cmbConexion As ComboBox
    Friend WithEvents txtIP As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents lbl_IP_Rate As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents cmbBaudRate As ComboBox
    Friend WithEvents txtPuerto As TextBox
    Friend WithEvents cmbPuerto As ComboBox
    Friend WithEvents txtLlaveCOMM As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tcTerminalesAdmon As TabControl
    Friend WithEvents tpPrincipal As TabPage
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tpHabilitacion As TabPage
    Friend WithEvents txtCodigoHabilitacion As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tpEmpleados As TabPage
    Friend WithEvents dgvEmpleados As DataGridView
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeTerminales As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents tsslMensaje As ToolStripStatusLabel
    Friend WithEvents btnProbarConexion As Button
    Friend WithEvents lblOrigenInformacion_1 As Label
    Friend WithEvents lblOrigenInformacion_3 As Label
    Friend WithEvents lblInformacionDeHabilitacion As Label
    Friend WithEvents txtNumeroSerie As TextBox
    Friend WithEvents txtModelo As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents txtNumeroDispositivo As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents lblBackDGV As Label
    Friend WithEvents btnVerificarCodigo As Button
    Friend WithEvents pbHabilitacion As PictureBox
    Friend WithEvents txtIP_Publica As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents btnExtraerDesdeTerminal As Button
    Friend WithEvents lblTerminal As Label
    Friend WithEvents tsbSolicitarHabilitacion As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbReinstalarDriver As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents txtAlgoritmoFacial As TextBox
    Friend WithEvents txtAlgoritmoDactilar As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnExcel As Button
    Friend WithEvents TabPage_Funciones As TabPage
    Friend WithEvents Button_ComunicacionMasiva As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label14 As Label

    ''' <summary>
    ''' These form references start as Nothing and must be assigned before any member is used.
    ''' </summary>
    Private _showWindowForm As FrmShowWindow
    Private _creatorForm As FrmCreadoPor
    Private _solicitudForm As FrmSolicitud

    ''' <summary>
    ''' All three DataSet fields start as Nothing, so code reading tables from them must first check
    ''' that they have been loaded.
    ''' </summary>
    Private _terminalData As DataSet
    Private _empleadosDataSet As DataSet
    Private _enablementDataSet As DataSet
    ''' <summary>
    ''' As an Integer field, this starts at 0 until assigned.
    ''' </summary>
    Private _currentTerminalId As Integer
    ''' <summary>
    ''' As a String field, this starts as Nothing rather than an empty string.
    ''' </summary>
    Private _connectionStatus As String

End Class
End Namespace
