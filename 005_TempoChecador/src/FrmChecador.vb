' Declares a Windows Forms form's controls and its working state, and releases the form's
' component container when the form is disposed. The WithEvents fields let handlers declared with
' Handles react to the toolbar buttons, menu items, three timers, text boxes, picture box and
' grid. The fields after the region header hold state the form's methods share: data sets and data
' views, integer record ids, flags, strings, a background color and a stored exception. The
' DesignerGenerated attribute marks the class for the Windows Forms designer, which maintains the
' control fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmChecador
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing check releases the managed container only on an explicit Dispose call,
        ' never from the finalizer path. The Nothing check covers a form whose container was never
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on both paths and comes last, after the container, so the form's
        ' window handle and child controls are still released when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, handlers bound with Handles attach automatically each time a control
    ''' instance is assigned to the field, and detach from the instance it replaces.
    ''' </summary>
    Friend WithEvents ToolStripChecador As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Tick events of this timer type, like those of the other two, are raised on the UI thread, so
    ''' their handlers can update labels and text boxes without marshalling.
    ''' </summary>
    Friend WithEvents timChecador As System.Windows.Forms.Timer
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents timControlDeHora As System.Windows.Forms.Timer
    Friend WithEvents LblEtiquetaDiasRestantes As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerColoqueSuDedo As System.Windows.Forms.Timer
    Friend WithEvents tlpChecador As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblNombreEmpresa As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents LblDiaActual As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents LblHoraActual As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblComidaSalida As System.Windows.Forms.Label
    Friend WithEvents picHuella As System.Windows.Forms.PictureBox
    Friend WithEvents btnHuella As System.Windows.Forms.Button
    Friend WithEvents btnFotografia As System.Windows.Forms.Button
    Friend WithEvents lblDepartamento As System.Windows.Forms.Label
    Friend WithEvents lblComidaEntrada As System.Windows.Forms.Label
    Friend WithEvents lblTurnoSalida As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaHuella As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFotografia As System.Windows.Forms.Label
    Friend WithEvents lblTurnoEntrada As System.Windows.Forms.Label
    Friend WithEvents lblEmpleado As System.Windows.Forms.Label
    Friend WithEvents textComidaSalida As System.Windows.Forms.TextBox
    Friend WithEvents textComidaEntrada As System.Windows.Forms.TextBox
    Friend WithEvents textTurnoSalida As System.Windows.Forms.TextBox
    Friend WithEvents textTurnoEntrada As System.Windows.Forms.TextBox
    Friend WithEvents textNombreLargoEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents textDepartamento As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCodigoEvento As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LblDescripcionEvento As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblHoraRegistrada As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents textNotificaciones As System.Windows.Forms.TextBox
    Friend WithEvents gbRegistrosDelChecador As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The grid's rows come from whatever data source or rows are assigned to it; a DataView such
    ''' as those declared below can serve as its source and keeps the grid in step with table
    ''' changes.
    ''' </summary>
    Friend WithEvents dgvEventosRegistrados As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMensaje As System.Windows.Forms.Label
    Friend WithEvents lblCalidadEnLectura As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbColor As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BlancoTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmogTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LavandaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AzulTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDemo As System.Windows.Forms.Label
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsbAcercaDe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents LblFechaActualNumerica As System.Windows.Forms.Label
    Friend WithEvents LblFechaActualAlfabetico As System.Windows.Forms.Label

#Region "======================= VARIABLES GLOBALES ================================================="
    ''' <summary>
    ''' These fields are Public, so code outside the form can read or replace them. Like every
    ''' reference-type field here, they start as Nothing until assigned.
    ''' </summary>
    Public csVariablesDeIniciacion As VariablesDeIniciacion.nsVariablesDeIniciacion.csVariablesDeIniciacion
    Public csFechaCaducada As VariablesDeIniciacion.csFechaCaducada

    ''' <summary>
    ''' These secondary form references start as Nothing. A non-Nothing reference can still point to
    ''' a form that has already been closed and disposed, so showing it again needs a fresh
    ''' instance.
    ''' </summary>
    Private cyFrmAcercaDe As FrmAcercaDe
    Private cyFrmInicioSesion As FrmInicioSesion
    Private cyFrmColoqueSuDedo As FrmColoqueSuDedo

    Private blnNumeroDeMaquinaEncontrado As Boolean                        'Resultado de la verificación del número de máquina.
    Private intMSMensajeInicioSesion As Integer                            'Cuento de tiempo en milisegundos para mostrar el mensaje de espera de inicio de sesión
    Private dtmUltimoTurnoDePaseDeLista As DateTime                        'Variable que almacenará la última fecha y hora en que se pasó lista. Se usará en ventanas que se disparan cuando ha pasado cierto tiempo.

    Private dtsAsistencias As DataSet                                     'Dataset que almacenará los datos necesarios para el correcto funcionamiento de este objeto-->Forma.
    Private dtsAsistencias_Auxiliar As DataSet

    ''' <summary>
    ''' A DataView is a live filtered and sorted window over one DataTable. Rows added, edited or
    ''' deleted in that table show up in the view without rebuilding it.
    ''' </summary>
    Private dtvSemanaLaboral As DataView                       'Dataview que almacenará la semana laboral.
    Private dtvTiposDeEvento As DataView
    Private dtvUltimoEventoRegsitrado As DataView              'Dataview que almacenará el último evento (el que haya ocurrido de forma más reciente)
    Private dtvBuscadorDeEmpleados As DataView
    Private dtvHuellaOFoto As DataView

    Private dtvEmpleadosVigentesPorId As DataView
    Private dtvExcepciones__Incapacidades As DataView
    Private dtvEmpleadosTurnosVigentes As DataView

    ''' <summary>
    ''' Integer fields start at 0 until assigned, so 0 cannot be told apart from an id that was
    ''' never loaded.
    ''' </summary>
    Private intIdMaxRegistroEventos As Integer
    Private intIdMinRegistroEventos As Integer
    Private intIdRegistroEventos As Integer
    Private intIdineditosDataViewEmpleados As Integer

    ''' <summary>
    ''' This flag starts False.
    ''' </summary>
    Private blnEventosRegistrados As Boolean
    Private strDedoEmpleado As String            'Variable que guardará el dedo con que fue dada de alta la huella.
    Private strParametroDeSalidaADestiempo As String
    ''' <summary>
    ''' Color is a structure, so this field starts as Color.Empty rather than Nothing.
    ''' Color.Empty.IsEmpty is True, which sets an unassigned background apart from any named color.
    ''' </summary>
    Private colorDeFondo As Color
    Private blnDeboVerificarMiCapturaDeHuella As Boolean
    Private strMensajeAMostrar_A_Usuario As String
    ''' <summary>
    ''' This field holds an exception object as a value and starts as Nothing. Storing it here does
    ''' not rethrow it.
    ''' </summary>
    Private ExcepcionActiva As System.Exception
#End Region

End Class
