<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_componente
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_componente))
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxComponente = New System.Windows.Forms.PictureBox()
        Me.DataGridViewComponentes = New System.Windows.Forms.DataGridView()
        Me.GRUPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODIGO_ITEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QUANTIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VALOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODIGO_INTERNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BT_AUMENTA = New System.Windows.Forms.Button()
        Me.BT_DIMINUI = New System.Windows.Forms.Button()
        Me.TXT_QTD = New System.Windows.Forms.NumericUpDown()
        Me.LNK_DESCRICAO = New System.Windows.Forms.LinkLabel()
        Me.LBL_GRUPO = New System.Windows.Forms.Label()
        Me.LNK_FECHAR = New System.Windows.Forms.LinkLabel()
        Me.LBL_UNIDADE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBL_TOTAL = New System.Windows.Forms.Label()
        Me.LBL_PRECO = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_CODIGO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelPromocao = New System.Windows.Forms.Label()
        Me.LBL_PROMOCAO = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LBL_DESCRICAO = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LBL_GRUPO_PAI = New System.Windows.Forms.Label()
        Me.LBL_PRECO_PAI = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_CODIGO_PAI = New System.Windows.Forms.TextBox()
        Me.PictureBoxMarcaDagua = New System.Windows.Forms.PictureBox()
        Me.StatusBar1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxComponente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewComponentes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.TXT_QTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 570)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(569, 31)
        Me.StatusBar1.TabIndex = 273
        Me.StatusBar1.Text = "StatusStrip1"
        '
        'StatusLabel1
        '
        Me.StatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusLabel1.Name = "StatusLabel1"
        Me.StatusLabel1.Size = New System.Drawing.Size(469, 26)
        Me.StatusLabel1.Spring = True
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 26)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusLabel2.Image = Global.CatalogoPecas.My.Resources.Resources.DordetecLogoNome
        Me.ToolStripStatusLabel2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(85, 26)
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = Global.CatalogoPecas.My.Resources.Resources.ImagemBranco
        Me.PictureBox1.Location = New System.Drawing.Point(1, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(165, 165)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 295
        Me.PictureBox1.TabStop = False
        '
        'PictureBoxComponente
        '
        Me.PictureBoxComponente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxComponente.BackColor = System.Drawing.Color.White
        Me.PictureBoxComponente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxComponente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxComponente.Location = New System.Drawing.Point(3, 3)
        Me.PictureBoxComponente.Name = "PictureBoxComponente"
        Me.PictureBoxComponente.Size = New System.Drawing.Size(247, 247)
        Me.PictureBoxComponente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxComponente.TabIndex = 374
        Me.PictureBoxComponente.TabStop = False
        '
        'DataGridViewComponentes
        '
        Me.DataGridViewComponentes.AllowUserToAddRows = False
        Me.DataGridViewComponentes.AllowUserToDeleteRows = False
        Me.DataGridViewComponentes.AllowUserToOrderColumns = True
        Me.DataGridViewComponentes.AllowUserToResizeRows = False
        Me.DataGridViewComponentes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewComponentes.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewComponentes.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComponentes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewComponentes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewComponentes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GRUPO, Me.CODIGO_ITEM, Me.NOME, Me.QUANTIDADE, Me.VALOR, Me.UNIDADE, Me.CODIGO_INTERNO})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewComponentes.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewComponentes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewComponentes.Location = New System.Drawing.Point(11, 292)
        Me.DataGridViewComponentes.MultiSelect = False
        Me.DataGridViewComponentes.Name = "DataGridViewComponentes"
        Me.DataGridViewComponentes.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComponentes.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewComponentes.RowHeadersVisible = False
        Me.DataGridViewComponentes.RowTemplate.Height = 18
        Me.DataGridViewComponentes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewComponentes.Size = New System.Drawing.Size(545, 163)
        Me.DataGridViewComponentes.TabIndex = 375
        '
        'GRUPO
        '
        Me.GRUPO.DataPropertyName = "GRUPO"
        Me.GRUPO.HeaderText = "Grupo"
        Me.GRUPO.Name = "GRUPO"
        Me.GRUPO.ReadOnly = True
        Me.GRUPO.Width = 45
        '
        'CODIGO_ITEM
        '
        Me.CODIGO_ITEM.DataPropertyName = "CODIGO_ITEM"
        Me.CODIGO_ITEM.HeaderText = "Codigo"
        Me.CODIGO_ITEM.Name = "CODIGO_ITEM"
        Me.CODIGO_ITEM.ReadOnly = True
        Me.CODIGO_ITEM.Width = 90
        '
        'NOME
        '
        Me.NOME.DataPropertyName = "NOME"
        Me.NOME.HeaderText = "Nome"
        Me.NOME.Name = "NOME"
        Me.NOME.ReadOnly = True
        Me.NOME.Width = 290
        '
        'QUANTIDADE
        '
        Me.QUANTIDADE.DataPropertyName = "QUANTIDADE"
        Me.QUANTIDADE.HeaderText = "Quantidade"
        Me.QUANTIDADE.Name = "QUANTIDADE"
        Me.QUANTIDADE.ReadOnly = True
        Me.QUANTIDADE.Visible = False
        Me.QUANTIDADE.Width = 70
        '
        'VALOR
        '
        Me.VALOR.DataPropertyName = "VALOR"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VALOR.DefaultCellStyle = DataGridViewCellStyle4
        Me.VALOR.HeaderText = "Valor"
        Me.VALOR.Name = "VALOR"
        Me.VALOR.ReadOnly = True
        Me.VALOR.Width = 70
        '
        'UNIDADE
        '
        Me.UNIDADE.DataPropertyName = "UNIDADE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNIDADE.DefaultCellStyle = DataGridViewCellStyle5
        Me.UNIDADE.HeaderText = "Un"
        Me.UNIDADE.Name = "UNIDADE"
        Me.UNIDADE.ReadOnly = True
        Me.UNIDADE.Width = 40
        '
        'CODIGO_INTERNO
        '
        Me.CODIGO_INTERNO.DataPropertyName = "CODIGO_INTERNO"
        Me.CODIGO_INTERNO.HeaderText = "CODIGO_INTERNO"
        Me.CODIGO_INTERNO.Name = "CODIGO_INTERNO"
        Me.CODIGO_INTERNO.ReadOnly = True
        Me.CODIGO_INTERNO.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel1.Controls.Add(Me.BT_AUMENTA)
        Me.Panel1.Controls.Add(Me.BT_DIMINUI)
        Me.Panel1.Controls.Add(Me.TXT_QTD)
        Me.Panel1.Controls.Add(Me.LNK_DESCRICAO)
        Me.Panel1.Controls.Add(Me.LBL_GRUPO)
        Me.Panel1.Controls.Add(Me.LNK_FECHAR)
        Me.Panel1.Controls.Add(Me.LBL_UNIDADE)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.LBL_TOTAL)
        Me.Panel1.Controls.Add(Me.LBL_PRECO)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TXT_CODIGO)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.LabelPromocao)
        Me.Panel1.Controls.Add(Me.LBL_PROMOCAO)
        Me.Panel1.Location = New System.Drawing.Point(19, 461)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(530, 100)
        Me.Panel1.TabIndex = 376
        '
        'BT_AUMENTA
        '
        Me.BT_AUMENTA.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BT_AUMENTA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BT_AUMENTA.FlatAppearance.BorderSize = 0
        Me.BT_AUMENTA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_AUMENTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_AUMENTA.Location = New System.Drawing.Point(488, 21)
        Me.BT_AUMENTA.Name = "BT_AUMENTA"
        Me.BT_AUMENTA.Size = New System.Drawing.Size(19, 26)
        Me.BT_AUMENTA.TabIndex = 498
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
        Me.BT_DIMINUI.Location = New System.Drawing.Point(397, 21)
        Me.BT_DIMINUI.Name = "BT_DIMINUI"
        Me.BT_DIMINUI.Size = New System.Drawing.Size(19, 26)
        Me.BT_DIMINUI.TabIndex = 497
        Me.BT_DIMINUI.Text = "-"
        Me.BT_DIMINUI.UseVisualStyleBackColor = False
        '
        'TXT_QTD
        '
        Me.TXT_QTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_QTD.Location = New System.Drawing.Point(416, 21)
        Me.TXT_QTD.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.TXT_QTD.Name = "TXT_QTD"
        Me.TXT_QTD.Size = New System.Drawing.Size(87, 26)
        Me.TXT_QTD.TabIndex = 360
        Me.TXT_QTD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LNK_DESCRICAO
        '
        Me.LNK_DESCRICAO.Enabled = False
        Me.LNK_DESCRICAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNK_DESCRICAO.Location = New System.Drawing.Point(3, 5)
        Me.LNK_DESCRICAO.Name = "LNK_DESCRICAO"
        Me.LNK_DESCRICAO.Size = New System.Drawing.Size(505, 17)
        Me.LNK_DESCRICAO.TabIndex = 320
        Me.LNK_DESCRICAO.TabStop = True
        Me.LNK_DESCRICAO.Text = "LNK_DESCRICAO"
        Me.LNK_DESCRICAO.TextAlign = System.Drawing.ContentAlignment.TopLeft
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
        'LNK_FECHAR
        '
        Me.LNK_FECHAR.AutoSize = True
        Me.LNK_FECHAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNK_FECHAR.Location = New System.Drawing.Point(463, 75)
        Me.LNK_FECHAR.Name = "LNK_FECHAR"
        Me.LNK_FECHAR.Size = New System.Drawing.Size(45, 15)
        Me.LNK_FECHAR.TabIndex = 319
        Me.LNK_FECHAR.TabStop = True
        Me.LNK_FECHAR.Text = "Fechar"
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
        'LBL_PRECO
        '
        Me.LBL_PRECO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PRECO.Location = New System.Drawing.Point(55, 52)
        Me.LBL_PRECO.Name = "LBL_PRECO"
        Me.LBL_PRECO.Size = New System.Drawing.Size(102, 15)
        Me.LBL_PRECO.TabIndex = 309
        Me.LBL_PRECO.Text = "LBL_PRECO"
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(364, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 15)
        Me.Label3.TabIndex = 314
        Me.Label3.Text = "Qtd:"
        '
        'LabelPromocao
        '
        Me.LabelPromocao.AutoSize = True
        Me.LabelPromocao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPromocao.ForeColor = System.Drawing.Color.Green
        Me.LabelPromocao.Location = New System.Drawing.Point(167, 52)
        Me.LabelPromocao.Name = "LabelPromocao"
        Me.LabelPromocao.Size = New System.Drawing.Size(76, 15)
        Me.LabelPromocao.TabIndex = 312
        Me.LabelPromocao.Text = "Promoção:"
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
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 171)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 377
        Me.Label1.Text = "PAI"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 260)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 378
        Me.Label2.Text = "COMPONENTE"
        '
        'LBL_DESCRICAO
        '
        Me.LBL_DESCRICAO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LBL_DESCRICAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DESCRICAO.Location = New System.Drawing.Point(2, 185)
        Me.LBL_DESCRICAO.Name = "LBL_DESCRICAO"
        Me.LBL_DESCRICAO.Size = New System.Drawing.Size(177, 46)
        Me.LBL_DESCRICAO.TabIndex = 379
        Me.LBL_DESCRICAO.Text = "LBL_DESCRICAO"
        Me.LBL_DESCRICAO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(10, 9)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LBL_GRUPO_PAI)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LBL_PRECO_PAI)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TXT_CODIGO_PAI)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LBL_DESCRICAO)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBoxMarcaDagua)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBoxComponente)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Size = New System.Drawing.Size(546, 277)
        Me.SplitContainer1.SplitterDistance = 182
        Me.SplitContainer1.TabIndex = 380
        '
        'LBL_GRUPO_PAI
        '
        Me.LBL_GRUPO_PAI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LBL_GRUPO_PAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_GRUPO_PAI.Location = New System.Drawing.Point(1, 232)
        Me.LBL_GRUPO_PAI.Name = "LBL_GRUPO_PAI"
        Me.LBL_GRUPO_PAI.Size = New System.Drawing.Size(52, 15)
        Me.LBL_GRUPO_PAI.TabIndex = 380
        Me.LBL_GRUPO_PAI.Text = "LBL_GRUPO_PAI"
        '
        'LBL_PRECO_PAI
        '
        Me.LBL_PRECO_PAI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LBL_PRECO_PAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PRECO_PAI.Location = New System.Drawing.Point(53, 258)
        Me.LBL_PRECO_PAI.Name = "LBL_PRECO_PAI"
        Me.LBL_PRECO_PAI.Size = New System.Drawing.Size(102, 15)
        Me.LBL_PRECO_PAI.TabIndex = 381
        Me.LBL_PRECO_PAI.Text = "LBL_PRECO_PAI"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1, 258)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 15)
        Me.Label9.TabIndex = 382
        Me.Label9.Text = "Valor:"
        '
        'TXT_CODIGO_PAI
        '
        Me.TXT_CODIGO_PAI.AcceptsReturn = True
        Me.TXT_CODIGO_PAI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TXT_CODIGO_PAI.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TXT_CODIGO_PAI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT_CODIGO_PAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_CODIGO_PAI.Location = New System.Drawing.Point(56, 232)
        Me.TXT_CODIGO_PAI.Name = "TXT_CODIGO_PAI"
        Me.TXT_CODIGO_PAI.ReadOnly = True
        Me.TXT_CODIGO_PAI.Size = New System.Drawing.Size(150, 14)
        Me.TXT_CODIGO_PAI.TabIndex = 383
        Me.TXT_CODIGO_PAI.Text = "TXT_CODIGO_PAI"
        '
        'PictureBoxMarcaDagua
        '
        Me.PictureBoxMarcaDagua.Image = Global.CatalogoPecas.My.Resources.Resources.Dordetec
        Me.PictureBoxMarcaDagua.Location = New System.Drawing.Point(208, -9)
        Me.PictureBoxMarcaDagua.Name = "PictureBoxMarcaDagua"
        Me.PictureBoxMarcaDagua.Size = New System.Drawing.Size(165, 165)
        Me.PictureBoxMarcaDagua.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMarcaDagua.TabIndex = 381
        Me.PictureBoxMarcaDagua.TabStop = False
        Me.PictureBoxMarcaDagua.Visible = False
        '
        'Frm_componente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 601)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DataGridViewComponentes)
        Me.Controls.Add(Me.StatusBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Frm_componente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Componentes"
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxComponente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewComponentes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TXT_QTD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Private WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents PictureBoxComponente As System.Windows.Forms.PictureBox
    Private WithEvents DataGridViewComponentes As System.Windows.Forms.DataGridView
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents TXT_QTD As System.Windows.Forms.NumericUpDown
    Private WithEvents LNK_DESCRICAO As System.Windows.Forms.LinkLabel
    Private WithEvents LBL_GRUPO As System.Windows.Forms.Label
    Private WithEvents LNK_FECHAR As System.Windows.Forms.LinkLabel
    Private WithEvents LBL_UNIDADE As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents LBL_TOTAL As System.Windows.Forms.Label
    Private WithEvents LBL_PRECO As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents TXT_CODIGO As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents LabelPromocao As System.Windows.Forms.Label
    Private WithEvents LBL_PROMOCAO As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents LBL_DESCRICAO As System.Windows.Forms.Label
    Private WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents LBL_GRUPO_PAI As System.Windows.Forms.Label
    Private WithEvents LBL_PRECO_PAI As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents TXT_CODIGO_PAI As System.Windows.Forms.TextBox
    Private WithEvents GRUPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CODIGO_ITEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents NOME As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents QUANTIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents VALOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents UNIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CODIGO_INTERNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PictureBoxMarcaDagua As System.Windows.Forms.PictureBox
    Private WithEvents BT_AUMENTA As System.Windows.Forms.Button
    Private WithEvents BT_DIMINUI As System.Windows.Forms.Button
End Class
