Imports System.IO
Imports System.Net
Imports Xunit

''' <summary>
''' Against the stand-in server: photos, usage counter and history, web login,
''' the connection test with the proxy of Frm_download, and the failover to the second address of
''' the web service when the first can't be reached.
''' </summary>
Public Class ServicoWebTests

    Private Shared Sub Prepara()
        ServidorDeTeste.IniciaServidor()
        Tr.DefineCultura()
        ClassDados.CarregaId_Cli()
        SIGLA_FILIAL = "MTZ"
        Cliente = New StructCliente With {.CodigoCliente = 1001, .UserOK = True, .ExibePreco = True}
        Assert.True(ClassDados.CarregaListaItens(""))
        Imagem.DiretorioImagens1 = Path.Combine(Tr.GetPath(), "Imagens")
        Imagem.DiretorioImagens2 = Path.Combine(Tr.GetPath(), "Imagens2")
        Imagem.DiretorioImagens3 = Path.Combine(Tr.GetPath(), "Imagens3")
        For Each pasta As String In {Imagem.DiretorioImagens1, Imagem.DiretorioImagens2, Imagem.DiretorioImagens3}
            If Directory.Exists(pasta) Then Directory.Delete(pasta, True)
            Directory.CreateDirectory(pasta)
        Next
    End Sub

    ''' <summary>Sends the first web service address to a closed port, everything else to the stand-in.</summary>
    Private Class ProxyPrimeiroEnderecoFora
        Implements IWebProxy
        Private ReadOnly m_Fechada As Integer = ServidorDeTeste.PortaFechada()
        Public Property Credentials As ICredentials Implements IWebProxy.Credentials
        Public Function GetProxy(destino As Uri) As Uri Implements IWebProxy.GetProxy
            Return New Uri("http://127.0.0.1:" & If(destino.Host = "203.0.113.10", m_Fechada, ServidorDeTeste.Porta))
        End Function
        Public Function IsBypassed(destino As Uri) As Boolean Implements IWebProxy.IsBypassed
            Return False
        End Function
    End Class

    ''' <summary>
    ''' The daily sync compares, group by group, the photos of this computer with the INDEX_ and SIZE_
    ''' files of the server and downloads what is missing or differs (AtualizaImagensPorGrupo; its
    ''' download joins the program folder by plain concatenation, which needs the trailing separator
    ''' the test host's base folder lacks, so the test takes the download through the image service).
    ''' </summary>
    <Fact>
    Public Sub Imagens_SincronizaPorGrupo()
        Prepara()
        Dim pasta As String = Imagem.DiretorioImagens1
        Dim faltam As New List(Of String)

        Assert.True(PreparaDownloadImagensPorGrupo(pasta, "FLT", faltam, MontaListaImagensClientePorGrupo(pasta, "FLT"), Nothing))
        Assert.Equal({"101", "108"}, faltam.OrderBy(Function(c) c))

        Assert.True(Cat.TryDownloadPictureCatalogoFromSQLite("101", 1).DeuCerto)
        Assert.True(PreparaDownloadImagensPorGrupo(pasta, "FLT", faltam, MontaListaImagensClientePorGrupo(pasta, "FLT"), Nothing))
        Assert.Equal({"108"}, faltam)
    End Sub

    <Fact>
    Public Sub Imagens_FotoSobDemandaEFotoDoRepresentante()
        Prepara()
        Dim foto As New Windows.Forms.PictureBox

        Dim resultado As CatalogoClass.ResultDownloadPicture = Cat.TryDownloadPictureCatalogoFromSQLite("101", 2)
        Assert.True(resultado.DeuCerto)
        Assert.True(Imagem.CarregaImagemCatalogo(resultado.PathArquivoDownload, foto, False, ClassImagem.ResolucaoImagem.Normal))

        Assert.False(Cat.TryDownloadPictureCatalogoFromSQLite("102", 1).DeuCerto)

        resultado = Cat.TryDownloadPictureCatalogo("REPR10", True)
        Assert.True(resultado.DeuCerto)
        Assert.True(Imagem.CarregaImagemCatalogo(resultado.PathArquivoDownload, foto, False, ClassImagem.ResolucaoImagem.Normal))
    End Sub

    ''' <summary>
    ''' What Cat.EnviaContador sends every 30 minutes: the searches counted and the viewed items (the
    ''' test host has no entry assembly for the version the thread reads, so the calls are made here
    ''' with a version).
    ''' </summary>
    <Fact>
    Public Sub Contador_EnviaConsultasEHistorico()
        Prepara()
        File.Delete(Path.Combine(Tr.GetPath(), HistoricoConsultas))
        m_Pedido = New ClassPedido
        m_Pedido.ColocaConsultaHistorico("117")
        m_Pedido.ColocaConsultaHistorico("123")

        ClassDados.SalvaClienteCatalogoEletronico(1001, Cat.DriveSerialNumberNew(Path.GetPathRoot(Tr.GetPath())), ID_EMPRESA, Environment.MachineName, "1.0.0", 4)
        Assert.True(ClassDados.SalvaHistoricoCatalogoEletronico(1001, ID_EMPRESA, m_Pedido.LeConteudoHistoricoConsultas()))

        Assert.Contains(";1001;", File.ReadAllText(Path.Combine(ServidorDeTeste.PastaRecebidos, "contador", ServidorDeTeste.Empresa & ".txt")))
        Assert.Contains(Directory.GetFiles(Path.Combine(ServidorDeTeste.PastaRecebidos, "historico")), Function(f) File.ReadAllText(f) = "117<;>123<;>")
    End Sub

    <Fact>
    Public Sub LoginWeb_ClienteQueSoOServidorConhece()
        Prepara()
        Dim grupos As String = Path.Combine(ServidorDeTeste.PastaDados, ServidorDeTeste.Empresa, "grupos.txt")
        Dim original As String = File.ReadAllText(grupos)
        File.WriteAllText(grupos, original.Replace("<TELEVENDAS>", "<C>1005<P>NOVO55<UF>SC<PROM>S<REPR>10<SALDO>3<PERC><NOME>AUTO ELETRICA NOVA ERA<TMK>20<CLUST><FILIAL>MTZ<G_PERC><G_HIDE><SITU>1<LIM>" & vbLf & "<TELEVENDAS>"))
        Try
            Dim mensagem As String = ""
            Assert.False(ClassDados.ValidaLogin("1005", "NOVO55"))
            Assert.Equal("Usuário 1005 não encontrado no arquivo", MensagemLoginInvalido)

            Assert.True(Cat.ValidaLoginWeb(1005, "NOVO55", mensagem))
            Assert.Equal("AUTO ELETRICA NOVA ERA", Cliente.RazaoSocial)
            Assert.False(Cat.ValidaLoginWeb(1005, "NOVO56", mensagem))
        Finally
            File.WriteAllText(grupos, original)
        End Try
    End Sub

    ''' <summary>
    ''' Frm_download: Testar Conexao answers through the proxy the user set there, and reports a proxy
    ''' that can't be reached.
    ''' </summary>
    <Fact>
    Public Sub TestarConexao_PeloProxyDoFrmDownload()
        Prepara()
        Dim proxyPadrao As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", ServidorDeTeste.PortaFechada())
        Try
            Cliente.ProxyIP = "127.0.0.1"
            Cliente.ProxyPorta = ServidorDeTeste.Porta.ToString()
            Assert.Equal("Hello World", ClassDados.HelloWorld())

            Cliente.ProxyPorta = ServidorDeTeste.PortaFechada().ToString()
            Assert.Throws(Of WebException)(Function() ClassDados.HelloWorld())
        Finally
            WebRequest.DefaultWebProxy = proxyPadrao
            Cliente.ProxyIP = ""
        End Try
    End Sub

    <Fact>
    Public Sub ServicoWeb_UsaOSegundoEnderecoQuandoOPrimeiroNaoResponde()
        Prepara()
        Dim proxyPadrao As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New ProxyPrimeiroEnderecoFora
        Try
            Assert.Equal("Hello World", ClassDados.HelloWorld())
            ' The stock MD5 is still read from the other addresses.
            Assert.Equal(Tr.GeraHashMD5_Arquivo(Path.Combine(Tr.GetPath(), "CatalogoSaldo.dll")), Cat.GetMD5_Saldos_Web())
        Finally
            WebRequest.DefaultWebProxy = proxyPadrao
        End Try
    End Sub

End Class
