<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_gerenciar_itens
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_gerenciar_itens))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Picture_Cliente = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LBL_INFO = New System.Windows.Forms.Label()
        Me.CB_GRUPO = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_PESQUISA = New System.Windows.Forms.TextBox()
        Me.BT_CONSULTAR = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItemMarcarTudo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDesmarcarTudo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcarItensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesmarcarItensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LNK_SELECIONAR_TUDO = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BT_OK = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridView_Consulta = New System.Windows.Forms.DataGridView()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.CHK_MOSTRA_ITEM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GRUPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PROMOCAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APLICACAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PATH_IMAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REF_ACESSO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMBALAGEM_VENDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PERC_IPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BLOQ_PED = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOTIVO_BLOQ_PED = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COD_INTERNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMPONENTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ICONE_COMPONENTE = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MATCH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DT_PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Picture_Cliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.DataGridView_Consulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(354, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 31)
        Me.Label1.TabIndex = 228
        Me.Label1.Text = "Mostrar/Ocultar Itens"
        '
        'Picture_Cliente
        '
        Me.Picture_Cliente.BackColor = System.Drawing.Color.White
        Me.Picture_Cliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Picture_Cliente.Location = New System.Drawing.Point(18, 17)
        Me.Picture_Cliente.Name = "Picture_Cliente"
        Me.Picture_Cliente.Size = New System.Drawing.Size(54, 60)
        Me.Picture_Cliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture_Cliente.TabIndex = 227
        Me.Picture_Cliente.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(668, 102)
        Me.PictureBox2.TabIndex = 226
        Me.PictureBox2.TabStop = False
        '
        'LBL_INFO
        '
        Me.LBL_INFO.AutoSize = True
        Me.LBL_INFO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INFO.Location = New System.Drawing.Point(20, 114)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.Size = New System.Drawing.Size(602, 20)
        Me.LBL_INFO.TabIndex = 225
        Me.LBL_INFO.Text = "Este programa permite ocultar do catálogo os itens que a sua empresa não trabalha"
        '
        'CB_GRUPO
        '
        Me.CB_GRUPO.DisplayMember = "NOME"
        Me.CB_GRUPO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_GRUPO.Location = New System.Drawing.Point(76, 195)
        Me.CB_GRUPO.Name = "CB_GRUPO"
        Me.CB_GRUPO.Size = New System.Drawing.Size(466, 21)
        Me.CB_GRUPO.TabIndex = 400
        Me.CB_GRUPO.ValueMember = "CODIGO"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(20, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(52, 17)
        Me.Label2.TabIndex = 399
        Me.Label2.Text = "Pesquisa"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TXT_PESQUISA
        '
        Me.TXT_PESQUISA.AcceptsReturn = True
        Me.TXT_PESQUISA.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_PESQUISA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_PESQUISA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXT_PESQUISA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXT_PESQUISA.Location = New System.Drawing.Point(76, 171)
        Me.TXT_PESQUISA.MaxLength = 100
        Me.TXT_PESQUISA.Name = "TXT_PESQUISA"
        Me.TXT_PESQUISA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT_PESQUISA.Size = New System.Drawing.Size(186, 20)
        Me.TXT_PESQUISA.TabIndex = 396
        '
        'BT_CONSULTAR
        '
        Me.BT_CONSULTAR.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BT_CONSULTAR.Location = New System.Drawing.Point(268, 168)
        Me.BT_CONSULTAR.Name = "BT_CONSULTAR"
        Me.BT_CONSULTAR.Size = New System.Drawing.Size(71, 23)
        Me.BT_CONSULTAR.TabIndex = 397
        Me.BT_CONSULTAR.Text = "Pesquisar"
        Me.BT_CONSULTAR.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(20, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(52, 17)
        Me.Label3.TabIndex = 398
        Me.Label3.Text = "Fabrica"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemMarcarTudo, Me.MenuItemDesmarcarTudo, Me.ToolStripSeparator1, Me.MarcarItensToolStripMenuItem, Me.DesmarcarItensToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(231, 98)
        '
        'MenuItemMarcarTudo
        '
        Me.MenuItemMarcarTudo.Name = "MenuItemMarcarTudo"
        Me.MenuItemMarcarTudo.Size = New System.Drawing.Size(230, 22)
        Me.MenuItemMarcarTudo.Text = "Marcar Tudo"
        '
        'MenuItemDesmarcarTudo
        '
        Me.MenuItemDesmarcarTudo.Name = "MenuItemDesmarcarTudo"
        Me.MenuItemDesmarcarTudo.Size = New System.Drawing.Size(230, 22)
        Me.MenuItemDesmarcarTudo.Text = "Desmarcar Tudo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(227, 6)
        '
        'MarcarItensToolStripMenuItem
        '
        Me.MarcarItensToolStripMenuItem.Name = "MarcarItensToolStripMenuItem"
        Me.MarcarItensToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.MarcarItensToolStripMenuItem.Text = "Marcar Itens Selecionados"
        '
        'DesmarcarItensToolStripMenuItem
        '
        Me.DesmarcarItensToolStripMenuItem.Name = "DesmarcarItensToolStripMenuItem"
        Me.DesmarcarItensToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.DesmarcarItensToolStripMenuItem.Text = "Desmarcar Itens Selecionados"
        '
        'LNK_SELECIONAR_TUDO
        '
        Me.LNK_SELECIONAR_TUDO.AutoSize = True
        Me.LNK_SELECIONAR_TUDO.Location = New System.Drawing.Point(21, 262)
        Me.LNK_SELECIONAR_TUDO.Name = "LNK_SELECIONAR_TUDO"
        Me.LNK_SELECIONAR_TUDO.Size = New System.Drawing.Size(85, 13)
        Me.LNK_SELECIONAR_TUDO.TabIndex = 402
        Me.LNK_SELECIONAR_TUDO.TabStop = True
        Me.LNK_SELECIONAR_TUDO.Text = "Selecionar Tudo"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 836)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(217, 16)
        Me.Label4.TabIndex = 405
        Me.Label4.Text = "3º Clique em ""Salvar"" para Concluir"
        '
        'BT_OK
        '
        Me.BT_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BT_OK.Location = New System.Drawing.Point(268, 833)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(117, 23)
        Me.BT_OK.TabIndex = 403
        Me.BT_OK.Text = "Salvar"
        Me.BT_OK.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(251, 16)
        Me.Label5.TabIndex = 404
        Me.Label5.Text = "1º Localize os itens que deseja modificar"
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 866)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(665, 31)
        Me.StatusBar1.TabIndex = 407
        Me.StatusBar1.Text = "StatusStrip1"
        '
        'StatusLabel1
        '
        Me.StatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusLabel1.Name = "StatusLabel1"
        Me.StatusLabel1.Size = New System.Drawing.Size(461, 26)
        Me.StatusLabel1.Spring = True
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 26)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 25)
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(23, 234)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(362, 16)
        Me.Label6.TabIndex = 408
        Me.Label6.Text = "2º Desmarque os itens que não deseja mostrar no catálogo"
        '
        'DataGridView_Consulta
        '
        Me.DataGridView_Consulta.AllowUserToAddRows = False
        Me.DataGridView_Consulta.AllowUserToDeleteRows = False
        Me.DataGridView_Consulta.AllowUserToOrderColumns = True
        Me.DataGridView_Consulta.AllowUserToResizeRows = False
        Me.DataGridView_Consulta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Consulta.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Consulta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Consulta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHK_MOSTRA_ITEM, Me.GRUPO, Me.CODIGO, Me.NOME, Me.UNIDADE, Me.PRECO, Me.PROMOCAO, Me.NCM, Me.APLICACAO, Me.PATH_IMAGEM, Me.MVA, Me.REF_ACESSO, Me.EMBALAGEM_VENDA, Me.PERC_IPI, Me.BLOQ_PED, Me.MOTIVO_BLOQ_PED, Me.COD_INTERNO, Me.COMPONENTE, Me.ICONE_COMPONENTE, Me.SALDO, Me.MATCH, Me.DT_PRECO})
        Me.DataGridView_Consulta.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView_Consulta.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView_Consulta.Location = New System.Drawing.Point(22, 287)
        Me.DataGridView_Consulta.Name = "DataGridView_Consulta"
        Me.DataGridView_Consulta.RowHeadersVisible = False
        Me.DataGridView_Consulta.RowHeadersWidth = 40
        Me.DataGridView_Consulta.RowTemplate.Height = 18
        Me.DataGridView_Consulta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Consulta.Size = New System.Drawing.Size(619, 540)
        Me.DataGridView_Consulta.TabIndex = 409
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(17, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox1.TabIndex = 410
        Me.CheckBox1.Text = "Mostrar"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(84, 19)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox2.TabIndex = 411
        Me.CheckBox2.Text = "Ocultar"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(464, 239)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(158, 42)
        Me.GroupBox1.TabIndex = 412
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Legenda"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Ler.ico")
        Me.ImageList2.Images.SetKeyName(1, "BeOS 164.ico")
        Me.ImageList2.Images.SetKeyName(2, "Diagrama2.ico")
        Me.ImageList2.Images.SetKeyName(3, "Transparente.png")
        '
        'CHK_MOSTRA_ITEM
        '
        Me.CHK_MOSTRA_ITEM.DataPropertyName = "CHK_MOSTRA_ITEM"
        Me.CHK_MOSTRA_ITEM.HeaderText = ""
        Me.CHK_MOSTRA_ITEM.Name = "CHK_MOSTRA_ITEM"
        Me.CHK_MOSTRA_ITEM.Width = 30
        '
        'GRUPO
        '
        Me.GRUPO.DataPropertyName = "GRUPO"
        Me.GRUPO.HeaderText = "Grupo"
        Me.GRUPO.Name = "GRUPO"
        Me.GRUPO.ReadOnly = True
        Me.GRUPO.Width = 50
        '
        'CODIGO
        '
        Me.CODIGO.DataPropertyName = "CODIGO"
        Me.CODIGO.HeaderText = "Código"
        Me.CODIGO.Name = "CODIGO"
        Me.CODIGO.ReadOnly = True
        Me.CODIGO.Width = 90
        '
        'NOME
        '
        Me.NOME.DataPropertyName = "NOME"
        Me.NOME.HeaderText = "Descrição"
        Me.NOME.Name = "NOME"
        Me.NOME.ReadOnly = True
        Me.NOME.Width = 350
        '
        'UNIDADE
        '
        Me.UNIDADE.DataPropertyName = "UNIDADE"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNIDADE.DefaultCellStyle = DataGridViewCellStyle2
        Me.UNIDADE.HeaderText = "Un."
        Me.UNIDADE.Name = "UNIDADE"
        Me.UNIDADE.ReadOnly = True
        Me.UNIDADE.Width = 40
        '
        'PRECO
        '
        Me.PRECO.DataPropertyName = "PRECO"
        Me.PRECO.HeaderText = "PRECO"
        Me.PRECO.Name = "PRECO"
        Me.PRECO.Visible = False
        '
        'PROMOCAO
        '
        Me.PROMOCAO.DataPropertyName = "PROMOCAO"
        Me.PROMOCAO.HeaderText = "PROMOCAO"
        Me.PROMOCAO.Name = "PROMOCAO"
        Me.PROMOCAO.Visible = False
        '
        'NCM
        '
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.Visible = False
        '
        'APLICACAO
        '
        Me.APLICACAO.DataPropertyName = "APLICACAO"
        Me.APLICACAO.HeaderText = "APLICACAO"
        Me.APLICACAO.Name = "APLICACAO"
        Me.APLICACAO.Visible = False
        '
        'PATH_IMAGEM
        '
        Me.PATH_IMAGEM.DataPropertyName = "PATH_IMAGEM"
        Me.PATH_IMAGEM.HeaderText = "PATH_IMAGEM"
        Me.PATH_IMAGEM.Name = "PATH_IMAGEM"
        Me.PATH_IMAGEM.Visible = False
        '
        'MVA
        '
        Me.MVA.DataPropertyName = "MVA"
        Me.MVA.HeaderText = "MVA"
        Me.MVA.Name = "MVA"
        Me.MVA.Visible = False
        '
        'REF_ACESSO
        '
        Me.REF_ACESSO.DataPropertyName = "REF_ACESSO"
        Me.REF_ACESSO.HeaderText = "REF_ACESSO"
        Me.REF_ACESSO.Name = "REF_ACESSO"
        Me.REF_ACESSO.Visible = False
        '
        'EMBALAGEM_VENDA
        '
        Me.EMBALAGEM_VENDA.DataPropertyName = "EMBALAGEM_VENDA"
        Me.EMBALAGEM_VENDA.HeaderText = "EMBALAGEM_VENDA"
        Me.EMBALAGEM_VENDA.Name = "EMBALAGEM_VENDA"
        Me.EMBALAGEM_VENDA.Visible = False
        '
        'PERC_IPI
        '
        Me.PERC_IPI.DataPropertyName = "PERC_IPI"
        Me.PERC_IPI.HeaderText = "PERC_IPI"
        Me.PERC_IPI.Name = "PERC_IPI"
        Me.PERC_IPI.Visible = False
        '
        'BLOQ_PED
        '
        Me.BLOQ_PED.DataPropertyName = "BLOQ_PED"
        Me.BLOQ_PED.HeaderText = "BLOQ_PED"
        Me.BLOQ_PED.Name = "BLOQ_PED"
        Me.BLOQ_PED.Visible = False
        '
        'MOTIVO_BLOQ_PED
        '
        Me.MOTIVO_BLOQ_PED.DataPropertyName = "MOTIVO_BLOQ_PED"
        Me.MOTIVO_BLOQ_PED.HeaderText = "MOTIVO_BLOQ_PED"
        Me.MOTIVO_BLOQ_PED.Name = "MOTIVO_BLOQ_PED"
        Me.MOTIVO_BLOQ_PED.Visible = False
        '
        'COD_INTERNO
        '
        Me.COD_INTERNO.DataPropertyName = "COD_INTERNO"
        Me.COD_INTERNO.HeaderText = "COD_INTERNO"
        Me.COD_INTERNO.Name = "COD_INTERNO"
        Me.COD_INTERNO.Visible = False
        '
        'COMPONENTE
        '
        Me.COMPONENTE.DataPropertyName = "COMPONENTE"
        Me.COMPONENTE.HeaderText = "COMPONENTE"
        Me.COMPONENTE.Name = "COMPONENTE"
        Me.COMPONENTE.Visible = False
        '
        'ICONE_COMPONENTE
        '
        Me.ICONE_COMPONENTE.DataPropertyName = "ICONE_COMPONENTE"
        Me.ICONE_COMPONENTE.HeaderText = "ICONE_COMPONENTE"
        Me.ICONE_COMPONENTE.Name = "ICONE_COMPONENTE"
        Me.ICONE_COMPONENTE.Visible = False
        '
        'SALDO
        '
        Me.SALDO.DataPropertyName = "SALDO"
        Me.SALDO.HeaderText = "SALDO"
        Me.SALDO.Name = "SALDO"
        Me.SALDO.Visible = False
        '
        'MATCH
        '
        Me.MATCH.DataPropertyName = "MATCH"
        Me.MATCH.HeaderText = "MATCH"
        Me.MATCH.Name = "MATCH"
        Me.MATCH.Visible = False
        '
        'DT_PRECO
        '
        Me.DT_PRECO.DataPropertyName = "DT_PRECO"
        Me.DT_PRECO.HeaderText = "DT_PRECO"
        Me.DT_PRECO.Name = "DT_PRECO"
        Me.DT_PRECO.Visible = False
        '
        'Frm_gerenciar_itens
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 897)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView_Consulta)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BT_OK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LNK_SELECIONAR_TUDO)
        Me.Controls.Add(Me.CB_GRUPO)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TXT_PESQUISA)
        Me.Controls.Add(Me.BT_CONSULTAR)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Picture_Cliente)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LBL_INFO)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Frm_gerenciar_itens"
        Me.Text = "Mostrar/Ocultar Itens"
        CType(Me.Picture_Cliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.DataGridView_Consulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Picture_Cliente As System.Windows.Forms.PictureBox
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents LBL_INFO As System.Windows.Forms.Label
    Private WithEvents CB_GRUPO As System.Windows.Forms.ComboBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents TXT_PESQUISA As System.Windows.Forms.TextBox
    Private WithEvents BT_CONSULTAR As System.Windows.Forms.Button
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents LNK_SELECIONAR_TUDO As System.Windows.Forms.LinkLabel
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents BT_OK As System.Windows.Forms.Button
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MenuItemMarcarTudo As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuItemDesmarcarTudo As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents MarcarItensToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents DesmarcarItensToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Private WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Private WithEvents DataGridView_Consulta As System.Windows.Forms.DataGridView
    Private WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Private WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents ImageList2 As System.Windows.Forms.ImageList
    Private WithEvents CHK_MOSTRA_ITEM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Private WithEvents GRUPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents NOME As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents UNIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PRECO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PROMOCAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents NCM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents APLICACAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PATH_IMAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents MVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents REF_ACESSO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EMBALAGEM_VENDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PERC_IPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents BLOQ_PED As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents MOTIVO_BLOQ_PED As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents COD_INTERNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents COMPONENTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ICONE_COMPONENTE As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents MATCH As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DT_PRECO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
