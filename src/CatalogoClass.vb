Public Class CatalogoClass
    Public Enum OpcaoProvedor
        HostGator
        LocawebHttps
        LocawebAlternativo
    End Enum

    Public Structure MyStructItem
        Public Pesquisa As String
        Public Grupo As String
        Public CodigoInterno As Integer
        Public Nome As String
        Public Unidade As String
        Public PrecoAtacado As Decimal
        Public PrecoProm As Decimal
        Public DataPreco As String
        Public QuantidadeEmbalagemVenda As Integer
        Public PercMVA As Decimal
        Public Ncm As String
        Public CodigoFabricante As String
        Public RefAcesso As String
        Public CodigoItemUsuario As String
        Public PercIPI As Decimal
        Public PercST As Decimal
        Public BloqPedido As Boolean
        Public MotivoBloqueio As String
        Public Saldo As Decimal
        Public CEST As String
        Public TemAplic As Boolean
        Public TemListaFilhos As Boolean
        Public TemPrecosQuantidadeItem As Boolean
        Public MelhorPrecoQuantidade As Decimal
        Public Linha As String
    End Structure

    Public Structure MyStructPreco
        Public PrecoItem As Decimal
        Public PercIpi As Decimal
        Public PercST As Decimal
    End Structure

    Public Structure ResultDownloadPicture
        Public DeuCerto As Boolean
        Public PathArquivoDownload As String
    End Structure

    Public Structure RetornoSalvaArquivo64
        Public DeuCerto As Boolean
        Public NomeArquivo As String
        Public MensagemErro As String
    End Structure
    Public Sub GravaMensagemLogCataloto(mensagem As String)
    End Sub
    Public Sub CriaArquivoConfig()
    End Sub
    Public Sub SalvaConfiguracao(chave As String, valor As String)
    End Sub
    Public Function CarregaConfiguracao(chave As String, Optional valorDefault As String = "") As String
        Throw New NotImplementedException
    End Function
    Public Function CarregaConfiguracaoBoolean(chave As String, valorDefault As Boolean) As Boolean
        Throw New NotImplementedException
    End Function
    Public Function GetConteudoXML(tag As String, conteudo As String) As String
        Throw New NotImplementedException
    End Function
    Public Function GetCaminhoArquivoGrupo() As String
        Throw New NotImplementedException
    End Function
    Public Function GetCaminhoArquivoItensCatalogo(siglaFilial As String) As String
        Throw New NotImplementedException
    End Function
    Public Function GetCaminhoArquivoInformacoesFilial() As String
        Throw New NotImplementedException
    End Function
    Public Function GetCaminhoArquivoVotos() As String
        Throw New NotImplementedException
    End Function
    Public Function GetCaminhoArquivoItensOcultos() As String
        Throw New NotImplementedException
    End Function
    Public Function GetCaminhoArquivoPrecos() As String
        Throw New NotImplementedException
    End Function
    Public Function GetID_EMPRESA() As String
        Throw New NotImplementedException
    End Function
    Public Function GetNomeEmpresaBD() As String
        Throw New NotImplementedException
    End Function
    Public Function GetSiglaFilialCliente(conteudoArquivoGrupo As String, codigoCliente As Integer) As String
        Throw New NotImplementedException
    End Function
    Public Function GetListaSiglasFiliais(incluiFilialCliente As Boolean) As List(Of String)
        Throw New NotImplementedException
    End Function
    Public Function EhAtendidoMatriz() As Boolean
        Throw New NotImplementedException
    End Function
    Public Function TemPrecoDiferentePorCliente() As Boolean
        Throw New NotImplementedException
    End Function
    Public Function GetInformacoesStruct(linha As String) As MyStructItem
        Throw New NotImplementedException
    End Function
    Public Function GetListaAplicacoesFromStream(pesquisa As String) As List(Of String)
        Throw New NotImplementedException
    End Function
    Public Function MontaListaEquivalencias(pesquisa As String) As List(Of Integer)
        Throw New NotImplementedException
    End Function
    Public Function GetListaPrecosQuantidadeFromRegistroPesquisa(pesquisa As String) As List(Of String)
        Throw New NotImplementedException
    End Function
    Public Function GetListaFilhosFromRegistroPesquisa(pesquisa As String) As List(Of String)
        Throw New NotImplementedException
    End Function
    Public Function MontaPreco(precoBase As String, quantidade As Double, multiplicador As Double, precoPromocional As String, item As MyStructItem) As String
        Throw New NotImplementedException
    End Function
    Public Function PodeMostrarPreco() As Boolean
        Throw New NotImplementedException
    End Function
    Public Function ExibirColunaSaldo() As Boolean
        Throw New NotImplementedException
    End Function
    Public Function Trocaps_Catalogo(valor As String) As String
        Throw New NotImplementedException
    End Function
    Public Function EdData(data As String) As String
        Throw New NotImplementedException
    End Function
    Public Shared Function GetListaProvedores() As List(Of OpcaoProvedor)
        Throw New NotImplementedException
    End Function
    Public Shared Function GetPrefixoHttpWebCatalogo(opcao As OpcaoProvedor) As String
        Throw New NotImplementedException
    End Function
    Public Function GetUrl_Itens_Web(opcao As OpcaoProvedor, siglaFilial As String) As String
        Throw New NotImplementedException
    End Function
    Public Function GetUrl_Saldos_Web(opcao As OpcaoProvedor, siglaFilial As String) As String
        Throw New NotImplementedException
    End Function
    Public Function GetMD5_Saldos_Web() As String
        Throw New NotImplementedException
    End Function
    Public Function GetMD5_InformacoesFilial_Web() As String
        Throw New NotImplementedException
    End Function
    Public Function GetMD5_Precos_Web() As String
        Throw New NotImplementedException
    End Function
    Public Function GetMD5_Versao_Web(link As String) As String
        Throw New NotImplementedException
    End Function
    Public ThreadAtualizaDadosCatalogo As Threading.Thread
    Public ThreadAtualizaSaldos As Threading.Thread
    Public ThreadAtualizaVersaoCatalogo As Threading.Thread
    Public ThreadContador As Threading.Thread
    Public Sub ThreadAtualizaItensAndGruposForcado()
    End Sub
    Public Sub ThreadAtualizaUsuariosForcado()
    End Sub
    Public Sub SubstitiuArquivosDownloadManual(exibeMensagem As Boolean)
    End Sub
    Public Sub RemoveArquivoOLD()
    End Sub
    Public Sub InicializaBufferContador()
    End Sub
    Public Sub IncrementaContador()
    End Sub
    Public Function ValidaLoginWeb(codigoCliente As Integer, senha As String, ByRef mensagemErro As String) As Boolean
        Throw New NotImplementedException
    End Function
    Public Function TryDownloadPictureCatalogoFromSQLite(codigoItem As String, numeroImagem As Integer) As ResultDownloadPicture
        Throw New NotImplementedException
    End Function
    Public Function FazDownloadImagemComRest(codigoItem As String, numeroImagem As Integer, grupo As String) As ResultDownloadPicture
        Throw New NotImplementedException
    End Function
    Public Function TryDownloadPictureCatalogo(nomeImagem As String, exibeMensagem As Boolean) As ResultDownloadPicture
        Throw New NotImplementedException
    End Function
    Public Function ObterIpRestRedundante() As String
        Throw New NotImplementedException
    End Function
    Public Function SalvaArquivoBase64(conteudoBase64 As String, nomeArquivo As String) As RetornoSalvaArquivo64
        Throw New NotImplementedException
    End Function
    Public Sub CarregaPictureboxFromStream(ByRef pictureBox As PictureBox, imagemBase64 As String)
    End Sub
    Public Sub CarregaLogotipoCliente(ByRef pictureBox As PictureBox, b As Boolean)
    End Sub
    Public Sub MontaHashItensOcultos()
    End Sub
    Public Function DriveSerialNumberNew(drive As String) As String
        Throw New NotImplementedException
    End Function
    Public Sub AcionaWhats(telefone As String)
    End Sub
    Public Sub FinalizaProjeto()
    End Sub
End Class
