<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_historico_pedidos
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_historico_pedidos))
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me.StatusBar = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.LBL_REPRESENTANTE = New System.Windows.Forms.ToolStripStatusLabel
        Me.LBL_EMPRESA = New System.Windows.Forms.ToolStripStatusLabel
        Me.LBL_DATA = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.DataGridView_Pedido = New System.Windows.Forms.DataGridView
        Me.DataGridViewTotais = New System.Windows.Forms.DataGridView
        Me.COLUNA_DESTINO = New System.Windows.Forms.DataGridViewImageColumn
        Me.COLUNA_TIPO_DESTINO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NUM_COTACAO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DATA_PED = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VLR_TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CHAVE_COTACAO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STREAM_PEDIDO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImprimirPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItemReEnviarPedido = New System.Windows.Forms.ToolStripMenuItem
        Me.LBL_INFO = New System.Windows.Forms.Label
        Me.PEDIDO_GRUPO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_NOME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_UNIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QUANTIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_PATH_IMAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_REF_ACESSO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_PROMOCAO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DETALHES = New System.Windows.Forms.DataGridViewLinkColumn
        Me.REMOVER = New System.Windows.Forms.DataGridViewButtonColumn
        Me.PEDIDO_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_COD_INTERNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PEDIDO_SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusBar1.SuspendLayout()
        CType(Me.DataGridView_Pedido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewTotais, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBar, Me.ToolStripStatusLabel3, Me.LBL_REPRESENTANTE, Me.LBL_EMPRESA, Me.LBL_DATA, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 419)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(986, 31)
        Me.StatusBar1.TabIndex = 272
        Me.StatusBar1.Text = "StatusStrip1"
        '
        'StatusBar
        '
        Me.StatusBar.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusBar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(614, 26)
        Me.StatusBar.Spring = True
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 26)
        '
        'LBL_REPRESENTANTE
        '
        Me.LBL_REPRESENTANTE.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.LBL_REPRESENTANTE.Image = My.Resources.Resources.REPR_32
        Me.LBL_REPRESENTANTE.Margin = New System.Windows.Forms.Padding(0, 3, 5, 2)
        Me.LBL_REPRESENTANTE.Name = "LBL_REPRESENTANTE"
        Me.LBL_REPRESENTANTE.Size = New System.Drawing.Size(102, 26)
        Me.LBL_REPRESENTANTE.Text = "Representante"
        '
        'LBL_EMPRESA
        '
        Me.LBL_EMPRESA.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.LBL_EMPRESA.Image = My.Resources.Resources.WAREHOUSE_32
        Me.LBL_EMPRESA.Margin = New System.Windows.Forms.Padding(5, 3, 5, 2)
        Me.LBL_EMPRESA.Name = "LBL_EMPRESA"
        Me.LBL_EMPRESA.Size = New System.Drawing.Size(72, 26)
        Me.LBL_EMPRESA.Text = "Empresa"
        '
        'LBL_DATA
        '
        Me.LBL_DATA.Image = My.Resources.Resources.Calendario
        Me.LBL_DATA.Margin = New System.Windows.Forms.Padding(5, 3, 3, 2)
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
        'DataGridView_Pedido
        '
        Me.DataGridView_Pedido.AllowUserToAddRows = False
        Me.DataGridView_Pedido.AllowUserToDeleteRows = False
        Me.DataGridView_Pedido.AllowUserToOrderColumns = True
        Me.DataGridView_Pedido.AllowUserToResizeRows = False
        Me.DataGridView_Pedido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Pedido.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Pedido.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Pedido.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView_Pedido.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Pedido.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEDIDO_GRUPO, Me.PEDIDO_CODIGO, Me.PEDIDO_NOME, Me.PEDIDO_UNIDADE, Me.PEDIDO_PRECO, Me.QUANTIDADE, Me.Total, Me.PEDIDO_PATH_IMAGEM, Me.PEDIDO_REF_ACESSO, Me.PEDIDO_PROMOCAO, Me.DETALHES, Me.REMOVER, Me.PEDIDO_EMBALAGEM, Me.PEDIDO_COD_INTERNO, Me.PEDIDO_SALDO})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_Pedido.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView_Pedido.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView_Pedido.Location = New System.Drawing.Point(288, -1)
        Me.DataGridView_Pedido.MultiSelect = False
        Me.DataGridView_Pedido.Name = "DataGridView_Pedido"
        Me.DataGridView_Pedido.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Pedido.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView_Pedido.RowHeadersVisible = False
        Me.DataGridView_Pedido.RowTemplate.Height = 18
        Me.DataGridView_Pedido.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_Pedido.Size = New System.Drawing.Size(698, 417)
        Me.DataGridView_Pedido.TabIndex = 274
        '
        'DataGridViewTotais
        '
        Me.DataGridViewTotais.AllowUserToAddRows = False
        Me.DataGridViewTotais.AllowUserToDeleteRows = False
        Me.DataGridViewTotais.AllowUserToOrderColumns = True
        Me.DataGridViewTotais.AllowUserToResizeRows = False
        Me.DataGridViewTotais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewTotais.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewTotais.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTotais.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTotais.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewTotais.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COLUNA_DESTINO, Me.COLUNA_TIPO_DESTINO, Me.NUM_COTACAO, Me.DATA_PED, Me.VLR_TOTAL, Me.CHAVE_COTACAO, Me.STREAM_PEDIDO})
        Me.DataGridViewTotais.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTotais.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTotais.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewTotais.Location = New System.Drawing.Point(-1, -1)
        Me.DataGridViewTotais.MultiSelect = False
        Me.DataGridViewTotais.Name = "DataGridViewTotais"
        Me.DataGridViewTotais.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTotais.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTotais.RowHeadersVisible = False
        Me.DataGridViewTotais.RowTemplate.Height = 18
        Me.DataGridViewTotais.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewTotais.Size = New System.Drawing.Size(282, 417)
        Me.DataGridViewTotais.TabIndex = 275
        '
        'COLUNA_DESTINO
        '
        Me.COLUNA_DESTINO.DataPropertyName = "COLUNA_DESTINO"
        Me.COLUNA_DESTINO.Description = "Destino do Pedido"
        Me.COLUNA_DESTINO.HeaderText = "Dest."
        Me.COLUNA_DESTINO.Name = "COLUNA_DESTINO"
        Me.COLUNA_DESTINO.ReadOnly = True
        Me.COLUNA_DESTINO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.COLUNA_DESTINO.Width = 35
        '
        'COLUNA_TIPO_DESTINO
        '
        Me.COLUNA_TIPO_DESTINO.DataPropertyName = "COLUNA_TIPO_DESTINO"
        Me.COLUNA_TIPO_DESTINO.HeaderText = "Tipo Destino"
        Me.COLUNA_TIPO_DESTINO.Name = "COLUNA_TIPO_DESTINO"
        Me.COLUNA_TIPO_DESTINO.ReadOnly = True
        Me.COLUNA_TIPO_DESTINO.Visible = False
        '
        'NUM_COTACAO
        '
        Me.NUM_COTACAO.DataPropertyName = "NUM_COTACAO"
        Me.NUM_COTACAO.HeaderText = "Cotacao"
        Me.NUM_COTACAO.Name = "NUM_COTACAO"
        Me.NUM_COTACAO.ReadOnly = True
        Me.NUM_COTACAO.ToolTipText = "Número da Cotação"
        Me.NUM_COTACAO.Width = 50
        '
        'DATA_PED
        '
        Me.DATA_PED.DataPropertyName = "DATA_PED"
        Me.DATA_PED.HeaderText = "Data"
        Me.DATA_PED.Name = "DATA_PED"
        Me.DATA_PED.ReadOnly = True
        Me.DATA_PED.ToolTipText = "Data de envio do Pedido"
        Me.DATA_PED.Width = 70
        '
        'VLR_TOTAL
        '
        Me.VLR_TOTAL.DataPropertyName = "VLR_TOTAL"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VLR_TOTAL.DefaultCellStyle = DataGridViewCellStyle18
        Me.VLR_TOTAL.HeaderText = "Vlr Total"
        Me.VLR_TOTAL.Name = "VLR_TOTAL"
        Me.VLR_TOTAL.ReadOnly = True
        Me.VLR_TOTAL.ToolTipText = "Valor Total da Cotação"
        '
        'CHAVE_COTACAO
        '
        Me.CHAVE_COTACAO.DataPropertyName = "CHAVE_COTACAO"
        Me.CHAVE_COTACAO.HeaderText = "Ch. Cotacao"
        Me.CHAVE_COTACAO.Name = "CHAVE_COTACAO"
        Me.CHAVE_COTACAO.ReadOnly = True
        Me.CHAVE_COTACAO.Visible = False
        '
        'STREAM_PEDIDO
        '
        Me.STREAM_PEDIDO.DataPropertyName = "STREAM_PEDIDO"
        Me.STREAM_PEDIDO.HeaderText = "STREAM_PEDIDO"
        Me.STREAM_PEDIDO.Name = "STREAM_PEDIDO"
        Me.STREAM_PEDIDO.ReadOnly = True
        Me.STREAM_PEDIDO.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirPedidoToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripMenuItemReEnviarPedido})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(165, 54)
        '
        'ImprimirPedidoToolStripMenuItem
        '
        Me.ImprimirPedidoToolStripMenuItem.Image = My.Resources.Resources.Print7
        Me.ImprimirPedidoToolStripMenuItem.Name = "ImprimirPedidoToolStripMenuItem"
        Me.ImprimirPedidoToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ImprimirPedidoToolStripMenuItem.Text = "Imprimir Pedido"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(161, 6)
        '
        'ToolStripMenuItemReEnviarPedido
        '
        Me.ToolStripMenuItemReEnviarPedido.Image = My.Resources.Resources.CaixaSaida
        Me.ToolStripMenuItemReEnviarPedido.Name = "ToolStripMenuItemReEnviarPedido"
        Me.ToolStripMenuItemReEnviarPedido.Size = New System.Drawing.Size(164, 22)
        Me.ToolStripMenuItemReEnviarPedido.Text = "Re-Enviar Pedido"
        '
        'LBL_INFO
        '
        Me.LBL_INFO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LBL_INFO.BackColor = System.Drawing.Color.White
        Me.LBL_INFO.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INFO.Location = New System.Drawing.Point(12, 59)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.Size = New System.Drawing.Size(248, 302)
        Me.LBL_INFO.TabIndex = 276
        Me.LBL_INFO.Text = "Nenhum pedido no histórico"
        Me.LBL_INFO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBL_INFO.Visible = False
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
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PEDIDO_NOME.DefaultCellStyle = DataGridViewCellStyle19
        Me.PEDIDO_NOME.HeaderText = "Descrição"
        Me.PEDIDO_NOME.Name = "PEDIDO_NOME"
        Me.PEDIDO_NOME.ReadOnly = True
        Me.PEDIDO_NOME.Width = 230
        '
        'PEDIDO_UNIDADE
        '
        Me.PEDIDO_UNIDADE.DataPropertyName = "PEDIDO_UNIDADE"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_UNIDADE.DefaultCellStyle = DataGridViewCellStyle20
        Me.PEDIDO_UNIDADE.HeaderText = "Un."
        Me.PEDIDO_UNIDADE.Name = "PEDIDO_UNIDADE"
        Me.PEDIDO_UNIDADE.ReadOnly = True
        Me.PEDIDO_UNIDADE.Width = 30
        '
        'PEDIDO_PRECO
        '
        Me.PEDIDO_PRECO.DataPropertyName = "PEDIDO_PRECO"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PEDIDO_PRECO.DefaultCellStyle = DataGridViewCellStyle21
        Me.PEDIDO_PRECO.HeaderText = "Preço"
        Me.PEDIDO_PRECO.Name = "PEDIDO_PRECO"
        Me.PEDIDO_PRECO.ReadOnly = True
        Me.PEDIDO_PRECO.Width = 70
        '
        'QUANTIDADE
        '
        Me.QUANTIDADE.DataPropertyName = "QUANTIDADE"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.QUANTIDADE.DefaultCellStyle = DataGridViewCellStyle22
        Me.QUANTIDADE.HeaderText = "Qtd"
        Me.QUANTIDADE.Name = "QUANTIDADE"
        Me.QUANTIDADE.ReadOnly = True
        Me.QUANTIDADE.Width = 50
        '
        'Total
        '
        Me.Total.DataPropertyName = "TOTAL"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Total.DefaultCellStyle = DataGridViewCellStyle23
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 80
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
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DETALHES.DefaultCellStyle = DataGridViewCellStyle24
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
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.REMOVER.DefaultCellStyle = DataGridViewCellStyle25
        Me.REMOVER.HeaderText = "Excluir"
        Me.REMOVER.Name = "REMOVER"
        Me.REMOVER.ReadOnly = True
        Me.REMOVER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.REMOVER.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.REMOVER.Text = ""
        Me.REMOVER.ToolTipText = "Excluir o Item do Pedido"
        Me.REMOVER.Visible = False
        Me.REMOVER.Width = 45
        '
        'PEDIDO_EMBALAGEM
        '
        Me.PEDIDO_EMBALAGEM.DataPropertyName = "PEDIDO_EMBALAGEM"
        Me.PEDIDO_EMBALAGEM.HeaderText = "Embalagem Venda"
        Me.PEDIDO_EMBALAGEM.Name = "PEDIDO_EMBALAGEM"
        Me.PEDIDO_EMBALAGEM.ReadOnly = True
        Me.PEDIDO_EMBALAGEM.Visible = False
        '
        'PEDIDO_COD_INTERNO
        '
        Me.PEDIDO_COD_INTERNO.DataPropertyName = "PEDIDO_COD_INTERNO"
        Me.PEDIDO_COD_INTERNO.HeaderText = "Codigo Interno"
        Me.PEDIDO_COD_INTERNO.Name = "PEDIDO_COD_INTERNO"
        Me.PEDIDO_COD_INTERNO.ReadOnly = True
        Me.PEDIDO_COD_INTERNO.Visible = False
        '
        'PEDIDO_SALDO
        '
        Me.PEDIDO_SALDO.DataPropertyName = "PEDIDO_SALDO"
        Me.PEDIDO_SALDO.HeaderText = "Saldo"
        Me.PEDIDO_SALDO.Name = "PEDIDO_SALDO"
        Me.PEDIDO_SALDO.ReadOnly = True
        Me.PEDIDO_SALDO.Visible = False
        '
        'frm_historico_pedidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(986, 450)
        Me.Controls.Add(Me.LBL_INFO)
        Me.Controls.Add(Me.DataGridView_Pedido)
        Me.Controls.Add(Me.DataGridViewTotais)
        Me.Controls.Add(Me.StatusBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm_historico_pedidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Histórico de pedidos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.DataGridView_Pedido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewTotais, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Private WithEvents StatusBar As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents LBL_DATA As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents DataGridViewTotais As System.Windows.Forms.DataGridView
    Private WithEvents DataGridView_Pedido As System.Windows.Forms.DataGridView
    Private WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents ImprimirPedidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents COLUNA_DESTINO As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents COLUNA_TIPO_DESTINO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents NUM_COTACAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DATA_PED As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents VLR_TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents CHAVE_COTACAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents STREAM_PEDIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents LBL_REPRESENTANTE As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents LBL_EMPRESA As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripMenuItemReEnviarPedido As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents LBL_INFO As System.Windows.Forms.Label
    Private WithEvents PEDIDO_GRUPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_NOME As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_UNIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_PRECO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents QUANTIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_PATH_IMAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_REF_ACESSO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_PROMOCAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DETALHES As System.Windows.Forms.DataGridViewLinkColumn
    Private WithEvents REMOVER As System.Windows.Forms.DataGridViewButtonColumn
    Private WithEvents PEDIDO_EMBALAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_COD_INTERNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
