Imports System.Windows.Forms
Imports Xunit
Imports CatalogoPecas.My

''' <summary>
''' The compare window Frm_comparar, its slots 1-4 and 6-7, F4, F7/F8, Esc and the
''' search-and-return round trip through the main window.
''' </summary>
Public Class ComparativoTests

    Private ReadOnly frm As Frm_comparar

    Public Sub New()
        JanelasItem.PreparaCatalogo()
        frm = MyProject.Forms.Frm_comparar
        frm.Show()
    End Sub

    Private Sub Digita(slot As Integer, codigo As String)
        Dim caixa = SessaoTests.Controle(Of TextBox)(frm, "TXT_COD_ITEM" & slot)
        caixa.Text = codigo
        Dispara(caixa, "OnLeave", EventArgs.Empty)
    End Sub

    Private Function Texto(nome As String) As String
        Return SessaoTests.Controle(Of Control)(frm, nome).Text
    End Function

    <Fact>
    Public Sub Comparar_CodigosDigitadosEPrecoConformePodeMostrarPreco()
        Assert.StartsWith("Comparativo de Itens ( Versão ", frm.Text)
        Digita(6, "101")
        Assert.Equal("FILTRO DE OLEO MOTOR FIAT FIRE 1.0/1.4 8V", Texto("LBL_N_ITEM6"))
        Assert.Equal("18,90", Texto("LBL_PBRUTO6"))
        Assert.Equal("FM-PH5548", Texto("LBL_COD_FABRICA_6"))

        Cliente.ExibePreco = False
        Digita(7, "110")
        Assert.Equal("Consulte", Texto("LBL_PBRUTO7"))
        Assert.Equal("", Texto("LBL_POFERTA7"))

        ' An unknown code leaves the slot empty and shows the picture of a missing photo.
        Digita(1, "999")
        Assert.Equal("", Texto("LBL_N_ITEM1"))
        Assert.Same(Imagem.ImagemNaoDisponivel, SessaoTests.Controle(Of PictureBox)(frm, "PictureBox3").Image)
    End Sub

    <Fact>
    Public Sub Comparar_F4LimpaSoOSlotEAFotoDele()
        Digita(3, "123")
        Digita(4, "117")
        Dispara(SessaoTests.Controle(Of TextBox)(frm, "TXT_COD_ITEM3"), "OnKeyDown", New KeyEventArgs(Keys.F4))

        Assert.Equal("", Texto("TXT_COD_ITEM3"))
        Assert.Equal("", Texto("LBL_N_ITEM3"))
        Assert.Equal("", Texto("LBL_COD_FABRICA_3"))
        Assert.Null(SessaoTests.Controle(Of PictureBox)(frm, "PictureBox12").Image)
        Assert.NotNull(SessaoTests.Controle(Of PictureBox)(frm, "PictureBox9").Image)
        Assert.Equal("VELA DE IGNICAO FIAT FIRE 1.0/1.4 8V", Texto("LBL_N_ITEM4"))
    End Sub

    <Fact>
    Public Sub Comparar_F7F8TrocamAbaEEscFecha()
        Dim abas = SessaoTests.Controle(Of TabControl)(frm, "TabControl1")
        Dim menu = DirectCast(SessaoTests.Controle(Of MenuStrip)(frm, "MainMenu1").Items("arquivo"), ToolStripMenuItem).DropDownItems

        menu("avanca").PerformClick()
        Assert.Equal(1, abas.SelectedIndex)
        menu("retorna").PerformClick()
        Assert.Equal(0, abas.SelectedIndex)
        Dispara(frm, "OnKeyUp", New KeyEventArgs(Keys.Escape))
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub Comparar_PesquisaNaJanelaPrincipalVoltaParaOSlotUmaVez()
        ' What slot 6's search button leaves (it then hides this window and shows the main one),
        ' and what the main window does when a row is chosen while EhPesquisa is set.
        GetType(Frm_comparar).GetField("RESPOSTA", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(frm, 6)
        ClassDados.SetGrupoCodigo("FRM", "110")
        frm.Show()
        Dispara(frm, "OnActivated", EventArgs.Empty)
        Assert.Equal("110", Texto("TXT_COD_ITEM6"))
        Assert.Equal("PASTILHA DE FREIO DIANTEIRA VW GOL G5/G6", Texto("LBL_N_ITEM6"))

        ' A later activation keeps what the user typed since.
        Digita(6, "117")
        Dispara(frm, "OnActivated", EventArgs.Empty)
        Assert.Equal("117", Texto("TXT_COD_ITEM6"))

        ' A search filling the main window's grid changes its selection: that picks no item.
        EhPesquisa = True
        Using geral As New Frm_geral
            GetType(Frm_geral).GetMethod("DataGridView_Consulta_SelectionChanged", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(geral, {geral, EventArgs.Empty})
        End Using
        Assert.True(EhPesquisa)
        EhPesquisa = False
    End Sub

End Class
