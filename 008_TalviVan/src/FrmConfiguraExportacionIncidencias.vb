' Builds a four-section text template (title, header, body and footer boxes) by dragging or
' double-clicking entries from a tag tree, and saves it to a file. A drag starts only from a leaf
' node, and ItemDrag selects that node first. DragEnter then checks the selected node's
' grandparent against the target box before it allows the drop and moves the caret to the mouse
' position. Double-clicking a level-1 node appends its Tag to whichever box last had focus. Saving
' wraps each trimmed box in a prefix and a suffix and overwrites the file at rutaarchivo.
Imports System.IO
Imports System.Runtime.InteropServices
Namespace TalviVan
Public Class FrmConfiguraExportacionIncidencias
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure POINTAPI
        Dim X As Integer
        Dim Y As Integer
    End Structure
    ''' <summary>
    ''' Declared with 32-bit arguments, so FindIndex packs both coordinates into one Int32 lParam.
    ''' </summary>
    Private Declare Function SendMessageLong Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Long
    'Declaraciones para manejo de cursor, para la ubicación inmediata al arrastrar
    Private Const EM_CHARFROMPOS As Integer = 215
    ''' <summary>
    ''' Character index under the mouse from the last accepted DragEnter, passed back to the target
    ''' box.
    ''' </summary>
    Private POS As Long
    ''' <summary>
    ''' Box that most recently received focus; it is Nothing until one of the four boxes has been
    ''' entered.
    ''' </summary>
    Private txtTEMP As TextBox
    Private rutaarchivo As String
    ''' <summary>
    ''' Only leaf nodes start a drag, carrying the node's Text. Setting SelectedNode first matters
    ''' because DragEnter decides by looking at SelectedNode's ancestors, not at the dragged data.
    ''' </summary>
    Private Sub tvEtiquetas_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvEtiquetas.ItemDrag
        Dim tn As TreeNode = CType(e.Item, TreeNode)

        If (tn.Nodes.Count = 0) Then
            tvEtiquetas.SelectedNode = tn
            tvEtiquetas.DoDragDrop(tn.Text, DragDropEffects.Copy)
        End If
    End Sub

    Private Sub txtTitulo_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtTitulo.DragDrop, _
            txtEncabezado.DragDrop, _
            txtCuerpo.DragDrop, _
            txtPie.DragDrop
    End Sub

    Private Sub txtTitulo_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtTitulo.DragEnter, _
        txtEncabezado.DragEnter, _
        txtCuerpo.DragEnter, _
        txtPie.DragEnter
        ' The node must be at least two levels deep, because its grandparent's text is what
        ' decides which boxes accept it.
        If tvEtiquetas.SelectedNode Is Nothing OrElse tvEtiquetas.SelectedNode.Parent Is Nothing _
            OrElse tvEtiquetas.SelectedNode.Parent.Parent Is Nothing Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If
        ' A drop is accepted if the grandparent matches the first string for any box. It is also
        ' accepted if the grandparent matches one of three other strings and a property of the
        ' target box, read by name, contains the paired string.
        If tvEtiquetas.SelectedNode.Parent.Parent.Text.Contains(ResourceStringDecoder82.Decode(480333559, 166140030, 1226422022)) _
            Or (tvEtiquetas.SelectedNode.Parent.Parent.Text.Contains(ResourceStringDecoder82.Decode(553030030, 166140002, 1226422020)) And _
            CallByName(sender, ResourceStringDecoder82.Decode(843836912, 166140010, 1226422016), CallType.Get).ToString.Contains(ResourceStringDecoder82.Decode(935755930, 166140830, 1226422020))) _
            Or (tvEtiquetas.SelectedNode.Parent.Parent.Text.Contains(ResourceStringDecoder82.Decode(1358671636, 166140810, 1226422044)) And _
            CallByName(sender, ResourceStringDecoder82.Decode(699574092, 166140850, 1226422016), CallType.Get).ToString.Contains(ResourceStringDecoder82.Decode(1803431684, 166140846, 1226422044))) _
            Or (tvEtiquetas.SelectedNode.Parent.Parent.Text.Contains(ResourceStringDecoder82.Decode(36226764, 166140884, 1226422030)) And _
            CallByName(sender, ResourceStringDecoder82.Decode(137971451, 166140892, 1226422016), CallType.Get).ToString.Contains(ResourceStringDecoder82.Decode(1825004983, 166140890, 1226422030))) Then
            If e.Data.GetDataPresent(DataFormats.StringFormat) Then
                e.Effect = DragDropEffects.Copy
                'ubicamos el cursor
                POS = FindIndex(CType(sender, TextBox), e.X, e.Y)
                ' A method of the box, named by a decoded string, is called with POS and 0 as its
                ' arguments.
                CallByName(sender, ResourceStringDecoder82.Decode(71691557, 166140878, 1226422020), CallType.Method, POS, 0)
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Function FindIndex(ByVal txt As TextBox, ByVal X As Single, ByVal Y As Single) As Long
        ' DragEventArgs coordinates are in screen space, so they are converted to the box's client
        ' space first.
        Dim Point As Point = txt.PointToClient(New Point(X, Y))
        ' The client X goes in the low word of lParam and Y in the high word. For example, point
        ' (10, 3) packs to 10 + 3*65536 = 196618. Masking with 65535 keeps the low word of the
        ' reply, which holds the character index.
        FindIndex = SendMessageLong(txt.Handle, EM_CHARFROMPOS, 0, (Point.X + (Point.Y * 65536))) And 65535
    End Function

    Private Sub txtTitulo_DragOver(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitulo.DragOver, txtCuerpo.DragOver, txtEncabezado.DragOver, txtPie.DragOver
        ' Keeps the footer under the body box as it changes. With txtCuerpo at Y=100 and height
        ' 200, the label moves to Y=303 and txtPie to Y=319.
        FooterLabel.Location = New Point(FooterLabel.Location.X, txtCuerpo.Location.Y + txtCuerpo.Size.Height + 3)
        txtPie.Location = New Point(txtPie.Location.X, txtCuerpo.Location.Y + txtCuerpo.Size.Height + 19)
    End Sub


    Private Sub GuardarTextoACache() Handles tsbGrabar.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' False means overwrite rather than append, and the text is written in the system's
            ' default ANSI encoding.
            Using txtArchivo As StreamWriter = New StreamWriter(rutaarchivo, False, System.Text.Encoding.Default)
                txtArchivo.Write(ObtenerTextoParaGuardar)
                txtArchivo.Close()
            End Using

            ' The existence check after writing chooses between the warning message, which
            ' includes the path, and the success message.
            If File.Exists(rutaarchivo) = False Then
                Me.Cursor = Cursors.Default
                MsgBox(ResourceStringDecoder82.Decode(1457673406, 166140054, 1226421774) & rutaarchivo, MsgBoxStyle.Exclamation, ResourceStringDecoder82.Decode(208734429, 166140032, 1226422042))
            Else
                MsgBox(ResourceStringDecoder82.Decode(828989490, 166140110, 1226422094), MsgBoxStyle.Information, ResourceStringDecoder82.Decode(2114443748, 166140158, 1226422040))
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' The cursor is restored before the exception is handed to the shared error form, so
            ' the wait cursor does not stay on.
            Me.Cursor = Cursors.Default
            LanzarFormaDeExcepciones(ex, ResourceStringDecoder82.Decode(1316698188, 166140158, 1226422024))
        End Try
    End Sub

    ''' <summary>
    ''' Sections are always written in order title, header, body, footer. Each trimmed box sits
    ''' between its own decoded opening string and closing string, so empty boxes still produce
    ''' their markers.
    ''' </summary>
    Private Function ObtenerTextoParaGuardar() As String
        Dim strTemp As String = String.Empty
        strTemp &= ResourceStringDecoder82.Decode(1299832876, 166141460, 1226422040)

        strTemp &= Me.txtTitulo.Text.Trim
        strTemp &= ResourceStringDecoder82.Decode(469671844, 166141446, 1226422042)

        strTemp &= ResourceStringDecoder82.Decode(2086953124, 166141502, 1226422032)
        strTemp &= Me.txtEncabezado.Text.Trim
        strTemp &= ResourceStringDecoder82.Decode(1254615957, 166141520, 1226422034)

        strTemp &= ResourceStringDecoder82.Decode(1619323323, 166141504, 1226422040)
        strTemp &= Me.txtCuerpo.Text.Trim
        strTemp &= ResourceStringDecoder82.Decode(1331403169, 166141554, 1226422042)

        strTemp &= ResourceStringDecoder82.Decode(2147111766, 166141540, 1226422018)
        strTemp &= Me.txtPie.Text.Trim
        strTemp &= ResourceStringDecoder82.Decode(1490744928, 166141544, 1226422020)

        Return strTemp
    End Function
    Private Sub FrmConfiguraExportacionIncidencias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 opens help through RutasTempoAyuda with two fixed arguments, the same as the toolbar
        ' help button; Escape closes the form.
        If e.KeyCode = Keys.F1 Then
            Dim Rutas_Ayuda As New RutasTempoAyuda
            Rutas_Ayuda.ruta_tempoayuda(ResourceStringDecoder82.Decode(1902008493, 166141608, 1226422048), _
                                  ResourceStringDecoder82.Decode(213074352, 166141668, 1226422076))
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim Rutas_Ayuda As New RutasTempoAyuda
        Rutas_Ayuda.ruta_tempoayuda(ResourceStringDecoder82.Decode(754220909, 166141812, 1226422048), _
                                    ResourceStringDecoder82.Decode(873349374, 166141568, 1226422076))
    End Sub

    Private Sub txtTitulo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEncabezado.Enter, txtCuerpo.Enter, txtPie.Enter, txtTitulo.Enter
        ' Records the focused box so that a double-click in the tree knows where to insert.
        txtTEMP = sender
    End Sub

    Private Sub tvEtiquetas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvEtiquetas.DoubleClick
        ' Only level-1 nodes are appended on double-click, and they insert Tag, whereas a drag
        ' carries the node's Text. Insert at Length is equivalent to appending at the end.
        If CType(sender, TreeView).SelectedNode.Level = 1 Then
            txtTEMP.Text = txtTEMP.Text.Insert(txtTEMP.Text.Length, CType(sender, TreeView).SelectedNode.Tag)
        End If
    End Sub

    Private Sub ObtenerArchivosDeEtiquetas()
        Try

            Dim utlimadirectorio As String = String.Empty
            ' Each file in the folder becomes a menu path under tsbArchivos. The file's path
            ' prefix is removed, and the remaining name is split on underscores.
            If My.Computer.FileSystem.DirectoryExists(ini_Ad.RutaAplicacion & ResourceStringDecoder82.Decode(988323541, 166141000, 1226422086)) Then
                For Each Archivo As String In My.Computer.FileSystem.GetFiles(ini_Ad.RutaAplicacion & ResourceStringDecoder82.Decode(683417014, 166141886, 1226422086))
                    Dim NombreArchivo As String = Archivo.Replace(ini_Ad.RutaAplicacion & ResourceStringDecoder82.Decode(212622905, 166141934, 1226422104), ResourceStringDecoder82.Decode(1264448556, 166141934, 1226422024))
                    ' The current parent is reset to the toolbar button for every file, so each
                    ' file builds its path from the top.
                    Dim tsmi As ToolStripDropDownItem = tsbArchivos
                    For Each Directorio As String In NombreArchivo.Split("_"c)
                        ' A segment equal to the skip string adds nothing and leaves the current
                        ' parent unchanged.
                        If Directorio <> ResourceStringDecoder82.Decode(425269775, 166141744, 1226422050) Then
                            ' A segment containing the marker string ends the path. It becomes a
                            ' clickable item whose Tag keeps the full file path for abrirArchivo.
                            ' The item is enabled only when the user has report permission.
                            If Directorio.Contains(ResourceStringDecoder82.Decode(104259926, 166141754, 1226422018)) Then 'es nombre final, creamos el menu item y lo agregamos al menu padre
                                Dim menuItem As New ToolStripMenuItem(Directorio)
                                menuItem.Text = Directorio.Replace(ResourceStringDecoder82.Decode(1461628815, 166141740, 1226422018), ResourceStringDecoder82.Decode(395464710, 166141740, 1226422024))
                                menuItem.Tag = Archivo
                                AddHandler menuItem.Click, AddressOf abrirArchivo
                                menuItem.Enabled = PermisosDeUsuario.Reportes
                                tsmi.DropDownItems.Add(menuItem)
                            Else
                                'es nombre de subdirectorio, revisamos si existe el subdirectorio como item del submenu (directamente al menu el siguiente nivel)
                                If Not tsmi.DropDownItems.ContainsKey(Directorio) Then
                                    Dim menuItem As New ToolStripMenuItem(Directorio)
                                    menuItem.Name = Directorio
                                    tsmi.DropDownItems.Add(menuItem)
                                    tsmi = menuItem
                                Else
                                    tsmi = CType(tsmi.DropDownItems.Find(Directorio, True)(0), ToolStripDropDownItem)
                                End If
                            End If
                        End If
                    Next

                Next
            End If
        Catch ex As Exception
            ' Any failure while scanning stops the remaining files from being added and is
            ' reported through the shared error form.
            LanzarFormaDeExcepciones(ex, ResourceStringDecoder82.Decode(1358247709, 166141740, 1226422024))
        End Try
    End Sub

    Private Sub tsbArchivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbArchivos.Click

    End Sub

End Class
End Namespace
