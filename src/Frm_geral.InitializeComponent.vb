Partial Class Frm_geral
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_geral))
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
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimparToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAtualizaPrecos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SairToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExibirToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiniaturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Misto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItensEmDestaqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CarrinhoDeComprasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarCamposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAplicacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNCM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDescricao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPromocao = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_MVA = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemExibirIpi = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuComponentes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPreco = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrecoAlterado = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMostrarLinha = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEmbalagemVenda = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSaldo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuST = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_CEST = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMostrarCodigoInterno = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenaçãoDosResultadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemOrdenarCodigo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemOrdenarDescricao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemOrdenarFabricante = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarImagensNaPesquisaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemOcultarItensBloqueados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MostrarItensOcultosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FerramentasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcoesDoProgramaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_PesquisaCodigo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Comparativo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_HistoricoPedidos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemMostrarOcultarProdutos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_PesquisarSomenteInicio = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemSegundaViaBoleto = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreAEmpresaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreOCatalogoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LegendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimparToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.LEGENDA_PROMOCAO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.LNK_ANTERIOR = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LNK_PROXIMO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_PERC = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_USUARIO = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_DATA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_NUM_ITENS_CESTA = New System.Windows.Forms.Label()
        Me.BT_PEDIDOS = New System.Windows.Forms.Button()
        Me.Picture_Cliente = New System.Windows.Forms.PictureBox()
        Me.Panel_Telefone = New System.Windows.Forms.Panel()
        Me.LBL_CELULAR = New System.Windows.Forms.Label()
        Me.PIC_WHATS = New System.Windows.Forms.PictureBox()
        Me.PictureBoxTelefone = New System.Windows.Forms.PictureBox()
        Me.LBL_DDD = New System.Windows.Forms.Label()
        Me.LBL_FONE = New System.Windows.Forms.Label()
        Me.PictureBox_Voltar = New System.Windows.Forms.PictureBox()
        Me.PictureBoxEnabled = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMarcaDagua = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Imagem = New System.Windows.Forms.PictureBox()
        Me.BT_MAIS_FILTROS = New System.Windows.Forms.Button()
        Me.BT_INTERROMPER = New System.Windows.Forms.Button()
        Me.BT_CONSULTAR = New System.Windows.Forms.Button()
        Me.CB_GRUPO = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_CODIGO = New System.Windows.Forms.TextBox()
        Me.LBL_CODIGO = New System.Windows.Forms.Label()
        Me.TXT_PESQUISA = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CHK_PROMOCAO = New System.Windows.Forms.CheckBox()
        Me.OPT_FOTO = New System.Windows.Forms.RadioButton()
        Me.OPT_MISTO = New System.Windows.Forms.RadioButton()
        Me.OPT_LISTA = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SplitContainer_BarraInferior = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.DataGrid_SubCategoria = New System.Windows.Forms.DataGridView()
        Me.NOME_FAMILIA = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.COD_FAMILIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LNK_SUB_CATEGORIA = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.DataGrid_FaixaPreco = New System.Windows.Forms.DataGridView()
        Me.FAIXA_PRECO = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.ID_PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LNK_FAIXA_PRECO = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer()
        Me.DataGrid_Fabricante = New System.Windows.Forms.DataGridView()
        Me.NOME_FABRICANTE = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.SIGLA_FABRICANTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LNK_GRUPOS = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DataGrid_Marcas = New System.Windows.Forms.DataGridView()
        Me.NOME_MARCA = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.MARCA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LNK_MARCAS = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SplitContainer_BarraLateral = New System.Windows.Forms.SplitContainer()
        Me.Panel_Destaque = New System.Windows.Forms.Panel()
        Me.LBL_INFO = New System.Windows.Forms.Label()
        Me.ListView_Imagens = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataGridView_Consulta = New System.Windows.Forms.DataGridView()
        Me.IMAGEM_ITEM_CONSULTA = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ICONE_COMPONENTE = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CHK_MOSTRA_ITEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GRUPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SIGLA_LINHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PROMOCAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APLICACAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PATH_IMAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REF_ACESSO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMBALAGEM_VENDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MARCAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PERC_IPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BLOQ_PED = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOTIVO_BLOQ_PED = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COD_INTERNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMPONENTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MATCH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DT_PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PERC_ST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer_Imagem_Aplicacao = New System.Windows.Forms.SplitContainer()
        Me.LabelTituloCodigo = New System.Windows.Forms.Label()
        Me.TXT_COD_USER = New System.Windows.Forms.TextBox()
        Me.TXT_COD_ITEM = New System.Windows.Forms.TextBox()
        Me.TXT_GRUPO = New System.Windows.Forms.TextBox()
        Me.PictureBoxComponente = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBoxOpinioes = New System.Windows.Forms.PictureBox()
        Me.LBL_VOTOS = New System.Windows.Forms.Label()
        Me.ListView_Misto = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataGridViewSaldo = New System.Windows.Forms.DataGridView()
        Me.COL_FILIAL_SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbl_quantidade = New System.Windows.Forms.Label()
        Me.BT_DIMINUI = New System.Windows.Forms.Button()
        Me.TXT_QUANTIDADE = New System.Windows.Forms.NumericUpDown()
        Me.BT_AUMENTA = New System.Windows.Forms.Button()
        Me.BT_EXCLUIR = New System.Windows.Forms.Button()
        Me.SplitContainer_Aplicacao_Equiv = New System.Windows.Forms.SplitContainer()
        Me.Panel_Aplic_PrecoQtd = New System.Windows.Forms.Panel()
        Me.DataGridViewEmbalagem = New System.Windows.Forms.DataGridView()
        Me.COL_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_PRECO_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LBL_APLIC = New System.Windows.Forms.RichTextBox()
        Me.LBL_APLICACAO = New System.Windows.Forms.Label()
        Me.SplitContainer_Equiv_Originais = New System.Windows.Forms.SplitContainer()
        Me.DataGridView_Equiv = New System.Windows.Forms.DataGridView()
        Me.EQUIV_GRUPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_COD_USER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_PRECO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_PROMOCAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_NOME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_EMBALAGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQUIV_SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_Originais = New System.Windows.Forms.DataGridView()
        Me.ORIGINAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FABRICANTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_Pedido = New System.Windows.Forms.DataGridView()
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBoxBanner = New System.Windows.Forms.PictureBox()
        Me.Panel_Avancado = New System.Windows.Forms.Panel()
        Me.CB_FILIAL = New System.Windows.Forms.ComboBox()
        Me.CHK_COM_SALDO = New System.Windows.Forms.CheckBox()
        Me.CHK_NOVIDADE = New System.Windows.Forms.CheckBox()
        Me.TXT_NAO_CONTER = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_msg = New System.Windows.Forms.Label()
        Me.ContextMenuConsulta = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VisualizarImagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDetalhes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMostrarComponentes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuIncluirPedido = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExibirToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AplicacaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NCMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescricaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PromocaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MVAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IPIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComponentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrecoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrecoAlteradoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinhaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmbalagemVendaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaldoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CESTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemCodigoInterno = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuPedido = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuVisualizarImagem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarAplicacoesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoverItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_EQUIV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItem_MostraCOD_ALT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuCOD_ALT = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_OcultarCOD_ALT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_MostrarListaCOD_ALT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuContextoTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AbrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SobreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreOCatalogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDownloadSaldos = New System.Windows.Forms.Timer(Me.components)
        Me.MenuArquivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuUpdateImagens = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSair = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFerramentas = New System.Windows.Forms.ToolStripMenuItem()
        Me.FerramentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSobre = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreAEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvançaGuiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExibirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiniaturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PainelInferiorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarSTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdenaçãoDosResultadosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip2.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.Picture_Cliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Telefone.SuspendLayout()
        CType(Me.PIC_WHATS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTelefone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Voltar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Imagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer_BarraInferior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_BarraInferior.Panel1.SuspendLayout()
        Me.SplitContainer_BarraInferior.Panel2.SuspendLayout()
        Me.SplitContainer_BarraInferior.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        CType(Me.DataGrid_SubCategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        CType(Me.DataGrid_FaixaPreco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer7.Panel1.SuspendLayout()
        Me.SplitContainer7.Panel2.SuspendLayout()
        Me.SplitContainer7.SuspendLayout()
        CType(Me.DataGrid_Fabricante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_Marcas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer_BarraLateral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_BarraLateral.Panel1.SuspendLayout()
        Me.SplitContainer_BarraLateral.Panel2.SuspendLayout()
        Me.SplitContainer_BarraLateral.SuspendLayout()
        CType(Me.DataGridView_Consulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer_Imagem_Aplicacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Imagem_Aplicacao.Panel1.SuspendLayout()
        Me.SplitContainer_Imagem_Aplicacao.Panel2.SuspendLayout()
        Me.SplitContainer_Imagem_Aplicacao.SuspendLayout()
        CType(Me.PictureBoxComponente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOpinioes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewSaldo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.TXT_QUANTIDADE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer_Aplicacao_Equiv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Aplicacao_Equiv.Panel1.SuspendLayout()
        Me.SplitContainer_Aplicacao_Equiv.Panel2.SuspendLayout()
        Me.SplitContainer_Aplicacao_Equiv.SuspendLayout()
        Me.Panel_Aplic_PrecoQtd.SuspendLayout()
        CType(Me.DataGridViewEmbalagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer_Equiv_Originais, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Equiv_Originais.Panel1.SuspendLayout()
        Me.SplitContainer_Equiv_Originais.Panel2.SuspendLayout()
        Me.SplitContainer_Equiv_Originais.SuspendLayout()
        CType(Me.DataGridView_Equiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_Originais, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_Pedido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Avancado.SuspendLayout()
        Me.ContextMenuConsulta.SuspendLayout()
        Me.ContextMenuPedido.SuspendLayout()
        Me.ContextMenu_EQUIV.SuspendLayout()
        Me.ContextMenuCOD_ALT.SuspendLayout()
        Me.MenuContextoTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.ExibirToolStripMenuItem1, Me.FerramentasToolStripMenuItem1, Me.AjudaToolStripMenuItem1, Me.LimparToolStripMenuItem1})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 24)
        Me.MenuStrip2.TabIndex = 0
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LimparToolStripMenuItem, Me.ToolStripSeparator5, Me.MenuAtualizaPrecos, Me.ToolStripSeparator6, Me.SairToolStripMenuItem1})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'LimparToolStripMenuItem
        '
        Me.LimparToolStripMenuItem.Image = My.Resources.Resources.Limpar2
        Me.LimparToolStripMenuItem.Name = "LimparToolStripMenuItem"
        Me.LimparToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LimparToolStripMenuItem.Text = "Limpar Pesquisa"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(177, 6)
        '
        'MenuAtualizaPrecos
        '
        Me.MenuAtualizaPrecos.Name = "MenuAtualizaPrecos"
        Me.MenuAtualizaPrecos.Size = New System.Drawing.Size(180, 22)
        Me.MenuAtualizaPrecos.Text = "Atualizar Preços"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(177, 6)
        '
        'SairToolStripMenuItem1
        '
        Me.SairToolStripMenuItem1.Image = My.Resources.Resources.sair8
        Me.SairToolStripMenuItem1.Name = "SairToolStripMenuItem1"
        Me.SairToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.SairToolStripMenuItem1.Text = "Sair"
        '
        'ExibirToolStripMenuItem1
        '
        Me.ExibirToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MiniaturasToolStripMenuItem1, Me.ListaToolStripMenuItem1, Me.Menu_Misto, Me.ToolStripSeparator7, Me.ItensEmDestaqueToolStripMenuItem, Me.ToolStripSeparator8, Me.CarrinhoDeComprasToolStripMenuItem1, Me.MostrarCamposToolStripMenuItem, Me.OrdenaçãoDosResultadosToolStripMenuItem, Me.MostrarImagensNaPesquisaToolStripMenuItem, Me.ToolStripSeparator10, Me.MenuItemOcultarItensBloqueados, Me.ToolStripSeparator12, Me.MostrarItensOcultosToolStripMenuItem})
        Me.ExibirToolStripMenuItem1.Name = "ExibirToolStripMenuItem1"
        Me.ExibirToolStripMenuItem1.Size = New System.Drawing.Size(53, 20)
        Me.ExibirToolStripMenuItem1.Text = "Exibir"
        '
        'MiniaturasToolStripMenuItem1
        '
        Me.MiniaturasToolStripMenuItem1.Image = My.Resources.Resources.Miniaturas2
        Me.MiniaturasToolStripMenuItem1.Name = "MiniaturasToolStripMenuItem1"
        Me.MiniaturasToolStripMenuItem1.Size = New System.Drawing.Size(250, 22)
        Me.MiniaturasToolStripMenuItem1.Text = "Miniaturas"
        '
        'ListaToolStripMenuItem1
        '
        Me.ListaToolStripMenuItem1.Image = My.Resources.Resources.Tabela
        Me.ListaToolStripMenuItem1.Name = "ListaToolStripMenuItem1"
        Me.ListaToolStripMenuItem1.Size = New System.Drawing.Size(250, 22)
        Me.ListaToolStripMenuItem1.Text = "Lista"
        '
        'Menu_Misto
        '
        Me.Menu_Misto.Image = My.Resources.Resources.QuadroDireita2
        Me.Menu_Misto.Name = "Menu_Misto"
        Me.Menu_Misto.Size = New System.Drawing.Size(250, 22)
        Me.Menu_Misto.Text = "Misto"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(247, 6)
        '
        'ItensEmDestaqueToolStripMenuItem
        '
        Me.ItensEmDestaqueToolStripMenuItem.Image = My.Resources.Resources.Home
        Me.ItensEmDestaqueToolStripMenuItem.Name = "ItensEmDestaqueToolStripMenuItem"
        Me.ItensEmDestaqueToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ItensEmDestaqueToolStripMenuItem.Text = "Itens em Destaque"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(247, 6)
        '
        'CarrinhoDeComprasToolStripMenuItem1
        '
        Me.CarrinhoDeComprasToolStripMenuItem1.Name = "CarrinhoDeComprasToolStripMenuItem1"
        Me.CarrinhoDeComprasToolStripMenuItem1.Size = New System.Drawing.Size(250, 22)
        Me.CarrinhoDeComprasToolStripMenuItem1.Text = "Carrinho de Compras"
        '
        'MostrarCamposToolStripMenuItem
        '
        Me.MostrarCamposToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAplicacao, Me.MenuNCM, Me.MenuDescricao, Me.MenuPromocao, Me.Menu_MVA, Me.MenuItemExibirIpi, Me.MenuComponentes, Me.MenuPreco, Me.MenuPrecoAlterado, Me.MenuMostrarLinha, Me.MenuEmbalagemVenda, Me.MenuSaldo, Me.MenuST, Me.Menu_CEST, Me.MenuItemMostrarCodigoInterno})
        Me.MostrarCamposToolStripMenuItem.Name = "MostrarCamposToolStripMenuItem"
        Me.MostrarCamposToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MostrarCamposToolStripMenuItem.Text = "Mostrar Campos"
        '
        'MenuAplicacao
        '
        Me.MenuAplicacao.Name = "MenuAplicacao"
        Me.MenuAplicacao.Size = New System.Drawing.Size(200, 22)
        Me.MenuAplicacao.Text = "Aplicação"
        '
        'MenuNCM
        '
        Me.MenuNCM.Name = "MenuNCM"
        Me.MenuNCM.Size = New System.Drawing.Size(200, 22)
        Me.MenuNCM.Text = "NCM"
        '
        'MenuDescricao
        '
        Me.MenuDescricao.Name = "MenuDescricao"
        Me.MenuDescricao.Size = New System.Drawing.Size(200, 22)
        Me.MenuDescricao.Text = "Descrição"
        '
        'MenuPromocao
        '
        Me.MenuPromocao.Name = "MenuPromocao"
        Me.MenuPromocao.Size = New System.Drawing.Size(200, 22)
        Me.MenuPromocao.Text = "Promoção"
        '
        'Menu_MVA
        '
        Me.Menu_MVA.Name = "Menu_MVA"
        Me.Menu_MVA.Size = New System.Drawing.Size(200, 22)
        Me.Menu_MVA.Text = "MVA"
        '
        'MenuItemExibirIpi
        '
        Me.MenuItemExibirIpi.Name = "MenuItemExibirIpi"
        Me.MenuItemExibirIpi.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemExibirIpi.Text = "% IPI"
        '
        'MenuComponentes
        '
        Me.MenuComponentes.Name = "MenuComponentes"
        Me.MenuComponentes.Size = New System.Drawing.Size(200, 22)
        Me.MenuComponentes.Text = "Componentes"
        '
        'MenuPreco
        '
        Me.MenuPreco.Name = "MenuPreco"
        Me.MenuPreco.Size = New System.Drawing.Size(200, 22)
        Me.MenuPreco.Text = "Preço"
        '
        'MenuPrecoAlterado
        '
        Me.MenuPrecoAlterado.Name = "MenuPrecoAlterado"
        Me.MenuPrecoAlterado.Size = New System.Drawing.Size(200, 22)
        Me.MenuPrecoAlterado.Text = "Data de Alteração do Preço"
        '
        'MenuMostrarLinha
        '
        Me.MenuMostrarLinha.Name = "MenuMostrarLinha"
        Me.MenuMostrarLinha.Size = New System.Drawing.Size(200, 22)
        Me.MenuMostrarLinha.Text = "Linha"
        '
        'MenuEmbalagemVenda
        '
        Me.MenuEmbalagemVenda.Name = "MenuEmbalagemVenda"
        Me.MenuEmbalagemVenda.Size = New System.Drawing.Size(200, 22)
        Me.MenuEmbalagemVenda.Text = "Embalagem de Venda"
        '
        'MenuSaldo
        '
        Me.MenuSaldo.Name = "MenuSaldo"
        Me.MenuSaldo.Size = New System.Drawing.Size(200, 22)
        Me.MenuSaldo.Text = "Saldo"
        '
        'MenuST
        '
        Me.MenuST.Name = "MenuST"
        Me.MenuST.Size = New System.Drawing.Size(200, 22)
        Me.MenuST.Text = "% ST"
        '
        'Menu_CEST
        '
        Me.Menu_CEST.Name = "Menu_CEST"
        Me.Menu_CEST.Size = New System.Drawing.Size(200, 22)
        Me.Menu_CEST.Text = "CEST"
        '
        'MenuItemMostrarCodigoInterno
        '
        Me.MenuItemMostrarCodigoInterno.Name = "MenuItemMostrarCodigoInterno"
        Me.MenuItemMostrarCodigoInterno.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemMostrarCodigoInterno.Text = "Código Interno"
        '
        'OrdenaçãoDosResultadosToolStripMenuItem
        '
        Me.OrdenaçãoDosResultadosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemOrdenarCodigo, Me.MenuItemOrdenarDescricao, Me.MenuItemOrdenarFabricante})
        Me.OrdenaçãoDosResultadosToolStripMenuItem.Name = "OrdenaçãoDosResultadosToolStripMenuItem"
        Me.OrdenaçãoDosResultadosToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.OrdenaçãoDosResultadosToolStripMenuItem.Text = "Ordenação dos Resultados"
        '
        'MenuItemOrdenarCodigo
        '
        Me.MenuItemOrdenarCodigo.Name = "MenuItemOrdenarCodigo"
        Me.MenuItemOrdenarCodigo.Size = New System.Drawing.Size(140, 22)
        Me.MenuItemOrdenarCodigo.Text = "Código"
        '
        'MenuItemOrdenarDescricao
        '
        Me.MenuItemOrdenarDescricao.Name = "MenuItemOrdenarDescricao"
        Me.MenuItemOrdenarDescricao.Size = New System.Drawing.Size(140, 22)
        Me.MenuItemOrdenarDescricao.Text = "Descrição"
        '
        'MenuItemOrdenarFabricante
        '
        Me.MenuItemOrdenarFabricante.Name = "MenuItemOrdenarFabricante"
        Me.MenuItemOrdenarFabricante.Size = New System.Drawing.Size(140, 22)
        Me.MenuItemOrdenarFabricante.Text = "Fabricante"
        '
        'MostrarImagensNaPesquisaToolStripMenuItem
        '
        Me.MostrarImagensNaPesquisaToolStripMenuItem.Name = "MostrarImagensNaPesquisaToolStripMenuItem"
        Me.MostrarImagensNaPesquisaToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MostrarImagensNaPesquisaToolStripMenuItem.Text = "Mostrar Imagens na Pesquisa"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(247, 6)
        '
        'MenuItemOcultarItensBloqueados
        '
        Me.MenuItemOcultarItensBloqueados.Name = "MenuItemOcultarItensBloqueados"
        Me.MenuItemOcultarItensBloqueados.Size = New System.Drawing.Size(250, 22)
        Me.MenuItemOcultarItensBloqueados.Text = "Ocultar Itens Bloqueados"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(247, 6)
        '
        'MostrarItensOcultosToolStripMenuItem
        '
        Me.MostrarItensOcultosToolStripMenuItem.Name = "MostrarItensOcultosToolStripMenuItem"
        Me.MostrarItensOcultosToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MostrarItensOcultosToolStripMenuItem.Text = "Mostrar Itens Ocultos"
        '
        'FerramentasToolStripMenuItem1
        '
        Me.FerramentasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpcoesDoProgramaToolStripMenuItem, Me.ToolStripSeparator3, Me.Menu_PesquisaCodigo, Me.Menu_Comparativo, Me.ToolStripSeparator4, Me.MenuItem_HistoricoPedidos, Me.ToolStripSeparator9, Me.MenuItemMostrarOcultarProdutos, Me.MenuItem_PesquisarSomenteInicio, Me.ToolStripSeparator11, Me.ToolStripMenuItemSegundaViaBoleto})
        Me.FerramentasToolStripMenuItem1.Name = "FerramentasToolStripMenuItem1"
        Me.FerramentasToolStripMenuItem1.Size = New System.Drawing.Size(84, 20)
        Me.FerramentasToolStripMenuItem1.Text = "Ferramentas"
        '
        'OpcoesDoProgramaToolStripMenuItem
        '
        Me.OpcoesDoProgramaToolStripMenuItem.Name = "OpcoesDoProgramaToolStripMenuItem"
        Me.OpcoesDoProgramaToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.OpcoesDoProgramaToolStripMenuItem.Text = "Opções do programa"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(247, 6)
        '
        'Menu_PesquisaCodigo
        '
        Me.Menu_PesquisaCodigo.Name = "Menu_PesquisaCodigo"
        Me.Menu_PesquisaCodigo.Size = New System.Drawing.Size(250, 22)
        Me.Menu_PesquisaCodigo.Text = "Pesquisa por Código"
        '
        'Menu_Comparativo
        '
        Me.Menu_Comparativo.Image = My.Resources.Resources.Menu_Comparativo_Image
        Me.Menu_Comparativo.Name = "Menu_Comparativo"
        Me.Menu_Comparativo.Size = New System.Drawing.Size(250, 22)
        Me.Menu_Comparativo.Text = "Comparativo de Itens"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(247, 6)
        '
        'MenuItem_HistoricoPedidos
        '
        Me.MenuItem_HistoricoPedidos.Name = "MenuItem_HistoricoPedidos"
        Me.MenuItem_HistoricoPedidos.Size = New System.Drawing.Size(250, 22)
        Me.MenuItem_HistoricoPedidos.Text = "Histórico de Pedidos"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(247, 6)
        '
        'MenuItemMostrarOcultarProdutos
        '
        Me.MenuItemMostrarOcultarProdutos.Name = "MenuItemMostrarOcultarProdutos"
        Me.MenuItemMostrarOcultarProdutos.Size = New System.Drawing.Size(250, 22)
        Me.MenuItemMostrarOcultarProdutos.Text = "Mostrar/Ocultar Produtos"
        '
        'MenuItem_PesquisarSomenteInicio
        '
        Me.MenuItem_PesquisarSomenteInicio.Name = "MenuItem_PesquisarSomenteInicio"
        Me.MenuItem_PesquisarSomenteInicio.Size = New System.Drawing.Size(250, 22)
        Me.MenuItem_PesquisarSomenteInicio.Text = "Pesquisar somente no início"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(247, 6)
        '
        'ToolStripMenuItemSegundaViaBoleto
        '
        Me.ToolStripMenuItemSegundaViaBoleto.Name = "ToolStripMenuItemSegundaViaBoleto"
        Me.ToolStripMenuItemSegundaViaBoleto.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItemSegundaViaBoleto.Text = "Segunda Via de Boleto"
        '
        'AjudaToolStripMenuItem1
        '
        Me.AjudaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SobreAEmpresaToolStripMenuItem1, Me.SobreOCatalogoToolStripMenuItem1, Me.LegendasToolStripMenuItem})
        Me.AjudaToolStripMenuItem1.Name = "AjudaToolStripMenuItem1"
        Me.AjudaToolStripMenuItem1.Size = New System.Drawing.Size(50, 20)
        Me.AjudaToolStripMenuItem1.Text = "Ajuda"
        '
        'SobreAEmpresaToolStripMenuItem1
        '
        Me.SobreAEmpresaToolStripMenuItem1.Name = "SobreAEmpresaToolStripMenuItem1"
        Me.SobreAEmpresaToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.SobreAEmpresaToolStripMenuItem1.Text = "Sobre a Empresa"
        '
        'SobreOCatalogoToolStripMenuItem1
        '
        Me.SobreOCatalogoToolStripMenuItem1.Image = My.Resources.Resources.Help
        Me.SobreOCatalogoToolStripMenuItem1.Name = "SobreOCatalogoToolStripMenuItem1"
        Me.SobreOCatalogoToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.SobreOCatalogoToolStripMenuItem1.Text = "Sobre o Catálogo"
        '
        'LegendasToolStripMenuItem
        '
        Me.LegendasToolStripMenuItem.Name = "LegendasToolStripMenuItem"
        Me.LegendasToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LegendasToolStripMenuItem.Text = "Legendas"
        '
        'LimparToolStripMenuItem1
        '
        Me.LimparToolStripMenuItem1.Image = My.Resources.Resources.Limpar2
        Me.LimparToolStripMenuItem1.Name = "LimparToolStripMenuItem1"
        Me.LimparToolStripMenuItem1.Size = New System.Drawing.Size(71, 20)
        Me.LimparToolStripMenuItem1.Text = "Limpar"
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LEGENDA_PROMOCAO, Me.StatusBar, Me.ToolStripStatusLabel3, Me.ProgressBar, Me.ToolStripProgressBar1, Me.LNK_ANTERIOR, Me.LNK_PROXIMO, Me.ToolStripStatusLabel2, Me.LBL_PERC, Me.LBL_USUARIO, Me.LBL_DATA, Me.ToolStripStatusLabel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 730)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar1.Size = New System.Drawing.Size(1264, 31)
        Me.StatusBar1.TabIndex = 1
        Me.StatusBar1.Text = "StatusStrip1"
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
        Me.StatusBar.Size = New System.Drawing.Size(590, 26)
        Me.StatusBar.Spring = True
        Me.StatusBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 26)
        '
        'ProgressBar
        '
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripProgressBar1.Visible = False
        '
        'LNK_ANTERIOR
        '
        Me.LNK_ANTERIOR.IsLink = True
        Me.LNK_ANTERIOR.Name = "LNK_ANTERIOR"
        Me.LNK_ANTERIOR.Size = New System.Drawing.Size(65, 26)
        Me.LNK_ANTERIOR.Text = "< Anterior"
        '
        'LNK_PROXIMO
        '
        Me.LNK_PROXIMO.IsLink = True
        Me.LNK_PROXIMO.Name = "LNK_PROXIMO"
        Me.LNK_PROXIMO.Size = New System.Drawing.Size(64, 26)
        Me.LNK_PROXIMO.Text = "Próximo >"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 26)
        '
        'LBL_PERC
        '
        Me.LBL_PERC.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.LBL_PERC.Name = "LBL_PERC"
        Me.LBL_PERC.Size = New System.Drawing.Size(20, 26)
        Me.LBL_PERC.Text = "B"
        '
        'LBL_USUARIO
        '
        Me.LBL_USUARIO.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.LBL_USUARIO.Image = My.Resources.Resources.User
        Me.LBL_USUARIO.Name = "LBL_USUARIO"
        Me.LBL_USUARIO.Size = New System.Drawing.Size(94, 26)
        Me.LBL_USUARIO.Text = "LBL_USUARIO"
        '
        'LBL_DATA
        '
        Me.LBL_DATA.Image = My.Resources.Resources.Calendario
        Me.LBL_DATA.Margin = New System.Windows.Forms.Padding(0, 3, 3, 2)
        Me.LBL_DATA.Name = "LBL_DATA"
        Me.LBL_DATA.Size = New System.Drawing.Size(75, 26)
        Me.LBL_DATA.Text = "LBL_DATA"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusLabel1.Image = My.Resources.Resources.DordetecLogoNome
        Me.ToolStripStatusLabel1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(85, 26)
        '
        'LBL_NUM_ITENS_CESTA
        '
        Me.LBL_NUM_ITENS_CESTA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_NUM_ITENS_CESTA.BackColor = System.Drawing.Color.Red
        Me.LBL_NUM_ITENS_CESTA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LBL_NUM_ITENS_CESTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NUM_ITENS_CESTA.ForeColor = System.Drawing.Color.White
        Me.LBL_NUM_ITENS_CESTA.Location = New System.Drawing.Point(1234, 27)
        Me.LBL_NUM_ITENS_CESTA.Name = "LBL_NUM_ITENS_CESTA"
        Me.LBL_NUM_ITENS_CESTA.Size = New System.Drawing.Size(22, 16)
        Me.LBL_NUM_ITENS_CESTA.TabIndex = 2
        Me.LBL_NUM_ITENS_CESTA.Text = "0"
        Me.LBL_NUM_ITENS_CESTA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBL_NUM_ITENS_CESTA.Visible = False
        '
        'BT_PEDIDOS
        '
        Me.BT_PEDIDOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_PEDIDOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_PEDIDOS.Location = New System.Drawing.Point(1180, 27)
        Me.BT_PEDIDOS.Name = "BT_PEDIDOS"
        Me.BT_PEDIDOS.Size = New System.Drawing.Size(76, 45)
        Me.BT_PEDIDOS.TabIndex = 3
        Me.BT_PEDIDOS.Text = "Pedido"
        Me.BT_PEDIDOS.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.BT_PEDIDOS, "Carrinho de Compras")
        '
        'Picture_Cliente
        '
        Me.Picture_Cliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture_Cliente.Image = My.Resources.Resources.picture_no_pic_cliente
        Me.Picture_Cliente.Location = New System.Drawing.Point(1052, 27)
        Me.Picture_Cliente.Name = "Picture_Cliente"
        Me.Picture_Cliente.Size = New System.Drawing.Size(120, 45)
        Me.Picture_Cliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_Cliente.TabIndex = 4
        Me.Picture_Cliente.TabStop = False
        '
        'Panel_Telefone
        '
        Me.Panel_Telefone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Telefone.Controls.Add(Me.LBL_CELULAR)
        Me.Panel_Telefone.Controls.Add(Me.PIC_WHATS)
        Me.Panel_Telefone.Location = New System.Drawing.Point(640, 54)
        Me.Panel_Telefone.Name = "Panel_Telefone"
        Me.Panel_Telefone.Size = New System.Drawing.Size(170, 22)
        Me.Panel_Telefone.TabIndex = 5
        '
        'LBL_CELULAR
        '
        Me.LBL_CELULAR.AutoSize = True
        Me.LBL_CELULAR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LBL_CELULAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CELULAR.ForeColor = System.Drawing.Color.MediumBlue
        Me.LBL_CELULAR.Location = New System.Drawing.Point(25, 2)
        Me.LBL_CELULAR.Name = "LBL_CELULAR"
        Me.LBL_CELULAR.Size = New System.Drawing.Size(104, 17)
        Me.LBL_CELULAR.TabIndex = 0
        Me.LBL_CELULAR.Text = "LBL_CELULAR"
        '
        'PIC_WHATS
        '
        Me.PIC_WHATS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PIC_WHATS.Image = My.Resources.Resources.whats
        Me.PIC_WHATS.Location = New System.Drawing.Point(0, 1)
        Me.PIC_WHATS.Name = "PIC_WHATS"
        Me.PIC_WHATS.Size = New System.Drawing.Size(21, 20)
        Me.PIC_WHATS.TabIndex = 1
        Me.PIC_WHATS.TabStop = False
        '
        'PictureBoxTelefone
        '
        Me.PictureBoxTelefone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxTelefone.Location = New System.Drawing.Point(830, 55)
        Me.PictureBoxTelefone.Name = "PictureBoxTelefone"
        Me.PictureBoxTelefone.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxTelefone.TabIndex = 6
        Me.PictureBoxTelefone.TabStop = False
        Me.PictureBoxTelefone.Visible = False
        '
        'LBL_DDD
        '
        Me.LBL_DDD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_DDD.AutoSize = True
        Me.LBL_DDD.Location = New System.Drawing.Point(852, 58)
        Me.LBL_DDD.Name = "LBL_DDD"
        Me.LBL_DDD.Size = New System.Drawing.Size(25, 13)
        Me.LBL_DDD.TabIndex = 7
        Me.LBL_DDD.Text = "(00)"
        '
        'LBL_FONE
        '
        Me.LBL_FONE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_FONE.AutoSize = True
        Me.LBL_FONE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FONE.Location = New System.Drawing.Point(880, 56)
        Me.LBL_FONE.Name = "LBL_FONE"
        Me.LBL_FONE.Size = New System.Drawing.Size(80, 16)
        Me.LBL_FONE.TabIndex = 8
        Me.LBL_FONE.Text = "LBL_FONE"
        '
        'PictureBox_Voltar
        '
        Me.PictureBox_Voltar.Enabled = False
        Me.PictureBox_Voltar.ErrorImage = CType(resources.GetObject("PictureBox_Voltar.ErrorImage"), System.Drawing.Image)
        Me.PictureBox_Voltar.InitialImage = CType(resources.GetObject("PictureBox_Voltar.InitialImage"), System.Drawing.Image)
        Me.PictureBox_Voltar.Location = New System.Drawing.Point(862, 27)
        Me.PictureBox_Voltar.Name = "PictureBox_Voltar"
        Me.PictureBox_Voltar.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox_Voltar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Voltar.TabIndex = 9
        Me.PictureBox_Voltar.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox_Voltar, "Voltar para a pesquisa anterior")
        '
        'PictureBoxEnabled
        '
        Me.PictureBoxEnabled.Image = CType(resources.GetObject("PictureBoxEnabled.Image"), System.Drawing.Image)
        Me.PictureBoxEnabled.Location = New System.Drawing.Point(900, 27)
        Me.PictureBoxEnabled.Name = "PictureBoxEnabled"
        Me.PictureBoxEnabled.Size = New System.Drawing.Size(32, 32)
        Me.PictureBoxEnabled.TabIndex = 10
        Me.PictureBoxEnabled.TabStop = False
        Me.PictureBoxEnabled.Visible = False
        '
        'PictureBoxMarcaDagua
        '
        Me.PictureBoxMarcaDagua.Image = My.Resources.Resources.Dordetec
        Me.PictureBoxMarcaDagua.Location = New System.Drawing.Point(260, 200)
        Me.PictureBoxMarcaDagua.Name = "PictureBoxMarcaDagua"
        Me.PictureBoxMarcaDagua.Size = New System.Drawing.Size(165, 165)
        Me.PictureBoxMarcaDagua.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMarcaDagua.TabIndex = 11
        Me.PictureBoxMarcaDagua.TabStop = False
        Me.PictureBoxMarcaDagua.Visible = False
        '
        'PictureBox_Imagem
        '
        Me.PictureBox_Imagem.Location = New System.Drawing.Point(440, 200)
        Me.PictureBox_Imagem.Name = "PictureBox_Imagem"
        Me.PictureBox_Imagem.Size = New System.Drawing.Size(165, 165)
        Me.PictureBox_Imagem.TabIndex = 12
        Me.PictureBox_Imagem.TabStop = False
        Me.PictureBox_Imagem.Visible = False
        '
        'BT_MAIS_FILTROS
        '
        Me.BT_MAIS_FILTROS.Location = New System.Drawing.Point(776, 29)
        Me.BT_MAIS_FILTROS.Name = "BT_MAIS_FILTROS"
        Me.BT_MAIS_FILTROS.Size = New System.Drawing.Size(80, 24)
        Me.BT_MAIS_FILTROS.TabIndex = 13
        Me.BT_MAIS_FILTROS.Text = "Mais Filtros"
        Me.BT_MAIS_FILTROS.UseVisualStyleBackColor = True
        '
        'BT_INTERROMPER
        '
        Me.BT_INTERROMPER.Enabled = False
        Me.BT_INTERROMPER.Location = New System.Drawing.Point(692, 29)
        Me.BT_INTERROMPER.Name = "BT_INTERROMPER"
        Me.BT_INTERROMPER.Size = New System.Drawing.Size(80, 24)
        Me.BT_INTERROMPER.TabIndex = 14
        Me.BT_INTERROMPER.Text = "Interromper"
        Me.BT_INTERROMPER.UseVisualStyleBackColor = True
        '
        'BT_CONSULTAR
        '
        Me.BT_CONSULTAR.Location = New System.Drawing.Point(608, 29)
        Me.BT_CONSULTAR.Name = "BT_CONSULTAR"
        Me.BT_CONSULTAR.Size = New System.Drawing.Size(80, 24)
        Me.BT_CONSULTAR.TabIndex = 15
        Me.BT_CONSULTAR.Text = "Consultar"
        Me.BT_CONSULTAR.UseVisualStyleBackColor = True
        '
        'CB_GRUPO
        '
        Me.CB_GRUPO.DisplayMember = "NOME"
        Me.CB_GRUPO.FormattingEnabled = True
        Me.CB_GRUPO.Location = New System.Drawing.Point(450, 31)
        Me.CB_GRUPO.Name = "CB_GRUPO"
        Me.CB_GRUPO.Size = New System.Drawing.Size(150, 21)
        Me.CB_GRUPO.TabIndex = 16
        Me.CB_GRUPO.ValueMember = "CODIGO"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(408, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Grupo:"
        '
        'TXT_CODIGO
        '
        Me.TXT_CODIGO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_CODIGO.Location = New System.Drawing.Point(300, 31)
        Me.TXT_CODIGO.Name = "TXT_CODIGO"
        Me.TXT_CODIGO.Size = New System.Drawing.Size(100, 20)
        Me.TXT_CODIGO.TabIndex = 18
        '
        'LBL_CODIGO
        '
        Me.LBL_CODIGO.AutoSize = True
        Me.LBL_CODIGO.Location = New System.Drawing.Point(256, 34)
        Me.LBL_CODIGO.Name = "LBL_CODIGO"
        Me.LBL_CODIGO.Size = New System.Drawing.Size(43, 13)
        Me.LBL_CODIGO.TabIndex = 19
        Me.LBL_CODIGO.Text = "Código:"
        '
        'TXT_PESQUISA
        '
        Me.TXT_PESQUISA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_PESQUISA.Location = New System.Drawing.Point(70, 31)
        Me.TXT_PESQUISA.Name = "TXT_PESQUISA"
        Me.TXT_PESQUISA.Size = New System.Drawing.Size(180, 20)
        Me.TXT_PESQUISA.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Descrição:"
        '
        'CHK_PROMOCAO
        '
        Me.CHK_PROMOCAO.AutoSize = True
        Me.CHK_PROMOCAO.Location = New System.Drawing.Point(268, 57)
        Me.CHK_PROMOCAO.Name = "CHK_PROMOCAO"
        Me.CHK_PROMOCAO.Size = New System.Drawing.Size(116, 17)
        Me.CHK_PROMOCAO.TabIndex = 22
        Me.CHK_PROMOCAO.Text = "Somente Promoções"
        Me.CHK_PROMOCAO.UseVisualStyleBackColor = True
        '
        'OPT_FOTO
        '
        Me.OPT_FOTO.AutoSize = True
        Me.OPT_FOTO.Location = New System.Drawing.Point(179, 56)
        Me.OPT_FOTO.Name = "OPT_FOTO"
        Me.OPT_FOTO.Size = New System.Drawing.Size(75, 17)
        Me.OPT_FOTO.TabIndex = 23
        Me.OPT_FOTO.Text = "Miniaturas"
        Me.OPT_FOTO.UseVisualStyleBackColor = True
        '
        'OPT_MISTO
        '
        Me.OPT_MISTO.AutoSize = True
        Me.OPT_MISTO.Checked = True
        Me.OPT_MISTO.Location = New System.Drawing.Point(123, 56)
        Me.OPT_MISTO.Name = "OPT_MISTO"
        Me.OPT_MISTO.Size = New System.Drawing.Size(50, 17)
        Me.OPT_MISTO.TabIndex = 24
        Me.OPT_MISTO.TabStop = True
        Me.OPT_MISTO.Text = "Misto"
        Me.OPT_MISTO.UseVisualStyleBackColor = True
        '
        'OPT_LISTA
        '
        Me.OPT_LISTA.AutoSize = True
        Me.OPT_LISTA.Location = New System.Drawing.Point(70, 56)
        Me.OPT_LISTA.Name = "OPT_LISTA"
        Me.OPT_LISTA.Size = New System.Drawing.Size(47, 17)
        Me.OPT_LISTA.TabIndex = 25
        Me.OPT_LISTA.Text = "Lista"
        Me.OPT_LISTA.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Exibir:"
        '
        'SplitContainer_BarraInferior
        '
        Me.SplitContainer_BarraInferior.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_BarraInferior.Location = New System.Drawing.Point(1, 90)
        Me.SplitContainer_BarraInferior.Name = "SplitContainer_BarraInferior"
        Me.SplitContainer_BarraInferior.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_BarraInferior.Panel1
        '
        Me.SplitContainer_BarraInferior.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer_BarraInferior.Panel2
        '
        Me.SplitContainer_BarraInferior.Panel2.Controls.Add(Me.PictureBoxBanner)
        Me.SplitContainer_BarraInferior.Size = New System.Drawing.Size(1263, 610)
        Me.SplitContainer_BarraInferior.SplitterDistance = 520
        Me.SplitContainer_BarraInferior.TabIndex = 27
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer5)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer_BarraLateral)
        Me.SplitContainer2.Size = New System.Drawing.Size(1263, 520)
        Me.SplitContainer2.SplitterDistance = 170
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer5.Name = "SplitContainer5"
        Me.SplitContainer5.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.DataGrid_SubCategoria)
        Me.SplitContainer5.Panel1.Controls.Add(Me.LNK_SUB_CATEGORIA)
        Me.SplitContainer5.Panel1.Controls.Add(Me.Label8)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.SplitContainer6)
        Me.SplitContainer5.Size = New System.Drawing.Size(170, 520)
        Me.SplitContainer5.SplitterDistance = 130
        Me.SplitContainer5.TabIndex = 0
        '
        'DataGrid_SubCategoria
        '
        Me.DataGrid_SubCategoria.AllowUserToAddRows = False
        Me.DataGrid_SubCategoria.AllowUserToDeleteRows = False
        Me.DataGrid_SubCategoria.AllowUserToResizeRows = False
        Me.DataGrid_SubCategoria.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGrid_SubCategoria.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid_SubCategoria.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid_SubCategoria.ColumnHeadersVisible = False
        Me.DataGrid_SubCategoria.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NOME_FAMILIA, Me.COD_FAMILIA})
        Me.DataGrid_SubCategoria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_SubCategoria.Location = New System.Drawing.Point(0, 30)
        Me.DataGrid_SubCategoria.MultiSelect = False
        Me.DataGrid_SubCategoria.Name = "DataGrid_SubCategoria"
        Me.DataGrid_SubCategoria.ReadOnly = True
        Me.DataGrid_SubCategoria.RowHeadersVisible = False
        Me.DataGrid_SubCategoria.RowTemplate.Height = 18
        Me.DataGrid_SubCategoria.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_SubCategoria.Size = New System.Drawing.Size(170, 100)
        Me.DataGrid_SubCategoria.TabIndex = 0
        '
        'NOME_FAMILIA
        '
        Me.NOME_FAMILIA.DataPropertyName = "NOME_FAMILIA"
        Me.NOME_FAMILIA.HeaderText = "Sub-Categoria"
        Me.NOME_FAMILIA.Name = "NOME_FAMILIA"
        Me.NOME_FAMILIA.ReadOnly = True
        '
        'COD_FAMILIA
        '
        Me.COD_FAMILIA.DataPropertyName = "COD_FAMILIA"
        Me.COD_FAMILIA.HeaderText = "COD_FAMILIA"
        Me.COD_FAMILIA.Name = "COD_FAMILIA"
        Me.COD_FAMILIA.ReadOnly = True
        Me.COD_FAMILIA.Visible = False
        '
        'LNK_SUB_CATEGORIA
        '
        Me.LNK_SUB_CATEGORIA.Dock = System.Windows.Forms.DockStyle.Top
        Me.LNK_SUB_CATEGORIA.Location = New System.Drawing.Point(0, 15)
        Me.LNK_SUB_CATEGORIA.Name = "LNK_SUB_CATEGORIA"
        Me.LNK_SUB_CATEGORIA.Size = New System.Drawing.Size(170, 15)
        Me.LNK_SUB_CATEGORIA.TabIndex = 1
        Me.LNK_SUB_CATEGORIA.TabStop = True
        Me.LNK_SUB_CATEGORIA.Tag = ""
        Me.LNK_SUB_CATEGORIA.Text = "Remover filtro"
        Me.LNK_SUB_CATEGORIA.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightGray
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Sub-Categorias"
        '
        'SplitContainer6
        '
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer6.Name = "SplitContainer6"
        Me.SplitContainer6.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.Controls.Add(Me.DataGrid_FaixaPreco)
        Me.SplitContainer6.Panel1.Controls.Add(Me.LNK_FAIXA_PRECO)
        Me.SplitContainer6.Panel1.Controls.Add(Me.Label9)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.Controls.Add(Me.SplitContainer7)
        Me.SplitContainer6.Size = New System.Drawing.Size(170, 386)
        Me.SplitContainer6.SplitterDistance = 130
        Me.SplitContainer6.TabIndex = 0
        '
        'DataGrid_FaixaPreco
        '
        Me.DataGrid_FaixaPreco.AllowUserToAddRows = False
        Me.DataGrid_FaixaPreco.AllowUserToDeleteRows = False
        Me.DataGrid_FaixaPreco.AllowUserToResizeRows = False
        Me.DataGrid_FaixaPreco.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGrid_FaixaPreco.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid_FaixaPreco.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid_FaixaPreco.ColumnHeadersVisible = False
        Me.DataGrid_FaixaPreco.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FAIXA_PRECO, Me.ID_PRECO})
        Me.DataGrid_FaixaPreco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_FaixaPreco.Location = New System.Drawing.Point(0, 30)
        Me.DataGrid_FaixaPreco.MultiSelect = False
        Me.DataGrid_FaixaPreco.Name = "DataGrid_FaixaPreco"
        Me.DataGrid_FaixaPreco.ReadOnly = True
        Me.DataGrid_FaixaPreco.RowHeadersVisible = False
        Me.DataGrid_FaixaPreco.RowTemplate.Height = 18
        Me.DataGrid_FaixaPreco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_FaixaPreco.Size = New System.Drawing.Size(170, 100)
        Me.DataGrid_FaixaPreco.TabIndex = 0
        '
        'FAIXA_PRECO
        '
        Me.FAIXA_PRECO.DataPropertyName = "FAIXA_PRECO"
        Me.FAIXA_PRECO.HeaderText = "Faixa de Preço"
        Me.FAIXA_PRECO.Name = "FAIXA_PRECO"
        Me.FAIXA_PRECO.ReadOnly = True
        '
        'ID_PRECO
        '
        Me.ID_PRECO.DataPropertyName = "ID_PRECO"
        Me.ID_PRECO.HeaderText = "ID_PRECO"
        Me.ID_PRECO.Name = "ID_PRECO"
        Me.ID_PRECO.ReadOnly = True
        Me.ID_PRECO.Visible = False
        '
        'LNK_FAIXA_PRECO
        '
        Me.LNK_FAIXA_PRECO.Dock = System.Windows.Forms.DockStyle.Top
        Me.LNK_FAIXA_PRECO.Location = New System.Drawing.Point(0, 15)
        Me.LNK_FAIXA_PRECO.Name = "LNK_FAIXA_PRECO"
        Me.LNK_FAIXA_PRECO.Size = New System.Drawing.Size(170, 15)
        Me.LNK_FAIXA_PRECO.TabIndex = 1
        Me.LNK_FAIXA_PRECO.TabStop = True
        Me.LNK_FAIXA_PRECO.Tag = ""
        Me.LNK_FAIXA_PRECO.Text = "Remover filtro"
        Me.LNK_FAIXA_PRECO.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightGray
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Faixa de Preço"
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer7.Name = "SplitContainer7"
        Me.SplitContainer7.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.DataGrid_Fabricante)
        Me.SplitContainer7.Panel1.Controls.Add(Me.LNK_GRUPOS)
        Me.SplitContainer7.Panel1.Controls.Add(Me.Label10)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.Controls.Add(Me.DataGrid_Marcas)
        Me.SplitContainer7.Panel2.Controls.Add(Me.LNK_MARCAS)
        Me.SplitContainer7.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer7.Size = New System.Drawing.Size(170, 252)
        Me.SplitContainer7.SplitterDistance = 124
        Me.SplitContainer7.TabIndex = 0
        '
        'DataGrid_Fabricante
        '
        Me.DataGrid_Fabricante.AllowUserToAddRows = False
        Me.DataGrid_Fabricante.AllowUserToDeleteRows = False
        Me.DataGrid_Fabricante.AllowUserToResizeRows = False
        Me.DataGrid_Fabricante.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGrid_Fabricante.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid_Fabricante.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid_Fabricante.ColumnHeadersVisible = False
        Me.DataGrid_Fabricante.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NOME_FABRICANTE, Me.SIGLA_FABRICANTE})
        Me.DataGrid_Fabricante.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_Fabricante.Location = New System.Drawing.Point(0, 30)
        Me.DataGrid_Fabricante.MultiSelect = False
        Me.DataGrid_Fabricante.Name = "DataGrid_Fabricante"
        Me.DataGrid_Fabricante.ReadOnly = True
        Me.DataGrid_Fabricante.RowHeadersVisible = False
        Me.DataGrid_Fabricante.RowTemplate.Height = 18
        Me.DataGrid_Fabricante.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_Fabricante.Size = New System.Drawing.Size(170, 94)
        Me.DataGrid_Fabricante.TabIndex = 0
        '
        'NOME_FABRICANTE
        '
        Me.NOME_FABRICANTE.DataPropertyName = "NOME_FABRICANTE"
        Me.NOME_FABRICANTE.HeaderText = "Fabricante"
        Me.NOME_FABRICANTE.Name = "NOME_FABRICANTE"
        Me.NOME_FABRICANTE.ReadOnly = True
        '
        'SIGLA_FABRICANTE
        '
        Me.SIGLA_FABRICANTE.DataPropertyName = "SIGLA_FABRICANTE"
        Me.SIGLA_FABRICANTE.HeaderText = "SIGLA_FABRICANTE"
        Me.SIGLA_FABRICANTE.Name = "SIGLA_FABRICANTE"
        Me.SIGLA_FABRICANTE.ReadOnly = True
        Me.SIGLA_FABRICANTE.Visible = False
        '
        'LNK_GRUPOS
        '
        Me.LNK_GRUPOS.Dock = System.Windows.Forms.DockStyle.Top
        Me.LNK_GRUPOS.Location = New System.Drawing.Point(0, 15)
        Me.LNK_GRUPOS.Name = "LNK_GRUPOS"
        Me.LNK_GRUPOS.Size = New System.Drawing.Size(170, 15)
        Me.LNK_GRUPOS.TabIndex = 1
        Me.LNK_GRUPOS.TabStop = True
        Me.LNK_GRUPOS.Tag = ""
        Me.LNK_GRUPOS.Text = "Remover filtro"
        Me.LNK_GRUPOS.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightGray
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(170, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Fabricantes"
        '
        'DataGrid_Marcas
        '
        Me.DataGrid_Marcas.AllowUserToAddRows = False
        Me.DataGrid_Marcas.AllowUserToDeleteRows = False
        Me.DataGrid_Marcas.AllowUserToResizeRows = False
        Me.DataGrid_Marcas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGrid_Marcas.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid_Marcas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid_Marcas.ColumnHeadersVisible = False
        Me.DataGrid_Marcas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NOME_MARCA, Me.MARCA})
        Me.DataGrid_Marcas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid_Marcas.Location = New System.Drawing.Point(0, 30)
        Me.DataGrid_Marcas.MultiSelect = False
        Me.DataGrid_Marcas.Name = "DataGrid_Marcas"
        Me.DataGrid_Marcas.ReadOnly = True
        Me.DataGrid_Marcas.RowHeadersVisible = False
        Me.DataGrid_Marcas.RowTemplate.Height = 18
        Me.DataGrid_Marcas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid_Marcas.Size = New System.Drawing.Size(170, 94)
        Me.DataGrid_Marcas.TabIndex = 0
        '
        'NOME_MARCA
        '
        Me.NOME_MARCA.DataPropertyName = "NOME_MARCA"
        Me.NOME_MARCA.HeaderText = "Marca"
        Me.NOME_MARCA.Name = "NOME_MARCA"
        Me.NOME_MARCA.ReadOnly = True
        '
        'MARCA
        '
        Me.MARCA.DataPropertyName = "MARCA"
        Me.MARCA.HeaderText = "MARCA"
        Me.MARCA.Name = "MARCA"
        Me.MARCA.ReadOnly = True
        Me.MARCA.Visible = False
        '
        'LNK_MARCAS
        '
        Me.LNK_MARCAS.Dock = System.Windows.Forms.DockStyle.Top
        Me.LNK_MARCAS.Location = New System.Drawing.Point(0, 15)
        Me.LNK_MARCAS.Name = "LNK_MARCAS"
        Me.LNK_MARCAS.Size = New System.Drawing.Size(170, 15)
        Me.LNK_MARCAS.TabIndex = 1
        Me.LNK_MARCAS.TabStop = True
        Me.LNK_MARCAS.Tag = ""
        Me.LNK_MARCAS.Text = "Remover filtro"
        Me.LNK_MARCAS.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightGray
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(170, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Marcas"
        '
        'SplitContainer_BarraLateral
        '
        Me.SplitContainer_BarraLateral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_BarraLateral.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer_BarraLateral.Panel2MinSize = 400
        Me.SplitContainer_BarraLateral.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_BarraLateral.Name = "SplitContainer_BarraLateral"
        '
        'SplitContainer_BarraLateral.Panel1
        '
        Me.SplitContainer_BarraLateral.Panel1.Controls.Add(Me.Panel_Destaque)
        Me.SplitContainer_BarraLateral.Panel1.Controls.Add(Me.LBL_INFO)
        Me.SplitContainer_BarraLateral.Panel1.Controls.Add(Me.ListView_Imagens)
        Me.SplitContainer_BarraLateral.Panel1.Controls.Add(Me.DataGridView_Consulta)
        '
        'SplitContainer_BarraLateral.Panel2
        '
        Me.SplitContainer_BarraLateral.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer_BarraLateral.Size = New System.Drawing.Size(1089, 520)
        Me.SplitContainer_BarraLateral.SplitterDistance = 520
        Me.SplitContainer_BarraLateral.TabIndex = 0
        '
        'Panel_Destaque
        '
        Me.Panel_Destaque.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Destaque.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Destaque.Name = "Panel_Destaque"
        Me.Panel_Destaque.Size = New System.Drawing.Size(520, 520)
        Me.Panel_Destaque.TabIndex = 0
        Me.Panel_Destaque.Visible = False
        '
        'LBL_INFO
        '
        Me.LBL_INFO.BackColor = System.Drawing.Color.White
        Me.LBL_INFO.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INFO.Location = New System.Drawing.Point(25, 150)
        Me.LBL_INFO.Name = "LBL_INFO"
        Me.LBL_INFO.Size = New System.Drawing.Size(470, 100)
        Me.LBL_INFO.TabIndex = 1
        Me.LBL_INFO.Text = "Nenhum produto encontrado com esse critério de pesquisa"
        Me.LBL_INFO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBL_INFO.Visible = False
        '
        'ListView_Imagens
        '
        Me.ListView_Imagens.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Imagens.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView_Imagens.ContextMenuStrip = Me.ContextMenuConsulta
        Me.ListView_Imagens.HideSelection = False
        Me.ListView_Imagens.LargeImageList = Me.ImageList1
        Me.ListView_Imagens.Location = New System.Drawing.Point(0, 0)
        Me.ListView_Imagens.MultiSelect = False
        Me.ListView_Imagens.Name = "ListView_Imagens"
        Me.ListView_Imagens.Size = New System.Drawing.Size(520, 520)
        Me.ListView_Imagens.TabIndex = 2
        Me.ListView_Imagens.UseCompatibleStateImageBehavior = False
        Me.ListView_Imagens.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Descrição"
        Me.ColumnHeader1.Width = 400
        '
        'DataGridView_Consulta
        '
        Me.DataGridView_Consulta.AllowUserToAddRows = False
        Me.DataGridView_Consulta.AllowUserToDeleteRows = False
        Me.DataGridView_Consulta.AllowUserToOrderColumns = True
        Me.DataGridView_Consulta.AllowUserToResizeRows = False
        Me.DataGridView_Consulta.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Consulta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Consulta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IMAGEM_ITEM_CONSULTA, Me.ICONE_COMPONENTE, Me.CHK_MOSTRA_ITEM, Me.GRUPO, Me.SIGLA_LINHA, Me.CODIGO, Me.NOME, Me.UNIDADE, Me.PRECO, Me.PROMOCAO, Me.SALDO, Me.APLICACAO, Me.NCM, Me.PATH_IMAGEM, Me.MVA, Me.CEST, Me.REF_ACESSO, Me.EMBALAGEM_VENDA, Me.MARCAS, Me.PERC_IPI, Me.BLOQ_PED, Me.MOTIVO_BLOQ_PED, Me.COD_INTERNO, Me.COMPONENTE, Me.MATCH, Me.DT_PRECO, Me.PERC_ST})
        Me.DataGridView_Consulta.ContextMenuStrip = Me.ContextMenuConsulta
        Me.DataGridView_Consulta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Consulta.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView_Consulta.MultiSelect = False
        Me.DataGridView_Consulta.Name = "DataGridView_Consulta"
        Me.DataGridView_Consulta.ReadOnly = True
        Me.DataGridView_Consulta.RowHeadersVisible = False
        Me.DataGridView_Consulta.RowTemplate.Height = 18
        Me.DataGridView_Consulta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Consulta.Size = New System.Drawing.Size(520, 520)
        Me.DataGridView_Consulta.TabIndex = 3
        '
        'IMAGEM_ITEM_CONSULTA
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = Nothing
        Me.IMAGEM_ITEM_CONSULTA.DefaultCellStyle = DataGridViewCellStyle1
        Me.IMAGEM_ITEM_CONSULTA.HeaderText = ""
        Me.IMAGEM_ITEM_CONSULTA.Name = "IMAGEM_ITEM_CONSULTA"
        Me.IMAGEM_ITEM_CONSULTA.ReadOnly = True
        Me.IMAGEM_ITEM_CONSULTA.Width = 60
        '
        'ICONE_COMPONENTE
        '
        Me.ICONE_COMPONENTE.DataPropertyName = "ICONE_COMPONENTE"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = Nothing
        Me.ICONE_COMPONENTE.DefaultCellStyle = DataGridViewCellStyle2
        Me.ICONE_COMPONENTE.HeaderText = ""
        Me.ICONE_COMPONENTE.Name = "ICONE_COMPONENTE"
        Me.ICONE_COMPONENTE.ReadOnly = True
        Me.ICONE_COMPONENTE.ToolTipText = "Componentes"
        Me.ICONE_COMPONENTE.Width = 25
        '
        'CHK_MOSTRA_ITEM
        '
        Me.CHK_MOSTRA_ITEM.DataPropertyName = "CHK_MOSTRA_ITEM"
        Me.CHK_MOSTRA_ITEM.HeaderText = "CHK_MOSTRA_ITEM"
        Me.CHK_MOSTRA_ITEM.Name = "CHK_MOSTRA_ITEM"
        Me.CHK_MOSTRA_ITEM.ReadOnly = True
        Me.CHK_MOSTRA_ITEM.Visible = False
        '
        'GRUPO
        '
        Me.GRUPO.DataPropertyName = "GRUPO"
        Me.GRUPO.HeaderText = "Grupo"
        Me.GRUPO.Name = "GRUPO"
        Me.GRUPO.ReadOnly = True
        Me.GRUPO.Width = 50
        '
        'SIGLA_LINHA
        '
        Me.SIGLA_LINHA.DataPropertyName = "SIGLA_LINHA"
        Me.SIGLA_LINHA.HeaderText = "Linha"
        Me.SIGLA_LINHA.Name = "SIGLA_LINHA"
        Me.SIGLA_LINHA.ReadOnly = True
        Me.SIGLA_LINHA.Visible = False
        Me.SIGLA_LINHA.Width = 50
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
        Me.NOME.Width = 250
        '
        'UNIDADE
        '
        Me.UNIDADE.DataPropertyName = "UNIDADE"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNIDADE.DefaultCellStyle = DataGridViewCellStyle3
        Me.UNIDADE.HeaderText = "Un."
        Me.UNIDADE.Name = "UNIDADE"
        Me.UNIDADE.ReadOnly = True
        Me.UNIDADE.Width = 35
        '
        'PRECO
        '
        Me.PRECO.DataPropertyName = "PRECO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.PRECO.DefaultCellStyle = DataGridViewCellStyle4
        Me.PRECO.HeaderText = "Preço"
        Me.PRECO.Name = "PRECO"
        Me.PRECO.ReadOnly = True
        Me.PRECO.Width = 70
        '
        'PROMOCAO
        '
        Me.PROMOCAO.DataPropertyName = "PROMOCAO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.PROMOCAO.DefaultCellStyle = DataGridViewCellStyle5
        Me.PROMOCAO.HeaderText = "Promoção"
        Me.PROMOCAO.Name = "PROMOCAO"
        Me.PROMOCAO.ReadOnly = True
        Me.PROMOCAO.Width = 70
        '
        'SALDO
        '
        Me.SALDO.DataPropertyName = "SALDO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SALDO.DefaultCellStyle = DataGridViewCellStyle6
        Me.SALDO.HeaderText = "Saldo"
        Me.SALDO.Name = "SALDO"
        Me.SALDO.ReadOnly = True
        Me.SALDO.Width = 50
        '
        'APLICACAO
        '
        Me.APLICACAO.DataPropertyName = "APLICACAO"
        Me.APLICACAO.HeaderText = "Aplicação"
        Me.APLICACAO.Name = "APLICACAO"
        Me.APLICACAO.ReadOnly = True
        Me.APLICACAO.Width = 250
        '
        'NCM
        '
        Me.NCM.DataPropertyName = "NCM"
        Me.NCM.HeaderText = "NCM"
        Me.NCM.Name = "NCM"
        Me.NCM.ReadOnly = True
        Me.NCM.Width = 70
        '
        'PATH_IMAGEM
        '
        Me.PATH_IMAGEM.DataPropertyName = "PATH_IMAGEM"
        Me.PATH_IMAGEM.HeaderText = "PATH_IMAGEM"
        Me.PATH_IMAGEM.Name = "PATH_IMAGEM"
        Me.PATH_IMAGEM.ReadOnly = True
        Me.PATH_IMAGEM.Visible = False
        '
        'MVA
        '
        Me.MVA.DataPropertyName = "MVA"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MVA.DefaultCellStyle = DataGridViewCellStyle7
        Me.MVA.HeaderText = "MVA"
        Me.MVA.Name = "MVA"
        Me.MVA.ReadOnly = True
        Me.MVA.Width = 45
        '
        'CEST
        '
        Me.CEST.DataPropertyName = "CEST"
        Me.CEST.HeaderText = "CEST"
        Me.CEST.Name = "CEST"
        Me.CEST.ReadOnly = True
        Me.CEST.Visible = False
        Me.CEST.Width = 60
        '
        'REF_ACESSO
        '
        Me.REF_ACESSO.DataPropertyName = "REF_ACESSO"
        Me.REF_ACESSO.HeaderText = "Ref. Acesso"
        Me.REF_ACESSO.Name = "REF_ACESSO"
        Me.REF_ACESSO.ReadOnly = True
        Me.REF_ACESSO.Visible = False
        Me.REF_ACESSO.Width = 80
        '
        'EMBALAGEM_VENDA
        '
        Me.EMBALAGEM_VENDA.DataPropertyName = "EMBALAGEM_VENDA"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EMBALAGEM_VENDA.DefaultCellStyle = DataGridViewCellStyle8
        Me.EMBALAGEM_VENDA.HeaderText = "Emb."
        Me.EMBALAGEM_VENDA.Name = "EMBALAGEM_VENDA"
        Me.EMBALAGEM_VENDA.ReadOnly = True
        Me.EMBALAGEM_VENDA.Visible = False
        Me.EMBALAGEM_VENDA.Width = 45
        '
        'MARCAS
        '
        Me.MARCAS.DataPropertyName = "MARCAS"
        Me.MARCAS.HeaderText = "Marcas"
        Me.MARCAS.Name = "MARCAS"
        Me.MARCAS.ReadOnly = True
        Me.MARCAS.Visible = False
        '
        'PERC_IPI
        '
        Me.PERC_IPI.DataPropertyName = "PERC_IPI"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PERC_IPI.DefaultCellStyle = DataGridViewCellStyle9
        Me.PERC_IPI.HeaderText = "% IPI"
        Me.PERC_IPI.Name = "PERC_IPI"
        Me.PERC_IPI.ReadOnly = True
        Me.PERC_IPI.Visible = False
        Me.PERC_IPI.Width = 45
        '
        'BLOQ_PED
        '
        Me.BLOQ_PED.DataPropertyName = "BLOQ_PED"
        Me.BLOQ_PED.HeaderText = "BLOQ_PED"
        Me.BLOQ_PED.Name = "BLOQ_PED"
        Me.BLOQ_PED.ReadOnly = True
        Me.BLOQ_PED.Visible = False
        '
        'MOTIVO_BLOQ_PED
        '
        Me.MOTIVO_BLOQ_PED.DataPropertyName = "MOTIVO_BLOQ_PED"
        Me.MOTIVO_BLOQ_PED.HeaderText = "MOTIVO_BLOQ_PED"
        Me.MOTIVO_BLOQ_PED.Name = "MOTIVO_BLOQ_PED"
        Me.MOTIVO_BLOQ_PED.ReadOnly = True
        Me.MOTIVO_BLOQ_PED.Visible = False
        '
        'COD_INTERNO
        '
        Me.COD_INTERNO.DataPropertyName = "COD_INTERNO"
        Me.COD_INTERNO.HeaderText = "Cód. Interno"
        Me.COD_INTERNO.Name = "COD_INTERNO"
        Me.COD_INTERNO.ReadOnly = True
        Me.COD_INTERNO.Width = 70
        '
        'COMPONENTE
        '
        Me.COMPONENTE.DataPropertyName = "COMPONENTE"
        Me.COMPONENTE.HeaderText = "COMPONENTE"
        Me.COMPONENTE.Name = "COMPONENTE"
        Me.COMPONENTE.ReadOnly = True
        Me.COMPONENTE.Visible = False
        '
        'MATCH
        '
        Me.MATCH.DataPropertyName = "MATCH"
        Me.MATCH.HeaderText = "MATCH"
        Me.MATCH.Name = "MATCH"
        Me.MATCH.ReadOnly = True
        Me.MATCH.Visible = False
        '
        'DT_PRECO
        '
        Me.DT_PRECO.DataPropertyName = "DT_PRECO"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "d"
        Me.DT_PRECO.DefaultCellStyle = DataGridViewCellStyle10
        Me.DT_PRECO.HeaderText = "Dt. Preço"
        Me.DT_PRECO.Name = "DT_PRECO"
        Me.DT_PRECO.ReadOnly = True
        Me.DT_PRECO.Visible = False
        Me.DT_PRECO.Width = 75
        '
        'PERC_ST
        '
        Me.PERC_ST.DataPropertyName = "PERC_ST"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PERC_ST.DefaultCellStyle = DataGridViewCellStyle11
        Me.PERC_ST.HeaderText = "% ST"
        Me.PERC_ST.Name = "PERC_ST"
        Me.PERC_ST.ReadOnly = True
        Me.PERC_ST.Width = 45
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SplitContainer1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(1, -5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(563, 525)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer_Imagem_Aplicacao)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView_Pedido)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Size = New System.Drawing.Size(557, 506)
        Me.SplitContainer1.SplitterDistance = 386
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer_Imagem_Aplicacao
        '
        Me.SplitContainer_Imagem_Aplicacao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Imagem_Aplicacao.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_Imagem_Aplicacao.Name = "SplitContainer_Imagem_Aplicacao"
        Me.SplitContainer_Imagem_Aplicacao.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Imagem_Aplicacao.Panel1
        '
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.LabelTituloCodigo)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.TXT_COD_USER)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.TXT_COD_ITEM)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.TXT_GRUPO)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.PictureBoxComponente)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.Label16)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.PictureBoxOpinioes)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.LBL_VOTOS)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.ListView_Misto)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.DataGridViewSaldo)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        '
        'SplitContainer_Imagem_Aplicacao.Panel2
        '
        Me.SplitContainer_Imagem_Aplicacao.Panel2.Controls.Add(Me.SplitContainer_Aplicacao_Equiv)
        Me.SplitContainer_Imagem_Aplicacao.Size = New System.Drawing.Size(557, 386)
        Me.SplitContainer_Imagem_Aplicacao.SplitterDistance = 232
        Me.SplitContainer_Imagem_Aplicacao.TabIndex = 0
        '
        'LabelTituloCodigo
        '
        Me.LabelTituloCodigo.AutoSize = True
        Me.LabelTituloCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTituloCodigo.Location = New System.Drawing.Point(3, 6)
        Me.LabelTituloCodigo.Name = "LabelTituloCodigo"
        Me.LabelTituloCodigo.Size = New System.Drawing.Size(47, 13)
        Me.LabelTituloCodigo.TabIndex = 0
        Me.LabelTituloCodigo.Text = "Código:"
        '
        'TXT_COD_USER
        '
        Me.TXT_COD_USER.BackColor = System.Drawing.Color.White
        Me.TXT_COD_USER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_COD_USER.Location = New System.Drawing.Point(127, 3)
        Me.TXT_COD_USER.Name = "TXT_COD_USER"
        Me.TXT_COD_USER.ReadOnly = True
        Me.TXT_COD_USER.Size = New System.Drawing.Size(150, 20)
        Me.TXT_COD_USER.TabIndex = 1
        '
        'TXT_COD_ITEM
        '
        Me.TXT_COD_ITEM.Location = New System.Drawing.Point(112, 3)
        Me.TXT_COD_ITEM.Name = "TXT_COD_ITEM"
        Me.TXT_COD_ITEM.Size = New System.Drawing.Size(60, 20)
        Me.TXT_COD_ITEM.TabIndex = 2
        Me.TXT_COD_ITEM.Visible = False
        '
        'TXT_GRUPO
        '
        Me.TXT_GRUPO.Location = New System.Drawing.Point(176, 3)
        Me.TXT_GRUPO.Name = "TXT_GRUPO"
        Me.TXT_GRUPO.Size = New System.Drawing.Size(40, 20)
        Me.TXT_GRUPO.TabIndex = 3
        Me.TXT_GRUPO.Visible = False
        '
        'PictureBoxComponente
        '
        Me.PictureBoxComponente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxComponente.Image = CType(resources.GetObject("PictureBoxComponente.Image"), System.Drawing.Image)
        Me.PictureBoxComponente.Location = New System.Drawing.Point(283, 1)
        Me.PictureBoxComponente.Name = "PictureBoxComponente"
        Me.PictureBoxComponente.Size = New System.Drawing.Size(24, 24)
        Me.PictureBoxComponente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxComponente.TabIndex = 4
        Me.PictureBoxComponente.TabStop = False
        Me.PictureBoxComponente.Visible = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxComponente, "Mostrar os componentes do item")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Opiniões:"
        '
        'PictureBoxOpinioes
        '
        Me.PictureBoxOpinioes.Image = My.Resources.Resources.rating0star
        Me.PictureBoxOpinioes.Location = New System.Drawing.Point(57, 28)
        Me.PictureBoxOpinioes.Name = "PictureBoxOpinioes"
        Me.PictureBoxOpinioes.Size = New System.Drawing.Size(80, 16)
        Me.PictureBoxOpinioes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxOpinioes.TabIndex = 6
        Me.PictureBoxOpinioes.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxOpinioes, "Opiniões sobre o item")
        '
        'LBL_VOTOS
        '
        Me.LBL_VOTOS.AutoSize = True
        Me.LBL_VOTOS.Location = New System.Drawing.Point(142, 30)
        Me.LBL_VOTOS.Name = "LBL_VOTOS"
        Me.LBL_VOTOS.Size = New System.Drawing.Size(97, 13)
        Me.LBL_VOTOS.TabIndex = 7
        Me.LBL_VOTOS.Text = "Nenhuma Avaliação"
        '
        'ListView_Misto
        '
        Me.ListView_Misto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Misto.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.ListView_Misto.HideSelection = False
        Me.ListView_Misto.Location = New System.Drawing.Point(3, 48)
        Me.ListView_Misto.MultiSelect = False
        Me.ListView_Misto.Name = "ListView_Misto"
        Me.ListView_Misto.Size = New System.Drawing.Size(420, 152)
        Me.ListView_Misto.TabIndex = 8
        Me.ListView_Misto.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 160
        '
        'DataGridViewSaldo
        '
        Me.DataGridViewSaldo.AllowUserToAddRows = False
        Me.DataGridViewSaldo.AllowUserToDeleteRows = False
        Me.DataGridViewSaldo.AllowUserToOrderColumns = True
        Me.DataGridViewSaldo.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewSaldo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewSaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewSaldo.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewSaldo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewSaldo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewSaldo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COL_FILIAL_SALDO, Me.COL_SALDO})
        Me.DataGridViewSaldo.Location = New System.Drawing.Point(427, 48)
        Me.DataGridViewSaldo.MultiSelect = False
        Me.DataGridViewSaldo.Name = "DataGridViewSaldo"
        Me.DataGridViewSaldo.ReadOnly = True
        Me.DataGridViewSaldo.RowHeadersVisible = False
        Me.DataGridViewSaldo.RowTemplate.Height = 18
        Me.DataGridViewSaldo.Size = New System.Drawing.Size(127, 152)
        Me.DataGridViewSaldo.TabIndex = 9
        Me.DataGridViewSaldo.Visible = False
        '
        'COL_FILIAL_SALDO
        '
        Me.COL_FILIAL_SALDO.DataPropertyName = "COL_FILIAL_SALDO"
        Me.COL_FILIAL_SALDO.HeaderText = "Filial"
        Me.COL_FILIAL_SALDO.Name = "COL_FILIAL_SALDO"
        Me.COL_FILIAL_SALDO.ReadOnly = True
        Me.COL_FILIAL_SALDO.Width = 60
        '
        'COL_SALDO
        '
        Me.COL_SALDO.DataPropertyName = "COL_SALDO"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COL_SALDO.DefaultCellStyle = DataGridViewCellStyle13
        Me.COL_SALDO.HeaderText = "Saldo"
        Me.COL_SALDO.Name = "COL_SALDO"
        Me.COL_SALDO.ReadOnly = True
        Me.COL_SALDO.Width = 55
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbl_quantidade)
        Me.FlowLayoutPanel1.Controls.Add(Me.BT_DIMINUI)
        Me.FlowLayoutPanel1.Controls.Add(Me.TXT_QUANTIDADE)
        Me.FlowLayoutPanel1.Controls.Add(Me.BT_AUMENTA)
        Me.FlowLayoutPanel1.Controls.Add(Me.BT_EXCLUIR)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 203)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(551, 28)
        Me.FlowLayoutPanel1.TabIndex = 10
        '
        'lbl_quantidade
        '
        Me.lbl_quantidade.AutoSize = True
        Me.lbl_quantidade.Location = New System.Drawing.Point(3, 6)
        Me.lbl_quantidade.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbl_quantidade.Name = "lbl_quantidade"
        Me.lbl_quantidade.Size = New System.Drawing.Size(65, 13)
        Me.lbl_quantidade.TabIndex = 0
        Me.lbl_quantidade.Text = "Quantidade:"
        '
        'BT_DIMINUI
        '
        Me.BT_DIMINUI.Location = New System.Drawing.Point(74, 3)
        Me.BT_DIMINUI.Name = "BT_DIMINUI"
        Me.BT_DIMINUI.Size = New System.Drawing.Size(25, 22)
        Me.BT_DIMINUI.TabIndex = 1
        Me.BT_DIMINUI.Text = "-"
        Me.BT_DIMINUI.UseVisualStyleBackColor = True
        '
        'TXT_QUANTIDADE
        '
        Me.TXT_QUANTIDADE.Location = New System.Drawing.Point(105, 4)
        Me.TXT_QUANTIDADE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.TXT_QUANTIDADE.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.TXT_QUANTIDADE.Name = "TXT_QUANTIDADE"
        Me.TXT_QUANTIDADE.Size = New System.Drawing.Size(60, 20)
        Me.TXT_QUANTIDADE.TabIndex = 2
        Me.TXT_QUANTIDADE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BT_AUMENTA
        '
        Me.BT_AUMENTA.Location = New System.Drawing.Point(171, 3)
        Me.BT_AUMENTA.Name = "BT_AUMENTA"
        Me.BT_AUMENTA.Size = New System.Drawing.Size(25, 22)
        Me.BT_AUMENTA.TabIndex = 3
        Me.BT_AUMENTA.Text = "+"
        Me.BT_AUMENTA.UseVisualStyleBackColor = True
        '
        'BT_EXCLUIR
        '
        Me.BT_EXCLUIR.Image = My.Resources.Resources.Delete2
        Me.BT_EXCLUIR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BT_EXCLUIR.Location = New System.Drawing.Point(202, 3)
        Me.BT_EXCLUIR.Name = "BT_EXCLUIR"
        Me.BT_EXCLUIR.Size = New System.Drawing.Size(80, 22)
        Me.BT_EXCLUIR.TabIndex = 4
        Me.BT_EXCLUIR.Text = "Remover"
        Me.BT_EXCLUIR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BT_EXCLUIR.UseVisualStyleBackColor = True
        '
        'SplitContainer_Aplicacao_Equiv
        '
        Me.SplitContainer_Aplicacao_Equiv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Aplicacao_Equiv.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_Aplicacao_Equiv.Name = "SplitContainer_Aplicacao_Equiv"
        Me.SplitContainer_Aplicacao_Equiv.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Aplicacao_Equiv.Panel1
        '
        Me.SplitContainer_Aplicacao_Equiv.Panel1.Controls.Add(Me.Panel_Aplic_PrecoQtd)
        Me.SplitContainer_Aplicacao_Equiv.Panel1.Controls.Add(Me.LBL_APLICACAO)
        '
        'SplitContainer_Aplicacao_Equiv.Panel2
        '
        Me.SplitContainer_Aplicacao_Equiv.Panel2.Controls.Add(Me.SplitContainer_Equiv_Originais)
        Me.SplitContainer_Aplicacao_Equiv.Size = New System.Drawing.Size(557, 150)
        Me.SplitContainer_Aplicacao_Equiv.SplitterDistance = 70
        Me.SplitContainer_Aplicacao_Equiv.TabIndex = 0
        '
        'Panel_Aplic_PrecoQtd
        '
        Me.Panel_Aplic_PrecoQtd.Controls.Add(Me.DataGridViewEmbalagem)
        Me.Panel_Aplic_PrecoQtd.Controls.Add(Me.LBL_APLIC)
        Me.Panel_Aplic_PrecoQtd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Aplic_PrecoQtd.Location = New System.Drawing.Point(0, 15)
        Me.Panel_Aplic_PrecoQtd.Name = "Panel_Aplic_PrecoQtd"
        Me.Panel_Aplic_PrecoQtd.Size = New System.Drawing.Size(557, 55)
        Me.Panel_Aplic_PrecoQtd.TabIndex = 0
        '
        'DataGridViewEmbalagem
        '
        Me.DataGridViewEmbalagem.AllowUserToAddRows = False
        Me.DataGridViewEmbalagem.AllowUserToDeleteRows = False
        Me.DataGridViewEmbalagem.AllowUserToOrderColumns = True
        Me.DataGridViewEmbalagem.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewEmbalagem.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewEmbalagem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewEmbalagem.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewEmbalagem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewEmbalagem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewEmbalagem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COL_EMBALAGEM, Me.COL_PRECO_EMBALAGEM})
        Me.DataGridViewEmbalagem.Location = New System.Drawing.Point(400, 0)
        Me.DataGridViewEmbalagem.MultiSelect = False
        Me.DataGridViewEmbalagem.Name = "DataGridViewEmbalagem"
        Me.DataGridViewEmbalagem.ReadOnly = True
        Me.DataGridViewEmbalagem.RowHeadersVisible = False
        Me.DataGridViewEmbalagem.RowTemplate.Height = 18
        Me.DataGridViewEmbalagem.Size = New System.Drawing.Size(157, 55)
        Me.DataGridViewEmbalagem.TabIndex = 0
        Me.DataGridViewEmbalagem.Visible = False
        '
        'COL_EMBALAGEM
        '
        Me.COL_EMBALAGEM.DataPropertyName = "COL_EMBALAGEM"
        Me.COL_EMBALAGEM.HeaderText = "Qt a partir"
        Me.COL_EMBALAGEM.Name = "COL_EMBALAGEM"
        Me.COL_EMBALAGEM.ReadOnly = True
        Me.COL_EMBALAGEM.Width = 78
        '
        'COL_PRECO_EMBALAGEM
        '
        Me.COL_PRECO_EMBALAGEM.DataPropertyName = "COL_PRECO_EMBALAGEM"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.COL_PRECO_EMBALAGEM.DefaultCellStyle = DataGridViewCellStyle15
        Me.COL_PRECO_EMBALAGEM.HeaderText = "Preço"
        Me.COL_PRECO_EMBALAGEM.Name = "COL_PRECO_EMBALAGEM"
        Me.COL_PRECO_EMBALAGEM.ReadOnly = True
        Me.COL_PRECO_EMBALAGEM.Width = 75
        '
        'LBL_APLIC
        '
        Me.LBL_APLIC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_APLIC.BackColor = System.Drawing.Color.White
        Me.LBL_APLIC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LBL_APLIC.Location = New System.Drawing.Point(0, 0)
        Me.LBL_APLIC.Name = "LBL_APLIC"
        Me.LBL_APLIC.ReadOnly = True
        Me.LBL_APLIC.Size = New System.Drawing.Size(557, 55)
        Me.LBL_APLIC.TabIndex = 1
        Me.LBL_APLIC.Text = ""
        '
        'LBL_APLICACAO
        '
        Me.LBL_APLICACAO.BackColor = System.Drawing.Color.LightGray
        Me.LBL_APLICACAO.Dock = System.Windows.Forms.DockStyle.Top
        Me.LBL_APLICACAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_APLICACAO.Location = New System.Drawing.Point(0, 0)
        Me.LBL_APLICACAO.Name = "LBL_APLICACAO"
        Me.LBL_APLICACAO.Size = New System.Drawing.Size(557, 15)
        Me.LBL_APLICACAO.TabIndex = 1
        Me.LBL_APLICACAO.Text = "Aplicações"
        '
        'SplitContainer_Equiv_Originais
        '
        Me.SplitContainer_Equiv_Originais.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Equiv_Originais.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_Equiv_Originais.Name = "SplitContainer_Equiv_Originais"
        '
        'SplitContainer_Equiv_Originais.Panel1
        '
        Me.SplitContainer_Equiv_Originais.Panel1.Controls.Add(Me.DataGridView_Equiv)
        '
        'SplitContainer_Equiv_Originais.Panel2
        '
        Me.SplitContainer_Equiv_Originais.Panel2.Controls.Add(Me.DataGridView_Originais)
        Me.SplitContainer_Equiv_Originais.Size = New System.Drawing.Size(557, 76)
        Me.SplitContainer_Equiv_Originais.SplitterDistance = 380
        Me.SplitContainer_Equiv_Originais.TabIndex = 0
        '
        'DataGridView_Equiv
        '
        Me.DataGridView_Equiv.AllowUserToAddRows = False
        Me.DataGridView_Equiv.AllowUserToDeleteRows = False
        Me.DataGridView_Equiv.AllowUserToOrderColumns = True
        Me.DataGridView_Equiv.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView_Equiv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView_Equiv.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Equiv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView_Equiv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Equiv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQUIV_GRUPO, Me.EQUIV_COD_USER, Me.EQUIV_PRECO, Me.EQUIV_PROMOCAO, Me.EQUIV_NOME, Me.EQUIV_EMBALAGEM, Me.EQUIV_CODIGO, Me.EQUIV_SALDO})
        Me.DataGridView_Equiv.ContextMenuStrip = Me.ContextMenu_EQUIV
        Me.DataGridView_Equiv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Equiv.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView_Equiv.MultiSelect = False
        Me.DataGridView_Equiv.Name = "DataGridView_Equiv"
        Me.DataGridView_Equiv.ReadOnly = True
        Me.DataGridView_Equiv.RowHeadersVisible = False
        Me.DataGridView_Equiv.RowTemplate.Height = 18
        Me.DataGridView_Equiv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Equiv.Size = New System.Drawing.Size(380, 76)
        Me.DataGridView_Equiv.TabIndex = 0
        '
        'EQUIV_GRUPO
        '
        Me.EQUIV_GRUPO.DataPropertyName = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO.HeaderText = "Grupo"
        Me.EQUIV_GRUPO.Name = "EQUIV_GRUPO"
        Me.EQUIV_GRUPO.ReadOnly = True
        Me.EQUIV_GRUPO.Width = 44
        '
        'EQUIV_COD_USER
        '
        Me.EQUIV_COD_USER.DataPropertyName = "EQUIV_COD_USER"
        Me.EQUIV_COD_USER.HeaderText = "Equivalente"
        Me.EQUIV_COD_USER.Name = "EQUIV_COD_USER"
        Me.EQUIV_COD_USER.ReadOnly = True
        Me.EQUIV_COD_USER.Width = 100
        '
        'EQUIV_PRECO
        '
        Me.EQUIV_PRECO.DataPropertyName = "EQUIV_PRECO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.EQUIV_PRECO.DefaultCellStyle = DataGridViewCellStyle17
        Me.EQUIV_PRECO.HeaderText = "Preço"
        Me.EQUIV_PRECO.Name = "EQUIV_PRECO"
        Me.EQUIV_PRECO.ReadOnly = True
        Me.EQUIV_PRECO.Width = 60
        '
        'EQUIV_PROMOCAO
        '
        Me.EQUIV_PROMOCAO.DataPropertyName = "EQUIV_PROMOCAO"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.EQUIV_PROMOCAO.DefaultCellStyle = DataGridViewCellStyle18
        Me.EQUIV_PROMOCAO.HeaderText = "Promoção"
        Me.EQUIV_PROMOCAO.Name = "EQUIV_PROMOCAO"
        Me.EQUIV_PROMOCAO.ReadOnly = True
        Me.EQUIV_PROMOCAO.Width = 60
        '
        'EQUIV_NOME
        '
        Me.EQUIV_NOME.DataPropertyName = "EQUIV_NOME"
        Me.EQUIV_NOME.HeaderText = "Nome"
        Me.EQUIV_NOME.Name = "EQUIV_NOME"
        Me.EQUIV_NOME.ReadOnly = True
        Me.EQUIV_NOME.Width = 200
        '
        'EQUIV_EMBALAGEM
        '
        Me.EQUIV_EMBALAGEM.DataPropertyName = "EQUIV_EMBALAGEM"
        Me.EQUIV_EMBALAGEM.HeaderText = "Embalagem"
        Me.EQUIV_EMBALAGEM.Name = "EQUIV_EMBALAGEM"
        Me.EQUIV_EMBALAGEM.ReadOnly = True
        Me.EQUIV_EMBALAGEM.Visible = False
        '
        'EQUIV_CODIGO
        '
        Me.EQUIV_CODIGO.DataPropertyName = "EQUIV_CODIGO"
        Me.EQUIV_CODIGO.HeaderText = "Equivalente"
        Me.EQUIV_CODIGO.Name = "EQUIV_CODIGO"
        Me.EQUIV_CODIGO.ReadOnly = True
        Me.EQUIV_CODIGO.Visible = False
        Me.EQUIV_CODIGO.Width = 88
        '
        'EQUIV_SALDO
        '
        Me.EQUIV_SALDO.DataPropertyName = "EQUIV_SALDO"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EQUIV_SALDO.DefaultCellStyle = DataGridViewCellStyle19
        Me.EQUIV_SALDO.HeaderText = "Saldo"
        Me.EQUIV_SALDO.Name = "EQUIV_SALDO"
        Me.EQUIV_SALDO.ReadOnly = True
        Me.EQUIV_SALDO.Width = 60
        '
        'DataGridView_Originais
        '
        Me.DataGridView_Originais.AllowUserToAddRows = False
        Me.DataGridView_Originais.AllowUserToDeleteRows = False
        Me.DataGridView_Originais.AllowUserToOrderColumns = True
        Me.DataGridView_Originais.AllowUserToResizeRows = False
        Me.DataGridView_Originais.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Originais.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView_Originais.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Originais.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ORIGINAL, Me.FABRICANTE, Me.TIPO})
        Me.DataGridView_Originais.ContextMenuStrip = Me.ContextMenuCOD_ALT
        Me.DataGridView_Originais.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Originais.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView_Originais.MultiSelect = False
        Me.DataGridView_Originais.Name = "DataGridView_Originais"
        Me.DataGridView_Originais.ReadOnly = True
        Me.DataGridView_Originais.RowHeadersVisible = False
        Me.DataGridView_Originais.RowTemplate.Height = 18
        Me.DataGridView_Originais.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Originais.Size = New System.Drawing.Size(173, 76)
        Me.DataGridView_Originais.TabIndex = 0
        '
        'ORIGINAL
        '
        Me.ORIGINAL.DataPropertyName = "ORIGINAL"
        Me.ORIGINAL.HeaderText = "Original/Cód de Barras"
        Me.ORIGINAL.Name = "ORIGINAL"
        Me.ORIGINAL.ReadOnly = True
        Me.ORIGINAL.Width = 120
        '
        'FABRICANTE
        '
        Me.FABRICANTE.DataPropertyName = "FABRICANTE"
        Me.FABRICANTE.HeaderText = "Fabricante"
        Me.FABRICANTE.Name = "FABRICANTE"
        Me.FABRICANTE.ReadOnly = True
        Me.FABRICANTE.Width = 100
        '
        'TIPO
        '
        Me.TIPO.DataPropertyName = "TIPO"
        Me.TIPO.HeaderText = "Tipo"
        Me.TIPO.Name = "TIPO"
        Me.TIPO.ReadOnly = True
        Me.TIPO.Width = 100
        '
        'DataGridView_Pedido
        '
        Me.DataGridView_Pedido.AllowUserToAddRows = False
        Me.DataGridView_Pedido.AllowUserToDeleteRows = False
        Me.DataGridView_Pedido.AllowUserToOrderColumns = True
        Me.DataGridView_Pedido.AllowUserToResizeRows = False
        Me.DataGridView_Pedido.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Pedido.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView_Pedido.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Pedido.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEDIDO_IMAGEM_ITEM, Me.PEDIDO_GRUPO, Me.PEDIDO_CODIGO, Me.PEDIDO_NOME, Me.PEDIDO_UNIDADE, Me.PEDIDO_PRECO, Me.PEDIDO_MENOS, Me.QUANTIDADE, Me.PEDIDO_MAIS, Me.Total, Me.PEDIDO_SALDO, Me.PEDIDO_PATH_IMAGEM, Me.PEDIDO_REF_ACESSO, Me.PEDIDO_PROMOCAO, Me.DETALHES, Me.REMOVER, Me.PEDIDO_EMBALAGEM, Me.PEDIDO_COD_INTERNO, Me.PEDIDO_PERC_IPI, Me.PEDIDO_PERC_ST})
        Me.DataGridView_Pedido.ContextMenuStrip = Me.ContextMenuPedido
        Me.DataGridView_Pedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Pedido.Location = New System.Drawing.Point(0, 15)
        Me.DataGridView_Pedido.MultiSelect = False
        Me.DataGridView_Pedido.Name = "DataGridView_Pedido"
        Me.DataGridView_Pedido.ReadOnly = True
        Me.DataGridView_Pedido.RowHeadersVisible = False
        Me.DataGridView_Pedido.RowTemplate.Height = 18
        Me.DataGridView_Pedido.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_Pedido.Size = New System.Drawing.Size(557, 101)
        Me.DataGridView_Pedido.TabIndex = 0
        '
        'PEDIDO_IMAGEM_ITEM
        '
        Me.PEDIDO_IMAGEM_ITEM.DataPropertyName = "PEDIDO_IMAGEM_ITEM"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.PEDIDO_IMAGEM_ITEM.DefaultCellStyle = DataGridViewCellStyle20
        Me.PEDIDO_IMAGEM_ITEM.HeaderText = ""
        Me.PEDIDO_IMAGEM_ITEM.Name = "PEDIDO_IMAGEM_ITEM"
        Me.PEDIDO_IMAGEM_ITEM.ReadOnly = True
        Me.PEDIDO_IMAGEM_ITEM.Visible = False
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
        Me.PEDIDO_CODIGO.Width = 90
        '
        'PEDIDO_NOME
        '
        Me.PEDIDO_NOME.DataPropertyName = "PEDIDO_NOME"
        Me.PEDIDO_NOME.HeaderText = "Descrição"
        Me.PEDIDO_NOME.Name = "PEDIDO_NOME"
        Me.PEDIDO_NOME.ReadOnly = True
        Me.PEDIDO_NOME.Width = 200
        '
        'PEDIDO_UNIDADE
        '
        Me.PEDIDO_UNIDADE.DataPropertyName = "PEDIDO_UNIDADE"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_UNIDADE.DefaultCellStyle = DataGridViewCellStyle21
        Me.PEDIDO_UNIDADE.HeaderText = "Un."
        Me.PEDIDO_UNIDADE.Name = "PEDIDO_UNIDADE"
        Me.PEDIDO_UNIDADE.ReadOnly = True
        Me.PEDIDO_UNIDADE.Visible = False
        Me.PEDIDO_UNIDADE.Width = 30
        '
        'PEDIDO_PRECO
        '
        Me.PEDIDO_PRECO.DataPropertyName = "PEDIDO_PRECO"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PEDIDO_PRECO.DefaultCellStyle = DataGridViewCellStyle22
        Me.PEDIDO_PRECO.HeaderText = "Preço"
        Me.PEDIDO_PRECO.Name = "PEDIDO_PRECO"
        Me.PEDIDO_PRECO.ReadOnly = True
        Me.PEDIDO_PRECO.Width = 70
        '
        'PEDIDO_MENOS
        '
        Me.PEDIDO_MENOS.DataPropertyName = "PEDIDO_MENOS"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_MENOS.DefaultCellStyle = DataGridViewCellStyle23
        Me.PEDIDO_MENOS.HeaderText = "-"
        Me.PEDIDO_MENOS.Name = "PEDIDO_MENOS"
        Me.PEDIDO_MENOS.ReadOnly = True
        Me.PEDIDO_MENOS.Visible = False
        Me.PEDIDO_MENOS.Width = 30
        '
        'QUANTIDADE
        '
        Me.QUANTIDADE.DataPropertyName = "QUANTIDADE"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.QUANTIDADE.DefaultCellStyle = DataGridViewCellStyle24
        Me.QUANTIDADE.HeaderText = "Qtd"
        Me.QUANTIDADE.Name = "QUANTIDADE"
        Me.QUANTIDADE.ReadOnly = True
        Me.QUANTIDADE.Width = 40
        '
        'PEDIDO_MAIS
        '
        Me.PEDIDO_MAIS.DataPropertyName = "PEDIDO_MAIS"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_MAIS.DefaultCellStyle = DataGridViewCellStyle25
        Me.PEDIDO_MAIS.HeaderText = "+"
        Me.PEDIDO_MAIS.Name = "PEDIDO_MAIS"
        Me.PEDIDO_MAIS.ReadOnly = True
        Me.PEDIDO_MAIS.Visible = False
        Me.PEDIDO_MAIS.Width = 30
        '
        'Total
        '
        Me.Total.DataPropertyName = "TOTAL"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Total.DefaultCellStyle = DataGridViewCellStyle26
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 80
        '
        'PEDIDO_SALDO
        '
        Me.PEDIDO_SALDO.DataPropertyName = "PEDIDO_SALDO"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_SALDO.DefaultCellStyle = DataGridViewCellStyle27
        Me.PEDIDO_SALDO.HeaderText = "Saldo"
        Me.PEDIDO_SALDO.Name = "PEDIDO_SALDO"
        Me.PEDIDO_SALDO.ReadOnly = True
        Me.PEDIDO_SALDO.Visible = False
        Me.PEDIDO_SALDO.Width = 50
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
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DETALHES.DefaultCellStyle = DataGridViewCellStyle28
        Me.DETALHES.HeaderText = "Detalhes"
        Me.DETALHES.Name = "DETALHES"
        Me.DETALHES.ReadOnly = True
        Me.DETALHES.Visible = False
        Me.DETALHES.Width = 60
        '
        'REMOVER
        '
        Me.REMOVER.DataPropertyName = "REMOVER"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.NullValue = Nothing
        Me.REMOVER.DefaultCellStyle = DataGridViewCellStyle29
        Me.REMOVER.HeaderText = "Excluir"
        Me.REMOVER.Name = "REMOVER"
        Me.REMOVER.ReadOnly = True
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
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_PERC_IPI.DefaultCellStyle = DataGridViewCellStyle30
        Me.PEDIDO_PERC_IPI.HeaderText = "% IPI"
        Me.PEDIDO_PERC_IPI.Name = "PEDIDO_PERC_IPI"
        Me.PEDIDO_PERC_IPI.ReadOnly = True
        Me.PEDIDO_PERC_IPI.Visible = False
        Me.PEDIDO_PERC_IPI.Width = 40
        '
        'PEDIDO_PERC_ST
        '
        Me.PEDIDO_PERC_ST.DataPropertyName = "PEDIDO_PERC_ST"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEDIDO_PERC_ST.DefaultCellStyle = DataGridViewCellStyle31
        Me.PEDIDO_PERC_ST.HeaderText = "% ST"
        Me.PEDIDO_PERC_ST.Name = "PEDIDO_PERC_ST"
        Me.PEDIDO_PERC_ST.ReadOnly = True
        Me.PEDIDO_PERC_ST.Visible = False
        Me.PEDIDO_PERC_ST.Width = 40
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(557, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Carrinho de Compras"
        '
        'PictureBoxBanner
        '
        Me.PictureBoxBanner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxBanner.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxBanner.Name = "PictureBoxBanner"
        Me.PictureBoxBanner.Size = New System.Drawing.Size(1263, 86)
        Me.PictureBoxBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxBanner.TabIndex = 0
        Me.PictureBoxBanner.TabStop = False
        '
        'Panel_Avancado
        '
        Me.Panel_Avancado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Avancado.Controls.Add(Me.CB_FILIAL)
        Me.Panel_Avancado.Controls.Add(Me.CHK_COM_SALDO)
        Me.Panel_Avancado.Controls.Add(Me.CHK_NOVIDADE)
        Me.Panel_Avancado.Controls.Add(Me.TXT_NAO_CONTER)
        Me.Panel_Avancado.Controls.Add(Me.Label5)
        Me.Panel_Avancado.Location = New System.Drawing.Point(1, 90)
        Me.Panel_Avancado.Name = "Panel_Avancado"
        Me.Panel_Avancado.Size = New System.Drawing.Size(1263, 41)
        Me.Panel_Avancado.TabIndex = 28
        '
        'CB_FILIAL
        '
        Me.CB_FILIAL.DisplayMember = "NOME"
        Me.CB_FILIAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_FILIAL.FormattingEnabled = True
        Me.CB_FILIAL.Location = New System.Drawing.Point(500, 11)
        Me.CB_FILIAL.Name = "CB_FILIAL"
        Me.CB_FILIAL.Size = New System.Drawing.Size(120, 21)
        Me.CB_FILIAL.TabIndex = 0
        Me.CB_FILIAL.ValueMember = "CODIGO"
        Me.ToolTip1.SetToolTip(Me.CB_FILIAL, "Filial para o saldo")
        '
        'CHK_COM_SALDO
        '
        Me.CHK_COM_SALDO.AutoSize = True
        Me.CHK_COM_SALDO.Location = New System.Drawing.Point(370, 13)
        Me.CHK_COM_SALDO.Name = "CHK_COM_SALDO"
        Me.CHK_COM_SALDO.Size = New System.Drawing.Size(115, 17)
        Me.CHK_COM_SALDO.TabIndex = 1
        Me.CHK_COM_SALDO.Text = "Somente com saldo"
        Me.CHK_COM_SALDO.UseVisualStyleBackColor = True
        '
        'CHK_NOVIDADE
        '
        Me.CHK_NOVIDADE.AutoSize = True
        Me.CHK_NOVIDADE.Location = New System.Drawing.Point(274, 13)
        Me.CHK_NOVIDADE.Name = "CHK_NOVIDADE"
        Me.CHK_NOVIDADE.Size = New System.Drawing.Size(76, 17)
        Me.CHK_NOVIDADE.TabIndex = 2
        Me.CHK_NOVIDADE.Text = "Novidades"
        Me.CHK_NOVIDADE.UseVisualStyleBackColor = True
        '
        'TXT_NAO_CONTER
        '
        Me.TXT_NAO_CONTER.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXT_NAO_CONTER.Location = New System.Drawing.Point(76, 11)
        Me.TXT_NAO_CONTER.Name = "TXT_NAO_CONTER"
        Me.TXT_NAO_CONTER.Size = New System.Drawing.Size(180, 20)
        Me.TXT_NAO_CONTER.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Não contém:"
        '
        'lbl_msg
        '
        Me.lbl_msg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_msg.ForeColor = System.Drawing.Color.Navy
        Me.lbl_msg.Location = New System.Drawing.Point(0, 74)
        Me.lbl_msg.Name = "lbl_msg"
        Me.lbl_msg.Size = New System.Drawing.Size(1264, 15)
        Me.lbl_msg.TabIndex = 29
        '
        'ContextMenuConsulta
        '
        Me.ContextMenuConsulta.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualizarImagemToolStripMenuItem, Me.MenuItemDetalhes, Me.MenuItemMostrarComponentes, Me.ToolStripMenuItem2, Me.MenuIncluirPedido, Me.ExibirToolStripMenuItem2})
        Me.ContextMenuConsulta.Name = "ContextMenuConsulta"
        Me.ContextMenuConsulta.Size = New System.Drawing.Size(201, 132)
        '
        'VisualizarImagemToolStripMenuItem
        '
        Me.VisualizarImagemToolStripMenuItem.Image = My.Resources.Resources.Camera2
        Me.VisualizarImagemToolStripMenuItem.Name = "VisualizarImagemToolStripMenuItem"
        Me.VisualizarImagemToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.VisualizarImagemToolStripMenuItem.Text = "Visualizar Imagem"
        '
        'MenuItemDetalhes
        '
        Me.MenuItemDetalhes.Name = "MenuItemDetalhes"
        Me.MenuItemDetalhes.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemDetalhes.Text = "Mostrar Detalhes"
        '
        'MenuItemMostrarComponentes
        '
        Me.MenuItemMostrarComponentes.Name = "MenuItemMostrarComponentes"
        Me.MenuItemMostrarComponentes.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemMostrarComponentes.Text = "Mostrar Componentes"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(197, 6)
        '
        'MenuIncluirPedido
        '
        Me.MenuIncluirPedido.Image = My.Resources.Resources.Adicionar
        Me.MenuIncluirPedido.Name = "MenuIncluirPedido"
        Me.MenuIncluirPedido.Size = New System.Drawing.Size(200, 22)
        Me.MenuIncluirPedido.Text = "Incluir no Pedido"
        '
        'ExibirToolStripMenuItem2
        '
        Me.ExibirToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplicacaoToolStripMenuItem, Me.NCMToolStripMenuItem, Me.DescricaoToolStripMenuItem, Me.PromocaoToolStripMenuItem, Me.MVAToolStripMenuItem, Me.IPIToolStripMenuItem, Me.ToolStripSeparator13, Me.ComponentesToolStripMenuItem, Me.PrecoToolStripMenuItem, Me.PrecoAlteradoToolStripMenuItem, Me.LinhaToolStripMenuItem, Me.EmbalagemVendaMenuItem, Me.SaldoToolStripMenuItem, Me.STToolStripMenuItem, Me.CESTToolStripMenuItem, Me.MenuItemCodigoInterno})
        Me.ExibirToolStripMenuItem2.Name = "ExibirToolStripMenuItem2"
        Me.ExibirToolStripMenuItem2.Size = New System.Drawing.Size(200, 22)
        Me.ExibirToolStripMenuItem2.Text = "Exibir Campos"
        '
        'AplicacaoToolStripMenuItem
        '
        Me.AplicacaoToolStripMenuItem.Name = "AplicacaoToolStripMenuItem"
        Me.AplicacaoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AplicacaoToolStripMenuItem.Text = "Aplicação"
        '
        'NCMToolStripMenuItem
        '
        Me.NCMToolStripMenuItem.Name = "NCMToolStripMenuItem"
        Me.NCMToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.NCMToolStripMenuItem.Text = "NCM"
        '
        'DescricaoToolStripMenuItem
        '
        Me.DescricaoToolStripMenuItem.Name = "DescricaoToolStripMenuItem"
        Me.DescricaoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DescricaoToolStripMenuItem.Text = "Descrição"
        '
        'PromocaoToolStripMenuItem
        '
        Me.PromocaoToolStripMenuItem.Name = "PromocaoToolStripMenuItem"
        Me.PromocaoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.PromocaoToolStripMenuItem.Text = "Promoção"
        '
        'MVAToolStripMenuItem
        '
        Me.MVAToolStripMenuItem.Name = "MVAToolStripMenuItem"
        Me.MVAToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.MVAToolStripMenuItem.Text = "MVA"
        '
        'IPIToolStripMenuItem
        '
        Me.IPIToolStripMenuItem.Name = "IPIToolStripMenuItem"
        Me.IPIToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.IPIToolStripMenuItem.Text = "% IPI"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(197, 6)
        '
        'ComponentesToolStripMenuItem
        '
        Me.ComponentesToolStripMenuItem.Name = "ComponentesToolStripMenuItem"
        Me.ComponentesToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ComponentesToolStripMenuItem.Text = "Componentes"
        '
        'PrecoToolStripMenuItem
        '
        Me.PrecoToolStripMenuItem.Name = "PrecoToolStripMenuItem"
        Me.PrecoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.PrecoToolStripMenuItem.Text = "Preço"
        '
        'PrecoAlteradoToolStripMenuItem
        '
        Me.PrecoAlteradoToolStripMenuItem.Name = "PrecoAlteradoToolStripMenuItem"
        Me.PrecoAlteradoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.PrecoAlteradoToolStripMenuItem.Text = "Data de Alteração do Preço"
        '
        'LinhaToolStripMenuItem
        '
        Me.LinhaToolStripMenuItem.Name = "LinhaToolStripMenuItem"
        Me.LinhaToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.LinhaToolStripMenuItem.Text = "Linha"
        '
        'EmbalagemVendaMenuItem
        '
        Me.EmbalagemVendaMenuItem.Name = "EmbalagemVendaMenuItem"
        Me.EmbalagemVendaMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.EmbalagemVendaMenuItem.Text = "Embalagem de Venda"
        '
        'SaldoToolStripMenuItem
        '
        Me.SaldoToolStripMenuItem.Name = "SaldoToolStripMenuItem"
        Me.SaldoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SaldoToolStripMenuItem.Text = "Saldo"
        '
        'STToolStripMenuItem
        '
        Me.STToolStripMenuItem.Name = "STToolStripMenuItem"
        Me.STToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.STToolStripMenuItem.Text = "% ST"
        '
        'CESTToolStripMenuItem
        '
        Me.CESTToolStripMenuItem.Name = "CESTToolStripMenuItem"
        Me.CESTToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.CESTToolStripMenuItem.Text = "CEST"
        '
        'MenuItemCodigoInterno
        '
        Me.MenuItemCodigoInterno.Name = "MenuItemCodigoInterno"
        Me.MenuItemCodigoInterno.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemCodigoInterno.Text = "Código Interno"
        '
        'ContextMenuPedido
        '
        Me.ContextMenuPedido.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuVisualizarImagem, Me.MostrarAplicacoesToolStripMenuItem1, Me.ToolStripMenuItem3, Me.RemoverItemToolStripMenuItem})
        Me.ContextMenuPedido.Name = "ContextMenuPedido"
        Me.ContextMenuPedido.Size = New System.Drawing.Size(181, 88)
        '
        'MenuVisualizarImagem
        '
        Me.MenuVisualizarImagem.Image = My.Resources.Resources.Camera2
        Me.MenuVisualizarImagem.Name = "MenuVisualizarImagem"
        Me.MenuVisualizarImagem.Size = New System.Drawing.Size(180, 22)
        Me.MenuVisualizarImagem.Text = "Visualizar Imagem"
        '
        'MostrarAplicacoesToolStripMenuItem1
        '
        Me.MostrarAplicacoesToolStripMenuItem1.Name = "MostrarAplicacoesToolStripMenuItem1"
        Me.MostrarAplicacoesToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.MostrarAplicacoesToolStripMenuItem1.Text = "Mostrar Detalhes"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 6)
        '
        'RemoverItemToolStripMenuItem
        '
        Me.RemoverItemToolStripMenuItem.Image = My.Resources.Resources.Delete2
        Me.RemoverItemToolStripMenuItem.Name = "RemoverItemToolStripMenuItem"
        Me.RemoverItemToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.RemoverItemToolStripMenuItem.Text = "Remover Item"
        '
        'ContextMenu_EQUIV
        '
        Me.ContextMenu_EQUIV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_MostraCOD_ALT})
        Me.ContextMenu_EQUIV.Name = "ContextMenu_EQUIV"
        Me.ContextMenu_EQUIV.Size = New System.Drawing.Size(241, 22)
        '
        'MenuItem_MostraCOD_ALT
        '
        Me.MenuItem_MostraCOD_ALT.Name = "MenuItem_MostraCOD_ALT"
        Me.MenuItem_MostraCOD_ALT.Size = New System.Drawing.Size(240, 22)
        Me.MenuItem_MostraCOD_ALT.Text = "Mostrar Lista de Códigos Originais"
        '
        'ContextMenuCOD_ALT
        '
        Me.ContextMenuCOD_ALT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_OcultarCOD_ALT, Me.ToolStripMenuItem_MostrarListaCOD_ALT})
        Me.ContextMenuCOD_ALT.Name = "ContextMenuCOD_ALT"
        Me.ContextMenuCOD_ALT.Size = New System.Drawing.Size(241, 44)
        '
        'ToolStripMenuItem_OcultarCOD_ALT
        '
        Me.ToolStripMenuItem_OcultarCOD_ALT.Name = "ToolStripMenuItem_OcultarCOD_ALT"
        Me.ToolStripMenuItem_OcultarCOD_ALT.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem_OcultarCOD_ALT.Text = "Ocultar Lista de Códigos Originais"
        '
        'ToolStripMenuItem_MostrarListaCOD_ALT
        '
        Me.ToolStripMenuItem_MostrarListaCOD_ALT.Name = "ToolStripMenuItem_MostrarListaCOD_ALT"
        Me.ToolStripMenuItem_MostrarListaCOD_ALT.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem_MostrarListaCOD_ALT.Text = "Mostrar Lista de Códigos Originais"
        '
        'MenuContextoTray
        '
        Me.MenuContextoTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbrirToolStripMenuItem, Me.ToolStripSeparator1, Me.SobreToolStripMenuItem, Me.SobreOCatalogoToolStripMenuItem, Me.ToolStripSeparator2, Me.SairToolStripMenuItem})
        Me.MenuContextoTray.Name = "MenuContextoTray"
        Me.MenuContextoTray.Size = New System.Drawing.Size(171, 132)
        '
        'AbrirToolStripMenuItem
        '
        Me.AbrirToolStripMenuItem.Name = "AbrirToolStripMenuItem"
        Me.AbrirToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AbrirToolStripMenuItem.Text = "Abrir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(167, 6)
        '
        'SobreToolStripMenuItem
        '
        Me.SobreToolStripMenuItem.Name = "SobreToolStripMenuItem"
        Me.SobreToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SobreToolStripMenuItem.Text = "Sobre a Empresa"
        '
        'SobreOCatalogoToolStripMenuItem
        '
        Me.SobreOCatalogoToolStripMenuItem.Name = "SobreOCatalogoToolStripMenuItem"
        Me.SobreOCatalogoToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SobreOCatalogoToolStripMenuItem.Text = "Sobre o Catálogo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(167, 6)
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Image = My.Resources.Resources.sair8
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.MenuContextoTray
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Catálogo Eletrônico de Produtos"
        Me.NotifyIcon1.Visible = True
        '
        'ToolTip1
        '
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(165, 165)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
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
        'Timer1
        '
        Me.Timer1.Interval = 100
        '
        'TimerDownloadSaldos
        '
        Me.TimerDownloadSaldos.Enabled = True
        Me.TimerDownloadSaldos.Interval = 600000
        '
        'MenuArquivo
        '
        Me.MenuArquivo.Name = "MenuArquivo"
        Me.MenuArquivo.Size = New System.Drawing.Size(180, 22)
        Me.MenuArquivo.Text = "Arquivo"
        '
        'MenuUpdate
        '
        Me.MenuUpdate.Name = "MenuUpdate"
        Me.MenuUpdate.Size = New System.Drawing.Size(180, 22)
        Me.MenuUpdate.Text = "Atualizar Catálogo"
        '
        'MenuUpdateImagens
        '
        Me.MenuUpdateImagens.Name = "MenuUpdateImagens"
        Me.MenuUpdateImagens.Size = New System.Drawing.Size(180, 22)
        Me.MenuUpdateImagens.Text = "Atualizar Imagens"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(177, 6)
        '
        'MenuSair
        '
        Me.MenuSair.Name = "MenuSair"
        Me.MenuSair.Size = New System.Drawing.Size(180, 22)
        Me.MenuSair.Text = "Sair"
        '
        'MenuFerramentas
        '
        Me.MenuFerramentas.Name = "MenuFerramentas"
        Me.MenuFerramentas.Size = New System.Drawing.Size(180, 22)
        Me.MenuFerramentas.Text = "Ferramentas"
        '
        'FerramentasToolStripMenuItem
        '
        Me.FerramentasToolStripMenuItem.Name = "FerramentasToolStripMenuItem"
        Me.FerramentasToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FerramentasToolStripMenuItem.Text = "Ferramentas"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AjudaToolStripMenuItem.Text = "Ajuda"
        '
        'MenuSobre
        '
        Me.MenuSobre.Name = "MenuSobre"
        Me.MenuSobre.Size = New System.Drawing.Size(180, 22)
        Me.MenuSobre.Text = "Sobre"
        '
        'SobreAEmpresaToolStripMenuItem
        '
        Me.SobreAEmpresaToolStripMenuItem.Name = "SobreAEmpresaToolStripMenuItem"
        Me.SobreAEmpresaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SobreAEmpresaToolStripMenuItem.Text = "Sobre a Empresa"
        '
        'AvançaGuiaToolStripMenuItem
        '
        Me.AvançaGuiaToolStripMenuItem.Name = "AvançaGuiaToolStripMenuItem"
        Me.AvançaGuiaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AvançaGuiaToolStripMenuItem.Text = "Avança Guia"
        '
        'ExibirToolStripMenuItem
        '
        Me.ExibirToolStripMenuItem.Name = "ExibirToolStripMenuItem"
        Me.ExibirToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExibirToolStripMenuItem.Text = "Exibir"
        '
        'MiniaturasToolStripMenuItem
        '
        Me.MiniaturasToolStripMenuItem.Name = "MiniaturasToolStripMenuItem"
        Me.MiniaturasToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.MiniaturasToolStripMenuItem.Text = "Miniaturas"
        '
        'ListaToolStripMenuItem
        '
        Me.ListaToolStripMenuItem.Name = "ListaToolStripMenuItem"
        Me.ListaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ListaToolStripMenuItem.Text = "Lista"
        '
        'PainelInferiorToolStripMenuItem
        '
        Me.PainelInferiorToolStripMenuItem.Name = "PainelInferiorToolStripMenuItem"
        Me.PainelInferiorToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PainelInferiorToolStripMenuItem.Text = "Painel Inferior"
        '
        'MostrarSTToolStripMenuItem
        '
        Me.MostrarSTToolStripMenuItem.Name = "MostrarSTToolStripMenuItem"
        Me.MostrarSTToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.MostrarSTToolStripMenuItem.Text = "Mostrar ST"
        '
        'OrdenaçãoDosResultadosToolStripMenuItem1
        '
        Me.OrdenaçãoDosResultadosToolStripMenuItem1.Name = "OrdenaçãoDosResultadosToolStripMenuItem1"
        Me.OrdenaçãoDosResultadosToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.OrdenaçãoDosResultadosToolStripMenuItem1.Text = "Ordenação dos Resultados"
        '
        'Frm_geral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Controls.Add(Me.LBL_NUM_ITENS_CESTA)
        Me.Controls.Add(Me.BT_PEDIDOS)
        Me.Controls.Add(Me.Picture_Cliente)
        Me.Controls.Add(Me.Panel_Telefone)
        Me.Controls.Add(Me.PictureBoxTelefone)
        Me.Controls.Add(Me.LBL_DDD)
        Me.Controls.Add(Me.LBL_FONE)
        Me.Controls.Add(Me.PictureBox_Voltar)
        Me.Controls.Add(Me.PictureBoxEnabled)
        Me.Controls.Add(Me.PictureBoxMarcaDagua)
        Me.Controls.Add(Me.PictureBox_Imagem)
        Me.Controls.Add(Me.BT_MAIS_FILTROS)
        Me.Controls.Add(Me.BT_INTERROMPER)
        Me.Controls.Add(Me.BT_CONSULTAR)
        Me.Controls.Add(Me.CB_GRUPO)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TXT_CODIGO)
        Me.Controls.Add(Me.LBL_CODIGO)
        Me.Controls.Add(Me.TXT_PESQUISA)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CHK_PROMOCAO)
        Me.Controls.Add(Me.OPT_FOTO)
        Me.Controls.Add(Me.OPT_MISTO)
        Me.Controls.Add(Me.OPT_LISTA)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SplitContainer_BarraInferior)
        Me.Controls.Add(Me.Panel_Avancado)
        Me.Controls.Add(Me.lbl_msg)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "Frm_geral"
        Me.Text = "Catálogo Eletrônico de Produtos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.Picture_Cliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Telefone.ResumeLayout(False)
        Me.Panel_Telefone.PerformLayout()
        CType(Me.PIC_WHATS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTelefone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Voltar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMarcaDagua, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Imagem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_BarraInferior.Panel1.ResumeLayout(False)
        Me.SplitContainer_BarraInferior.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_BarraInferior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_BarraInferior.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.ResumeLayout(False)
        CType(Me.DataGrid_SubCategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.ResumeLayout(False)
        CType(Me.DataGrid_FaixaPreco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7.ResumeLayout(False)
        CType(Me.DataGrid_Fabricante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_Marcas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_BarraLateral.Panel1.ResumeLayout(False)
        Me.SplitContainer_BarraLateral.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_BarraLateral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_BarraLateral.ResumeLayout(False)
        CType(Me.DataGridView_Consulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.ResumeLayout(False)
        Me.SplitContainer_Imagem_Aplicacao.Panel1.PerformLayout()
        Me.SplitContainer_Imagem_Aplicacao.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Imagem_Aplicacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Imagem_Aplicacao.ResumeLayout(False)
        CType(Me.PictureBoxComponente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOpinioes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewSaldo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.TXT_QUANTIDADE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Aplicacao_Equiv.Panel1.ResumeLayout(False)
        Me.SplitContainer_Aplicacao_Equiv.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Aplicacao_Equiv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Aplicacao_Equiv.ResumeLayout(False)
        Me.Panel_Aplic_PrecoQtd.ResumeLayout(False)
        CType(Me.DataGridViewEmbalagem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Equiv_Originais.Panel1.ResumeLayout(False)
        Me.SplitContainer_Equiv_Originais.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Equiv_Originais, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Equiv_Originais.ResumeLayout(False)
        CType(Me.DataGridView_Equiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_Originais, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_Pedido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Avancado.ResumeLayout(False)
        Me.Panel_Avancado.PerformLayout()
        Me.ContextMenuConsulta.ResumeLayout(False)
        Me.ContextMenuPedido.ResumeLayout(False)
        Me.ContextMenu_EQUIV.ResumeLayout(False)
        Me.ContextMenuCOD_ALT.ResumeLayout(False)
        Me.MenuContextoTray.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
