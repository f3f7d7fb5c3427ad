Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' F: about the catalogue and the distributor (FrmAbout, FrmAbout_cliente) and the client's open
''' titles with the boleto (frm_cotit).
''' </summary>
Public Class InformacoesTests

    Public Sub New()
        ServidorDeTeste.IniciaServidor()
        Tr.DefineCultura()
        ClassDados.CarregaId_Cli()
        ClassDados.CarregaInformacoesEmpresa()
        Cliente = New StructCliente With {.CodigoCliente = 1001}
        ListaTitulos.Clear()
        ClassDados.CarregaTitulos()
    End Sub

    <Fact>
    Public Sub Sobre_MostraOProgramaEODistribuidor()
        Using formulario As New FrmAbout
            formulario.Show()
            Assert.Equal("Versão " & Tr.GetVersion(False), SessaoTests.Controle(Of Label)(formulario, "LBL_INFO").Text)
            Assert.Equal(ClassDados.GetDataHoraAtualizacaoItens(), SessaoTests.Controle(Of Label)(formulario, "LBL_DATA").Text)
        End Using
        Using formulario As New FrmAbout_cliente
            formulario.Show()
            Assert.Equal("VALVAFEN", SessaoTests.Controle(Of Label)(formulario, "LBL_EMPRESA").Text)
            Assert.Equal("vendas@valvafen.example", SessaoTests.Controle(Of LinkLabel)(formulario, "LNK_EMAIL").Text)
            Assert.Equal("www.valvafen.example", SessaoTests.Controle(Of LinkLabel)(formulario, "LNK_SITE").Text)
            Assert.Equal("(11) 3456-7800", SessaoTests.Controle(Of TextBox)(formulario, "TXT_TELEFONE").Text)
        End Using
    End Sub

    ''' <summary>Each title of the client keeps its packed fields: the stream the boleto is made from.</summary>
    <Fact>
    Public Sub Titulos_GuardamOFluxoDoBoleto()
        Assert.Equal({"000045871", "000046210"}, ListaTitulos.Select(Function(t) t.notaFiscal))
        For Each titulo As StructCamposBoleto In ListaTitulos
            Assert.StartsWith("12.345.678/0001-90<;>" & titulo.vencto & "<;>" & titulo.notaFiscal & "<;>", DescompactaBase64(titulo.StreamBoletoBase64))
        Next
    End Sub

    ''' <summary>
    ''' The titles are listed; "Gerar Boleto" gets the program's refusal where the distributor
    ''' has not contracted it, and the title's stream posted to the REST service comes back as a PDF.
    ''' </summary>
    <Fact>
    Public Sub Financeiro_ListaTitulosEGeraOBoleto()
        Using mensagens As New RespostaMensagens, formulario As New frm_cotit
            formulario.Show()
            Dim grade As DataGridView = SessaoTests.Controle(Of DataGridView)(formulario, "DataGridViewTitulos")
            Assert.Equal(2, grade.RowCount)
            Assert.Equal("2.124,55", SessaoTests.Controle(Of Label)(formulario, "LBL_TOT_VENCIDAS").Text)

            Assert.False(TemSegundaViaBoletoRest)
            grade.CurrentCell = grade.Item("EMITIR_BOLETO", 0)
            GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grade, {New DataGridViewCellEventArgs(grade.CurrentCell.ColumnIndex, 0)})
            Assert.Equal("Recurso de impressão do boleto não contratado pela empresa VALVAFEN", Assert.Single(mensagens.Textos))

            Dim fluxo As String = grade.Item("STREAM_BOLETO", 0).Value.ToString()
            Dim pdf As CatalogoClass.RetornoSalvaArquivo64 = Cat.SalvaArquivoBase64(formulario.GetGeraRelatorioCotacaoPDF(fluxo), "arquivo.pdf")
            Assert.True(pdf.DeuCerto)
            Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(pdf.NomeArquivo), 0, 4))
            Dim recebido As String = Directory.GetFiles(Path.Combine(ServidorDeTeste.PastaRecebidos, "boletos")).OrderBy(Function(a) a).Last()
            Assert.Equal(fluxo, File.ReadAllText(recebido))

            ' A due date of six digits gets the invalid-date message.
            Assert.Equal(Date.MinValue, Tr.ConverteData("151226"))
            Assert.Equal("DATA INVÁLIDA", mensagens.Textos.Last())
        End Using
    End Sub

End Class
