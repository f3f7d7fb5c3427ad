<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class Frm_pedido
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_pedido))
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBoxVendedor = New System.Windows.Forms.PictureBox()
        Me.LBL_TOTAL_PEDIDO = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridView_Pedido = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MostrarDetalhesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_Excluir = New System.Windows.Forms.ToolStripMenuItem()
        Me.LNK_LIMPA_PEDIDO = New System.Windows.Forms.LinkLabel()
        Me.LNK_ENVIAR_PEDIDO = New System.Windows.Forms.LinkLabel()
        Me.LNK_IMPRIME_PEDIDO = New System.Windows.Forms.LinkLabel()
        Me.ContextMenuImprimir = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImprimirEmHtmlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirEmExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.LEGENDA_SALDO_INSUFICIENTE = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LEGENDA_PROMOCAO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_NUM_ITENS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_REPRESENTANTE = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_DATA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LNK_PEDIDO_REPR = New System.Windows.Forms.LinkLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LBL_INFO = New System.Windows.Forms.Label()
        Me.LBL_NOME_TMK = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LBL_NOME = New System.Windows.Forms.Label()
        Me.Panel_Telefone = New System.Windows.Forms.Panel()
        Me.LBL_CELULAR = New System.Windows.Forms.Label()
        Me.PIC_WHATS = New System.Windows.Forms.PictureBox()
        Me.Panel_Skype = New System.Windows.Forms.Panel()
        Me.LBL_SKYPE = New System.Windows.Forms.Label()
        Me.PIC_SKYPE = New System.Windows.Forms.PictureBox()
        Me.Panel_Email = New System.Windows.Forms.Panel()
        Me.LBL_EMAIL = New System.Windows.Forms.Label()
        Me.PIC_EMAIL = New System.Windows.Forms.PictureBox()
        Me.Label_Televendas = New System.Windows.Forms.Label()
        Me.LBL_NOME_TELEVENDAS = New System.Windows.Forms.Label()
        Me.Panel_Celular_Televendas = New System.Windows.Forms.Panel()
        Me.LBL_CELULAR_TELEVENDAS = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel_Email_Televendas = New System.Windows.Forms.Panel()
        Me.LBL_EMAIL_TELEVENDAS = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LBL_FECHA_REPR = New System.Windows.Forms.Label()
        Me.LNK_HISTORICO = New System.Windows.Forms.LinkLabel()
        Me.TimerRepresentante = New System.Windows.Forms.Timer(Me.components)
        Me.CB_FILIAL = New System.Windows.Forms.ComboBox()
        Me.LabelFilial = New System.Windows.Forms.Label()
        Me.PEDIDO_IMAGEM_ITEM = New System.Windows.Forms.DataGridViewImageColumn()
        Me.PEDIDO_GRUPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_NOME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_UNIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_MENOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QUANTIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_MAIS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_PATH_IMAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_REF_ACESSO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_PROMOCAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DETALHES = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.REMOVER = New System.Windows.Forms.DataGridViewImageColumn()
        Me.PEDIDO_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_COD_INTERNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_PERC_IPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO_PERC_ST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBoxVendedor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_Pedido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuImprimir.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel_Telefone.SuspendLayout()
        CType(Me.PIC_WHATS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Skype.SuspendLayout()
        CType(Me.PIC_SKYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Email.SuspendLayout()
        CType(Me.PIC_EMAIL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Celular_Televendas.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Email_Televendas.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxVendedor
        '
        Me.PictureBoxVendedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBoxVendedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxVendedor.Image = My.Resources.Resources.REPR
        Me.PictureBoxVendedor.Location = New System.Drawing.Point(57, 47)
        Me.PictureBoxVendedor.Name = "PictureBoxVendedor"
        Me.PictureBoxVendedor.Size = New System.Drawing.Size(167, 166)
        Me.PictureBoxVendedor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxVendedor.TabIndex = 318
        Me.PictureBoxVendedor.TabStop = False
        '
        'LBL_TOTAL_PEDIDO
        '
        Me.LBL_TOTAL_PEDIDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LBL_TOTAL_PEDIDO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOTAL_PEDIDO.Location = New System.Drawing.Point(172, 500)
        Me.LBL_TOTAL_PEDIDO.Name = "LBL_TOTAL_PEDIDO"
        Me.LBL_TOTAL_PEDIDO.Size = New System.Drawing.Size(162, 20)
        Me.LBL_TOTAL_PEDIDO.TabIndex = 17
        Me.LBL_TOTAL_PEDIDO.Text = "LBL_TOTAL_PEDIDO"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 500)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Valor Total do Pedido:"
        '
        'DataGridView_Pedido
        '
        Me.DataGridView_Pedido.AllowUserToAddRows = False
        Me.DataGridView_Pedido.AllowUserToDeleteRows = False
        Me.DataGridView_Pedido.AllowUserToOrderColumns = True
        Me.DataGridView_Pedido.AllowUserToResizeRows = False
        Me.DataGridView_Pedido.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Pedido.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Pedido.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView_Pedido.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Pedido.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEDIDO_IMAGEM_ITEM, Me.PEDIDO_GRUPO, Me.PEDIDO_CODIGO, Me.PEDIDO_NOME, Me.PEDIDO_UNIDADE, Me.PEDIDO_PRECO, Me.PEDIDO_MENOS, Me.QUANTIDADE, Me.PEDIDO_MAIS, Me.Total, Me.PEDIDO_SALDO, Me.PEDIDO_PATH_IMAGEM, Me.PEDIDO_REF_ACESSO, Me.PEDIDO_PROMOCAO, Me.DETALHES, Me.REMOVER, Me.PEDIDO_EMBALAGEM, Me.PEDIDO_COD_INTERNO, Me.PEDIDO_PERC_IPI, Me.PEDIDO_PERC_ST})
        Me.DataGridView_Pedido.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_Pedido.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView_Pedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Pedido.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView_Pedido.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView_Pedido.MultiSelect = False
        Me.DataGridView_Pedido.Name = "DataGridView_Pedido"
        Me.DataGridView_Pedido.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Pedido.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView_Pedido.RowHeadersVisible = False
        Me.DataGridView_Pedido.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView_Pedido.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView_Pedido.RowTemplate.Height = 60
        Me.DataGridView_Pedido.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_Pedido.Size = New System.Drawing.Size(878, 465)
        Me.DataGridView_Pedido.TabIndex = 10
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MostrarDetalhesToolStripMenuItem, Me.ToolStripSeparator1, Me.MenuItem_Excluir})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(164, 54)
        '
        'MostrarDetalhesToolStripMenuItem
        '
        Me.MostrarDetalhesToolStripMenuItem.Name = "MostrarDetalhesToolStripMenuItem"
        Me.MostrarDetalhesToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MostrarDetalhesToolStripMenuItem.Text = "Mostrar Detalhes"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(160, 6)
        '
        'MenuItem_Excluir
        '
        Me.MenuItem_Excluir.Image = My.Resources.Resources.Delete2
        Me.MenuItem_Excluir.Name = "MenuItem_Excluir"
        Me.MenuItem_Excluir.Size = New System.Drawing.Size(163, 22)
        Me.MenuItem_Excluir.Text = "Excluir"
        '
        'LNK_LIMPA_PEDIDO
        '
        Me.LNK_LIMPA_PEDIDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNK_LIMPA_PEDIDO.Image = CType(resources.GetObject("LNK_LIMPA_PEDIDO.Image"), System.Drawing.Image)
        Me.LNK_LIMPA_PEDIDO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LNK_LIMPA_PEDIDO.Location = New System.Drawing.Point(711, 478)
        Me.LNK_LIMPA_PEDIDO.Name = "LNK_LIMPA_PEDIDO"
        Me.LNK_LIMPA_PEDIDO.Size = New System.Drawing.Size(101, 35)
        Me.LNK_LIMPA_PEDIDO.TabIndex = 15
        Me.LNK_LIMPA_PEDIDO.TabStop = True
        Me.LNK_LIMPA_PEDIDO.Text = "Limpar Pedido"
        Me.LNK_LIMPA_PEDIDO.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'LNK_ENVIAR_PEDIDO
        '
        Me.LNK_ENVIAR_PEDIDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNK_ENVIAR_PEDIDO.Enabled = False
        Me.LNK_ENVIAR_PEDIDO.Image = My.Resources.Resources.WAREHOUSE_32
        Me.LNK_ENVIAR_PEDIDO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LNK_ENVIAR_PEDIDO.Location = New System.Drawing.Point(1074, 478)
        Me.LNK_ENVIAR_PEDIDO.Name = "LNK_ENVIAR_PEDIDO"
        Me.LNK_ENVIAR_PEDIDO.Size = New System.Drawing.Size(113, 35)
        Me.LNK_ENVIAR_PEDIDO.TabIndex = 14
        Me.LNK_ENVIAR_PEDIDO.TabStop = True
        Me.LNK_ENVIAR_PEDIDO.Text = "Enviar Pedido Empresa"
        Me.LNK_ENVIAR_PEDIDO.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'LNK_IMPRIME_PEDIDO
        '
        Me.LNK_IMPRIME_PEDIDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNK_IMPRIME_PEDIDO.ContextMenuStrip = Me.ContextMenuImprimir
        Me.LNK_IMPRIME_PEDIDO.Enabled = False
        Me.LNK_IMPRIME_PEDIDO.Image = CType(resources.GetObject("LNK_IMPRIME_PEDIDO.Image"), System.Drawing.Image)
        Me.LNK_IMPRIME_PEDIDO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LNK_IMPRIME_PEDIDO.Location = New System.Drawing.Point(819, 478)
        Me.LNK_IMPRIME_PEDIDO.Name = "LNK_IMPRIME_PEDIDO"
        Me.LNK_IMPRIME_PEDIDO.Size = New System.Drawing.Size(113, 35)
        Me.LNK_IMPRIME_PEDIDO.TabIndex = 13
        Me.LNK_IMPRIME_PEDIDO.TabStop = True
        Me.LNK_IMPRIME_PEDIDO.Text = "Imprimir Pedido"
        Me.LNK_IMPRIME_PEDIDO.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'ContextMenuImprimir
        '
        Me.ContextMenuImprimir.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirEmHtmlToolStripMenuItem, Me.ImprimirEmExcelToolStripMenuItem})
        Me.ContextMenuImprimir.Name = "ContextMenuImprimir"
        Me.ContextMenuImprimir.Size = New System.Drawing.Size(171, 48)
        '
        'ImprimirEmHtmlToolStripMenuItem
        '
        Me.ImprimirEmHtmlToolStripMenuItem.Name = "ImprimirEmHtmlToolStripMenuItem"
        Me.ImprimirEmHtmlToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ImprimirEmHtmlToolStripMenuItem.Text = "Imprimir em Html"
        '
        'ImprimirEmExcelToolStripMenuItem
        '
        Me.ImprimirEmExcelToolStripMenuItem.Image = CType(resources.GetObject("ImprimirEmExcelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImprimirEmExcelToolStripMenuItem.Name = "ImprimirEmExcelToolStripMenuItem"
        Me.ImprimirEmExcelToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ImprimirEmExcelToolStripMenuItem.Text = "Imprimir em Excel"
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LEGENDA_SALDO_INSUFICIENTE, Me.ToolStripStatusLabel4, Me.LEGENDA_PROMOCAO, Me.StatusBar, Me.ToolStripStatusLabel3, Me.LBL_NUM_ITENS, Me.LBL_REPRESENTANTE, Me.LBL_DATA, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 525)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(1199, 31)
        Me.StatusBar1.TabIndex = 271
        Me.StatusBar1.Text = "StatusStrip1"
        '
        'LEGENDA_SALDO_INSUFICIENTE
        '
        Me.LEGENDA_SALDO_INSUFICIENTE.Image = My.Resources.Resources.PaleGoldenrod
        Me.LEGENDA_SALDO_INSUFICIENTE.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.LEGENDA_SALDO_INSUFICIENTE.Name = "LEGENDA_SALDO_INSUFICIENTE"
        Me.LEGENDA_SALDO_INSUFICIENTE.Size = New System.Drawing.Size(119, 26)
        Me.LEGENDA_SALDO_INSUFICIENTE.Text = " Saldo Insuficiente"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Image = My.Resources.Resources.Branco
        Me.ToolStripStatusLabel4.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(99, 26)
        Me.ToolStripStatusLabel4.Text = " Preço Normal"
        '
        'LEGENDA_PROMOCAO
        '
        Me.LEGENDA_PROMOCAO.Image = My.Resources.Resources.LightCoral
        Me.LEGENDA_PROMOCAO.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.LEGENDA_PROMOCAO.Name = "LEGENDA_PROMOCAO"
        Me.LEGENDA_PROMOCAO.Size = New System.Drawing.Size(81, 26)
        Me.LEGENDA_PROMOCAO.Text = " Promoção"
        '
        'StatusBar
        '
        Me.StatusBar.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusBar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(477, 26)
        Me.StatusBar.Spring = True
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 26)
        '
        'LBL_NUM_ITENS
        '
        Me.LBL_NUM_ITENS.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.LBL_NUM_ITENS.Image = My.Resources.Resources.Tabela
        Me.LBL_NUM_ITENS.Name = "LBL_NUM_ITENS"
        Me.LBL_NUM_ITENS.Size = New System.Drawing.Size(118, 26)
        Me.LBL_NUM_ITENS.Text = "Número de Itens:"
        '
        'LBL_REPRESENTANTE
        '
        Me.LBL_REPRESENTANTE.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.LBL_REPRESENTANTE.Image = My.Resources.Resources.REPR_32
        Me.LBL_REPRESENTANTE.Margin = New System.Windows.Forms.Padding(5, 3, 5, 2)
        Me.LBL_REPRESENTANTE.Name = "LBL_REPRESENTANTE"
        Me.LBL_REPRESENTANTE.Size = New System.Drawing.Size(102, 26)
        Me.LBL_REPRESENTANTE.Text = "Representante"
        '
        'LBL_DATA
        '
        Me.LBL_DATA.Image = My.Resources.Resources.Calendario
        Me.LBL_DATA.Margin = New System.Windows.Forms.Padding(0, 3, 3, 2)
        Me.LBL_DATA.Name = "LBL_DATA"
        Me.LBL_DATA.Size = New System.Drawing.Size(75, 26)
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
        'LNK_PEDIDO_REPR
        '
        Me.LNK_PEDIDO_REPR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNK_PEDIDO_REPR.Enabled = False
        Me.LNK_PEDIDO_REPR.Image = My.Resources.Resources.REPR_32
        Me.LNK_PEDIDO_REPR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LNK_PEDIDO_REPR.Location = New System.Drawing.Point(947, 478)
        Me.LNK_PEDIDO_REPR.Name = "LNK_PEDIDO_REPR"
        Me.LNK_PEDIDO_REPR.Size = New System.Drawing.Size(115, 35)
        Me.LNK_PEDIDO_REPR.TabIndex = 272
        Me.LNK_PEDIDO_REPR.TabStop = True
        Me.LNK_PEDIDO_REPR.Text = "Enviar p/ Representante"
        Me.LNK_PEDIDO_REPR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LBL_INFO)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView_Pedido)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LBL_NOME_TMK)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1199, 465)
        Me.SplitContainer1.SplitterDistance = 878
        Me.SplitContainer1.SplitterWidth = 8
        Me.SplitContainer1.TabIndex = 273
        '
        'LBL_INFO
        '
        Me.LBL_INFO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_INFO.BackColor = System.Drawing.Color.White
        Me.LBL_INFO.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INFO.Location = New System.Drawing.Point(13, 94)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.Size = New System.Drawing.Size(815, 301)
        Me.LBL_INFO.TabIndex = 75
        Me.LBL_INFO.Text = "Cesta de compras vazia"
        Me.LBL_INFO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBL_INFO.Visible = False
        '
        'LBL_NOME_TMK
        '
        Me.LBL_NOME_TMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_NOME_TMK.Location = New System.Drawing.Point(379, 324)
        Me.LBL_NOME_TMK.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LBL_NOME_TMK.Name = "LBL_NOME_TMK"
        Me.LBL_NOME_TMK.Size = New System.Drawing.Size(347, 31)
        Me.LBL_NOME_TMK.TabIndex = 330
        Me.LBL_NOME_TMK.Text = "LBL_NOME_TMK"
        Me.LBL_NOME_TMK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Controls.Add(Me.PictureBoxVendedor)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.LBL_FECHA_REPR)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(313, 465)
        Me.Panel1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.LBL_NOME)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Telefone)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Skype)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Email)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label_Televendas)
        Me.FlowLayoutPanel1.Controls.Add(Me.LBL_NOME_TELEVENDAS)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Celular_Televendas)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Email_Televendas)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(13, 219)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(260, 235)
        Me.FlowLayoutPanel1.TabIndex = 330
        '
        'LBL_NOME
        '
        Me.LBL_NOME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_NOME.Location = New System.Drawing.Point(3, 1)
        Me.LBL_NOME.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LBL_NOME.Name = "LBL_NOME"
        Me.LBL_NOME.Size = New System.Drawing.Size(255, 31)
        Me.LBL_NOME.TabIndex = 320
        Me.LBL_NOME.Text = "LBL_NOME"
        Me.LBL_NOME.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Telefone
        '
        Me.Panel_Telefone.Controls.Add(Me.LBL_CELULAR)
        Me.Panel_Telefone.Controls.Add(Me.PIC_WHATS)
        Me.Panel_Telefone.Location = New System.Drawing.Point(11, 35)
        Me.Panel_Telefone.Margin = New System.Windows.Forms.Padding(11, 3, 3, 3)
        Me.Panel_Telefone.Name = "Panel_Telefone"
        Me.Panel_Telefone.Size = New System.Drawing.Size(239, 23)
        Me.Panel_Telefone.TabIndex = 326
        '
        'LBL_CELULAR
        '
        Me.LBL_CELULAR.AutoSize = True
        Me.LBL_CELULAR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LBL_CELULAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CELULAR.ForeColor = System.Drawing.Color.MediumBlue
        Me.LBL_CELULAR.Location = New System.Drawing.Point(25, 1)
        Me.LBL_CELULAR.Name = "LBL_CELULAR"
        Me.LBL_CELULAR.Size = New System.Drawing.Size(104, 17)
        Me.LBL_CELULAR.TabIndex = 319
        Me.LBL_CELULAR.Text = "LBL_CELULAR"
        '
        'PIC_WHATS
        '
        Me.PIC_WHATS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PIC_WHATS.Image = My.Resources.Resources.whats
        Me.PIC_WHATS.Location = New System.Drawing.Point(0, 1)
        Me.PIC_WHATS.Name = "PIC_WHATS"
        Me.PIC_WHATS.Size = New System.Drawing.Size(21, 20)
        Me.PIC_WHATS.TabIndex = 321
        Me.PIC_WHATS.TabStop = False
        '
        'Panel_Skype
        '
        Me.Panel_Skype.Controls.Add(Me.LBL_SKYPE)
        Me.Panel_Skype.Controls.Add(Me.PIC_SKYPE)
        Me.Panel_Skype.Location = New System.Drawing.Point(11, 64)
        Me.Panel_Skype.Margin = New System.Windows.Forms.Padding(11, 3, 3, 3)
        Me.Panel_Skype.Name = "Panel_Skype"
        Me.Panel_Skype.Size = New System.Drawing.Size(239, 23)
        Me.Panel_Skype.TabIndex = 327
        '
        'LBL_SKYPE
        '
        Me.LBL_SKYPE.AutoSize = True
        Me.LBL_SKYPE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LBL_SKYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SKYPE.ForeColor = System.Drawing.Color.MediumBlue
        Me.LBL_SKYPE.Location = New System.Drawing.Point(26, 6)
        Me.LBL_SKYPE.Name = "LBL_SKYPE"
        Me.LBL_SKYPE.Size = New System.Drawing.Size(67, 13)
        Me.LBL_SKYPE.TabIndex = 323
        Me.LBL_SKYPE.Text = "LBL_SKYPE"
        '
        'PIC_SKYPE
        '
        Me.PIC_SKYPE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PIC_SKYPE.Image = CType(resources.GetObject("PIC_SKYPE.Image"), System.Drawing.Image)
        Me.PIC_SKYPE.Location = New System.Drawing.Point(0, 2)
        Me.PIC_SKYPE.Name = "PIC_SKYPE"
        Me.PIC_SKYPE.Size = New System.Drawing.Size(21, 20)
        Me.PIC_SKYPE.TabIndex = 322
        Me.PIC_SKYPE.TabStop = False
        '
        'Panel_Email
        '
        Me.Panel_Email.Controls.Add(Me.LBL_EMAIL)
        Me.Panel_Email.Controls.Add(Me.PIC_EMAIL)
        Me.Panel_Email.Location = New System.Drawing.Point(11, 93)
        Me.Panel_Email.Margin = New System.Windows.Forms.Padding(11, 3, 3, 3)
        Me.Panel_Email.Name = "Panel_Email"
        Me.Panel_Email.Size = New System.Drawing.Size(239, 23)
        Me.Panel_Email.TabIndex = 328
        Me.Panel_Email.Visible = False
        '
        'LBL_EMAIL
        '
        Me.LBL_EMAIL.AutoSize = True
        Me.LBL_EMAIL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LBL_EMAIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EMAIL.ForeColor = System.Drawing.Color.MediumBlue
        Me.LBL_EMAIL.Location = New System.Drawing.Point(27, 5)
        Me.LBL_EMAIL.Name = "LBL_EMAIL"
        Me.LBL_EMAIL.Size = New System.Drawing.Size(64, 13)
        Me.LBL_EMAIL.TabIndex = 325
        Me.LBL_EMAIL.Text = "LBL_EMAIL"
        '
        'PIC_EMAIL
        '
        Me.PIC_EMAIL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PIC_EMAIL.Image = My.Resources.Resources.Email2
        Me.PIC_EMAIL.Location = New System.Drawing.Point(1, 1)
        Me.PIC_EMAIL.Name = "PIC_EMAIL"
        Me.PIC_EMAIL.Size = New System.Drawing.Size(21, 20)
        Me.PIC_EMAIL.TabIndex = 324
        Me.PIC_EMAIL.TabStop = False
        '
        'Label_Televendas
        '
        Me.Label_Televendas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Televendas.BackColor = System.Drawing.Color.LightGray
        Me.Label_Televendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Televendas.Location = New System.Drawing.Point(3, 124)
        Me.Label_Televendas.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label_Televendas.Name = "Label_Televendas"
        Me.Label_Televendas.Size = New System.Drawing.Size(255, 19)
        Me.Label_Televendas.TabIndex = 329
        Me.Label_Televendas.Text = "Televendas"
        Me.Label_Televendas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LBL_NOME_TELEVENDAS
        '
        Me.LBL_NOME_TELEVENDAS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_NOME_TELEVENDAS.Location = New System.Drawing.Point(3, 144)
        Me.LBL_NOME_TELEVENDAS.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.LBL_NOME_TELEVENDAS.Name = "LBL_NOME_TELEVENDAS"
        Me.LBL_NOME_TELEVENDAS.Size = New System.Drawing.Size(255, 31)
        Me.LBL_NOME_TELEVENDAS.TabIndex = 333
        Me.LBL_NOME_TELEVENDAS.Text = "LBL_NOME_TELEVENDAS"
        Me.LBL_NOME_TELEVENDAS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Celular_Televendas
        '
        Me.Panel_Celular_Televendas.Controls.Add(Me.LBL_CELULAR_TELEVENDAS)
        Me.Panel_Celular_Televendas.Controls.Add(Me.PictureBox1)
        Me.Panel_Celular_Televendas.Location = New System.Drawing.Point(11, 178)
        Me.Panel_Celular_Televendas.Margin = New System.Windows.Forms.Padding(11, 3, 3, 3)
        Me.Panel_Celular_Televendas.Name = "Panel_Celular_Televendas"
        Me.Panel_Celular_Televendas.Size = New System.Drawing.Size(239, 23)
        Me.Panel_Celular_Televendas.TabIndex = 330
        '
        'LBL_CELULAR_TELEVENDAS
        '
        Me.LBL_CELULAR_TELEVENDAS.AutoSize = True
        Me.LBL_CELULAR_TELEVENDAS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LBL_CELULAR_TELEVENDAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CELULAR_TELEVENDAS.ForeColor = System.Drawing.Color.MediumBlue
        Me.LBL_CELULAR_TELEVENDAS.Location = New System.Drawing.Point(25, 1)
        Me.LBL_CELULAR_TELEVENDAS.Name = "LBL_CELULAR_TELEVENDAS"
        Me.LBL_CELULAR_TELEVENDAS.Size = New System.Drawing.Size(203, 17)
        Me.LBL_CELULAR_TELEVENDAS.TabIndex = 319
        Me.LBL_CELULAR_TELEVENDAS.Text = "LBL_CELULAR_TELEVENDAS"
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.whats
        Me.PictureBox1.Location = New System.Drawing.Point(0, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox1.TabIndex = 321
        Me.PictureBox1.TabStop = False
        '
        'Panel_Email_Televendas
        '
        Me.Panel_Email_Televendas.Controls.Add(Me.LBL_EMAIL_TELEVENDAS)
        Me.Panel_Email_Televendas.Controls.Add(Me.PictureBox3)
        Me.Panel_Email_Televendas.Location = New System.Drawing.Point(11, 207)
        Me.Panel_Email_Televendas.Margin = New System.Windows.Forms.Padding(11, 3, 3, 3)
        Me.Panel_Email_Televendas.Name = "Panel_Email_Televendas"
        Me.Panel_Email_Televendas.Size = New System.Drawing.Size(239, 23)
        Me.Panel_Email_Televendas.TabIndex = 332
        Me.Panel_Email_Televendas.Visible = False
        '
        'LBL_EMAIL_TELEVENDAS
        '
        Me.LBL_EMAIL_TELEVENDAS.AutoSize = True
        Me.LBL_EMAIL_TELEVENDAS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LBL_EMAIL_TELEVENDAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EMAIL_TELEVENDAS.ForeColor = System.Drawing.Color.MediumBlue
        Me.LBL_EMAIL_TELEVENDAS.Location = New System.Drawing.Point(27, 5)
        Me.LBL_EMAIL_TELEVENDAS.Name = "LBL_EMAIL_TELEVENDAS"
        Me.LBL_EMAIL_TELEVENDAS.Size = New System.Drawing.Size(141, 13)
        Me.LBL_EMAIL_TELEVENDAS.TabIndex = 325
        Me.LBL_EMAIL_TELEVENDAS.Text = "LBL_EMAIL_TELEVENDAS"
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources.Email2
        Me.PictureBox3.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox3.TabIndex = 324
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 22)
        Me.Label1.TabIndex = 317
        Me.Label1.Text = "Meu Representante"
        '
        'LBL_FECHA_REPR
        '
        Me.LBL_FECHA_REPR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_FECHA_REPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FECHA_REPR.ForeColor = System.Drawing.Color.MediumBlue
        Me.LBL_FECHA_REPR.Location = New System.Drawing.Point(267, 5)
        Me.LBL_FECHA_REPR.Name = "LBL_FECHA_REPR"
        Me.LBL_FECHA_REPR.Size = New System.Drawing.Size(41, 28)
        Me.LBL_FECHA_REPR.TabIndex = 316
        Me.LBL_FECHA_REPR.Text = "(X)"
        '
        'LNK_HISTORICO
        '
        Me.LNK_HISTORICO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNK_HISTORICO.Image = CType(resources.GetObject("LNK_HISTORICO.Image"), System.Drawing.Image)
        Me.LNK_HISTORICO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LNK_HISTORICO.Location = New System.Drawing.Point(624, 477)
        Me.LNK_HISTORICO.Name = "LNK_HISTORICO"
        Me.LNK_HISTORICO.Size = New System.Drawing.Size(80, 35)
        Me.LNK_HISTORICO.TabIndex = 436
        Me.LNK_HISTORICO.TabStop = True
        Me.LNK_HISTORICO.Text = "Histórico"
        Me.LNK_HISTORICO.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'TimerRepresentante
        '
        Me.TimerRepresentante.Interval = 500
        '
        'CB_FILIAL
        '
        Me.CB_FILIAL.DisplayMember = "NOME"
        Me.CB_FILIAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_FILIAL.FormattingEnabled = True
        Me.CB_FILIAL.Location = New System.Drawing.Point(43, 473)
        Me.CB_FILIAL.Name = "CB_FILIAL"
        Me.CB_FILIAL.Size = New System.Drawing.Size(86, 21)
        Me.CB_FILIAL.TabIndex = 475
        Me.CB_FILIAL.ValueMember = "CODIGO"
        '
        'LabelFilial
        '
        Me.LabelFilial.AutoSize = True
        Me.LabelFilial.Location = New System.Drawing.Point(10, 476)
        Me.LabelFilial.Name = "LabelFilial"
        Me.LabelFilial.Size = New System.Drawing.Size(27, 13)
        Me.LabelFilial.TabIndex = 476
        Me.LabelFilial.Text = "Filial"
        '
        'PEDIDO_IMAGEM_ITEM
        '
        Me.PEDIDO_IMAGEM_ITEM.DataPropertyName = "PEDIDO_IMAGEM_ITEM"
        Me.PEDIDO_IMAGEM_ITEM.HeaderText = ""
        Me.PEDIDO_IMAGEM_ITEM.Name = "PEDIDO_IMAGEM_ITEM"
        Me.PEDIDO_IMAGEM_ITEM.ReadOnly = True
        Me.PEDIDO_IMAGEM_ITEM.Width = 60
        '
        'PEDIDO_GRUPO
        '
        Me.PEDIDO_GRUPO.DataPropertyName = "PEDIDO_GRUPO"
        Me.PEDIDO_GRUPO.HeaderText = "Grupo"
        Me.PEDIDO_GRUPO.Name = "PEDIDO_GRUPO"
        Me.PEDIDO_GRUPO.ReadOnly = True
        Me.PEDIDO_GRUPO.Width = 40
        '
        'PEDIDO_CODIGO
        '
        Me.PEDIDO_CODIGO.DataPropertyName = "PEDIDO_CODIGO"
        Me.PEDIDO_CODIGO.HeaderText = "Código"
        Me.PEDIDO_CODIGO.Name = "PEDIDO_CODIGO"
        Me.PEDIDO_CODIGO.ReadOnly = True
        '
        'PEDIDO_NOME
        '
        Me.PEDIDO_NOME.DataPropertyName = "PEDIDO_NOME"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PEDIDO_NOME.DefaultCellStyle = DataGridViewCellStyle4
        Me.PEDIDO_NOME.HeaderText = "Descrição"
        Me.PEDIDO_NOME.Name = "PEDIDO_NOME"
        Me.PEDIDO_NOME.ReadOnly = True
        Me.PEDIDO_NOME.Width = 230
        '
        'PEDIDO_UNIDADE
        '
        Me.PEDIDO_UNIDADE.DataPropertyName = "PEDIDO_UNIDADE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_UNIDADE.DefaultCellStyle = DataGridViewCellStyle5
        Me.PEDIDO_UNIDADE.HeaderText = "Un."
        Me.PEDIDO_UNIDADE.Name = "PEDIDO_UNIDADE"
        Me.PEDIDO_UNIDADE.ReadOnly = True
        Me.PEDIDO_UNIDADE.Width = 30
        '
        'PEDIDO_PRECO
        '
        Me.PEDIDO_PRECO.DataPropertyName = "PEDIDO_PRECO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PEDIDO_PRECO.DefaultCellStyle = DataGridViewCellStyle6
        Me.PEDIDO_PRECO.HeaderText = "Preço"
        Me.PEDIDO_PRECO.Name = "PEDIDO_PRECO"
        Me.PEDIDO_PRECO.ReadOnly = True
        Me.PEDIDO_PRECO.Width = 70
        '
        'PEDIDO_MENOS
        '
        Me.PEDIDO_MENOS.DataPropertyName = "PEDIDO_MENOS"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.OrangeRed
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.OrangeRed
        Me.PEDIDO_MENOS.DefaultCellStyle = DataGridViewCellStyle7
        Me.PEDIDO_MENOS.HeaderText = "-"
        Me.PEDIDO_MENOS.Name = "PEDIDO_MENOS"
        Me.PEDIDO_MENOS.ReadOnly = True
        Me.PEDIDO_MENOS.Width = 30
        '
        'QUANTIDADE
        '
        Me.QUANTIDADE.DataPropertyName = "QUANTIDADE"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.QUANTIDADE.DefaultCellStyle = DataGridViewCellStyle8
        Me.QUANTIDADE.HeaderText = "Qtd"
        Me.QUANTIDADE.Name = "QUANTIDADE"
        Me.QUANTIDADE.ReadOnly = True
        Me.QUANTIDADE.Width = 50
        '
        'PEDIDO_MAIS
        '
        Me.PEDIDO_MAIS.DataPropertyName = "PEDIDO_MAIS"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Transparent
        Me.PEDIDO_MAIS.DefaultCellStyle = DataGridViewCellStyle9
        Me.PEDIDO_MAIS.HeaderText = "+"
        Me.PEDIDO_MAIS.Name = "PEDIDO_MAIS"
        Me.PEDIDO_MAIS.ReadOnly = True
        Me.PEDIDO_MAIS.Width = 30
        '
        'Total
        '
        Me.Total.DataPropertyName = "TOTAL"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Total.DefaultCellStyle = DataGridViewCellStyle10
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 80
        '
        'PEDIDO_SALDO
        '
        Me.PEDIDO_SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.PEDIDO_SALDO.DataPropertyName = "PEDIDO_SALDO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_SALDO.DefaultCellStyle = DataGridViewCellStyle11
        Me.PEDIDO_SALDO.HeaderText = "Saldo"
        Me.PEDIDO_SALDO.Name = "PEDIDO_SALDO"
        Me.PEDIDO_SALDO.ReadOnly = True
        Me.PEDIDO_SALDO.Width = 59
        '
        'PEDIDO_PATH_IMAGEM
        '
        Me.PEDIDO_PATH_IMAGEM.DataPropertyName = "PEDIDO_PATH_IMAGEM"
        Me.PEDIDO_PATH_IMAGEM.HeaderText = "PathImagem"
        Me.PEDIDO_PATH_IMAGEM.Name = "PEDIDO_PATH_IMAGEM"
        Me.PEDIDO_PATH_IMAGEM.ReadOnly = True
        Me.PEDIDO_PATH_IMAGEM.Visible = False
        '
        'PEDIDO_REF_ACESSO
        '
        Me.PEDIDO_REF_ACESSO.DataPropertyName = "PEDIDO_REF_ACESSO"
        Me.PEDIDO_REF_ACESSO.HeaderText = "RefAcesso"
        Me.PEDIDO_REF_ACESSO.Name = "PEDIDO_REF_ACESSO"
        Me.PEDIDO_REF_ACESSO.ReadOnly = True
        Me.PEDIDO_REF_ACESSO.Visible = False
        '
        'PEDIDO_PROMOCAO
        '
        Me.PEDIDO_PROMOCAO.DataPropertyName = "PEDIDO_PROMOCAO"
        Me.PEDIDO_PROMOCAO.HeaderText = "PROMOCAO"
        Me.PEDIDO_PROMOCAO.Name = "PEDIDO_PROMOCAO"
        Me.PEDIDO_PROMOCAO.ReadOnly = True
        Me.PEDIDO_PROMOCAO.Visible = False
        '
        'DETALHES
        '
        Me.DETALHES.DataPropertyName = "DETALHES"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DETALHES.DefaultCellStyle = DataGridViewCellStyle12
        Me.DETALHES.HeaderText = "Detalhes"
        Me.DETALHES.Name = "DETALHES"
        Me.DETALHES.ReadOnly = True
        Me.DETALHES.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DETALHES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DETALHES.Width = 60
        '
        'REMOVER
        '
        Me.REMOVER.DataPropertyName = "REMOVER"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.NullValue = CType(resources.GetObject("DataGridViewCellStyle11.NullValue"), Object)
        Me.REMOVER.DefaultCellStyle = DataGridViewCellStyle13
        Me.REMOVER.HeaderText = "Excluir"
        Me.REMOVER.Name = "REMOVER"
        Me.REMOVER.ReadOnly = True
        Me.REMOVER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.REMOVER.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.REMOVER.ToolTipText = "Excluir o Item do Pedido"
        Me.REMOVER.Width = 45
        '
        'PEDIDO_EMBALAGEM
        '
        Me.PEDIDO_EMBALAGEM.DataPropertyName = "PEDIDO_EMBALAGEM"
        Me.PEDIDO_EMBALAGEM.HeaderText = "PEDIDO_EMBALAGEM"
        Me.PEDIDO_EMBALAGEM.Name = "PEDIDO_EMBALAGEM"
        Me.PEDIDO_EMBALAGEM.ReadOnly = True
        Me.PEDIDO_EMBALAGEM.Visible = False
        '
        'PEDIDO_COD_INTERNO
        '
        Me.PEDIDO_COD_INTERNO.DataPropertyName = "PEDIDO_COD_INTERNO"
        Me.PEDIDO_COD_INTERNO.HeaderText = "Cód Interno"
        Me.PEDIDO_COD_INTERNO.Name = "PEDIDO_COD_INTERNO"
        Me.PEDIDO_COD_INTERNO.ReadOnly = True
        Me.PEDIDO_COD_INTERNO.Visible = False
        '
        'PEDIDO_PERC_IPI
        '
        Me.PEDIDO_PERC_IPI.DataPropertyName = "PEDIDO_PERC_IPI"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_PERC_IPI.DefaultCellStyle = DataGridViewCellStyle14
        Me.PEDIDO_PERC_IPI.HeaderText = "% IPI"
        Me.PEDIDO_PERC_IPI.Name = "PEDIDO_PERC_IPI"
        Me.PEDIDO_PERC_IPI.ReadOnly = True
        Me.PEDIDO_PERC_IPI.Width = 40
        '
        'PEDIDO_PERC_ST
        '
        Me.PEDIDO_PERC_ST.DataPropertyName = "PEDIDO_PERC_ST"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_PERC_ST.DefaultCellStyle = DataGridViewCellStyle15
        Me.PEDIDO_PERC_ST.HeaderText = "% ST"
        Me.PEDIDO_PERC_ST.Name = "PEDIDO_PERC_ST"
        Me.PEDIDO_PERC_ST.ReadOnly = True
        Me.PEDIDO_PERC_ST.Width = 40
        '
        'Frm_pedido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1199, 556)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.LNK_LIMPA_PEDIDO)
        Me.Controls.Add(Me.LNK_IMPRIME_PEDIDO)
        Me.Controls.Add(Me.LNK_PEDIDO_REPR)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.LNK_ENVIAR_PEDIDO)
        Me.Controls.Add(Me.CB_FILIAL)
        Me.Controls.Add(Me.LabelFilial)
        Me.Controls.Add(Me.LBL_TOTAL_PEDIDO)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LNK_HISTORICO)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Frm_pedido"
        Me.Text = "Itens do Pedido"
        CType(Me.PictureBoxVendedor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_Pedido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuImprimir.ResumeLayout(False)
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel_Telefone.ResumeLayout(False)
        Me.Panel_Telefone.PerformLayout()
        CType(Me.PIC_WHATS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Skype.ResumeLayout(False)
        Me.Panel_Skype.PerformLayout()
        CType(Me.PIC_SKYPE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Email.ResumeLayout(False)
        Me.Panel_Email.PerformLayout()
        CType(Me.PIC_EMAIL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Celular_Televendas.ResumeLayout(False)
        Me.Panel_Celular_Televendas.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Email_Televendas.ResumeLayout(False)
        Me.Panel_Email_Televendas.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LBL_TOTAL_PEDIDO As System.Windows.Forms.Label
    Private WithEvents LNK_LIMPA_PEDIDO As System.Windows.Forms.LinkLabel
    Private WithEvents LNK_ENVIAR_PEDIDO As System.Windows.Forms.LinkLabel
    Private WithEvents LNK_IMPRIME_PEDIDO As System.Windows.Forms.LinkLabel
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents DataGridView_Pedido As System.Windows.Forms.DataGridView
    Private WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Private WithEvents StatusBar As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents LBL_DATA As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MenuItem_Excluir As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MostrarDetalhesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents LNK_PEDIDO_REPR As System.Windows.Forms.LinkLabel
    Private WithEvents ContextMenuImprimir As System.Windows.Forms.ContextMenuStrip
    Private WithEvents ImprimirEmHtmlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImprimirEmExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents LBL_FECHA_REPR As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents LBL_NOME As System.Windows.Forms.Label
    Private WithEvents LBL_CELULAR As System.Windows.Forms.Label
    Private WithEvents PIC_WHATS As System.Windows.Forms.PictureBox
    Private WithEvents LBL_SKYPE As System.Windows.Forms.Label
    Private WithEvents PIC_SKYPE As System.Windows.Forms.PictureBox
    Private WithEvents PictureBoxVendedor As System.Windows.Forms.PictureBox
    Private WithEvents LBL_INFO As System.Windows.Forms.Label
    Private WithEvents LBL_EMAIL As System.Windows.Forms.Label
    Private WithEvents PIC_EMAIL As System.Windows.Forms.PictureBox
    Private WithEvents Panel_Skype As System.Windows.Forms.Panel
    Private WithEvents Panel_Telefone As System.Windows.Forms.Panel
    Private WithEvents Panel_Email As System.Windows.Forms.Panel
    Private WithEvents LBL_NOME_TMK As System.Windows.Forms.Label
    Private WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents Label_Televendas As System.Windows.Forms.Label
    Private WithEvents Panel_Celular_Televendas As System.Windows.Forms.Panel
    Private WithEvents LBL_CELULAR_TELEVENDAS As System.Windows.Forms.Label
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents Panel_Email_Televendas As System.Windows.Forms.Panel
    Private WithEvents LBL_EMAIL_TELEVENDAS As System.Windows.Forms.Label
    Private WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Private WithEvents LBL_NOME_TELEVENDAS As System.Windows.Forms.Label
    Private WithEvents LNK_HISTORICO As System.Windows.Forms.LinkLabel
    Private WithEvents TimerRepresentante As System.Windows.Forms.Timer
    Private WithEvents LBL_REPRESENTANTE As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents LBL_NUM_ITENS As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents CB_FILIAL As ComboBox
    Private WithEvents LabelFilial As Label
    Private WithEvents LEGENDA_SALDO_INSUFICIENTE As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents LEGENDA_PROMOCAO As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PEDIDO_IMAGEM_ITEM As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents PEDIDO_GRUPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_NOME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_UNIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_PRECO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_MENOS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QUANTIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_MAIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_PATH_IMAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_REF_ACESSO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_PROMOCAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DETALHES As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents REMOVER As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents PEDIDO_EMBALAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_COD_INTERNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_PERC_IPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO_PERC_ST As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
