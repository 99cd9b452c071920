Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCambioIncidenciasComedor
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvHorariosComedor = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbxCCP = New System.Windows.Forms.CheckBox()
        Me.cbxCCC = New System.Windows.Forms.CheckBox()
        Me.cbxCCG = New System.Windows.Forms.CheckBox()
        Me.cbxTodos = New System.Windows.Forms.CheckBox()
        Me.lblIncidencias = New System.Windows.Forms.Label()
        Me.btnProcesar = New System.Windows.Forms.Button()
        CType(Me.dgvHorariosComedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvHorariosComedor
        '
        Me.dgvHorariosComedor.AllowUserToAddRows = False
        Me.dgvHorariosComedor.AllowUserToDeleteRows = False
        Me.dgvHorariosComedor.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorariosComedor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvHorariosComedor.BackgroundColor = System.Drawing.Color.White
        Me.dgvHorariosComedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHorariosComedor.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvHorariosComedor.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosComedor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvHorariosComedor.ColumnHeadersHeight = 25
        Me.dgvHorariosComedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorariosComedor.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvHorariosComedor.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvHorariosComedor.EnableHeadersVisualStyles = False
        Me.dgvHorariosComedor.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvHorariosComedor.Location = New System.Drawing.Point(12, 13)
        Me.dgvHorariosComedor.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvHorariosComedor.MultiSelect = False
        Me.dgvHorariosComedor.Name = "dgvHorariosComedor"
        Me.dgvHorariosComedor.ReadOnly = True
        Me.dgvHorariosComedor.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosComedor.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvHorariosComedor.RowHeadersVisible = False
        Me.dgvHorariosComedor.RowHeadersWidth = 51
        Me.dgvHorariosComedor.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorariosComedor.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvHorariosComedor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvHorariosComedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorariosComedor.ShowEditingIcon = False
        Me.dgvHorariosComedor.Size = New System.Drawing.Size(240, 128)
        Me.dgvHorariosComedor.TabIndex = 221
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Trasladar"
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 125
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Trasladar"
        Me.DataGridViewCheckBoxColumn2.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Width = 125
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Trasladar"
        Me.DataGridViewCheckBoxColumn3.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.Width = 125
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cbxCCP)
        Me.Panel1.Controls.Add(Me.cbxCCC)
        Me.Panel1.Controls.Add(Me.cbxCCG)
        Me.Panel1.Controls.Add(Me.cbxTodos)
        Me.Panel1.Controls.Add(Me.lblIncidencias)
        Me.Panel1.Location = New System.Drawing.Point(276, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(285, 83)
        Me.Panel1.TabIndex = 222
        '
        'cbxCCP
        '
        Me.cbxCCP.AutoSize = True
        Me.cbxCCP.Location = New System.Drawing.Point(216, 39)
        Me.cbxCCP.Name = "cbxCCP"
        Me.cbxCCP.Size = New System.Drawing.Size(57, 21)
        Me.cbxCCP.TabIndex = 4
        Me.cbxCCP.Text = "CCP"
        Me.cbxCCP.UseVisualStyleBackColor = True
        '
        'cbxCCC
        '
        Me.cbxCCC.AutoSize = True
        Me.cbxCCC.Location = New System.Drawing.Point(153, 39)
        Me.cbxCCC.Name = "cbxCCC"
        Me.cbxCCC.Size = New System.Drawing.Size(57, 21)
        Me.cbxCCC.TabIndex = 3
        Me.cbxCCC.Text = "CCC"
        Me.cbxCCC.UseVisualStyleBackColor = True
        '
        'cbxCCG
        '
        Me.cbxCCG.AutoSize = True
        Me.cbxCCG.Location = New System.Drawing.Point(88, 39)
        Me.cbxCCG.Name = "cbxCCG"
        Me.cbxCCG.Size = New System.Drawing.Size(59, 21)
        Me.cbxCCG.TabIndex = 2
        Me.cbxCCG.Text = "CCG"
        Me.cbxCCG.UseVisualStyleBackColor = True
        '
        'cbxTodos
        '
        Me.cbxTodos.AutoSize = True
        Me.cbxTodos.Location = New System.Drawing.Point(12, 39)
        Me.cbxTodos.Name = "cbxTodos"
        Me.cbxTodos.Size = New System.Drawing.Size(70, 21)
        Me.cbxTodos.TabIndex = 1
        Me.cbxTodos.Text = "Todos"
        Me.cbxTodos.UseVisualStyleBackColor = True
        '
        'lblIncidencias
        '
        Me.lblIncidencias.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblIncidencias.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncidencias.Location = New System.Drawing.Point(-4, 0)
        Me.lblIncidencias.Name = "lblIncidencias"
        Me.lblIncidencias.Size = New System.Drawing.Size(301, 36)
        Me.lblIncidencias.TabIndex = 0
        Me.lblIncidencias.Text = "Cambios a:"
        Me.lblIncidencias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnProcesar
        '
        Me.btnProcesar.Enabled = False
        Me.btnProcesar.Location = New System.Drawing.Point(276, 102)
        Me.btnProcesar.Name = "btnProcesar"
        Me.btnProcesar.Size = New System.Drawing.Size(148, 39)
        Me.btnProcesar.TabIndex = 223
        Me.btnProcesar.Text = "Procesar"
        Me.btnProcesar.UseVisualStyleBackColor = True
        '
        'FrmCambioIncidenciasComedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(569, 151)
        Me.Controls.Add(Me.btnProcesar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvHorariosComedor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCambioIncidenciasComedor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trasladar incidencias"
        CType(Me.dgvHorariosComedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvHorariosComedor As DataGridView
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As DataGridViewCheckBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblIncidencias As Label
    Friend WithEvents cbxCCP As CheckBox
    Friend WithEvents cbxCCC As CheckBox
    Friend WithEvents cbxCCG As CheckBox
    Friend WithEvents cbxTodos As CheckBox
    Friend WithEvents btnProcesar As Button
End Class
End Namespace
