<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_opiniao
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_opiniao))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageClassificar = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Picture_Foto = New System.Windows.Forms.PictureBox()
        Me.LBL_ITEM = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TXT_OPINIAO = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LBL_CLASSIFICAR = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BT_ENVIAR = New System.Windows.Forms.Button()
        Me.BT_CANCELAR = New System.Windows.Forms.Button()
        Me.TabPageOpinioes = New System.Windows.Forms.TabPage()
        Me.LBL_INFO = New System.Windows.Forms.Label()
        Me.DataGridViewOpinioes = New System.Windows.Forms.DataGridView()
        Me.CLASSIFICACAO = New System.Windows.Forms.DataGridViewImageColumn()
        Me.NUM_CLASSIFICACAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OPINIAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.StatusBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_DATA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1.SuspendLayout()
        Me.TabPageClassificar.SuspendLayout()
        CType(Me.Picture_Foto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOpinioes.SuspendLayout()
        CType(Me.DataGridViewOpinioes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageClassificar)
        Me.TabControl1.Controls.Add(Me.TabPageOpinioes)
        Me.TabControl1.Location = New System.Drawing.Point(4, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(503, 412)
        Me.TabControl1.TabIndex = 11
        '
        'TabPageClassificar
        '
        Me.TabPageClassificar.Controls.Add(Me.Label3)
        Me.TabPageClassificar.Controls.Add(Me.Label2)
        Me.TabPageClassificar.Controls.Add(Me.Picture_Foto)
        Me.TabPageClassificar.Controls.Add(Me.LBL_ITEM)
        Me.TabPageClassificar.Controls.Add(Me.PictureBox1)
        Me.TabPageClassificar.Controls.Add(Me.PictureBox5)
        Me.TabPageClassificar.Controls.Add(Me.Label1)
        Me.TabPageClassificar.Controls.Add(Me.PictureBox4)
        Me.TabPageClassificar.Controls.Add(Me.TXT_OPINIAO)
        Me.TabPageClassificar.Controls.Add(Me.PictureBox3)
        Me.TabPageClassificar.Controls.Add(Me.LBL_CLASSIFICAR)
        Me.TabPageClassificar.Controls.Add(Me.PictureBox2)
        Me.TabPageClassificar.Controls.Add(Me.BT_ENVIAR)
        Me.TabPageClassificar.Controls.Add(Me.BT_CANCELAR)
        Me.TabPageClassificar.Location = New System.Drawing.Point(4, 22)
        Me.TabPageClassificar.Name = "TabPageClassificar"
        Me.TabPageClassificar.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageClassificar.Size = New System.Drawing.Size(495, 386)
        Me.TabPageClassificar.TabIndex = 0
        Me.TabPageClassificar.Text = "Classificar"
        Me.TabPageClassificar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 273
        Me.Label3.Text = "pior"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(356, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 272
        Me.Label2.Text = "melhor"
        '
        'Picture_Foto
        '
        Me.Picture_Foto.Location = New System.Drawing.Point(11, 9)
        Me.Picture_Foto.Name = "Picture_Foto"
        Me.Picture_Foto.Size = New System.Drawing.Size(97, 92)
        Me.Picture_Foto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture_Foto.TabIndex = 271
        Me.Picture_Foto.TabStop = False
        '
        'LBL_ITEM
        '
        Me.LBL_ITEM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_ITEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ITEM.Location = New System.Drawing.Point(121, 20)
        Me.LBL_ITEM.Name = "LBL_ITEM"
        Me.LBL_ITEM.Size = New System.Drawing.Size(359, 66)
        Me.LBL_ITEM.TabIndex = 11
        Me.LBL_ITEM.Text = "LBL_ITEM"
        Me.LBL_ITEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.star0
        Me.PictureBox1.Location = New System.Drawing.Point(15, 111)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(71, 69)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.star0
        Me.PictureBox5.Location = New System.Drawing.Point(323, 111)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(71, 69)
        Me.PictureBox5.TabIndex = 9
        Me.PictureBox5.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 234)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "dar opinião:"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.star0
        Me.PictureBox4.Location = New System.Drawing.Point(246, 111)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(71, 69)
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        '
        'TXT_OPINIAO
        '
        Me.TXT_OPINIAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_OPINIAO.Location = New System.Drawing.Point(15, 262)
        Me.TXT_OPINIAO.MaxLength = 100
        Me.TXT_OPINIAO.Multiline = True
        Me.TXT_OPINIAO.Name = "TXT_OPINIAO"
        Me.TXT_OPINIAO.Size = New System.Drawing.Size(465, 67)
        Me.TXT_OPINIAO.TabIndex = 1
        Me.TXT_OPINIAO.Text = "toque em uma estrela para classificar este item"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.star0
        Me.PictureBox3.Location = New System.Drawing.Point(169, 111)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(71, 69)
        Me.PictureBox3.TabIndex = 7
        Me.PictureBox3.TabStop = False
        '
        'LBL_CLASSIFICAR
        '
        Me.LBL_CLASSIFICAR.AutoSize = True
        Me.LBL_CLASSIFICAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CLASSIFICAR.Location = New System.Drawing.Point(10, 200)
        Me.LBL_CLASSIFICAR.Name = "LBL_CLASSIFICAR"
        Me.LBL_CLASSIFICAR.Size = New System.Drawing.Size(108, 25)
        Me.LBL_CLASSIFICAR.TabIndex = 2
        Me.LBL_CLASSIFICAR.Text = "classificar"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.star0
        Me.PictureBox2.Location = New System.Drawing.Point(92, 111)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(71, 69)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'BT_ENVIAR
        '
        Me.BT_ENVIAR.Location = New System.Drawing.Point(293, 340)
        Me.BT_ENVIAR.Name = "BT_ENVIAR"
        Me.BT_ENVIAR.Size = New System.Drawing.Size(91, 32)
        Me.BT_ENVIAR.TabIndex = 3
        Me.BT_ENVIAR.Text = "OK"
        Me.BT_ENVIAR.UseVisualStyleBackColor = True
        '
        'BT_CANCELAR
        '
        Me.BT_CANCELAR.Location = New System.Drawing.Point(390, 340)
        Me.BT_CANCELAR.Name = "BT_CANCELAR"
        Me.BT_CANCELAR.Size = New System.Drawing.Size(90, 32)
        Me.BT_CANCELAR.TabIndex = 4
        Me.BT_CANCELAR.Text = "Cancelar"
        Me.BT_CANCELAR.UseVisualStyleBackColor = True
        '
        'TabPageOpinioes
        '
        Me.TabPageOpinioes.Controls.Add(Me.LBL_INFO)
        Me.TabPageOpinioes.Controls.Add(Me.DataGridViewOpinioes)
        Me.TabPageOpinioes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOpinioes.Name = "TabPageOpinioes"
        Me.TabPageOpinioes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOpinioes.Size = New System.Drawing.Size(495, 386)
        Me.TabPageOpinioes.TabIndex = 1
        Me.TabPageOpinioes.Text = "Opiniões"
        Me.TabPageOpinioes.UseVisualStyleBackColor = True
        '
        'LBL_INFO
        '
        Me.LBL_INFO.BackColor = System.Drawing.Color.White
        Me.LBL_INFO.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INFO.Location = New System.Drawing.Point(91, 170)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.Size = New System.Drawing.Size(313, 30)
        Me.LBL_INFO.TabIndex = 277
        Me.LBL_INFO.Text = "Não há nenhuma opinião ainda"
        Me.LBL_INFO.Visible = False
        '
        'DataGridViewOpinioes
        '
        Me.DataGridViewOpinioes.AllowUserToAddRows = False
        Me.DataGridViewOpinioes.AllowUserToDeleteRows = False
        Me.DataGridViewOpinioes.AllowUserToOrderColumns = True
        Me.DataGridViewOpinioes.AllowUserToResizeRows = False
        Me.DataGridViewOpinioes.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewOpinioes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewOpinioes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewOpinioes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CLASSIFICACAO, Me.NUM_CLASSIFICACAO, Me.OPINIAO})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewOpinioes.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewOpinioes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewOpinioes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewOpinioes.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewOpinioes.MultiSelect = False
        Me.DataGridViewOpinioes.Name = "DataGridViewOpinioes"
        Me.DataGridViewOpinioes.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewOpinioes.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewOpinioes.RowHeadersVisible = False
        Me.DataGridViewOpinioes.RowTemplate.Height = 18
        Me.DataGridViewOpinioes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewOpinioes.Size = New System.Drawing.Size(489, 380)
        Me.DataGridViewOpinioes.TabIndex = 276
        '
        'CLASSIFICACAO
        '
        Me.CLASSIFICACAO.DataPropertyName = "CLASSIFICACAO"
        Me.CLASSIFICACAO.HeaderText = ""
        Me.CLASSIFICACAO.Name = "CLASSIFICACAO"
        Me.CLASSIFICACAO.ReadOnly = True
        '
        'NUM_CLASSIFICACAO
        '
        Me.NUM_CLASSIFICACAO.DataPropertyName = "NUM_CLASSIFICACAO"
        Me.NUM_CLASSIFICACAO.HeaderText = "NUM_CLASSIFICACAO"
        Me.NUM_CLASSIFICACAO.Name = "NUM_CLASSIFICACAO"
        Me.NUM_CLASSIFICACAO.ReadOnly = True
        Me.NUM_CLASSIFICACAO.Visible = False
        '
        'OPINIAO
        '
        Me.OPINIAO.DataPropertyName = "OPINIAO"
        Me.OPINIAO.HeaderText = "Opinião"
        Me.OPINIAO.Name = "OPINIAO"
        Me.OPINIAO.ReadOnly = True
        Me.OPINIAO.Width = 350
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBar, Me.ToolStripStatusLabel3, Me.LBL_DATA, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 418)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(512, 31)
        Me.StatusBar1.TabIndex = 272
        Me.StatusBar1.Text = "StatusStrip1"
        '
        'StatusBar
        '
        Me.StatusBar.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusBar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(333, 26)
        Me.StatusBar.Spring = True
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 26)
        '
        'LBL_DATA
        '
        Me.LBL_DATA.Image = My.Resources.Resources.Calendario
        Me.LBL_DATA.Margin = New System.Windows.Forms.Padding(0, 3, 3, 2)
        Me.LBL_DATA.Name = "LBL_DATA"
        Me.LBL_DATA.Size = New System.Drawing.Size(76, 26)
        Me.LBL_DATA.Text = "LBL_DATA"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.DordetecLogoNome
        Me.ToolStripStatusLabel2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(85, 26)
        '
        'Frm_opiniao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 449)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_opiniao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Classificar e dar opinião"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageClassificar.ResumeLayout(False)
        Me.TabPageClassificar.PerformLayout()
        CType(Me.Picture_Foto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOpinioes.ResumeLayout(False)
        CType(Me.DataGridViewOpinioes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl
    Private WithEvents TabPageClassificar As System.Windows.Forms.TabPage
    Private WithEvents Picture_Foto As System.Windows.Forms.PictureBox
    Private WithEvents LBL_ITEM As System.Windows.Forms.Label
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Private WithEvents TXT_OPINIAO As System.Windows.Forms.TextBox
    Private WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Private WithEvents LBL_CLASSIFICAR As System.Windows.Forms.Label
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents BT_ENVIAR As System.Windows.Forms.Button
    Private WithEvents BT_CANCELAR As System.Windows.Forms.Button
    Private WithEvents TabPageOpinioes As System.Windows.Forms.TabPage
    Private WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Private WithEvents StatusBar As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents LBL_DATA As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents DataGridViewOpinioes As System.Windows.Forms.DataGridView
    Private WithEvents CLASSIFICACAO As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents NUM_CLASSIFICACAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents OPINIAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents LBL_INFO As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
End Class
