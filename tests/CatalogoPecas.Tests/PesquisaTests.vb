Imports System.Reflection
Imports System.Windows.Forms
Imports System.Drawing
Imports Xunit

''' <summary>
''' Search and browse in the main window and its display settings: the data sources
''' Frm_geral binds (ClassDados.CreateDataSource_Itens for list and mixed view, CriaListViewImagens for
''' thumbnails) with their filter fields filled as Frm_geral fills them, the side panel's and the
''' featured cards' sources, the settings store the menus use, and hidden items.
''' </summary>
Public Class PesquisaTests

    ''' <summary>
    ''' The shared globals are reset in every constructor: server, culture, catalogue, lines, login
    ''' 1001, gross prices, sorting by description, all filter flags off, empty hidden and stock
    ''' lists, and Interromper cleared. Tests change these, so none of them inherits another's
    ''' state.
    ''' </summary>
    Public Sub New()
        ServidorDeTeste.IniciaServidor()
        Tr.DefineCultura()
        ClassDados.CarregaId_Cli()
        OpcaoCodigoUsuario = MyOpcaoCodigo.CodigoFabricante
        ClassDados.CarregaListaItens("")
        ClassDados.CarregaLinhas()
        Assert.True(ClassDados.ValidaLogin("1001", "ABC123"))
        m_tipoPreco = MyPreco.ValorBruto
        OpcaoOrdenacao = MyOpcaoOrdenacao.Descricao
        FiltrarSomenteInicio = False
        FiltroSomenteCodigoExato = False
        MostrarItensOcultos = False
        HashItensOcultos = New HashSet(Of String)
        ListaSaldos = New Dictionary(Of Integer, Decimal)
        Interromper = False
        Imagem.ImagemNaoDisponivel = New Bitmap(8, 8)
        ' The settings store outlives a test, and two tests turn this option on. Writing "0" here
        ' keeps blocked items in the results unless a test asks otherwise.
        Cat.SalvaConfiguracao("OCULTA_ITENS_BLOQUEADOS", "0")
    End Sub

    ''' <summary>
    ''' The filter fields as Frm_geral.ConsultarModoListaOuMisto fills them (texts are never Nothing).
    ''' </summary>
    Private Shared Function Campos(Optional descricao As String = "", Optional grupo As String = "", Optional codigo As String = "", Optional naoConter As String = "") As ClassDados.CamposPesquisa
        ' The novelty cutoff is set 30 days back, the same cutoff the main form's Load uses. It
        ' has no effect unless a test also turns on filtroNovidades.
        Return New ClassDados.CamposPesquisa With {.grupo = grupo, .descricao = descricao, .codigoItem = codigo, .naoConter = naoConter, .dataNovidade = Date.Now.AddDays(-30)}
    End Function

    Private Shared Function Pesquisa(campos As ClassDados.CamposPesquisa) As DataTable
        ' Two blank 1×1 bitmaps fill the image arguments, and the tests read only the row data.
        Return ClassDados.CreateDataSource_Itens(campos, New Bitmap(1, 1), New Bitmap(1, 1))
    End Function

    Private Shared Function Codigos(tabela As DataTable) As Integer()
        ' The codes are sorted ascending, so the assertions compare the same set of items whatever
        ' the current sort option is.
        Return tabela.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("COD_INTERNO"))).OrderBy(Function(c) c).ToArray()
    End Function

    ''' <summary>
    ''' The thumbnail search as Frm_geral.ConsultarModoImagens calls it, with the page offset in the list's Tag.
    ''' </summary>
    Private Shared Function Miniaturas(campos As ClassDados.CamposPesquisa, Optional pagina As Integer = 0, Optional ByRef temMais As Boolean = False) As Integer()
        ' Every filter field of CamposPesquisa is copied into the thumbnail parameter, so both
        ' searches filter on the same values. The picture boxes are new and never shown.
        Dim parametro As New ClassDados.MyStructListaImagens With {.grupo = campos.grupo, .descricao = campos.descricao, .naoConter = campos.naoConter,
            .codigoItem = campos.codigoItem, .filtroPromocao = campos.filtroPromocao, .somenteComSaldo = campos.somenteComSaldo,
            .dataNovidade = campos.dataNovidade, .picImagem = New PictureBox, .picMarcaDagua = New PictureBox}
        ' The Tag holds the page offset: 0 starts at the first item and 50 starts at the second
        ' page, as the paging test uses it.
        Dim lista As New ListView With {.Tag = pagina}
        ClassDados.CriaListViewImagens(lista, New ImageList, parametro, New ToolStripProgressBar, temMais)
        ' Each thumbnail's ImageKey holds the item's internal code, which is parsed back to an
        ' integer here.
        Return lista.Items.Cast(Of ListViewItem).Select(Function(i) CInt(i.ImageKey)).ToArray()
    End Function

    Private Shared Function Menu(menus As ToolStrip, nome As String) As ToolStripMenuItem
        Return Menu(menus.Items, nome)
    End Function

    ''' <summary>
    ''' This searches depth first through each menu item and then its drop-down items, and returns
    ''' the first item with the given name. Separators and other non-menu items are skipped by
    ''' OfType, and Nothing comes back when no item has the name.
    ''' </summary>
    Private Shared Function Menu(itens As ToolStripItemCollection, nome As String) As ToolStripMenuItem
        For Each item In itens.OfType(Of ToolStripMenuItem)
            If item.Name = nome Then Return item
            Dim achado = Menu(item.DropDownItems, nome)
            If achado IsNot Nothing Then Return achado
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The main window with its group filter filled as its Load fills it (Load itself runs the splash).
    ''' </summary>
    Private Shared Function JanelaPrincipal() As Frm_geral
        Dim geral As New Frm_geral
        Dim grupo = SessaoTests.Controle(Of ComboBox)(geral, "CB_GRUPO")
        ' The combo gets its own BindingContext before its DataSource is set, so the groups bind
        ' without the form being loaded. Setting Text to "" leaves no group chosen.
        grupo.BindingContext = New BindingContext
        grupo.DataSource = ClassDados.CreateDataSource_Grupos()
        grupo.Text = ""
        Return geral
    End Function

    Private Shared Sub Executa(geral As Frm_geral, rotina As String, ParamArray argumentos() As Object)
        ' A private instance method of Frm_geral is called by name through reflection, with its
        ' arguments passed in order. A misspelt name makes GetMethod return Nothing, and the
        ' Invoke then throws.
        GetType(Frm_geral).GetMethod(rotina, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(geral, argumentos)
    End Sub

    <Fact>
    Public Sub PesquisaPorDescricaoELinha_ComPrecoConformeOLogin()
        ' VALVAFEN shows lines instead of groups, so the group filter holds a line code.
        Dim tabela = Pesquisa(Campos("FILTRO OLEO", "LV"))
        ' For login 1001, three items match both the description and line LV, and item 101 carries
        ' a price.
        Assert.Equal({101, 102, 108}, Codigos(tabela))
        Assert.False(IsDBNull(tabela.Select("COD_INTERNO = 101")(0)("PRECO")))
        Assert.Equal(0, Pesquisa(Campos("XYZ")).Rows.Count)

        Assert.True(ClassDados.ValidaLogin("1004", "FREIO4"))
        ' After login as 1004, the same search returns every price as DBNull, so the price column
        ' follows the current login and not the catalogue alone.
        Assert.True(Pesquisa(Campos("FILTRO OLEO", "LV")).Rows.Cast(Of DataRow).All(Function(r) IsDBNull(r("PRECO"))))
    End Sub

    <Fact>
    Public Sub MiniaturasEmPaginasQueNaoSeSobrepoem()
        ' Sixty extra items, codes 9001 to 9060, all described as "PECA DE PAGINA", are added to
        ' the shared item list. With pages of 50, the first page has 50 items and more to come,
        ' the second has the last 10 and no more, and the two pages share no code.
        For codigo As Integer = 9001 To 9060
            ListaObjetosItem(codigo) = Cat.GetInformacoesStruct("FLT<;>" & codigo & "<;>PECA DE PAGINA<;>PC<;>1.00<;>0<;>20261020<;>0<;>1<;>0<;><;>PG" & codigo & "<;><E><;><;><;>0<;>0<;>N<;><;>5<;><;><;><;><;><;><;><;><;><;>LV<;>")
        Next
        Dim temMais As Boolean
        Dim pagina1 = Miniaturas(Campos("PAGINA"), 0, temMais)
        Assert.Equal(50, pagina1.Length)
        Assert.True(temMais)
        Dim pagina2 = Miniaturas(Campos("PAGINA"), 50, temMais)
        Assert.Equal(10, pagina2.Length)
        Assert.False(temMais)
        Assert.Empty(pagina1.Intersect(pagina2))
    End Sub

    <Fact>
    Public Sub NovidadesAPartirDaDataDoCalendario()
        Dim c = Campos()
        c.filtroNovidades = True
        ' The cutoff is set by hand, as the calendar sets it, instead of the 30-day default, and
        ' only five items are new enough.
        c.dataNovidade = New Date(2026, 12, 10)
        Assert.Equal({118, 121, 133, 135, 138}, Codigos(Pesquisa(c)))
    End Sub

    <Fact>
    Public Sub MiniaturasEMistoPeloMenuExibir()
        Using geral = JanelaPrincipal()
            Dim lateral = SessaoTests.Controle(Of SplitContainer)(geral, "SplitContainer_BarraLateral")
            ' The thumbnails menu checks OPT_FOTO, collapses the side panel and lists 38 items.
            ' The mixed menu opens the panel again and fills the grid with the same 38 rows.
            Menu(geral.MainMenuStrip, "MiniaturasToolStripMenuItem1").PerformClick()
            Assert.True(SessaoTests.Controle(Of RadioButton)(geral, "OPT_FOTO").Checked)
            Assert.True(lateral.Panel2Collapsed)
            Assert.Equal(38, SessaoTests.Controle(Of ListView)(geral, "ListView_Imagens").Items.Count)
            Menu(geral.MainMenuStrip, "Menu_Misto").PerformClick()
            Assert.True(SessaoTests.Controle(Of RadioButton)(geral, "OPT_MISTO").Checked)
            Assert.False(lateral.Panel2Collapsed)
            Assert.Equal(38, SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Consulta").RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub PainelLateralDoItem()
        Assert.Contains("FIAT STRADA 1.4 2005/2020", ClassDados.MontaAplicacoesNew("101"))
        Dim equivalentes As New DataGridView With {.BindingContext = New BindingContext, .AllowUserToAddRows = False}
        ClassDados.MontaEquivalenciasNew("101", equivalentes)
        Assert.Equal("FM-PH5548E", equivalentes.Rows(0).Cells("EQUIV_COD_USER").Value)
        Dim originais As New DataGridView With {.BindingContext = New BindingContext, .AllowUserToAddRows = False}
        ClassDados.MontaOriginaisDatagrid("101", originais)
        Assert.Contains("55223177", originais.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ORIGINAL").Value.ToString))
        Dim listaOriginais As New ListView
        ' An empty item code adds no rows to the originals list.
        ClassDados.MontaOriginaisNew("", listaOriginais)
        Assert.Empty(listaOriginais.Items)
        ' Item 101 has two quantity price tiers, so the tier grid has two rows.
        Assert.Equal(2, ClassDados.MontaGridPrecoQuantidade(Cat.GetListaPrecosQuantidadeFromRegistroPesquisa(ListaObjetosItem(101).Pesquisa)).Rows.Count)
    End Sub

    <Fact>
    Public Sub VoltarRestauraOFiltroDeGrupoDaPesquisa()
        Using geral = JanelaPrincipal()
            Dim grupo = SessaoTests.Controle(Of ComboBox)(geral, "CB_GRUPO")
            Dim descricao = SessaoTests.Controle(Of TextBox)(geral, "TXT_PESQUISA")
            grupo.SelectedValue = "LV"
            descricao.Text = "FILTRO OLEO"
            ' The side panel shows an item of group FLT while the search filters on line LV.
            SessaoTests.Controle(Of TextBox)(geral, "TXT_GRUPO").Text = "FLT"
            ' Each call stores the current filters as a history entry, and CarregaPesquisaVoltar
            ' then steps back one entry. Going back from the VELA/MT search restores the first
            ' search, with LV in the combo and not the FLT shown in TXT_GRUPO.
            Executa(geral, "GuardaPesquisaHistorico")
            grupo.SelectedValue = "MT"
            descricao.Text = "VELA"
            Executa(geral, "GuardaPesquisaHistorico")

            Executa(geral, "CarregaPesquisaVoltar")

            Assert.Equal("LV", grupo.SelectedValue)
            Assert.Equal("FILTRO OLEO", descricao.Text)
            ' The restored search runs again and gives the same three items as the
            ' description-and-line search above.
            Assert.Equal(3, SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Consulta").RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub VoltarParaPesquisaDeNovidadesSemAbrirOCalendario()
        Using geral = JanelaPrincipal(), fecha As New Timer With {.Interval = 50}
            Dim calendarios As Integer = 0
            ' Each tick closes every visible calendar window and counts it. A final count of 1
            ' shows the calendar opened once while the filters were set, and not again when going
            ' back.
            AddHandler fecha.Tick, Sub()
                                       For Each calendario In Application.OpenForms.OfType(Of Frm_calendario)().Where(Function(f) f.Visible).ToList()
                                           calendarios += 1
                                           calendario.Close()
                                       Next
                                   End Sub
            fecha.Start()
            ' The cutoff the form's Load sets.
            GetType(Frm_geral).GetField("m_dataNovidade", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(geral, Date.Now.AddDays(-30))
            Dim novidades = SessaoTests.Controle(Of CheckBox)(geral, "CHK_NOVIDADE")
            Dim descricao = SessaoTests.Controle(Of TextBox)(geral, "TXT_PESQUISA")
            descricao.Text = "FILTRO"
            ' The box is ticked and then cleared, and the entry restored afterwards is the FILTRO
            ' search with novelties ticked.
            novidades.Checked = True
            novidades.Checked = False
            descricao.Text = "VELA"
            Executa(geral, "GuardaPesquisaHistorico")

            Executa(geral, "CarregaPesquisaVoltar")

            Assert.Equal(1, calendarios)
            Assert.True(novidades.Checked)
            Assert.Equal("FILTRO", descricao.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LimparApagaFiltrosEResultados()
        Using geral = JanelaPrincipal()
            SessaoTests.Controle(Of TextBox)(geral, "TXT_PESQUISA").Text = "FILTRO"
            ' The search runs with the arguments True and False and fills the grid with the 10
            ' items whose description contains FILTRO.
            Executa(geral, "Consultar", True, False)
            Assert.Equal(10, SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Consulta").RowCount)
            Menu(geral.MainMenuStrip, "LimparToolStripMenuItem1").PerformClick()
            Assert.Equal("", SessaoTests.Controle(Of TextBox)(geral, "TXT_PESQUISA").Text)
            Assert.Equal(0, SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Consulta").RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub InterromperParaAsMiniaturasNoItemSeguinte()
        Interromper = True
        ' With the flag set, the thumbnail search stops after its first item and clears the flag
        ' as it stops.
        Assert.Single(Miniaturas(Campos("FILTRO")))
        ' The flag is spent, so the next search runs in full.
        Assert.False(Interromper)
        Assert.Equal(10, Miniaturas(Campos("FILTRO")).Length)
    End Sub

    <Fact>
    Public Sub MaisEMenosFiltros()
        Using geral = JanelaPrincipal()
            Dim resultados = SessaoTests.Controle(Of SplitContainer)(geral, "SplitContainer_BarraInferior")
            Dim botao = SessaoTests.Controle(Of Button)(geral, "BT_MAIS_FILTROS")
            ' The first click moves the results panel down from 90 to 131 and renames the button,
            ' and the second click moves it back.
            Executa(geral, "BT_MAIS_FILTROS_Click", botao, EventArgs.Empty)
            Assert.Equal(131, resultados.Top)
            Assert.Equal("Menos Filtros", botao.Text)
            Executa(geral, "BT_MAIS_FILTROS_Click", botao, EventArgs.Empty)
            Assert.Equal(90, resultados.Top)
            Assert.Equal("Mais Filtros", botao.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CartaoDeDestaqueComPrecoConformeOLogin()
        Assert.InRange(ClassDados.GetItensDestaque.Count, 1, 9)
        Using geral = JanelaPrincipal()
            Dim destaque = Menu(geral.MainMenuStrip, "ItensEmDestaqueToolStripMenuItem")
            Dim painel = SessaoTests.Controle(Of Panel)(geral, "Panel_Destaque")
            ' The panel's show timer, without the tick that would show the form.
            GetType(Frm_geral).GetField("dpTimerDestaque", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(geral, New System.Windows.Forms.Timer)
            Dim preco = Function() As String
                            destaque.PerformClick()
                            ' The cards are made when the panel loads, as when it is shown.
                            Dispara(painel.Controls(painel.Controls.Count - 1), "OnLoad", EventArgs.Empty)
                            Return painel.Controls.Find("LBL_PRECO", True)(0).Text
                        End Function
            ' The cards are random picks; a promotion item shows "De: R$... Por: R$...".
            Assert.Contains("R$", preco())

            ' After a login the panel holds only the new cards, with the client's prices.
            Assert.True(ClassDados.ValidaLogin("1004", "FREIO4"))
            ' Client 1004 sees no prices, as the search test shows, so the card shows "Consulte
            ' Preço". The single control left shows that the earlier cards were removed.
            Assert.Equal("Consulte Preço", preco())
            Assert.Single(painel.Controls)
        End Using
    End Sub

    ''' <summary>
    ''' Both menus toggle the column, the twin item follows, and the choice is saved as Load reads it.
    ''' </summary>
    <Fact>
    Public Sub ColunaPelosDoisMenusGuardadaParaOReinicio()
        Using geral = JanelaPrincipal()
            Dim grade = SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Consulta")
            Dim menuExibir = Menu(geral.MainMenuStrip, "MenuNCM")
            Dim menuContexto = Menu(grade.ContextMenuStrip, "NCMToolStripMenuItem")
            menuExibir.PerformClick()
            Assert.True(grade.Columns("NCM").Visible)
            Assert.True(menuContexto.Checked)
            ' The default passed is the opposite of the expected value, so the assertion holds
            ' only if the key was actually written.
            Assert.True(Cat.CarregaConfiguracaoBoolean("EXIBE_NCM", False))
            menuContexto.PerformClick()
            Assert.False(grade.Columns("NCM").Visible)
            Assert.False(menuExibir.Checked)
            Assert.False(Cat.CarregaConfiguracaoBoolean("EXIBE_NCM", True))
        End Using
    End Sub

    <Fact>
    Public Sub ListaDeCodigosOriginaisOcultaEMostrada()
        Using geral = JanelaPrincipal()
            Dim painel = SessaoTests.Controle(Of SplitContainer)(geral, "SplitContainer_Equiv_Originais")
            ' The list is hidden from the originals grid's context menu and shown again from the
            ' equivalents grid's menu, and both paths save EXIBE_LISTA_COD_ALT.
            Menu(SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Originais").ContextMenuStrip, "ToolStripMenuItem_OcultarCOD_ALT").PerformClick()
            Assert.True(painel.Panel2Collapsed)
            Assert.False(Cat.CarregaConfiguracaoBoolean("EXIBE_LISTA_COD_ALT", True))
            Menu(SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Equiv").ContextMenuStrip, "MenuItem_MostraCOD_ALT").PerformClick()
            Assert.False(painel.Panel2Collapsed)
            Assert.True(Cat.CarregaConfiguracaoBoolean("EXIBE_LISTA_COD_ALT", False))
        End Using
    End Sub

    <Fact>
    Public Sub ImagensNaPesquisaConformeAOpcao()
        Using geral = JanelaPrincipal()
            Dim grade = SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Consulta")
            ' "0" hides the image column and sets rows 18 high, and "255" shows it and sets rows
            ' 60 high.
            Cat.SalvaConfiguracao("EXIBE_IMAGENS_PESQUISA", "0")
            Executa(geral, "CarregaConfiguracaoImagensPesquisa")
            Assert.False(grade.Columns("IMAGEM_ITEM_CONSULTA").Visible)
            Assert.Equal(18, grade.RowTemplate.Height)
            Cat.SalvaConfiguracao("EXIBE_IMAGENS_PESQUISA", "255")
            Executa(geral, "CarregaConfiguracaoImagensPesquisa")
            Assert.True(grade.Columns("IMAGEM_ITEM_CONSULTA").Visible)
            Assert.Equal(60, grade.RowTemplate.Height)
        End Using
    End Sub

    ''' <summary>
    ''' The option hides the blocked rows of the results on screen, the current one too.
    ''' </summary>
    <Fact>
    Public Sub OcultarBloqueadosNaGradeDaPesquisa()
        Using geral = JanelaPrincipal()
            Dim grade = SessaoTests.Controle(Of DataGridView)(geral, "DataGridView_Consulta")
            ' The FREIO search gives 8 rows, the first of them blocked and current. Hiding the
            ' blocked items leaves 6 visible, because the current row is hidden too.
            grade.DataSource = Pesquisa(Campos("FREIO"))
            grade.CurrentCell = grade.Rows(0).Cells("NOME")
            Assert.Equal("S", grade.Rows(0).Cells("BLOQ_PED").Value)
            Menu(geral.MainMenuStrip, "MenuItemOcultarItensBloqueados").PerformClick()
            Assert.Equal({False, False}, grade.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("BLOQ_PED").Value.ToString = "S").Select(Function(r) r.Visible))
            Assert.Equal(6, grade.Rows.GetRowCount(DataGridViewElementStates.Visible))
            Assert.True(Cat.CarregaConfiguracaoBoolean("OCULTA_ITENS_BLOQUEADOS", False))
        End Using
    End Sub

    <Fact>
    Public Sub OrdemDosResultados()
        OpcaoOrdenacao = MyOpcaoOrdenacao.CodigoItem
        Dim codigos = Pesquisa(Campos("FREIO")).Rows.Cast(Of DataRow).Select(Function(r) r("CODIGO").ToString).ToList()
        ' An ordinal comparer checks that the code order follows character codes and not culture
        ' rules.
        Assert.Equal(codigos.OrderBy(Function(c) c, StringComparer.Ordinal), codigos)
        OpcaoOrdenacao = MyOpcaoOrdenacao.Descricao
        Assert.Equal("CILINDRO MESTRE DE FREIO FORD KA 2008/2013", Pesquisa(Campos("FREIO")).Rows(0)("NOME"))
    End Sub

    <Fact>
    Public Sub ItensOcultosPeloGerenciadorEMostrarItensOcultos()
        Using gerenciar As New Frm_gerenciar_itens
            ' GravaItensOcultos takes the items to show and then the items to hide, so this call
            ' hides 102. The hash is then rebuilt from the saved file.
            gerenciar.GetType().GetMethod("GravaItensOcultos", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(gerenciar, {New List(Of String), New List(Of String) From {"102"}})
        End Using
        HashItensOcultos = New HashSet(Of String)
        Cat.MontaHashItensOcultos()
        Dim tabela = Pesquisa(Campos("FILTRO OLEO", "LV"))
        Assert.Equal({101, 108}, Codigos(tabela))
        ' The manager lists every item ticked as shown until it unticks the hidden ones.
        Assert.Equal(Of Object)(True, tabela.Rows(0)("CHK_MOSTRA_ITEM"))
        MostrarItensOcultos = True
        ' With MostrarItensOcultos on, hidden item 102 comes back into the results.
        Assert.Equal({101, 102, 108}, Codigos(Pesquisa(Campos("FILTRO OLEO", "LV"))))

        Using gerenciar As New Frm_gerenciar_itens
            gerenciar.GetType().GetMethod("GravaItensOcultos", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(gerenciar, {New List(Of String) From {"102"}, New List(Of String)})
        End Using
        ' Showing 102 again leaves nothing hidden, and the hidden-items file is removed.
        Assert.False(IO.File.Exists(Cat.GetCaminhoArquivoItensOcultos()))
    End Sub

    ''' <summary>
    ''' The filter rules both searches share (ClassDados.PrecisaPularPesquisa): promotion, blocked items
    ''' (the hide option), stock ("Com saldo", also in thumbnails), start of the description, "nao conter".
    ''' </summary>
    <Fact>
    Public Sub Filtros_PromocaoBloqueadosSaldoInicioENaoConter()
        Dim c = Campos()
        c.filtroPromocao = True
        Assert.Equal({101, 110, 114, 117, 123, 133, 138}, Codigos(Pesquisa(c)))

        Assert.Contains(115, Codigos(Pesquisa(Campos("FREIO"))))
        ' "255" turns the hide option on, and blocked item 115 leaves the list search while 116 is
        ' missing from the thumbnails too.
        Cat.SalvaConfiguracao("OCULTA_ITENS_BLOQUEADOS", "255")
        Assert.DoesNotContain(115, Codigos(Pesquisa(Campos("FREIO"))))
        Assert.DoesNotContain(116, Miniaturas(Campos("FREIO")))

        c = Campos()
        ' With the stock filter on, items 112 and 132 leave both searches, and both return the
        ' same number of items.
        c.somenteComSaldo = True
        Assert.Empty(Codigos(Pesquisa(c)).Intersect({112, 132}))
        Assert.Empty(Miniaturas(c).Intersect({112, 132}))
        Assert.Equal(Pesquisa(c).Rows.Count, Miniaturas(c).Length)

        c = Campos("OLEO")
        ' Five descriptions contain OLEO, but only 138 starts with it.
        c.somenteInicio = True
        Assert.Equal({138}, Codigos(Pesquisa(c)))
        Assert.Equal(5, Pesquisa(Campos("OLEO")).Rows.Count)

        ' naoConter removes each FILTRO item whose description also contains OLEO.
        Assert.Equal({103, 104, 105, 107, 109, 136}, Codigos(Pesquisa(Campos("FILTRO", naoConter:="OLEO"))))
    End Sub

    ''' <summary>
    ''' The code box searches the internal code, or the manufacturer code and then the access reference.
    ''' </summary>
    <Fact>
    Public Sub Filtros_TiposDeCodigo()
        Assert.Equal({101, 102}, Codigos(Pesquisa(Campos(codigo:="PH5548"))))
        Assert.Equal({110}, Codigos(Pesquisa(Campos(codigo:="PF110"))))
        ' An unknown code matches nothing in either code field.
        Assert.Empty(Codigos(Pesquisa(Campos(codigo:="XYZ"))))
        ' The items carry the code the option shows, so the catalogue is read again under the option.
        OpcaoCodigoUsuario = MyOpcaoCodigo.CodigoInterno
        ClassDados.CarregaListaItens("")
        ' Under the internal-code option, "133" finds only the item whose internal code is 133.
        Assert.Equal({133}, Codigos(Pesquisa(Campos(codigo:="133"))))
    End Sub

    ''' <summary>
    ''' Frm_geral reads COMPONENTE as a number: above zero enables "Mostrar componentes" and the
    ''' components icon, "0" ignores a click on it.
    ''' </summary>
    <Fact>
    Public Sub Kits_ColunaComponenteEhONumeroDeComponentes()
        Dim tabela = Pesquisa(Campos("FILTRO OLEO", "LV"))
        ' TransformaInteger reads the column text as the kit's component count, which is 3 for
        ' 108.
        Assert.Equal(3, Tr.TransformaInteger(tabela.Select("COD_INTERNO = 108")(0)("COMPONENTE").ToString))
        Assert.Equal("0", tabela.Select("COD_INTERNO = 101")(0)("COMPONENTE").ToString)
    End Sub

End Class
