<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_imagem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_imagem))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TXT_CODIGO = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.LBL_PRECO = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LBL_UNIDADE = New System.Windows.Forms.Label
        Me.LBL_GRUPO = New System.Windows.Forms.Label
        Me.LabelPromocao = New System.Windows.Forms.Label
        Me.LBL_PROMOCAO = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LBL_TOTAL = New System.Windows.Forms.Label
        Me.LNK_DESCRICAO = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BT_AUMENTA = New System.Windows.Forms.Button
        Me.BT_DIMINUI = New System.Windows.Forms.Button
        Me.LBL_INFO_PROMO = New System.Windows.Forms.Label
        Me.LBL_DT_PRECO = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TXT_QTD = New System.Windows.Forms.NumericUpDown
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBoxMarcaDagua = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.TXT_QTD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(700, 700)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 293
        Me.PictureBox1.TabStop = False
        '
        'TXT_CODIGO
        '
        Me.TXT_CODIGO.AcceptsReturn = True
        Me.TXT_CODIGO.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TXT_CODIGO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT_CODIGO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_CODIGO.Location = New System.Drawing.Point(58, 26)
        Me.TXT_CODIGO.Name = "TXT_CODIGO"
        Me.TXT_CODIGO.ReadOnly = True
        Me.TXT_CODIGO.Size = New System.Drawing.Size(150, 14)
        Me.TXT_CODIGO.TabIndex = 311
        Me.TXT_CODIGO.Text = "TXT_CODIGO"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 310
        Me.Label7.Text = "Valor:"
        '
        'LBL_PRECO
        '
        Me.LBL_PRECO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PRECO.Location = New System.Drawing.Point(55, 52)
        Me.LBL_PRECO.Name = "LBL_PRECO"
        Me.LBL_PRECO.Size = New System.Drawing.Size(102, 15)
        Me.LBL_PRECO.TabIndex = 309
        Me.LBL_PRECO.Text = "LBL_PRECO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(244, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 15)
        Me.Label5.TabIndex = 308
        Me.Label5.Text = "Unidade:"
        '
        'LBL_UNIDADE
        '
        Me.LBL_UNIDADE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_UNIDADE.Location = New System.Drawing.Point(307, 25)
        Me.LBL_UNIDADE.Name = "LBL_UNIDADE"
        Me.LBL_UNIDADE.Size = New System.Drawing.Size(37, 15)
        Me.LBL_UNIDADE.TabIndex = 307
        Me.LBL_UNIDADE.Text = "LBL_UNIDADE"
        '
        'LBL_GRUPO
        '
        Me.LBL_GRUPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_GRUPO.Location = New System.Drawing.Point(3, 26)
        Me.LBL_GRUPO.Name = "LBL_GRUPO"
        Me.LBL_GRUPO.Size = New System.Drawing.Size(52, 15)
        Me.LBL_GRUPO.TabIndex = 306
        Me.LBL_GRUPO.Text = "LBL_GRUPO"
        '
        'LabelPromocao
        '
        Me.LabelPromocao.AutoSize = True
        Me.LabelPromocao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPromocao.ForeColor = System.Drawing.Color.Green
        Me.LabelPromocao.Location = New System.Drawing.Point(164, 52)
        Me.LabelPromocao.Name = "LabelPromocao"
        Me.LabelPromocao.Size = New System.Drawing.Size(82, 15)
        Me.LabelPromocao.TabIndex = 312
        Me.LabelPromocao.Text = "Promoção*:"
        '
        'LBL_PROMOCAO
        '
        Me.LBL_PROMOCAO.AutoSize = True
        Me.LBL_PROMOCAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PROMOCAO.ForeColor = System.Drawing.Color.Green
        Me.LBL_PROMOCAO.Location = New System.Drawing.Point(241, 53)
        Me.LBL_PROMOCAO.Name = "LBL_PROMOCAO"
        Me.LBL_PROMOCAO.Size = New System.Drawing.Size(118, 15)
        Me.LBL_PROMOCAO.TabIndex = 313
        Me.LBL_PROMOCAO.Text = "LBL_PROMOCAO"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(367, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 15)
        Me.Label3.TabIndex = 314
        Me.Label3.Text = "Qtd:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(359, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 15)
        Me.Label4.TabIndex = 316
        Me.Label4.Text = "Total:"
        '
        'LBL_TOTAL
        '
        Me.LBL_TOTAL.AutoSize = True
        Me.LBL_TOTAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOTAL.Location = New System.Drawing.Point(400, 52)
        Me.LBL_TOTAL.Name = "LBL_TOTAL"
        Me.LBL_TOTAL.Size = New System.Drawing.Size(82, 15)
        Me.LBL_TOTAL.TabIndex = 317
        Me.LBL_TOTAL.Text = "LBL_TOTAL"
        '
        'LNK_DESCRICAO
        '
        Me.LNK_DESCRICAO.Enabled = False
        Me.LNK_DESCRICAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNK_DESCRICAO.Location = New System.Drawing.Point(3, 5)
        Me.LNK_DESCRICAO.Name = "LNK_DESCRICAO"
        Me.LNK_DESCRICAO.Size = New System.Drawing.Size(694, 17)
        Me.LNK_DESCRICAO.TabIndex = 320
        Me.LNK_DESCRICAO.TabStop = True
        Me.LNK_DESCRICAO.Text = "LNK_DESCRICAO"
        Me.LNK_DESCRICAO.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.LNK_DESCRICAO, "Mostra Aplicações e Itens Equivalentes")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel1.Controls.Add(Me.BT_AUMENTA)
        Me.Panel1.Controls.Add(Me.BT_DIMINUI)
        Me.Panel1.Controls.Add(Me.LBL_PROMOCAO)
        Me.Panel1.Controls.Add(Me.LBL_INFO_PROMO)
        Me.Panel1.Controls.Add(Me.LBL_DT_PRECO)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TXT_QTD)
        Me.Panel1.Controls.Add(Me.LNK_DESCRICAO)
        Me.Panel1.Controls.Add(Me.LBL_GRUPO)
        Me.Panel1.Controls.Add(Me.LBL_UNIDADE)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.LBL_TOTAL)
        Me.Panel1.Controls.Add(Me.LBL_PRECO)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TXT_CODIGO)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.LabelPromocao)
        Me.Panel1.Location = New System.Drawing.Point(6, 734)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 97)
        Me.Panel1.TabIndex = 321
        '
        'BT_AUMENTA
        '
        Me.BT_AUMENTA.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BT_AUMENTA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BT_AUMENTA.FlatAppearance.BorderSize = 0
        Me.BT_AUMENTA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_AUMENTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_AUMENTA.Location = New System.Drawing.Point(494, 24)
        Me.BT_AUMENTA.Name = "BT_AUMENTA"
        Me.BT_AUMENTA.Size = New System.Drawing.Size(19, 26)
        Me.BT_AUMENTA.TabIndex = 496
        Me.BT_AUMENTA.Text = "+"
        Me.BT_AUMENTA.UseVisualStyleBackColor = False
        '
        'BT_DIMINUI
        '
        Me.BT_DIMINUI.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BT_DIMINUI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BT_DIMINUI.FlatAppearance.BorderSize = 0
        Me.BT_DIMINUI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_DIMINUI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_DIMINUI.Location = New System.Drawing.Point(401, 24)
        Me.BT_DIMINUI.Name = "BT_DIMINUI"
        Me.BT_DIMINUI.Size = New System.Drawing.Size(19, 26)
        Me.BT_DIMINUI.TabIndex = 495
        Me.BT_DIMINUI.Text = "-"
        Me.BT_DIMINUI.UseVisualStyleBackColor = False
        '
        'LBL_INFO_PROMO
        '
        Me.LBL_INFO_PROMO.AutoSize = True
        Me.LBL_INFO_PROMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INFO_PROMO.Location = New System.Drawing.Point(240, 76)
        Me.LBL_INFO_PROMO.Margin = New System.Windows.Forms.Padding(5, 0, 3, 0)
        Me.LBL_INFO_PROMO.Name = "LBL_INFO_PROMO"
        Me.LBL_INFO_PROMO.Size = New System.Drawing.Size(103, 13)
        Me.LBL_INFO_PROMO.TabIndex = 323
        Me.LBL_INFO_PROMO.Text = "LBL_INFO_PROMO"
        '
        'LBL_DT_PRECO
        '
        Me.LBL_DT_PRECO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DT_PRECO.Location = New System.Drawing.Point(106, 77)
        Me.LBL_DT_PRECO.Name = "LBL_DT_PRECO"
        Me.LBL_DT_PRECO.Size = New System.Drawing.Size(90, 15)
        Me.LBL_DT_PRECO.TabIndex = 374
        Me.LBL_DT_PRECO.Text = "LBL_DT_PRECO"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 77)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 15)
        Me.Label10.TabIndex = 373
        Me.Label10.Text = "Data do Preço:"
        '
        'TXT_QTD
        '
        Me.TXT_QTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_QTD.Location = New System.Drawing.Point(421, 24)
        Me.TXT_QTD.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.TXT_QTD.Name = "TXT_QTD"
        Me.TXT_QTD.Size = New System.Drawing.Size(88, 26)
        Me.TXT_QTD.TabIndex = 360
        Me.TXT_QTD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(2, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(709, 729)
        Me.TabControl1.TabIndex = 322
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBoxMarcaDagua)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(701, 703)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Foto 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBoxMarcaDagua
        '
        Me.PictureBoxMarcaDagua.Image = My.Resources.Resources.Dordetec
        Me.PictureBoxMarcaDagua.Location = New System.Drawing.Point(329, 16)
        Me.PictureBoxMarcaDagua.Name = "PictureBoxMarcaDagua"
        Me.PictureBoxMarcaDagua.Size = New System.Drawing.Size(165, 165)
        Me.PictureBoxMarcaDagua.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMarcaDagua.TabIndex = 326
        Me.PictureBoxMarcaDagua.TabStop = False
        Me.PictureBoxMarcaDagua.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(701, 703)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Foto 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(700, 700)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 294
        Me.PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(701, 703)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Foto 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(700, 700)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 295
        Me.PictureBox3.TabStop = False
        '
        'frm_imagem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(709, 833)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_imagem"
        Me.Text = "frm_imagem"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TXT_QTD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents TXT_CODIGO As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents LBL_PRECO As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents LBL_UNIDADE As System.Windows.Forms.Label
    Private WithEvents LBL_GRUPO As System.Windows.Forms.Label
    Private WithEvents LabelPromocao As System.Windows.Forms.Label
    Private WithEvents LBL_PROMOCAO As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents LBL_TOTAL As System.Windows.Forms.Label
    Private WithEvents LNK_DESCRICAO As System.Windows.Forms.LinkLabel
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents TabPage2 As System.Windows.Forms.TabPage
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents TXT_QTD As System.Windows.Forms.NumericUpDown
    Private WithEvents PictureBoxMarcaDagua As System.Windows.Forms.PictureBox
    Private WithEvents LBL_DT_PRECO As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents LBL_INFO_PROMO As System.Windows.Forms.Label
    Private WithEvents TabPage3 As System.Windows.Forms.TabPage
    Private WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Private WithEvents BT_AUMENTA As System.Windows.Forms.Button
    Private WithEvents BT_DIMINUI As System.Windows.Forms.Button
End Class
