' Declares the controls of a Windows Forms users form (a criterion text box, its clear button and
' tab pages of checked lists), plus data fields, construction and disposal.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmUsuarios
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents btnBorrarCriterioEmpleados As System.Windows.Forms.Button
    Friend WithEvents txtCriterioEmpleados As System.Windows.Forms.TextBox
    Friend WithEvents tpTimbrado As System.Windows.Forms.TabPage
    Friend WithEvents clbTimbrado As System.Windows.Forms.CheckedListBox
    Friend WithEvents Empresas As System.Windows.Forms.TabPage
    Friend WithEvents chklbEmpresa As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage_Comedor As TabPage
    Friend WithEvents clbComedor As CheckedListBox
    Friend WithEvents TabPage_VistaSimple As TabPage
    Friend WithEvents CheckedListBox_VistaSimple As CheckedListBox
    Friend WithEvents TabPage_Movil As TabPage
    Friend WithEvents TabPage_Nube As TabPage
    Friend WithEvents TabPage_Registros As TabPage
    Friend WithEvents CheckedListBox_Nube As CheckedListBox
    Friend WithEvents CheckedListBox_Movil As CheckedListBox
    Friend WithEvents CheckedListBox_Registros As CheckedListBox
    Friend WithEvents CheckBox1 As CheckBox

    ''' <summary>
    ''' The viewer form is created along with each instance of this form, before the constructor
    ''' body runs.
    ''' </summary>
    Dim _queryViewer As New FrmVisorDeConsultas
    Dim _dataSet As DataSet
    Dim _dataView As DataView
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so comparisons or concatenation work before
    ''' any criterion is set.
    ''' </summary>
    Dim _pendingCriteria As String = String.Empty

    Dim _usersTable As New DataTable

    ''' <summary>
    ''' Setup added here should follow InitializeComponent, where designer forms normally create
    ''' their controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the container throws.
        Try
            ' The container is released only on explicit disposal, not when called with disposing
            ' False.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
