' Loads a set of dynamic work schedules from one multi-table DataSet, shows them as a read-only
' tree, and opens a schedule editor for the node the user picks. IniciarForma must run before the
' form is shown. RefrescaDataSet fills DatosDelArbol, then CrearArbolDeHorarios turns its tables
' into two branches, each holding a flat list and a recursively nested list. Me_Shown then selects
' the root node. Selecting a node updates the status text and the consult button. LanzarHorario
' reads the letter and number back out of the node text to open an editor.
Namespace TalviVan
Public Class FrmArbolDeHorarios

    ' Objeto DS
    Private ConsultaDelArbol As String = String.Empty
    ''' <summary>
    ''' Filled by RefrescaDataSet; CrearArbolDeHorarios, CargaHijosEnForma1 and tvArbol_AfterSelect
    ''' read its tables 0 through 8 by position.
    ''' </summary>
    Private DatosDelArbol As DataSet

#Region "Inicia la forma"

    ''' <summary>
    ''' The fetch must come first because CrearArbolDeHorarios reads DatosDelArbol directly; the
    ''' wait cursor covers both the query and the node creation.
    ''' </summary>
    Public Sub IniciarForma()
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.RefrescaDataSet()
            Me.CrearArbolDeHorarios()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Frm_Manttos: IniciarForma: ...")
        End Try
    End Sub

#End Region

#Region "Inicia los controles"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres vertically, then shifts down 27 pixels: with a working height of 1040 and a form
        ' height of 600 this gives (1040 + 27 - 600 + 27) / 2 = 247 instead of 220.
        Me.Top = CInt(((Screen.PrimaryScreen.WorkingArea.Height + 27) - Me.Height + 27) / 2)
        Me.Left = CInt(((Screen.PrimaryScreen.WorkingArea.Width) - Me.Width) / 2)
    End Sub

    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try

            Me.tsbSalir.Visible = False
            Me.tvArbol.Focus()
            ' Nodes(0) exists only once CrearArbolDeHorarios has run, so without IniciarForma this
            ' index fails and the error goes to LanzarFormaDeExcepciones.
            Me.tvArbol.SelectedNode = Me.tvArbol.Nodes(0)

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Frm_ArbolDeHorarios: Me_Shown: ...")
        End Try
    End Sub

#End Region

#Region "Estructuras generales"

    Public Sub RefrescaDataSet()

        Try
            ' Cleared first, so a failed query leaves Nothing rather than the previous data, and
            ' the tree code then fails on it and reports the error.
            Me.DatosDelArbol = Nothing
            ' The tree code reads up to Tables(8), so the returned DataSet must hold at least nine
            ' tables.
            Me.ConsultaDelArbol &=
                modLMDs.SELECT_Extraccion(
                    "*",
                    "algoritmos_jornadas_partidas_plantillas",
                    "",
                    modVariables.ini_Ad.NombreDelSistemaChecador)
            'funcion modLMDs.Obtener_dsDeSQL crea un dataset
            Me.DatosDelArbol =
                modLMDs.Obtener_dsDeSQL(
                    Me.ConsultaDelArbol,
                    "BaseDatosLaboral",
                    "",
                    "",
                    modVariables.ini_Ad.NombreDelSistemaChecador,
                    modVariables.ini_Ad.BaseDatosInstanciaTalviVan,
                    True)
        Catch ex As Exception
            ' The query text is passed as the message, so the failing SQL is what gets reported.
            LanzarFormaDeExcepciones(ex, Me.ConsultaDelArbol)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a root node with two branches (by hours and split). Each branch has a header whose
    ''' children are flat rows from one table, and a second header whose children are nested rows
    ''' from the next table. All nodes are added inside one BeginUpdate/EndUpdate pair.
    ''' </summary>
    Public Sub CrearArbolDeHorarios()

        Dim NodeFila As DataRow

        Try
            Me.tvArbol.BeginUpdate()
            ' Agrega los nodos del árbol de cada horario permitido
            Me.tvArbol.Nodes.Add("Horarios dinámicos")
            Me.tvArbol.Nodes(0).ForeColor = System.Drawing.Color.Black
            Me.tvArbol.Nodes(0).NodeFont = New Font("Segoe UI", 8, FontStyle.Bold)
            Me.tvArbol.Nodes(0).Nodes.Add("Horarios dinámicos por horas")
            ' Right(Space(5) + value, 5) right-aligns the id in five columns, so 42 becomes "
            ' 42"; Tables(0) must have at least one row or Rows(0) throws.
            Me.tvArbol.Nodes(0).Nodes(0).Nodes.Add("   " + Space(93) + "Horario especial   " + Microsoft.VisualBasic.Right(Space(5) + Format(Me.DatosDelArbol.Tables(0).Rows(0)("id_plantilla")), 5) + " Horario general: 0 (Obtiene ausencias de anomalías asignadas)     ---------------> 0")
            For Each NodeFila In Me.DatosDelArbol.Tables(1).Rows
                ' Each row's text is laid out as: the first letter of nombre, " Din. ", the id
                ' padded to five columns, ". ", then the description padded or cut to 50
                ' characters. For nombre "Horas" and id 42 the text begins "H Din.    42. ", which
                ' LanzarHorario later reads back. The Tag holds id_jornada for the selection
                ' handler.
                Me.tvArbol.Nodes(0).Nodes(0).Nodes(0).Nodes.Add(CStr(Mid(CStr(NodeFila("nombre")), 1, 1) + " Din. " + Microsoft.VisualBasic.Right(Space(5) & NodeFila("id_jornada"), 5) + ". " + Microsoft.VisualBasic.Left(NodeFila("descripcion") & Space(50), 50) + "" & NodeFila("nombre") & "" & " Horario general: " & Microsoft.VisualBasic.Right(Space(5) & IIf(NodeFila("id_plantilla") = 0, "0 (inactivo)", NodeFila("id_plantilla")), 5))).Tag = NodeFila("id_jornada")
            Next
            Me.tvArbol.Nodes(0).Nodes(0).Nodes(0).BackColor = Color.WhiteSmoke

            ' The second header takes its number from table 2, and its nested children come from
            ' table 3.
            Me.tvArbol.Nodes(0).Nodes(0).Nodes.Add("   " + Space(93) + "Horario especial   " + Microsoft.VisualBasic.Right(Space(5) + Format(Me.DatosDelArbol.Tables(2).Rows(0)("id_horario")), 5) + " algoritmo HorarioNocturnoDe3Turnos ----> 3")
            Me.tvArbol.Nodes(0).Nodes(0).ForeColor = System.Drawing.Color.Blue
            Me.tvArbol.Nodes(0).Nodes(0).Nodes(1).ForeColor = System.Drawing.Color.Red
            Me.tvArbol.Nodes(0).Nodes(0).Nodes(1).BackColor = Color.WhiteSmoke
            ' Starting with parent id 0 attaches every table 3 row whose first column is 0
            ' directly under this header.
            CargaHijosEnForma1(0, Me.tvArbol.Nodes(0).Nodes(0).Nodes(1), 3)


            ' Mirrors the first branch, using tables 4 and 5 for the flat list and tables 6 and 7
            ' for the nested list.
            Me.tvArbol.Nodes(0).Nodes.Add("Horarios dinámicos partidos")
            Me.tvArbol.Nodes(0).Nodes(1).Nodes.Add("   " + Space(93) + "Horario especial   " + Microsoft.VisualBasic.Right(Space(5) + Format(Me.DatosDelArbol.Tables(4).Rows(0)("id_plantilla")), 5) + " Horario general: 0 (Obtiene ausencias de anomalías asignadas)     ---------------> 0")
            For Each NodeFila In Me.DatosDelArbol.Tables(5).Rows
                Me.tvArbol.Nodes(0).Nodes(1).Nodes(0).Nodes.Add(CStr(Mid(CStr(NodeFila("nombre")), 1, 1) + " Din. " + Microsoft.VisualBasic.Right(Space(5) & NodeFila("id_jornada"), 5) + ". " + Microsoft.VisualBasic.Left(NodeFila("descripcion") & Space(50), 50) + "" & NodeFila("nombre") & "" & " Horario general: " & Microsoft.VisualBasic.Right(Space(5) & IIf(NodeFila("id_plantilla") = 0, "0 (inactivo)", NodeFila("id_plantilla")), 5))).Tag = NodeFila("id_jornada")
            Next
            Me.tvArbol.Nodes(0).Nodes(1).Nodes(0).BackColor = Color.WhiteSmoke

            Me.tvArbol.Nodes(0).Nodes(1).Nodes.Add("   " + Space(93) + "Horario especial   " + Microsoft.VisualBasic.Right(Space(5) + Format(Me.DatosDelArbol.Tables(6).Rows(0)("id_horario")), 5) + " algoritmo HorarioNocturnoDe3Turnos ----> 7")
            Me.tvArbol.Nodes(0).Nodes(1).ForeColor = System.Drawing.Color.Blue
            Me.tvArbol.Nodes(0).Nodes(1).Nodes(1).ForeColor = System.Drawing.Color.Red
            Me.tvArbol.Nodes(0).Nodes(1).Nodes(1).BackColor = Color.WhiteSmoke
            CargaHijosEnForma1(0, Me.tvArbol.Nodes(0).Nodes(1).Nodes(1), 7)

            Me.tvArbol.Nodes(0).Expand()
            Me.tvArbol.Nodes(0).Nodes(0).Expand()
            Me.tvArbol.Nodes(0).Nodes(1).Expand()

            Me.tvArbol.EndUpdate()
            Me.tvArbol.AllowDrop = False
            Me.tvArbol.Sorted = False
        Catch ex As Exception
            ' EndUpdate is also called here, so a failure part way through still lets the tree
            ' repaint with the nodes added so far.
            Me.tvArbol.EndUpdate()
            LanzarFormaDeExcepciones(ex, "Frm_ArbolDeHorarios: CrearArbolDeHorarios: ...")
        End Try

    End Sub

    ''' <summary>
    ''' Adds under nodePadre every row of table pIndiceTabla whose first column equals indicePadre,
    ''' then recurses with each row's second column as the new parent id, building the branch
    ''' depth-first.
    ''' </summary>
    Private Sub CargaHijosEnForma1(ByVal indicePadre As Integer,
                                   ByVal nodePadre As TreeNode,
                                   ByVal pIndiceTabla As Integer)
        Try

            Dim tabla As DataTable
            Dim dv As DataView

            tabla = Me.DatosDelArbol.Tables(pIndiceTabla)
            dv = New DataView(tabla)

            ' For a first column named id_padre and indicePadre 12, the filter is "id_padre=12".
            dv.RowFilter = tabla.Columns(0).ColumnName + "=" + indicePadre.ToString()

            For Each drv As DataRowView In dv
                Dim tn As New TreeNode
                ' The first letter of semana takes position 1 and the identificador padded to five
                ' takes positions 2 to 6, which LanzarHorario reads when the text lacks " Din.".
                tn.Text = CStr(Mid(CStr(drv("semana")), 1, 1) + "" +
                        Microsoft.VisualBasic.Right(Space(5) + drv("identificador").ToString().Trim(), 5) +
                        ". " +
                        Microsoft.VisualBasic.Left(drv("descripcion").ToString().Trim() + Space(50), 50) +
                        "" & drv("semana") & "" &
                        " Horario general: " &
                        Microsoft.VisualBasic.Right(Space(5) & IIf(drv("id_plantilla") = 0, "0 (inactivo)", drv("id_plantilla")), 5))
                ' The tag holds column 1, the node's own id, which its children use in their filter.
                tn.Tag = drv.Item(1)
                nodePadre.Nodes.Add(tn)
                tn.ForeColor = System.Drawing.Color.Red
                CargaHijosEnForma1(Integer.Parse(drv.Item(1).ToString()), tn, pIndiceTabla)
            Next
        Catch ex As Exception
            ' Each recursion level has its own handler, so an error in one child branch is
            ' reported and its siblings are still loaded.
            LanzarFormaDeExcepciones(ex, "Frm_ArbolDeHorarios: CargaHijosEnForma1: ...")
        End Try

    End Sub

    ''' <summary>
    ''' Enables the consult button only for data rows whose Tag equals the selected company id, and
    ''' shows the matching table 8 name and description in the status bar.
    ''' </summary>
    Private Sub tvArbol_AfterSelect(ByVal Sender As Object, ByVal Tn As TreeViewEventArgs) Handles tvArbol.AfterSelect

        Dim NodeSeleccionado As String

        Try
            ' The root is level 0, the branches level 1 and the headers level 2, so only data rows
            ' (level 3 and below) can enable the button.
            If Me.tvArbol.SelectedNode.Level > 2 Then
                If Me.tvArbol.SelectedNode.Tag = modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada Then
                    Me.tsbConsultarHorario.Enabled = True
                Else
                    Me.tsbConsultarHorario.Enabled = False
                End If
            Else
                Me.tsbConsultarHorario.Enabled = False
            End If

            ' Root, branch and header nodes never get a Tag, so selecting them shows "Vacío".
            If Not IsNothing(Me.tvArbol.SelectedNode.Tag) Then
                NodeSeleccionado = String.Empty
                If Me.tvArbol.SelectedNode.Tag = modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada Then
                    NodeSeleccionado = "a"
                End If
                Dim dv As DataView
                ' dv.Item(0) below needs at least one table 8 row with this id_horario; otherwise
                ' the lookup throws and the error is reported.
                dv = New DataView(Me.DatosDelArbol.Tables(8),
                                  "id_horario=" & Me.tvArbol.SelectedNode.Tag,
                                  "id_horario",
                                  DataViewRowState.CurrentRows)
                ' The name is padded to 50 characters, followed by the description, plus "a" when
                ' the Tag matched the selected company id.
                Me.tsslMensaje.Text =
                    Microsoft.VisualBasic.Left(dv.Item(0)("nombre") &
                         Space(50), 50) + "" &
                    dv.Item(0)("descripcion") & "" &
                    NodeSeleccionado

                dv = Nothing
            Else
                Me.tsslMensaje.Text = "Vacío"
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Frm_ArbolDeHorarios: tvArbol_AfterSelect: ...")
        End Try

    End Sub

    Private Sub tsbConsultarHorario_Click(sender As Object, e As EventArgs) Handles tsbConsultarHorario.Click

        LanzarHorario()

    End Sub

    Private Sub tvArbol_DoubleClick(sender As Object, e As EventArgs) Handles tvArbol.DoubleClick

        ' Double-click uses the same enabled state as the button, so it opens nothing for headers
        ' or non-matching rows.
        If Me.tsbConsultarHorario.Enabled Then
            LanzarHorario()
        Else
            MsgBox("No hay nic!", MsgBoxStyle.Information, "Aviso de la onda")
        End If

    End Sub

    Public Sub LanzarHorario()
        Me.tvArbol.SelectedNode.BackColor = Color.LightSteelBlue
        ' DoEvents lets the highlight paint before the editor call runs.
        My.Application.DoEvents()

        ' The first character of the node text picks the editor ('H' or 'I'), and five characters
        ' from position 9 (position 2 for nested nodes, which have no " Din. " prefix) are read as
        ' the schedule number, so any change to the text layout built
        ' in CrearArbolDeHorarios or CargaHijosEnForma1 changes what is opened. Header rows start
        ' with spaces and match neither letter.
        Dim posId As Integer = If(Mid(Me.tvArbol.SelectedNode.Text, 2, 5) = " Din.", 9, 2)
        If Mid(Me.tvArbol.SelectedNode.Text, 1, 1) = "H" Then
            modFunciones.LanzarHorariosNormal(Me,
                                              "Frm_ArbolDeHorarios",
                                              CInt(Mid(Me.tvArbol.SelectedNode.Text, posId, 5).Trim),
                                              -1,
                                              "Recepción de turnos",
                                              -1)
        ElseIf Mid(Me.tvArbol.SelectedNode.Text, 1, 1) = "I" Then
            modFunciones.LanzarHorariosPorHoras(Me,
                                                "Frm_ArbolDeHorarios",
                                                CInt(Mid(Me.tvArbol.SelectedNode.Text, posId, 5).Trim),
                                                -1,
                                                "Asignación de horarios, por bloques de horas",
                                                -1)
        End If

        ' The highlight is cleared once the editor call returns, including on rows whose first
        ' letter matched neither branch.
        Me.tvArbol.SelectedNode.BackColor = Color.White
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click

        Dim rutasAyuda As New RutasTempoAyuda

        ' Passes this form's name and a fixed key to RutasTempoAyuda.
        rutasAyuda.ruta_tempoayuda("Frm_ArbolDeHorarios",
                                   "Conf_Sist_Ppl")

    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click

        Me.Close()

    End Sub

    Private Sub tsbSalir_MouseMove(
                sender As Object,
                e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove

        ' Swaps in the open-door image while the pointer moves over the button; MouseLeave
        ' restores the closed one.
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave

        Me.tsbSalir.Image = My.Resources.door
    End Sub

#End Region

End Class
End Namespace
