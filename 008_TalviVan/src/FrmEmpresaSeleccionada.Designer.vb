Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEmpresaSeleccionada
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents StatusStripLicencia As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsConfiguracion As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCambiarIdTalviVan As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AsignarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pbLogotipo As System.Windows.Forms.PictureBox
    Friend WithEvents txtIdEmpresaTalviVan As System.Windows.Forms.TextBox
    Friend WithEvents txtIdEmpresaNominas As System.Windows.Forms.TextBox
    Friend WithEvents txtIdAnteriorNominas As System.Windows.Forms.TextBox
    Friend WithEvents txtIdAnteriorTalviVan As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblLeyendaIdAnteriorTalviVan As System.Windows.Forms.Label
    Friend WithEvents lblLeyendaIdAnteriorNominas As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDiasDesfaseDelPeriodoEnInterfaz As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNombreRepresentante As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefono1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtApMaternoRepresentante As System.Windows.Forms.TextBox
    Friend WithEvents txtRutaEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents txtApPaternoRepresentante As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLocalidad As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHomoClave As System.Windows.Forms.TextBox
    Friend WithEvents txtRFC As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNombreCorto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNombreEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbCertificado As System.Windows.Forms.TabPage
    Friend WithEvents lblConfirmar As System.Windows.Forms.Label
    Friend WithEvents txtConfirmar As System.Windows.Forms.TextBox
    Friend WithEvents lblContrasena As System.Windows.Forms.Label
    Friend WithEvents gbxLlaveprivada As System.Windows.Forms.GroupBox
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btnExaminarKey As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents gbxCertificado As System.Windows.Forms.GroupBox
    Friend WithEvents txtCer As System.Windows.Forms.TextBox
    Friend WithEvents btnExaminarCer As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtContrasena As System.Windows.Forms.TextBox
    Friend WithEvents tsbQuitarCertificado As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlCertPrevio As System.Windows.Forms.Panel
    Friend WithEvents gbxContrasena As System.Windows.Forms.GroupBox
    Friend WithEvents pnlCertPosterior As System.Windows.Forms.Panel
    Friend WithEvents gbxVigencia As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtVigenciaHasta As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtVigenciaDesde As System.Windows.Forms.TextBox
    Friend WithEvents gvxCertificado2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNoCertificado As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tpContrato As System.Windows.Forms.TabPage
    Friend WithEvents txtConfirmaPContrato As System.Windows.Forms.TextBox
    Friend WithEvents txtPasswordContrato As System.Windows.Forms.TextBox
    Friend WithEvents txtUsuarioContrato As System.Windows.Forms.TextBox
    Friend WithEvents txtNoContrato As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents gbxContrato As System.Windows.Forms.GroupBox
    Friend WithEvents pnlContpaq As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents pnlContpaq2 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblContratoPrueba As System.Windows.Forms.Label
    Friend WithEvents cbNominas As System.Windows.Forms.ComboBox
    Friend WithEvents cbTalvivan As System.Windows.Forms.ComboBox
    Friend WithEvents cbremplazaTempo As System.Windows.Forms.ComboBox
    Friend WithEvents cbRempNomina As System.Windows.Forms.ComboBox
    Friend WithEvents txtTempoInactivado As System.Windows.Forms.TextBox
    Friend WithEvents CbInactivadasTempo As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtNominaInactivado As System.Windows.Forms.TextBox
    Friend WithEvents cbNominaInactivado As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label

    Private _selectedCompanyView As DataView
    Private _dataSet1 As DataSet
    Private _dataSet2 As DataSet
    Private _dataSet3 As DataSet
    Private _dataSet4 As DataSet
    Private _dataSet5 As DataSet
    Private _dataSet6 As DataSet

    Private _idChangeAllowed As Boolean
    Private _shownOffsetDays As Integer
    Private _customLogoLoaded As Boolean
    Private _isEditing As Boolean
    Private _certificateBase64 As String
    Private _keyFileBase64 As String
    Private _companiesView As DataView

End Class
End Namespace
