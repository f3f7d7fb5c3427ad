Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Drawing
Imports Xunit

''' <summary>
''' The cart and the orders: Frm_incluir, the package steps of the side panel, removing a
''' line, Frm_pedido, emptying, printing, sending to the company and to the representative against
''' the stand-in server, the history window, reprint and resend.
''' </summary>
Public Class PedidoTests

    Private Shared ReadOnly PastaPedidos As String = Path.Combine(ServidorDeTeste.PastaRecebidos, "pedidos", ServidorDeTeste.Empresa)

    ''' <summary>A client logged in as Frm_idu leaves it, with gross prices and no cart or history.</summary>
    Private Shared Sub Prepara(Optional codigo As String = "1001", Optional senha As String = "ABC123")
        ServidorDeTeste.IniciaServidor()
        Tr.DefineCultura()
        ClassDados.CarregaId_Cli()
        Cliente = New StructCliente
        Assert.True(ClassDados.ValidaLogin(codigo, senha))
        SIGLA_FILIAL = "MTZ"
        Assert.True(ClassDados.CarregaListaItens(""))
        ClassDados.CarregaVendedores()
        m_tipoPreco = MyPreco.ValorBruto
        Imagem.ImagemNaoDisponivel = Global.CatalogoPecas.My.Resources.SemImagem
        File.Delete(Path.Combine(Tr.GetPath(), "Pedido.dll"))
        File.Delete(Path.Combine(Tr.GetPath(), "HistoricoPedidos.dll"))
        m_Pedido = New ClassPedido
    End Sub

    ''' <summary>A menu item of a form (the designers keep them private).</summary>
    Private Shared Function Menu(formulario As Form, nome As String) As ToolStripMenuItem
        Return CType(formulario.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(formulario), ToolStripMenuItem)
    End Function

    Private Shared Function Quantidade(codigo As String) As Integer
        Return m_Pedido.GetQuantidadePedido(codigo)
    End Function

    Private Shared Function PedidosHistorico() As List(Of String)
        Return Tr.Split(m_Pedido.LeConteudoHistoricoPedidos(), "</PEDIDO!>").Where(Function(p) p.Contains("<DATA!>")).ToList()
    End Function

    Private Shared Function RecebidoComChave(chave As String) As String
        Return File.ReadAllText(Directory.GetFiles(PastaPedidos, "*_" & chave & "_*").OrderBy(Function(f) f).Last())
    End Function

    ''' <summary>The cart's order key, as a saved order file sets it.</summary>
    Private Shared Sub ChaveAtual(chave As String)
        GetType(ClassPedido).GetProperty("ChavePedidoAtual", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(m_Pedido, chave)
    End Sub

    ''' <summary>The file GeraPedidoHtml wrote (on Mono no browser opens it and its path is logged).</summary>
    Private Shared Function UltimoHtml() As String
        Dim linha As String = File.ReadAllLines(Path.Combine(Tr.GetPath(), "CatalogoLog.txt")).Last(Function(l) l.Contains("AbreLinkBrowser "))
        Return File.ReadAllText(linha.Split({"AbreLinkBrowser "}, StringSplitOptions.None)(1).Split({" -> "}, StringSplitOptions.None)(0))
    End Function

    ''' <summary>Frm_incluir starts at one sales package, + adds another, Incluir saves the cart.</summary>
    <Fact>
    Public Sub Incluir_PorEmbalagemEGravaOPedido()
        Prepara()
        Using janela As New Frm_incluir
            janela.CarregaAplicacaoAndEquivalencias(ClassDados.CarregaInformacoesItem("114"), "114")
            janela.Show()
            Assert.Equal(12D, SessaoTests.Controle(Of NumericUpDown)(janela, "TXT_QTD").Value)
            SessaoTests.Controle(Of Button)(janela, "BT_AUMENTA").PerformClick()
            SessaoTests.Controle(Of Button)(janela, "BT_INCLUIR").PerformClick()
        End Using

        Assert.Equal(24, Quantidade("114"))
        ' The cart survives a restart.
        m_Pedido = New ClassPedido
        Assert.Equal(24, Quantidade("114"))
    End Sub

    ''' <summary>+ and - move by the sales package (4 for 117) and 0 leaves the cart.</summary>
    <Fact>
    Public Sub MaisEMenos_PassosDaEmbalagem()
        Prepara()
        Engine.AtuatizaItemPedido2(m_Pedido.AumentaItem("117", 4), "IGN", "117")
        Engine.AtuatizaItemPedido2(m_Pedido.AumentaItem("117", 4), "IGN", "117")
        Assert.Equal(8, Quantidade("117"))

        Engine.AtuatizaItemPedido2(m_Pedido.DiminuiItem("117", 4), "IGN", "117")
        Assert.Equal(4, Quantidade("117"))
        Engine.AtuatizaItemPedido2(m_Pedido.DiminuiItem("117", 4), "IGN", "117")
        Assert.Equal(0, m_Pedido.Count)
    End Sub

    ''' <summary>
    ''' The cart grid shows the line (VALVAFEN) where the cart key has the group; Excluir
    ''' and Delete still take the item out of the saved cart.
    ''' </summary>
    <Fact>
    Public Sub Excluir_ComLinhaNoLugarDoGrupo()
        Prepara()
        m_Pedido.AddItem("FLT", "101", 2, "")
        m_Pedido.AddItem("MTP", "134", 1, "")
        Using grade As New DataGridView With {.AllowUserToAddRows = False, .DataSource = m_Pedido.CreateDataSource_Pedido()}
            Using janela As New Form
                janela.Controls.Add(grade)
                janela.Show()
                Assert.Equal("LV", grade.Item("PEDIDO_GRUPO", 0).Value)
                grade.CurrentCell = grade.Item("PEDIDO_NOME", 0)
                Using mensagens As New RespostaMensagens(DialogResult.Yes)
                    m_Pedido.ExcluirFromDatagrid(grade)
                End Using
                Assert.Equal(1, grade.RowCount)
                Assert.Equal("134", grade.Item("PEDIDO_COD_INTERNO", 0).Value.ToString)
            End Using
        End Using

        m_Pedido = New ClassPedido
        Assert.Equal(0, Quantidade("101"))
        Assert.Equal(1, Quantidade("134"))
    End Sub

    ''' <summary>
    ''' Frm_pedido lists the cart with its total; the promotion colours the price and short stock
    ''' (112 has none) colours its row alone.
    ''' </summary>
    <Fact>
    Public Sub JanelaDoPedido_TotalECores()
        Prepara()
        m_Pedido.AddItem("FRM", "110", 2, "")
        m_Pedido.AddItem("FRM", "112", 1, "")
        Using janela As New Frm_pedido
            janela.Show()
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(janela, {EventArgs.Empty})
            Dim grade As DataGridView = SessaoTests.Controle(Of DataGridView)(janela, "DataGridView_Pedido")

            Assert.Equal(2, grade.RowCount)
            Assert.Equal(Tr.FormatMoney(m_Pedido.GetValorTotalPedido(), False, 2), SessaoTests.Controle(Of Label)(janela, "LBL_TOTAL_PEDIDO").Text)
            Assert.True(SessaoTests.Controle(Of LinkLabel)(janela, "LNK_ENVIAR_PEDIDO").Enabled)
            Assert.Equal(Color.LightCoral, grade.Item("PEDIDO_PRECO", 0).Style.ForeColor)
            Assert.NotEqual(Color.PaleGoldenrod, grade.Rows(0).DefaultCellStyle.BackColor)
            Assert.Equal(Color.PaleGoldenrod, grade.Rows(1).DefaultCellStyle.BackColor)

            ' Emptied, the window drops the short-stock legend.
            m_Pedido.Clear()
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(janela, {EventArgs.Empty})
            Assert.False(CType(GetType(Frm_pedido).GetProperty("LEGENDA_SALDO_INSUFICIENTE", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(janela), ToolStripItem).Available)
        End Using
    End Sub

    ''' <summary>The empty cart: Limpar empties the saved cart; the window then shows its message and offers no sending.</summary>
    <Fact>
    Public Sub LimparPedido_CestaVazia()
        Prepara()
        m_Pedido.AddItem("FLT", "101", 1, "")
        m_Pedido.Clear()
        m_Pedido = New ClassPedido
        Assert.Equal(0, m_Pedido.Count)

        Using janela As New Frm_pedido
            janela.Show()
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(janela, {EventArgs.Empty})
            Assert.True(SessaoTests.Controle(Of Label)(janela, "LBL_INFO").Visible)
            Assert.False(SessaoTests.Controle(Of LinkLabel)(janela, "LNK_ENVIAR_PEDIDO").Enabled)
            Assert.False(SessaoTests.Controle(Of LinkLabel)(janela, "LNK_PEDIDO_REPR").Enabled)
        End Using
    End Sub

    ''' <summary>The HTML holds the lines, the total, the company and the representative.</summary>
    <Fact>
    Public Sub ImprimirHtml_LinhasTotalEmpresa()
        Prepara()
        m_Pedido.AddItem("FRM", "110", 2, "")
        m_Pedido.AddItem("IGN", "122", 10, "")

        Assert.True(m_Pedido.GeraPedidoHtml())

        Dim html As String = UltimoHtml()
        Assert.Contains(ClassDados.CarregaInformacoesItem("110").codigoItemUsuario, html)
        Assert.Contains(ClassDados.CarregaInformacoesItem("122").codigoItemUsuario, html)
        Assert.Contains("TOTAL PEDIDO: R$ " & Tr.TransformaString(Tr.TransformaCurrency(m_Pedido.GetValorTotalPedido())), html)
        Assert.Contains(Tr.ToUpper(ClassDados.NomeEmpresa), html)
        Assert.Contains("Representante: 10", html)
    End Sub

    ''' <summary>
    ''' The company gets the cart's lines under the key the history keeps; the cart is emptied
    ''' and the next order gets the next number.
    ''' </summary>
    <Fact>
    Public Sub EnviarEmpresa_HistoricoComAChaveEnviada()
        Prepara()
        m_Pedido.AddItem("FRM", "114", 12, "")
        m_Pedido.AddItem("SUS", "123", 1, "")

        Assert.True(m_Pedido.EnviaPedidoWebEmpresa(False, "", "").DeuCerto)

        Dim historico As List(Of String) = PedidosHistorico()
        Assert.Single(historico)
        Dim chave As String = m_Pedido.GetHeaderStreamPedido(historico(0)).myCotacao
        Dim recebido As String = RecebidoComChave(chave)
        Assert.Contains("destino=empresa", recebido)
        Assert.Contains("<;>FRM<;>114<;>12<;>", recebido)
        Assert.Contains("<;>SUS<;>123<;>1<;>", recebido)
        Assert.Equal(0, m_Pedido.Count)
        Assert.Equal(0, New ClassPedido().Count)

        ' A cart that still holds the sent key goes out under the renewed one.
        ChaveAtual(chave)
        m_Pedido.AddItem("FLT", "101", 1, "")
        Assert.True(m_Pedido.EnviaPedidoWebEmpresa(False, "", "").DeuCerto)
        Assert.Equal({1, 2}, PedidosHistorico().Select(Function(p) m_Pedido.GetNumCotacaoFromChave(m_Pedido.GetHeaderStreamPedido(p).myCotacao)))
        Assert.Contains("<;>FLT<;>101<;>1<;>", RecebidoComChave(m_Pedido.GetHeaderStreamPedido(PedidosHistorico().Last()).myCotacao))
    End Sub

    ''' <summary>The representative's order travels as Base64 of gzip and lands in the history as "R".</summary>
    <Fact>
    Public Sub EnviarRepresentante_StreamCompactado()
        Prepara()
        m_Pedido.AddItem("FLT", "101", 3, "")
        m_Pedido.AddItem("MTP", "133", 1, "")

        Assert.True(m_Pedido.EnviaPedidoWebRepresentante(False).DeuCerto)

        Dim cabecalho As ClassPedido.CamposHeaderStreamPedido = m_Pedido.GetHeaderStreamPedido(PedidosHistorico().Single())
        Assert.Equal("R", cabecalho.myTipoDestino)
        Assert.Equal("10", cabecalho.numeroRepresentante)
        Dim recebido As String = RecebidoComChave(cabecalho.myCotacao)
        Assert.Contains("destino=representante_10", recebido)
        Assert.Contains("<;>FLT<;>101<;>3<;>", recebido)
        Assert.Contains("<;>MTP<;>133<;>1<;>", recebido)
        Assert.Equal(0, m_Pedido.Count)

        ChaveAtual(cabecalho.myCotacao)
        m_Pedido.AddItem("FLT", "102", 2, "")
        Assert.True(m_Pedido.EnviaPedidoWebRepresentante(False).DeuCerto)
        Assert.Contains("<;>FLT<;>102<;>2<;>", RecebidoComChave(m_Pedido.GetHeaderStreamPedido(PedidosHistorico().Last()).myCotacao))
    End Sub

    ''' <summary>With the stand-in out of reach both sends give their failure message and keep the cart.</summary>
    <Fact>
    Public Sub Enviar_SemServidorMantemOPedido()
        Prepara()
        m_Pedido.AddItem("FLT", "101", 2, "")
        Dim proxyPadrao As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", ServidorDeTeste.PortaFechada())
        Try
            Using mensagens As New RespostaMensagens
                Assert.False(m_Pedido.EnviaPedidoWebEmpresa(False, "", "").DeuCerto)
                Assert.False(m_Pedido.EnviaPedidoWebRepresentante(False).DeuCerto)
                Assert.Equal(2, mensagens.Textos.Count)
                Assert.StartsWith("FALHA AO TRANSMITIR O PEDIDO", mensagens.Textos(0))
                Assert.StartsWith("Não foi possível enviar o pedido para o Representante", mensagens.Textos(1))
            End Using
        Finally
            WebRequest.DefaultWebProxy = proxyPadrao
        End Try
        Assert.Equal(2, Quantidade("101"))
        Assert.Empty(PedidosHistorico())
    End Sub

    ''' <summary>
    ''' The history window frm_historico_pedidos lists the orders, newest first, with their lines; reprint
    ''' writes the HTML of the chosen order; resend sends it again under its key and leaves the
    ''' current cart and the history as they are (the company order too).
    ''' </summary>
    <Fact>
    Public Sub Historico_ReimprimeEReenvia()
        Prepara()
        m_Pedido.AddItem("FRM", "110", 1, "")
        Assert.True(m_Pedido.EnviaPedidoWebEmpresa(False, "", "").DeuCerto)
        m_Pedido.AddItem("IGN", "117", 8, "")
        Assert.True(m_Pedido.EnviaPedidoWebRepresentante(False).DeuCerto)
        m_Pedido.AddItem("FLT", "101", 5, "")

        Using janela As New frm_historico_pedidos
            janela.Show()
            Dim pedidos As DataGridView = SessaoTests.Controle(Of DataGridView)(janela, "DataGridViewTotais")
            Assert.Equal(2, pedidos.RowCount)
            Assert.Equal("R", pedidos.Item("COLUNA_TIPO_DESTINO", 0).Value)
            Assert.Equal(ClassDados.CarregaInformacoesItem("117").codigoItemUsuario, SessaoTests.Controle(Of DataGridView)(janela, "DataGridView_Pedido").Item("PEDIDO_CODIGO", 0).Value)

            pedidos.CurrentCell = pedidos.Item("DATA_PED", 1)
            Dim chave As String = pedidos.Item("CHAVE_COTACAO", 1).Value.ToString()
            Menu(janela, "ImprimirPedidoToolStripMenuItem").PerformClick()
            Assert.Contains(ClassDados.CarregaInformacoesItem("110").codigoItemUsuario, UltimoHtml())

            Dim enviados As Integer = Directory.GetFiles(PastaPedidos, "*_" & chave & "_empresa*").Length
            Using mensagens As New RespostaMensagens
                Menu(janela, "ToolStripMenuItemReEnviarPedido").PerformClick()
                Assert.Equal({"PEDIDO RE-ENVIADO COM SUCESSO"}, mensagens.Textos)
            End Using
            Assert.Equal(enviados + 1, Directory.GetFiles(PastaPedidos, "*_" & chave & "_empresa*").Length)
            Assert.Contains("<;>FRM<;>110<;>1<;>", RecebidoComChave(chave))
        End Using

        Assert.Equal(2, PedidosHistorico().Count)
        Assert.Equal(5, Quantidade("101"))
        Assert.Equal(1, m_Pedido.Count)
    End Sub

    ''' <summary>
    ''' The line totals of the cart: a promotion (110) sets the unit price of its line and the order
    ''' total adds the lines; for a client without promotions the price tier of the quantity (122:
    ''' 12.50, from 10 units 11.50) lowers the unit price.
    ''' </summary>
    <Fact>
    Public Sub TotaisDasLinhas_PromocaoEFaixaDePreco()
        Prepara()
        m_Pedido.AddItem("FRM", "110", 2, "")
        m_Pedido.AddItem("IGN", "122", 10, "")
        Dim tabela As DataTable = m_Pedido.CreateDataSource_Pedido()
        Assert.Equal(2 * CDec(tabela.Rows(0)("PEDIDO_PRECO")), CDec(tabela.Rows(0)("TOTAL")))
        Assert.True(CDec(tabela.Rows(0)("PEDIDO_PRECO")) < Tr.TransformaCurrency(Cat.MontaPreco("79,90", 1, m_multiplicador, "", ListaObjetosItem(110))))
        Assert.Equal(CDec(tabela.Rows(0)("TOTAL")) + CDec(tabela.Rows(1)("TOTAL")), Tr.TransformaCurrency(m_Pedido.GetValorTotalPedido()))

        Prepara("1002", "PECA22")
        m_Pedido.AddItem("IGN", "122", 1, "")
        Dim umaUnidade As Decimal = CDec(m_Pedido.CreateDataSource_Pedido().Rows(0)("TOTAL"))
        m_Pedido.AddItem("IGN", "122", 10, "")
        Assert.True(CDec(m_Pedido.CreateDataSource_Pedido().Rows(0)("TOTAL")) < 10 * umaUnidade)
    End Sub

End Class
