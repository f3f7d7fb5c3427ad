Imports System.Windows.Forms
Imports Xunit
Imports CatalogoPecas.My

''' <summary>
''' The details, image and components windows, opened as the main window opens them,
''' and what their quantity box does to the order.
''' </summary>
Public Class JanelasItemTests

    Public Sub New()
        JanelasItem.PreparaCatalogo()
    End Sub

    <Fact>
    Public Sub Detalhes_MostraAplicacoesEquivalentesOriginaisEFotos()
        ' Photo 2 of 101 as the start-up image update brings it.
        Assert.True(Cat.TryDownloadPictureCatalogoFromSQLite("101", 2).DeuCerto)
        Engine.MostraAplicacao("101")
        Dim frm = MyProject.Forms.Frm_aplicacao

        Assert.Equal("LV - FM-PH5548", frm.Text)
        Assert.Contains("FIAT SIENA 1.4 2008/2016", SessaoTests.Controle(Of RichTextBox)(frm, "LBL_APLIC").Text)
        Assert.Equal("FM-PH5548E", SessaoTests.Controle(Of DataGridView)(frm, "DataGridView_Equiv").Rows(0).Cells("EQUIV_COD_USER").Value)
        Assert.Equal(2, SessaoTests.Controle(Of ListView)(frm, "ListView_Originais").Items.Count)
        Assert.True(SessaoTests.Controle(Of RadioButton)(frm, "OPT_FOTO2").Enabled)
        Assert.False(SessaoTests.Controle(Of RadioButton)(frm, "OPT_FOTO3").Enabled)

        Engine.MostraAplicacao("115")
        Assert.Equal("ITEM BLOQUEADO PARA COMPRA! PRODUTO FORA DE LINHA", SessaoTests.Controle(Of Label)(frm, "LBL_MOTIVO_BLOQUEIO").Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Detalhes_QuantidadeZeroTiraOItemDoPedido()
        Engine.MostraAplicacao("101")
        Dim frm = MyProject.Forms.Frm_aplicacao
        Dim quantidade = SessaoTests.Controle(Of NumericUpDown)(frm, "TXT_QTD")

        quantidade.Value = 2
        Assert.Equal(2, m_Pedido.GetQuantidadePedido("101"))
        ' The window shows the line (LV) where the order keeps the group (FLT).
        quantidade.Value = 0
        Assert.Equal(0, m_Pedido.Count)
        ' Enter adds the quantity and closes; with zero nothing is left in the order.
        Dispara(quantidade, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal(0, m_Pedido.Count)
        ' + stops at the box's maximum instead of raising past it.
        Engine.MostraAplicacao("101")
        frm = MyProject.Forms.Frm_aplicacao
        quantidade = SessaoTests.Controle(Of NumericUpDown)(frm, "TXT_QTD")
        quantidade.Value = 9999
        Dispara(SessaoTests.Controle(Of Button)(frm, "BT_AUMENTA"), "OnClick", EventArgs.Empty)
        Assert.Equal(9999, m_Pedido.GetQuantidadePedido("101"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Imagem_F8EAsAbasDasFotos2e3()
        Dim frm As New frm_imagem
        frm.Show()
        frm.CarregaItem("123")
        Dim abas = SessaoTests.Controle(Of TabControl)(frm, "TabControl1")

        Dispara(frm, "OnKeyUp", New KeyEventArgs(Keys.F8))
        Assert.Equal(1, abas.SelectedIndex)
        Assert.Same(Imagem.ImagemNaoDisponivel, SessaoTests.Controle(Of PictureBox)(frm, "PictureBox2").Image)
        abas.SelectedIndex = 2
        Assert.NotSame(Imagem.ImagemNaoDisponivel, SessaoTests.Controle(Of PictureBox)(frm, "PictureBox3").Image)
        Dispara(frm, "OnKeyUp", New KeyEventArgs(Keys.F7))
        Assert.Equal(0, abas.SelectedIndex)

        SessaoTests.Controle(Of NumericUpDown)(frm, "TXT_QTD").Value = 3
        Assert.Equal(3, m_Pedido.GetQuantidadePedido("123"))
        ' + stops at the box's maximum instead of raising past it.
        SessaoTests.Controle(Of NumericUpDown)(frm, "TXT_QTD").Value = 9999
        Dispara(SessaoTests.Controle(Of Button)(frm, "BT_AUMENTA"), "OnClick", EventArgs.Empty)
        Assert.Equal(9999, m_Pedido.GetQuantidadePedido("123"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Componentes_ListaOsFilhosDoKitSemMexerNoPedido()
        Dim frm = MyProject.Forms.Frm_componente
        frm.Show()
        frm.RecebeItem("108")
        Dim grade = SessaoTests.Controle(Of DataGridView)(frm, "DataGridViewComponentes")

        ' Opening the window puts nothing in the order.
        Assert.Equal(0, m_Pedido.Count)
        Assert.Equal({"101", "109", "104"}, grade.Rows.Cast(Of DataGridViewRow).Select(Function(l) l.Cells("CODIGO_INTERNO").Value.ToString))
        Dim quantidade = SessaoTests.Controle(Of NumericUpDown)(frm, "TXT_QTD")
        quantidade.Value = 2
        Assert.Equal(2, m_Pedido.GetQuantidadePedido("101"))
        ' Back from the next child, the quantity and the total are the first child's again.
        For Each linha In {1, 0}
            grade.ClearSelection() : grade.Rows(linha).Selected = True
            Dispara(grade, "OnCellClick", New DataGridViewCellEventArgs(0, linha))
        Next
        Assert.Equal(2D, quantidade.Value)
        Assert.Equal(2 * Tr.TransformaCurrency(SessaoTests.Controle(Of Label)(frm, "LBL_PRECO").Text), Tr.TransformaCurrency(SessaoTests.Controle(Of Label)(frm, "LBL_TOTAL").Text))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Componentes_TotalPeloPrecoDoClienteSemPromocaoAcimaDele()
        ' The net price (45% off) of 101 is below its promotional price of 16,50.
        m_tipoPreco = MyPreco.ValorLiquido
        Dim frm = MyProject.Forms.Frm_componente
        frm.Show()
        frm.RecebeItem("108")
        SessaoTests.Controle(Of NumericUpDown)(frm, "TXT_QTD").Value = 2

        Assert.Equal("", SessaoTests.Controle(Of Label)(frm, "LBL_PROMOCAO").Text)
        Assert.Equal(2 * Tr.TransformaCurrency(SessaoTests.Controle(Of Label)(frm, "LBL_PRECO").Text), Tr.TransformaCurrency(SessaoTests.Controle(Of Label)(frm, "LBL_TOTAL").Text))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Componentes_SoItensComFilhosAbremAJanela()
        Dim tabela = ClassDados.CreateDataSource_Itens(New ClassDados.CamposPesquisa With {.grupo = "", .descricao = "KIT"}, Nothing, Nothing)
        Dim componentes = tabela.Rows.Cast(Of DataRow).ToDictionary(Function(l) CInt(l("COD_INTERNO")), Function(l) l("COMPONENTE").ToString)

        ' The context menu enables "Mostrar componentes" for a number above zero and the icon
        ' column ignores "0".
        Assert.Equal("3", componentes(108))
        Assert.Equal("2", componentes(128))
        Assert.Equal("0", componentes(133))
    End Sub

End Class
