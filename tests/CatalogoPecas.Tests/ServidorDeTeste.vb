Imports System.IO
Imports CatalogoPecas.Servidor

''' <summary>
''' The sample catalogue of stubs/dados, copied to a folder of the tests' own (so a test may publish a
''' change), installed in the tests' program folder (Tr.GetPath) as the installer would, and served by the
''' stand-in server on the port testar.sh points http_proxy at.
''' </summary>
Friend Module ServidorDeTeste

    ''' <summary>The port of the http_proxy that testar.sh sets (18089 unless PORTA_TESTES says otherwise).</summary>
    Public ReadOnly Porta As Integer = New Uri(If(Environment.GetEnvironmentVariable("http_proxy"), "http://127.0.0.1:18089")).Port
    Public Const Empresa As String = "VALVAFEN"
    Public ReadOnly PastaDados As String = Path.Combine(Path.GetTempPath(), "catalogo-testes-" & Process.GetCurrentProcess().Id, "dados")
    Public ReadOnly PastaRecebidos As String = Path.Combine(Path.GetTempPath(), "catalogo-testes-" & Process.GetCurrentProcess().Id, "recebidos")
    Private m_Servidor As Threading.Thread

    ''' <summary>
    ''' Copies the sample (once) and installs the files of a distributor (VALVAFEN unless named) in the
    ''' program folder; files a branch login downloaded earlier (branch info, per-branch items) are removed.
    ''' </summary>
    Public Sub InstalaCatalogo(Optional empresaInstalada As String = Empresa)
        If Not Directory.Exists(PastaDados) Then CopiaPasta(Path.Combine(Tr.GetPath(), "..", "..", "..", "..", "..", "stubs", "dados"), PastaDados)
        For Each baixado As String In Directory.GetFiles(Tr.GetPath(), "Catalogo*_*.dll").Concat({Cat.GetCaminhoArquivoInformacoesFilial()})
            File.Delete(baixado)
        Next
        Dim publicacao As New Publicacao(PastaDados)
        publicacao.Instala(Tr.GetPath(), empresaInstalada)
    End Sub

    ''' <summary>
    ''' Installs the catalogue and starts the stand-in server once for the whole run.
    ''' </summary>
    Public Sub IniciaServidor()
        ' The forms show Tr.GetVersion and Frm_geral's grid saves column widths under the entry
        ' assembly's name; the runner's test domain has none until one runs in it: the stand-in's,
        ' which only prints its usage.
        If Reflection.Assembly.GetEntryAssembly() Is Nothing Then
            Dim saidaDeErros As TextWriter = Console.Error
            Console.SetError(TextWriter.Null)
            AppDomain.CurrentDomain.ExecuteAssembly(GetType(Publicacao).Assembly.Location)
            Console.SetError(saidaDeErros)
        End If
        InstalaCatalogo()
        If m_Servidor IsNot Nothing Then Return
        Dim servidor As New ServidorHttp(Porta, PastaDados, PastaRecebidos)
        m_Servidor = New Threading.Thread(AddressOf servidor.Executa) With {.IsBackground = True}
        m_Servidor.Start()
        For tentativa As Integer = 1 To 50
            Try
                Using conexao As New Net.Sockets.TcpClient("127.0.0.1", Porta)
                    Return
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    ''' <summary>A port of this machine where nothing listens.</summary>
    Public Function PortaFechada() As Integer
        Dim ouvinte As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ouvinte.Start()
        Dim porta As Integer = CType(ouvinte.LocalEndpoint, Net.IPEndPoint).Port
        ouvinte.Stop()
        Return porta
    End Function

    Private Sub CopiaPasta(origem As String, destino As String)
        Directory.CreateDirectory(destino)
        For Each arquivo As String In Directory.GetFiles(origem)
            File.Copy(arquivo, Path.Combine(destino, Path.GetFileName(arquivo)))
        Next
        For Each pasta As String In Directory.GetDirectories(origem)
            CopiaPasta(pasta, Path.Combine(destino, Path.GetFileName(pasta)))
        Next
    End Sub

End Module
