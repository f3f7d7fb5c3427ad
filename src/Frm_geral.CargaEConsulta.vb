' Sets up the main catalog form when it opens and runs product searches from its filter controls.
' Load shows a splash dialog, adjusts the layout for screen width and feature flags, loads
' settings and options, starts three background threads on Cat, and then installs process-wide
' error handlers. Consultar is the single search path: it validates, records history, and then
' fills either the thumbnail ListView (ConsultarModoImagens) or the grid
' (ConsultarModoListaOuMisto). Afterwards it reads the status bar text those methods wrote to
' decide whether to show the "nothing found" message. ListView_Imagens.Tag holds the current
' thumbnail page offset, which Consultar resets and ConsultarModoImagens reads.
Imports System.Threading
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.IO
Imports System.Threading.Tasks

Partial Public NotInheritable Class Frm_geral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents, which lets methods of this partial class bind to these controls' events
    ''' with a Handles clause.
    ''' </summary>
    Private WithEvents DataGridViewSaldo As System.Windows.Forms.DataGridView
    Private WithEvents COL_FILIAL_SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents COL_SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_IMAGEM_ITEM As System.Windows.Forms.DataGridViewImageColumn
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
    Private WithEvents REMOVER As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents PEDIDO_EMBALAGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_COD_INTERNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_PERC_ST As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_PERC_IPI As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_MAIS As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents PEDIDO_MENOS As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents LEGENDA_PROMOCAO As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' Runs once when the form first loads. Layout is suspended for the whole setup and resumed at
    ''' the end, so the many visibility and size changes are laid out in one pass.
    ''' </summary>
    Private Sub Frm_catalogo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SplitContainer_BarraLateral.SuspendLayout()
        SuspendLayout()

        'S741
        Try
            ' With this off, HTTP requests sent through ServicePointManager do not send an Expect:
            ' 100-continue header and wait for the server's reply before the body. A failure here
            ' is only logged and does not stop loading.
            System.Net.ServicePointManager.Expect100Continue = False
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("frm_catalogo_Load.Expect100Continue erro: " & ex.Message)
        End Try

        ' The numbered log markers (.1 to .8) show how far Load got before a failure.
        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.1")

        Try
            ' The splash is modal, so Load waits here until it closes. If it throws, the user gets
            ' an explanation and Load returns at once, so no settings, threads or error handlers
            ' are set up.
            frmSplash.ShowDialog()
        Catch ex As Exception

            '#######################################################################################
            'ocorre quando não tem privilégio de execucao de codigo
            'ex.message:Error HRESULT E_FAIL has been returned from a call to a COM component.
            'ex.Source:mscorlib
            'ex.StackTrace:
            'em System.Runtime.InteropServices.Marshal.ThrowExceptionForHR(Int32 errorCode, IntPtr errorInfo)
            'em System.Runtime.InteropServices.Marshal.ThrowExceptionForHR(Int32 errorCode) 
            'em System.Windows.Forms.AxHost.CreateWithLicense(String bstrLicKey, Type type, String& license) 
            'ex.TargetSite:Void ThrowExceptionForHR(Int32, IntPtr)
            'em System.Windows.Forms.AxHost.CreateWithLicense(String bstrLicKey, Type type, String& license)

            Dim parametro As String = "O Windows bloqueou o acesso ao aplicativo" & Environment.NewLine & Environment.NewLine
            parametro &= "Uma possível causa disso é o acesso pela rede" & Environment.NewLine
            parametro &= "Copie o diretório para o disco local e tente novamente"
            FgMsgBoxVB(parametro, "Microsoft .Net Framework")
            Exit Sub
        End Try

        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.2")


        ' Starts in the featured-items view, matching MostraPainelItensDestaque further down.
        OpcaoVisualizacaoSelecionada = EnumOpcaoVisualizacao.Destaque
        Panel_Telefone.Visible = False
        TXT_COD_ITEM.Text = ""
        TXT_COD_USER.Text = ""
        TXT_GRUPO.Text = ""
        SplitContainer2.Panel1Collapsed = True

        'S683
        'mostra apenas em telas grandes
        Dim resol As Integer = My.Computer.Screen.Bounds.Width
        ' On screens 800 pixels wide or narrower, the client logo moves to a fixed spot, the
        ' orders button is hidden and the cart summary collapses. At 1024 pixels this block is
        ' skipped and only the flag below can hide the summary.
        If resol <= 800 Then
            Picture_Cliente.Location = New Point(686, 27)
            Picture_Cliente.Visible = True
            BT_PEDIDOS.Visible = False

            OcultaResumoCarrinhoCompras()
        End If

        'S958
        If TemResumoCarrinhoTelaGeral = False Then
            OcultaResumoCarrinhoCompras()
        End If

        ' Each load starts with an empty order object.
        m_Pedido = New ClassPedido

        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.3")

        PreparaTimerDestaquesUserControl()

        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.3a")


        PictureBox_Voltar.Image = PictureBoxEnabled.Image
        Cat.CarregaLogotipoCliente(Picture_Cliente, False)
        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.3b")

        Try
            ' The configuration error is logged and then rethrown, so Load stops instead of
            ' continuing without settings.
            CarregaConfiguracoesCatalogo()
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Erro no CarregaConfiguracoesCatalogo -> " & ex.Message)
            Throw
        End Try


        'S417 o menu para impressao de boleto e tcls sera visivel apenas com chave, enquanto nao esta pronto
        'S267 - 19/03/2013
        ToolStripMenuItemSegundaViaBoleto.Visible = TemSegundaViaBelterel


        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.3c")

        ' Shows today's date in fixed day/month/year form, whatever the culture.
        LBL_DATA.Text = Tr.Format(DateTime.Now, "dd/MM/yyyy")

        ListView_Imagens.Items.Clear()
        ImageList1.Images.Clear()
        ShowInTaskbar = True

        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.4")
        ' The novelty cutoff is fixed once, 30 days before the form opened, and both search modes
        ' pass it along. It is not refreshed while the form stays open.
        m_dataNovidade = Date.Now.AddDays(-30)

        ' Bound before any search can run, because both search modes read CB_GRUPO.SelectedValue.
        ' Clearing the text afterwards only empties the visible text.
        CB_GRUPO.DataSource = ClassDados.CreateDataSource_Grupos()

        CB_GRUPO.Text = ""

        CarregaOpcoesCatalogo()
        MostraPainelItensDestaque()

        '#################################################################
        'releitura de opcoes do catalogo
        RedesenhaTela()
        '----------------------------------------------------

        Menu_Comparativo.Enabled = True

        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.5")

        Cat.RemoveArquivoOLD()

        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.6")
        ' The stopwatch starts just before the update threads are launched.
        StopWatchAtualizacao.Start()

        ' A Thread can be started only once, so these Start calls depend on Load running a single
        ' time for these thread objects.
        Cat.ThreadAtualizaDadosCatalogo.Start()

        Cat.ThreadAtualizaVersaoCatalogo.Start()

        Cat.ThreadAtualizaSaldos.Start()



        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.7")

        ' The "not available" placeholder image must be on disk before searches need it.
        CriaArquivoImagemNd()

        'mostra o combo da filial para filtro de saldo nos protudos
        CB_FILIAL.Visible = TemVisualizacaoSaldoMultiplasFiliais
        ' The branch combo is filled and preset to the current branch only when multi-branch stock
        ' viewing is enabled. Otherwise it stays hidden and unbound.
        If TemVisualizacaoSaldoMultiplasFiliais Then
            CB_FILIAL.DataSource = MostraComboFiliais()
            CB_FILIAL.SelectedValue = SIGLA_FILIAL
        End If

        Timer1.Enabled = True

        AjustouTamanhoSplitMisto = False

        Cat.GravaMensagemLogCataloto("frm_catalogo_Load.8")

        ' Starts in the compact filter layout. MostraPainelPesquisaAvancada is not touched here,
        ' so it keeps its initial value.
        OcultaCamposPesquisaAvancada()

        'S649
        If Api.EhPCDordetec = False Then
            Try
                AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf GLOBALERRORHANDLER
            Catch ex As Exception

            End Try

            Try
                AddHandler Application.ThreadException, AddressOf THREADERRORHANDLER
            Catch ex As Exception

            End Try
        End If


        SplitContainer_BarraLateral.ResumeLayout(False)
        SplitContainer_BarraLateral.PerformLayout()
        ResumeLayout(False)
        PerformLayout()

    End Sub

    ''' <summary>
    ''' Runs each time the form regains focus. In mixed mode the order list is rebuilt, so changes
    ''' made in other windows show up. The hidden-items menu and its separator appear only while
    ''' HashItensOcultos has entries.
    ''' </summary>
    Private Sub Frm_geral_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If OPT_MISTO.Checked Then
            RemontaListaPedidos()
        End If

        'S752
        If HashItensOcultos.Count = 0 Then
            MostrarItensOcultosToolStripMenuItem.Visible = False
            ToolStripSeparator12.Visible = False
        Else
            MostrarItensOcultosToolStripMenuItem.Visible = True
            ToolStripSeparator12.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Any exception from Dispose is swallowed, so Tr.FinalizaProjeto always runs when the form
    ''' closes.
    ''' </summary>
    Private Sub Frm_catalogo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            If Me Is Nothing Then
            Else
                MyBase.Dispose()
            End If
        Catch ex As Exception
        End Try

        Tr.FinalizaProjeto("")

    End Sub

    ''' <summary>
    ''' Hides the order grid and collapses its panel, giving the search area the freed space.
    ''' </summary>
    Private Sub OcultaResumoCarrinhoCompras()

        ' AJUSTE DE TELA 
        DataGridView_Pedido.Visible = False
        SplitContainer1.Panel2Collapsed = True
    End Sub

    ''' <summary>
    ''' Prefers the mobile number and falls back to the landline when the mobile is empty. A
    ''' formatted result of "0000000000" counts as no number, and the phone panel is shown only when
    ''' some text remains.
    ''' </summary>
    Private Sub MostraTelefone()

        If Not String.IsNullOrEmpty(Representante.Celular) Then
            LBL_CELULAR.Text = Tr.EditaTelefone(Representante.Celular)
        Else
            LBL_CELULAR.Text = Tr.EditaTelefone(Representante.Telefone)
        End If

        If LBL_CELULAR.Text = "0000000000" Then
            LBL_CELULAR.Text = ""
        End If

        Panel_Telefone.Visible = Not String.IsNullOrEmpty(LBL_CELULAR.Text)
    End Sub

    ''' <summary>
    ''' Writes the embedded NaoDisponivel.jpg into the temp folder only when no file of that name
    ''' exists yet. An existing file is never overwritten.
    ''' </summary>
    Private Sub CriaArquivoImagemNd()
        Dim m_FileTemp As String = IO.Path.Combine(IO.Path.GetTempPath, "NaoDisponivel.jpg")
        If Not File.Exists(m_FileTemp) Then
            Api.GravaResourceToFile("NaoDisponivel.jpg", Path.GetTempPath(), "")
        End If
    End Sub

    ''' <summary>
    ''' Handles exceptions no code caught on any thread. It emails the error with branch, client and
    ''' version, shows message, source, stack and target site, and then End terminates the
    ''' application.
    ''' </summary>
    Private Sub GLOBALERRORHANDLER(ByVal sender As Object, _
                               ByVal args As UnhandledExceptionEventArgs)
        Dim e As Exception = CType(args.ExceptionObject, Exception)
        Tr.EnviaEmailErro(e, "", "GLOBALERRORHANDLER", Formulario, SIGLA_FILIAL, id_cli.ToString, Tr.TransformaString(Cliente.CodigoCliente), Tr.GetVersion(False))
        FgMsgBoxVB(e.Message.ToString & " *****" & e.Source.ToString & " *****" & e.StackTrace.ToString & " *****" & e.TargetSite.ToString, "Atenção")
        End
    End Sub

    ''' <summary>
    ''' Same report-and-terminate path for exceptions raised on the UI thread through
    ''' Application.ThreadException.
    ''' </summary>
    Private Sub THREADERRORHANDLER(ByVal sender As Object, _
                               ByVal args As ThreadExceptionEventArgs)
        Dim e As Exception = args.Exception
        Tr.EnviaEmailErro(e, "", "THREADERRORHANDLER", Formulario, SIGLA_FILIAL, id_cli.ToString, Tr.TransformaString(Cliente.CodigoCliente), Tr.GetVersion(False))
        FgMsgBoxVB(e.Message.ToString & " *****" & e.Source.ToString & " *****" & e.StackTrace.ToString & " *****" & e.TargetSite.ToString, "Atenção")
        End
    End Sub


    ''' <summary>
    ''' Options are set by feature flags and the client logged in here (again after each login).
    ''' Running this again does not re-enable MenuItem_HistoricoPedidos or TXT_NAO_CONTER.
    ''' </summary>
    Friend Sub CarregaOpcoesCatalogo()


        ' A search without a user disables it (ValidaConsulta); a login gives it back.
        MenuAtualizaPrecos.Enabled = True
        ' Thumbnail mode and its menu entries are re-enabled together with the price update menu.
        OPT_FOTO.Enabled = True
        MiniaturasToolStripMenuItem1.Enabled = True

        MenuVisualizarImagem.Enabled = True
        VisualizarImagemToolStripMenuItem.Enabled = True

        'S358
        'serão habilitados apenas se existir vendas para a empresa
        'ou se o representante for Smartphone
        If TemVendasCatalogoParaEmpresa = False AndAlso TemRepresentanteSmartphone = False Then
            MenuItem_HistoricoPedidos.Enabled = False
        End If

        'S379
        If TemNaoConter = False Then
            TXT_NAO_CONTER.Enabled = False
            TXT_NAO_CONTER.BackColor = SystemColors.Control
        End If

        ' The promotion filter is usable only when the promotions feature and the client's
        ' ExibePromocao are both on. The Else branch does not make MenuPromocao visible again.
        If TemPromocoes = False OrElse Cliente.ExibePromocao = False Then
            CHK_PROMOCAO.Enabled = False
            MenuPromocao.Visible = False
        Else
            CHK_PROMOCAO.Enabled = True
        End If

        ' Visibility follows the client setting alone. With TemPromocoes False, a client with
        ' ExibePromocao True sees the checkbox greyed out.
        CHK_PROMOCAO.Visible = Cliente.ExibePromocao

        Dim exibeLinha As Boolean = False
        Dim exibeGrupo As Boolean = False

        ' The line menus appear when lines exist or when lines are shown in place of groups.
        If TemLinhas OrElse MostraLinhaNoLugarDoGrupo Then
            MenuMostrarLinha.Visible = True
            LinhaToolStripMenuItem.Visible = True
        Else
            MenuMostrarLinha.Visible = False
            LinhaToolStripMenuItem.Visible = False
        End If

        Menu_Misto.Enabled = True
        OPT_MISTO.Enabled = True

        ' The code label follows the chosen code type. Any other value leaves the label's previous
        ' text.
        Select Case OpcaoCodigoUsuario
            Case MyOpcaoCodigo.CodigoInterno
                LabelTituloCodigo.Text = "Código item:"
            Case MyOpcaoCodigo.CodigoFabricante
                LabelTituloCodigo.Text = "Código fabricante:"
            Case MyOpcaoCodigo.ReferenciaAcesso
                LabelTituloCodigo.Text = "Ref. Acesso:"
        End Select


        ' Refreshes the rotating message, the user code and the phone for the current client.
        lbl_msg.Text = ClassDados.MensagemRotativa

        LBL_USUARIO.Text = Cliente.CodigoCliente.ToString()

        MostraTelefone()

        'S289
        MostraOpcaoPrecoCliente()

    End Sub

    ''' <summary>
    ''' Shows the active price type as one letter. Consumer and fixed prices add the multiplier:
    ''' ValorConsumidor with m_multiplicador 2 shows "C2", while ValorBruto shows just "B".
    ''' </summary>
    Private Sub MostraOpcaoPrecoCliente()
        Select Case m_tipoPreco
            Case MyPreco.ValorBruto
                LBL_PERC.Text = "B"
            Case MyPreco.ValorLiquido
                LBL_PERC.Text = "L"
            Case MyPreco.ValorConsumidor
                LBL_PERC.Text = "C" & m_multiplicador
            Case MyPreco.ValorFixo
                LBL_PERC.Text = "F" & m_multiplicador
        End Select
    End Sub

    Private Sub BT_CONSULTAR_Click(sender As System.Object, e As System.EventArgs) Handles BT_CONSULTAR.Click
        Consultar(True)
    End Sub

    ''' <summary>
    ''' adicionaHistoricoPesquisa controls whether the search goes into the history. paginando is
    ''' True only for page navigation, which keeps the offset in ListView_Imagens.Tag.
    ''' </summary>
    Private Sub Consultar(adicionaHistoricoPesquisa As Boolean, Optional paginando As Boolean = False)
        ' A new search starts at the first page of thumbnails. Only Proximo/Anterior keep the
        ' offset they set.
        If Not paginando Then ListView_Imagens.Tag = 0

        'diminui a area de filtros para nao atrapalhar a consulta
        If MostraPainelPesquisaAvancada Then
            OcultaCamposPesquisaAvancada()
            MostraPainelPesquisaAvancada = False
        End If

        ' An invalid search clears the results and returns before the cursor or buttons change.
        If ValidaConsulta() = False Then
            Limpar()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' The interrupt flag is cleared so an earlier interruption cannot stop this search. The
        ' Interrupt button stays enabled until the search ends.
        Interromper = False

        BT_CONSULTAR.Enabled = False
        BT_INTERROMPER.Enabled = True
        StatusBar.Text = "Pesquisando. Aguarde..."

        Cat.IncrementaContador()

        'S316
        If adicionaHistoricoPesquisa Then
            GuardaPesquisaHistorico()
        End If

        Panel_Destaque.Visible = False

        'S577
        'se a opcao Imagem for selecionada o componente Window get Images será carregado antes das imagens
        'componente Window Get Images utiliza cookies e pode ser um problema para carregamento de imagens dos produtos

        If OPT_LISTA.Checked OrElse OPT_MISTO.Checked Then
            ConsultarModoListaOuMisto()
        Else
            ConsultarModoImagens()
        End If

        'S632 caso seja modo misto..exibe as colunas em latina
        If OPT_MISTO.Checked Then
            MontaMix(DataGridView_Consulta)
        End If

        ' Compares the exact text the mode methods wrote. For example, a grid with RowCount 0
        ' yields "Itens Encontrados: 0". Changing that text format in either mode breaks this
        ' check.
        If StatusBar.Text = "Itens Encontrados: 0" Then
            LBL_INFO.Text = "Nenhum produto encontrado com esse critério de pesquisa"

            'S713
            If MenuItem_PesquisarSomenteInicio.Checked Then
                LBL_INFO.Text += ControlChars.NewLine & "Foi utilizado o filtro 'pesquisar somente no início'"
            End If


            LBL_INFO.Visible = True
        Else
            LBL_INFO.Visible = False
        End If

        BT_CONSULTAR.Enabled = True
        BT_INTERROMPER.Enabled = False

        ' The back button is active only while MemoriaVoltar holds earlier states. Each state has
        ' its own image.
        If MemoriaVoltar.Count > 0 Then
            PictureBox_Voltar.Enabled = True
            PictureBox_Voltar.Image = PictureBox_Voltar.InitialImage
        Else
            PictureBox_Voltar.Enabled = False
            PictureBox_Voltar.Image = PictureBoxEnabled.Image
        End If

        ' Forces a full garbage collection after every search, which helps after large image
        ' loads.
        GC.Collect()

        TXT_PESQUISA.Focus()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Advanced layout: the results area starts at y 131 and is Me.Height - 230 tall. On a form 800
    ''' high that is 570 pixels, compared with 610 in the compact layout.
    ''' </summary>
    Private Sub MostraCamposPesquisaAvancada()
        BT_MAIS_FILTROS.Text = "Menos Filtros"
        SplitContainer_BarraInferior.Location = New Point(1, 131)
        SplitContainer_BarraInferior.Size = New Size(Me.Width - 17, Me.Height - 230)
    End Sub

    ''' <summary>
    ''' Compact layout: the results area starts at y 90 and is Me.Height - 190 tall. Both layouts
    ''' are Me.Width - 17 wide.
    ''' </summary>
    Private Sub OcultaCamposPesquisaAvancada()

        BT_MAIS_FILTROS.Text = "Mais Filtros"
        SplitContainer_BarraInferior.Location = New Point(1, 90)
        SplitContainer_BarraInferior.Size = New Size(Me.Width - 17, Me.Height - 190)
    End Sub

    ''' <summary>
    ''' Switches layouts and flips the flag, so the button text and MostraPainelPesquisaAvancada
    ''' stay paired.
    ''' </summary>
    Private Sub BT_MAIS_FILTROS_Click(sender As System.Object, e As System.EventArgs) Handles BT_MAIS_FILTROS.Click
        If MostraPainelPesquisaAvancada Then
            OcultaCamposPesquisaAvancada()
        Else
            MostraCamposPesquisaAvancada()
        End If
        MostraPainelPesquisaAvancada = Not MostraPainelPesquisaAvancada
    End Sub


    ''' <summary>
    ''' Collects the filters into one structure and passes it to ClassDados.CriaListViewImagens,
    ''' which fills ListView_Imagens and ImageList1. m_temMais starts False, and only that call can
    ''' enable the Next link.
    ''' </summary>
    Private Sub ConsultarModoImagens()
        Dim m_temMais As Boolean

        Dim Parametro As New ClassDados.MyStructListaImagens
        With Parametro
            .grupo = CB_GRUPO.SelectedValue.ToString
            .descricao = AtualizaCaracteresInvalidos(TXT_PESQUISA.Text)
            .tipoPreco = CInt(m_tipoPreco)
            .multiplicador = m_multiplicador
            .filtroPromocao = CHK_PROMOCAO.Checked
            .filtroNovidades = CHK_NOVIDADE.Checked
            .dataNovidade = m_dataNovidade
            .naoConter = AtualizaCaracteresInvalidos(TXT_NAO_CONTER.Text)
            .picImagem = PictureBox_Imagem
            .picMarcaDagua = PictureBoxMarcaDagua

            'S741
            .somenteInicio = FiltrarSomenteInicio

            'S748
            .somenteComSaldo = CHK_COM_SALDO.Checked

            'S824
            .codigoItem = AtualizaCaracteresInvalidos(TXT_CODIGO.Text)
        End With

        ClassDados.CriaListViewImagens(ListView_Imagens, ImageList1, Parametro, ProgressBar, m_temMais)

        If (m_temMais) Then
            LNK_PROXIMO.Enabled = True
        Else
            LNK_PROXIMO.Enabled = False
        End If


        ' Previous is disabled when the page read from ListView_Imagens.Tag is zero or below,
        ' which means the first page.
        Dim PaginaInicial As Integer = Tr.TransformaInteger(ListView_Imagens.Tag.ToString)
        LNK_ANTERIOR.Enabled = PaginaInicial > 0

        ' Counts only the thumbnails on the current page, not every match.
        StatusBar.Text = "Itens Encontrados: " & ListView_Imagens.Items.Count

    End Sub

    ''' <summary>
    ''' Returns "" for null or empty input and replaces each en dash with a plain hyphen, so "A–B"
    ''' becomes "A-B". Text pasted with typographic dashes then still matches stored text with
    ''' hyphens.
    ''' </summary>
    Private Function AtualizaCaracteresInvalidos(conteudo As String) As String

        If String.IsNullOrEmpty(conteudo) Then
            Return ""
        End If

        Dim novoConteudo As String = conteudo.Replace("–", "-")
        Return novoConteudo

    End Function

    ''' <summary>
    ''' Fills DataGridView_Consulta from ClassDados for list and mixed modes, and then hides columns
    ''' based on configuration.
    ''' </summary>
    Private Sub ConsultarModoListaOuMisto()
        DataGridView_Consulta.SuspendLayout()
        SuspendLayout()

        'S632 teste de diminuir a exibicao
        DataGridView_Consulta.GetType().InvokeMember("DoubleBuffered", Reflection.BindingFlags.SetProperty Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, DataGridView_Consulta, New Object() {True})


        Dim Parametro As New ClassDados.CamposPesquisa
        With Parametro
            .grupo = CB_GRUPO.SelectedValue.ToString
            .descricao = AtualizaCaracteresInvalidos(TXT_PESQUISA.Text)
            .multiplicador = m_multiplicador
            .filtroPromocao = CHK_PROMOCAO.Checked
            .filtroNovidades = CHK_NOVIDADE.Checked
            .dataNovidade = m_dataNovidade
            .naoConter = AtualizaCaracteresInvalidos(TXT_NAO_CONTER.Text)
            .codigoItem = AtualizaCaracteresInvalidos(TXT_CODIGO.Text)

            'S741
            .somenteInicio = FiltrarSomenteInicio

            'S748
            .somenteComSaldo = CHK_COM_SALDO.Checked

        End With


        ' ImageList2 positions 3 and 2 supply the add-to-cart and remove-from-cart icons, so the
        ' order of that image list matters.
        Dim ib_carrinho_adicionar As Image = ImageList2.Images(3)
        Dim ib_carrinho_remover As Image = ImageList2.Images(2)

        Dim hora0 As DateTime = DateTime.Now

        DataGridView_Consulta.DataSource = ClassDados.CreateDataSource_Itens(Parametro, ib_carrinho_adicionar, ib_carrinho_remover)

        Dim elapsed0 As TimeSpan = DateTime.Now - hora0

        ' Colouring and row images run on a thread-pool task started after the grid is bound. The
        ' method does not wait for them, so the row count is shown before they finish.
        Task.Factory.StartNew(Sub()
                                  Colorir()
                                  ColocarImagensDatagridItens()
                              End Sub)

        ' The internal code column is hidden when the user already identifies items by internal
        ' code. These column names must exist in the bound data or the lookup fails.
        If (OpcaoCodigoUsuario = MyOpcaoCodigo.CodigoInterno) Then
            DataGridView_Consulta.Columns("COD_INTERNO").Visible = False
        End If

        If MostraLinhaNoLugarDoGrupo Then
            DataGridView_Consulta.Columns("GRUPO").Visible = False
        End If

        If TemComponentes = False Then
            DataGridView_Consulta.Columns("ICONE_COMPONENTE").Visible = False
        End If

        DataGridView_Consulta.ResumeLayout(False)
        DataGridView_Consulta.PerformLayout()
        ResumeLayout(False)
        PerformLayout()

        Dim elapsed As TimeSpan = DateTime.Now - hora0

        ' In list and mixed modes the count is the grid's full row count.
        StatusBar.Text = "Itens Encontrados: " & DataGridView_Consulta.RowCount

    End Sub


End Class
