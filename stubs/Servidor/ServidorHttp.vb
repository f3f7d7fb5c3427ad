' Stand-in for the distributor's server (HTTP part): one HttpListener on the given port answers for every
' host the program names. The program reaches it through http_proxy=http://127.0.0.1:<porta>, so requests
' arrive in proxy form and the original host, port and path are in Request.RawUrl. Only clients on this
' machine are answered. Serves the published files (.dll = MD5, .doc = data, .docx image indexes, the
' program update), the SOAP web service (*.asmx) and the REST services of port 5000 (/api/...). The
' sources are published again whenever a file under pastaDados changes, so new prices or items reach
' the program's refresh job while the server runs. What it receives is kept under pastaRecebidos.
Public Class ServidorHttp

    Private ReadOnly m_Porta As Integer
    Private ReadOnly m_PastaDados As String
    Private ReadOnly m_Soap As MetodosSoap
    Private ReadOnly m_Trava As New Object
    Private m_Publicacao As Publicacao
    Private m_Assinatura As String = ""

    Public Sub New(porta As Integer, pastaDados As String, pastaRecebidos As String)
        m_Porta = porta
        m_PastaDados = pastaDados
        m_Soap = New MetodosSoap(Me, pastaRecebidos)
    End Sub

    Public Sub Executa()
        Dim ouvinte As New HttpListener
        ' "+" matches every host name of the proxy-form requests; other machines are refused in Atende.
        ouvinte.Prefixes.Add("http://+:" & m_Porta & "/")
        ouvinte.Start()
        Dim publicacao As Publicacao = PublicacaoAtual()
        Registra("servidor substituto em http://127.0.0.1:" & m_Porta & "/ (dados " & m_PastaDados & ", " & publicacao.Arquivos.Count & " arquivos publicados)")
        Do
            Dim contexto As HttpListenerContext = ouvinte.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Atende(contexto))
        Loop
    End Sub

    ''' <summary>
    ''' The current publication; published again when a source file changed (name, size or time).
    ''' </summary>
    Public Function PublicacaoAtual() As Publicacao
        SyncLock m_Trava
            Dim assinatura As New StringBuilder
            For Each arquivo As String In Directory.GetFiles(m_PastaDados, "*", SearchOption.AllDirectories)
                Dim informacao As New FileInfo(arquivo)
                assinatura.Append(arquivo).Append("|").Append(informacao.Length).Append("|").Append(informacao.LastWriteTimeUtc.Ticks).Append(vbLf)
            Next
            If m_Publicacao Is Nothing OrElse assinatura.ToString() <> m_Assinatura Then
                m_Publicacao = New Publicacao(m_PastaDados)
                m_Assinatura = assinatura.ToString()
                Registra("publicado: " & m_Publicacao.Arquivos.Count & " arquivos")
                For Each aviso As String In m_Publicacao.Avisos
                    Registra("AVISO: " & aviso)
                Next
            End If
            Return m_Publicacao
        End SyncLock
    End Function

    ''' <summary>
    ''' The published file a link names: the part of its path from "catalogo/" or "Update/" on, in any
    ''' case ("/catalogo/" and "/Catalogo/" are both used, and some providers put a folder before it).
    ''' Nothing when the server holds no such file.
    ''' </summary>
    Public Function ObtemArquivo(link As String) As Byte()
        Dim endereco As Uri = Nothing
        If Not Uri.TryCreate(link, UriKind.Absolute, endereco) Then Return Nothing
        Dim caminho As String = Uri.UnescapeDataString(endereco.AbsolutePath)
        For Each pasta As String In {"/catalogo/", "/update/"}
            Dim posicao As Integer = caminho.IndexOf(pasta, StringComparison.OrdinalIgnoreCase)
            If posicao < 0 Then Continue For
            Dim dados As Byte() = Nothing
            If PublicacaoAtual().Arquivos.TryGetValue(caminho.Substring(posicao + 1), dados) Then Return dados
        Next
        Return Nothing
    End Function

    Private Sub Atende(contexto As HttpListenerContext)
        Dim pedido As HttpListenerRequest = contexto.Request
        Dim resposta As HttpListenerResponse = contexto.Response
        Dim status As Integer = 200
        Dim corpo As Byte() = Nothing
        Dim tipo As String = "application/octet-stream"
        ' Proxy-form requests carry the whole address; direct ones only the path.
        Dim alvo As Uri = Nothing
        If Not Uri.TryCreate(pedido.RawUrl, UriKind.Absolute, alvo) OrElse Not alvo.Scheme.StartsWith("http") Then alvo = pedido.Url
        Try
            If Not IPAddress.IsLoopback(pedido.RemoteEndPoint.Address) Then
                status = 403
            Else
                Dim caminho As String = alvo.AbsolutePath
                If caminho.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase) AndAlso pedido.HttpMethod = "POST" Then
                    tipo = "text/xml; charset=utf-8"
                    corpo = Encoding.UTF8.GetBytes(m_Soap.Executa(LeCorpo(pedido), status))
                ElseIf caminho.StartsWith("/api/", StringComparison.OrdinalIgnoreCase) Then
                    tipo = "text/plain; charset=utf-8"
                    corpo = AtendeRest(pedido, alvo, status)
                ElseIf pedido.HttpMethod = "GET" OrElse pedido.HttpMethod = "HEAD" Then
                    corpo = ObtemArquivo(alvo.AbsoluteUri)
                    If corpo Is Nothing Then status = 404
                Else
                    status = 405
                End If
            End If
        Catch ex As Exception
            status = 500
            corpo = Encoding.UTF8.GetBytes(ex.Message)
            tipo = "text/plain; charset=utf-8"
        End Try
        If status <> 200 AndAlso corpo Is Nothing Then corpo = Encoding.UTF8.GetBytes(status & " " & CType(status, HttpStatusCode).ToString() & " (servidor substituto)")
        Registra(pedido.HttpMethod & " " & alvo.AbsoluteUri & " -> " & status & " (" & corpo.Length & " bytes)")
        Try
            resposta.StatusCode = status
            resposta.ContentType = tipo
            resposta.ContentLength64 = corpo.Length
            If pedido.HttpMethod <> "HEAD" Then resposta.OutputStream.Write(corpo, 0, corpo.Length)
            resposta.Close()
        Catch ex As Exception
            Registra("falha ao responder: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Port 5000 services. Both need the program's Authorization token (My.Resources.Token).
    '''   POST /api/GeraBoletoPDF: body = the title's stream; reply = Base64 of a PDF made from it.
    '''   GET /api/Imagem?empresa=&amp;codigo=&amp;numero=: reply = Base64 of the plain photo; 404 when none.
    ''' </summary>
    Private Function AtendeRest(pedido As HttpListenerRequest, alvo As Uri, ByRef status As Integer) As Byte()
        If pedido.Headers("Authorization") <> MetodosSoap.RecursoDoPrograma("Token") Then
            status = 401
            Return Nothing
        End If
        Dim servico As String = alvo.AbsolutePath.Substring("/api/".Length).TrimEnd("/"c)
        If servico.Equals("GeraBoletoPDF", StringComparison.OrdinalIgnoreCase) AndAlso pedido.HttpMethod = "POST" Then
            Dim fluxo As String = LeCorpo(pedido)
            m_Soap.GuardaRecebido("boletos", "boleto", fluxo)
            Return Encoding.ASCII.GetBytes(Convert.ToBase64String(Pdf.Gera("Boleto - segunda via", Pdf.LinhasDoBoleto(fluxo))))
        End If
        If servico.Equals("Imagem", StringComparison.OrdinalIgnoreCase) AndAlso pedido.HttpMethod = "GET" Then
            Dim parametros As Dictionary(Of String, String) = ParametrosDaConsulta(alvo.Query)
            Dim empresa As String = ClassDados.GetPastaClienteCatalogo(Tr.ToUpper(parametros("empresa")))
            Dim arquivo As String = Nothing
            If Not PublicacaoAtual().Imagens.TryGetValue(empresa & "/" & parametros("codigo") & "/" & parametros("numero"), arquivo) Then
                status = 404
                Return Nothing
            End If
            Return Encoding.ASCII.GetBytes(Convert.ToBase64String(File.ReadAllBytes(arquivo)))
        End If
        status = 404
        Return Nothing
    End Function

    Private Shared Function ParametrosDaConsulta(consulta As String) As Dictionary(Of String, String)
        Dim parametros As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"empresa", ""}, {"codigo", ""}, {"numero", ""}}
        For Each par As String In consulta.TrimStart("?"c).Split("&"c)
            Dim posicao As Integer = par.IndexOf("="c)
            If posicao > 0 Then parametros(Uri.UnescapeDataString(par.Substring(0, posicao))) = Uri.UnescapeDataString(par.Substring(posicao + 1).Replace("+", " "))
        Next
        Return parametros
    End Function

    Private Shared Function LeCorpo(pedido As HttpListenerRequest) As String
        Using leitor As New StreamReader(pedido.InputStream, Encoding.UTF8)
            Return leitor.ReadToEnd()
        End Using
    End Function

    Private Shared ReadOnly TravaRegistro As New Object

    Public Shared Sub Registra(mensagem As String)
        SyncLock TravaRegistro
            Console.WriteLine(Date.Now.ToString("HH:mm:ss") & " " & mensagem)
        End SyncLock
    End Sub

End Class
