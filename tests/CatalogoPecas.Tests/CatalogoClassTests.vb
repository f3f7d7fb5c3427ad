Imports Xunit

''' <summary>
''' The rules of CatalogoClass that the jobs rest on: the item-line parser, the price, the INFO tags
''' and the branch list.
''' </summary>
Public Class CatalogoClassTests

    ''' <summary>
    ''' Fields are separated by "&lt;;&gt;", and the applications, equivalences and quantity tiers
    ''' hold several values joined by "{L}".
    ''' </summary>
    Private Const LinhaCompleta As String = "BOSCH<;>12345<;>FILTRO DE OLEO<;>PC<;>25.90<;>22.50<;>20240115<;>1<;>1<;>35<;>84212300<;>0986B00001<;><E><;>FO123<;>PH5548<;>5<;>0<;>N<;><;>17<;>1704900<;>GOL 1.0 2008/2012{L}PALIO 1.4 2010<;>12346{L}22871<;>10;24.00{L}50;21.90<;><;><;><;><;><;>LP<;><ALT>7891234567890<;>BOSCH<;>B<;>"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor resets the shared settings
    ''' that a test such as the promotion one changes.
    ''' </summary>
    Public Sub New()
        Tr.DefineCultura()
        ' With this option the code the user sees is the manufacturer code, which is why
        ' CodigoItemUsuario equals CodigoFabricante below.
        OpcaoCodigoUsuario = MyOpcaoCodigo.CodigoFabricante
        P0232_InstalacaoCatalogo = SegurancaCatalogo.ConsultaSomenteComLogin
        m_tipoPreco = MyPreco.ValorBruto
        TemPromocoes = True
        Cliente = New StructCliente With {.UserOK = True, .ExibePreco = True, .TemPromocao = True}
    End Sub

    <Fact>
    Public Sub GetInformacoesStruct_LinhaCompleta()
        Dim item = Cat.GetInformacoesStruct(LinhaCompleta)

        ' The whole raw line is kept in Pesquisa, and the list helpers at the end parse their
        ' fields again from it.
        Assert.Equal(LinhaCompleta, item.Pesquisa)
        Assert.Equal("BOSCH", item.Grupo)
        Assert.Equal(12345, item.CodigoInterno)
        Assert.Equal("FILTRO DE OLEO", item.Nome)
        Assert.Equal(25.9D, item.PrecoAtacado)
        Assert.Equal(22.5D, item.PrecoProm)
        Assert.Equal("20240115", item.DataPreco)
        Assert.Equal(1, item.QuantidadeEmbalagemVenda)
        Assert.Equal("35", item.PercMVA.ToString)
        Assert.Equal("0", item.PercST.ToString)
        Assert.Equal("0986B00001", item.CodigoFabricante)
        Assert.Equal("PH5548", item.RefAcesso)
        Assert.Equal("0986B00001", item.CodigoItemUsuario)
        Assert.False(item.BloqPedido)
        Assert.Equal(17D, item.Saldo)
        Assert.True(item.TemAplic)
        Assert.False(item.TemListaFilhos)
        Assert.True(item.TemPrecosQuantidadeItem)
        ' Of the two tier prices, 24.00 for 10 and 21.90 for 50, the lower one is kept as the
        ' best.
        Assert.Equal(21.9D, item.MelhorPrecoQuantidade)
        Assert.Equal("LP", item.Linha)
        Assert.Equal({"GOL 1.0 2008/2012", "PALIO 1.4 2010"}, Cat.GetListaAplicacoesFromStream(item.Pesquisa))
        Assert.Equal({12346, 22871}, Cat.MontaListaEquivalencias(item.Pesquisa))
        Assert.Equal({"10;24.00", "50;21.90"}, Cat.GetListaPrecosQuantidadeFromRegistroPesquisa(item.Pesquisa))
        Assert.Empty(Cat.GetListaFilhosFromRegistroPesquisa(item.Pesquisa))
    End Sub

    <Fact>
    Public Sub GetInformacoesStruct_LinhaCurtaOuVaziaNaoViraItem()
        ' A line cut after the price field, or an empty line, gives a struct with Pesquisa left
        ' Nothing, which is how a refused line shows.
        Assert.Null(Cat.GetInformacoesStruct("BOSCH<;>12345<;>FILTRO DE OLEO<;>PC<;>25.90").Pesquisa)
        Assert.Null(Cat.GetInformacoesStruct("").Pesquisa)
        Assert.Empty(Cat.GetListaAplicacoesFromStream(Nothing))
    End Sub

    <Fact>
    Public Sub MontaPreco_ConsulteQuandoOPrecoNaoPodeSerMostrado()
        Dim item = Cat.GetInformacoesStruct(LinhaCompleta)
        Cliente.UserOK = False
        Assert.Equal("Consulte", Cat.MontaPreco("25,90", 1, 0, "", item))
        Cliente.UserOK = True
        P0232_InstalacaoCatalogo = SegurancaCatalogo.ConsultaLiberadaSemPrecos
        ' Two separate ways lead to "Consulte": a client who isn't validated, or an installation
        ' that allows browsing without prices.
        Assert.Equal("Consulte", Cat.MontaPreco("25,90", 1, 0, "", item))
    End Sub

    <Fact>
    Public Sub MontaPreco_PromocaoAbaixoDoPrecoValeSoComPromocoesDoCliente()
        Dim item = Cat.GetInformacoesStruct(LinhaCompleta)
        ' 2 × 22,50 = 45,00; at 324, 30,00 is above the price, so it is ignored and 2 × 25,90 =
        ' 51,80.
        Assert.Equal("45,00", Cat.MontaPreco("25,90", 2, 0, "22,50", item))
        Assert.Equal("51,80", Cat.MontaPreco("25,90", 2, 0, "30,00", item))
        ' The best tier price (50 units), as GetPrecoPromocional hands it, is no promotion for 2.
        Assert.Equal("45,00", Cat.MontaPreco("25,90", 2, 0, "21,90", item))
        Cliente.TemPromocao = False
        ' Without promotions for the client, even the lower 22,50 is ignored.
        Assert.Equal("51,80", Cat.MontaPreco("25,90", 2, 0, "22,50", item))
    End Sub

    <Fact>
    Public Sub MontaPreco_FaixaDePrecoPelaQuantidade()
        Dim item = Cat.GetInformacoesStruct(LinhaCompleta.Replace("10;24.00{L}50;21.90", "10;20.00{L}50;18.00"))
        ' 5 units is below the first tier of 10, so 5 × 25,90 = 129,50; then 10 × 20,00 = 200,00
        ' and 50 × 18,00 = 900,00.
        Assert.Equal("129,50", Cat.MontaPreco("25,90", 5, 0, "", item))
        Assert.Equal("200,00", Cat.MontaPreco("25,90", 10, 0, "", item))
        Assert.Equal("900,00", Cat.MontaPreco("25,90", 50, 0, "", item))
    End Sub

    <Fact>
    Public Sub MontaPreco_ModoDePrecoEAcrescimoDoCluster()
        Dim item = Cat.GetInformacoesStruct(LinhaCompleta)
        m_tipoPreco = MyPreco.ValorConsumidor
        ' In consumer mode the factor is applied: 25,90 × 1,5 = 38,85; at 346 the client's 10%
        ' gives 25,90 × 1,10 = 28,49.
        Assert.Equal("38,85", Cat.MontaPreco("25,90", 1, 1.5, "", item))
        m_tipoPreco = MyPreco.ValorBruto
        Cliente.PercentualAdicionalSobrePreco = 10
        Assert.Equal("28,49", Cat.MontaPreco("25,90", 1, 0, "", item))
    End Sub

    <Fact>
    Public Sub GetConteudoXML_LeOValorAteAProximaTag()
        ' The value is trimmed and ends at the next "<"; a tag missing from the text gives an
        ' empty string.
        Assert.Equal("VALVAFEN", Cat.GetConteudoXML("<ID_CLI>", "<ID_CLI> VALVAFEN <EMPRESA>X"))
        Assert.Equal("X", Cat.GetConteudoXML("<EMPRESA>", "<ID_CLI> VALVAFEN <EMPRESA>X"))
        Assert.Equal("", Cat.GetConteudoXML("<SITE>", "<ID_CLI>VALVAFEN"))
    End Sub

    <Fact>
    Public Sub GetListaSiglasFiliais_SemVaziosNemRepetidosEComAFilialDoCliente()
        ClassDados.m_TodasSiglasFiliais = " MTZ;FL2;;MTZ ;"
        SIGLA_FILIAL = "FL3"
        ' Blanks and repeats are dropped after trimming, so " MTZ;FL2;;MTZ ;" gives MTZ and FL2,
        ' and the client's FL3 is added.
        Assert.Equal({"MTZ", "FL2", "FL3"}, Cat.GetListaSiglasFiliais(True))
        ClassDados.m_TodasSiglasFiliais = ""
        SIGLA_FILIAL = ""
        Assert.Empty(Cat.GetListaSiglasFiliais(True))
    End Sub

End Class
