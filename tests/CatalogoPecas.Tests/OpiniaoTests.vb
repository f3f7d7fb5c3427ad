Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CatalogoPecas.My

''' <summary>
''' Rating an item in Frm_opiniao, the vote files Votos.dll and VotosTemp.dll, the Opinioes tab
''' and the vote count the side panel shows.
''' </summary>
Public Class OpiniaoTests

    ''' <summary>
    ''' Both vote files are deleted and the shared Engine is replaced, so each test starts with no
    ''' votes on disk and none kept by an earlier engine.
    ''' </summary>
    Public Sub New()
        JanelasItem.PreparaCatalogo()
        File.Delete(Cat.GetCaminhoArquivoVotos())
        File.Delete(Path.Combine(Tr.GetPath(), ArquivoVotosTemp))
        Engine = New ClassEngine
    End Sub

    <Fact>
    Public Sub Opiniao_EstrelasEComentarioGravadosEListados()
        Dim frm = MyProject.Forms.Frm_opiniao
        frm.Show()
        frm.RecebeItem("101")
        ' Clicking PictureBox4 gives the rating 4, which the saved line below carries after the
        ' client code.
        Dispara(SessaoTests.Controle(Of PictureBox)(frm, "PictureBox4"), "OnClick", EventArgs.Empty)
        SessaoTests.Controle(Of TextBox)(frm, "TXT_OPINIAO").Text = "Bom filtro"
        SessaoTests.Controle(Of Button)(frm, "BT_ENVIAR").PerformClick()

        ' The saved line holds the item 101, then the client 1001, the 4 stars and the comment,
        ' with "<;>" between the fields.
        Assert.Contains("101<@><+>1001<;>4<;>Bom filtro", File.ReadAllText(Path.Combine(Tr.GetPath(), ArquivoVotosTemp)))
        frm = MyProject.Forms.Frm_opiniao
        frm.Show()
        frm.RecebeItem("101")
        Assert.Equal("Sua Classificação", SessaoTests.Controle(Of Label)(frm, "LBL_CLASSIFICAR").Text)
        Dim opinioes = SessaoTests.Controle(Of DataGridView)(frm, "DataGridViewOpinioes")
        Assert.Equal("Bom filtro", opinioes.Rows(0).Cells("OPINIAO").Value)
        Assert.Equal(1, Engine.GetNumeroTotalVotos("101"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Votos_ArquivoGuardaUmVotoPorClienteEAMedia()
        Engine.GravaVotoItem("117", 5, "toque em uma estrela para classificar este item")
        Cliente.CodigoCliente = 1002
        Engine.GravaVotoItem("117", 2, "")
        ' Client 1002 votes twice on 117 and only the second vote counts, so 117 ends with two
        ' votes: 5 from 1001 and 3 from 1002.
        Engine.GravaVotoItem("117", 3, "trocou")

        ' The files as the next start reads them.
        Dim lido As New ClassEngine
        lido.LoadHashVotos()
        Assert.Equal(2, lido.GetNumeroTotalVotos("117"))
        ' The average is (5 + 3) / 2 = 4, because the 2 that 1002 gave first was replaced by 3.
        Assert.Equal(4, lido.GetMediaVotosItem("117"))
        Assert.Equal(3, lido.GetMeuVotoItem("117"))
        Assert.Equal("trocou", lido.GetMeuComentarioItem("117"))
        Dim opinioes = lido.CreateDatasourceVotos("117")
        Assert.Equal({"Nenhum comentário", "trocou"}, opinioes.Rows.Cast(Of DataRow).Select(Function(l) l("OPINIAO").ToString))
        Cliente.CodigoCliente = 1001
        Assert.Equal(5, lido.GetMeuVotoItem("117"))
        ' An item with no vote from this client gives 0.
        Assert.Equal(0, lido.GetMeuVotoItem("118"))
    End Sub

End Class
