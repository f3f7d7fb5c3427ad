' Sends electronic-catalogue orders and downloads catalogue data through a SOAP web service,
' falling back from direct HTTP reads to service calls. Every service call follows the same path:
' an XML body is built in a StringBuilder, wrapped by MontaStringEnvelope, and passed with a
' SOAPAction and a result element name to ChamaWebserviceWebRequest, together with the endpoint
' list from GetListaEnderecosWebservices. The update routines compare an MD5 published on each
' provider with the hash of the local file before downloading anything. They then decode the
' Base64 reply, unzip it, validate it and write it to disk with retries. AtualizaItensAndGrupo
' sets the order: groups, optional per-client prices, items, branch info, votes and the receipt
' timestamp.
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO
Imports System.Data.OleDb
Imports System.Text
Imports System.Threading
Imports System.Math
Imports System.Net
Imports Microsoft.Win32
Imports CatalogoPecas.ClassFtp
Imports CatalogoPecas.CatalogoClass
Imports System.Net.NetworkInformation

Partial Public Class ClassDados

#Region "Pedido Web"

    ''' <summary>
    ''' Sends an order straight to a representative and returns the whole RetornoWebRequest, so the
    ''' caller can inspect DeuCerto, TextoRetorno and DetalhesErro. The ByRef textoRetorno receives
    ''' the reply text on both success and failure.
    ''' </summary>
    Public Shared Function EnviaPedidoCatalogoEletronicoDiretoParaRepresentante(ByVal codigoCliente As Integer, _
                                              ByVal idEmpresa As String, _
                                              ByVal numeroRepresentante As String, _
                                              ByVal chavePedido As String, _
                                              ByVal streamPedido As String, _
                                              ByVal versao As String, _
                                              ByVal pin As String, _
                                              ByRef textoRetorno As String) As RetornoWebRequest

        ' This string is the SOAPAction. It has to match the element name opened on the next lines
        ' and the "...Result" name passed to ChamaWebserviceWebRequest.
        Dim metodo As String = "http://www.dordetec.com.br/EnviaPedidoCatalogoEletronicoDiretoParaRepresentante"
        Dim sbParameters As New StringBuilder

        ' Only streamPedido goes through AppendCData. The other values are concatenated directly
        ' into their element text.
        sbParameters.Append("<EnviaPedidoCatalogoEletronicoDiretoParaRepresentante xmlns='http://www.dordetec.com.br/'>")
        sbParameters.Append("<codigoCliente>" & codigoCliente & "</codigoCliente>")
        sbParameters.Append("<idEmpresa>" & idEmpresa & "</idEmpresa>")
        sbParameters.Append("<numeroRepresentante>" & numeroRepresentante & "</numeroRepresentante>")
        sbParameters.Append("<chavePedido>" & chavePedido & "</chavePedido>")
        sbParameters.Append("<streamPedido>")
        ' The order stream is the one free-form payload, so it is wrapped by AppendCData rather
        ' than concatenated between the tags.
        AppendCData(sbParameters, streamPedido)
        sbParameters.Append("</streamPedido>")
        sbParameters.Append("<versao>" & versao & "</versao>")
        sbParameters.Append("<pin>" & pin & "</pin>")
        sbParameters.Append("<retorno></retorno>")
        sbParameters.Append("</EnviaPedidoCatalogoEletronicoDiretoParaRepresentante>")

        ' MontaStringEnvelope turns the bare method element into the full SOAP request body that
        ' ChamaWebserviceWebRequest posts.
        Dim envelope As String = MontaStringEnvelope(sbParameters.ToString)

        ' A fresh endpoint list is built on each call. The same list and result element name are
        ' handed to the request helper, which extracts the reply from
        ' "EnviaPedidoCatalogoEletronicoDiretoParaRepresentanteResult".
        Dim listaSites As List(Of String) = GetListaEnderecosWebservices()
        Dim retorno As RetornoWebRequest = _
            ChamaWebserviceWebRequest(envelope, metodo, "EnviaPedidoCatalogoEletronicoDiretoParaRepresentanteResult", listaSites)

        ' Assigned before the success check, so the caller gets the server text even when the call
        ' failed.
        textoRetorno = retorno.Retorno

        ' On failure, three log lines record the reply, the response text and the error details.
        ' The result is still returned, with DeuCerto False.
        If Not retorno.DeuCerto Then
            Cat.GravaMensagemLogCataloto("NAO CONSEGUIU EXECUTAR EnviaPedidoWebRepresentante -> " & textoRetorno)
            Cat.GravaMensagemLogCataloto("TextoRetorno -> " & retorno.TextoRetorno)
            Cat.GravaMensagemLogCataloto("DetalhesErro -> " & retorno.DetalhesErro)

        Else
            Cat.GravaMensagemLogCataloto("Enviou EnviaPedidoCatalogoEletronicoDiretoParaRepresentante -> " & retorno.Retorno)
        End If

        ' Returned on both paths. Callers must check DeuCerto rather than assume success.
        Return retorno
    End Function

    ''' <summary>
    ''' Sends an order to the company, identified by branch code, instead of to a representative. It
    ''' reduces the service reply to a Boolean, so the reply text is only written to the log.
    ''' </summary>
    Public Shared Function EnviaPedidoCatalogoEletronicoEmpresa(ByVal codigoCliente As Integer, _
                                                                ByVal idEmpresa As String, _
                                                                ByVal siglaFilial As String, _
                                                                ByVal chavePedido As String, _
                                                                ByVal streamPedido As String, _
                                                                ByVal versao As String, _
                                                                ByVal pin As String) As Boolean

        Dim metodo As String = "http://www.dordetec.com.br/EnviaPedidoCatalogoEletronico"
        Dim sbParameters As New StringBuilder

        sbParameters.Append("<EnviaPedidoCatalogoEletronico xmlns='http://www.dordetec.com.br/'>")
        sbParameters.Append("<codigoCliente>" & codigoCliente & "</codigoCliente>")
        sbParameters.Append("<idEmpresa>" & idEmpresa & "</idEmpresa>")
        sbParameters.Append("<siglaFilial>" & siglaFilial & "</siglaFilial>")
        sbParameters.Append("<chavePedido>" & chavePedido & "</chavePedido>")
        sbParameters.Append("<streamPedido>")
        AppendCData(sbParameters, streamPedido)
        sbParameters.Append("</streamPedido>")
        sbParameters.Append("<versao>" & versao & "</versao>")
        sbParameters.Append("<pin>" & pin & "</pin>")
        sbParameters.Append("<retorno></retorno>")
        sbParameters.Append("</EnviaPedidoCatalogoEletronico>")

        Dim envelope As String = MontaStringEnvelope(sbParameters.ToString)

        Dim listaSites As List(Of String) = GetListaEnderecosWebservices()
        ' Same request path as the representative version; only the method name, the siglaFilial
        ' element and the result element name differ.
        Dim retorno As RetornoWebRequest = ChamaWebserviceWebRequest(envelope, metodo, "EnviaPedidoCatalogoEletronicoResult", listaSites)

        ' Failure logs the same three fields as the representative version and returns False.
        If Not retorno.DeuCerto Then
            Cat.GravaMensagemLogCataloto("NAO CONSEGUIU EXECUTAR EnviaPedidoCatalogoEletronicoEmpresa -> " & retorno.Retorno)
            Cat.GravaMensagemLogCataloto("TextoRetorno -> " & retorno.TextoRetorno)
            Cat.GravaMensagemLogCataloto("DetalhesErro -> " & retorno.DetalhesErro)
            Return False
        Else
            Cat.GravaMensagemLogCataloto("Enviou EnviaPedidoWebEmpresa -> " & retorno.Retorno)
            ' On this branch DeuCerto is True, so this returns True.
            Return retorno.DeuCerto
        End If

    End Function

#End Region

#Region "Conteudo Plain Text"

    ''' <summary>
    ''' Rewrites a link on the secure host prefix to the primary plain-HTTP host. Null or empty
    ''' input gives "", and a link without the prefix comes back unchanged. Replace swaps every
    ''' occurrence of the prefix, not just the leading one.
    ''' </summary>
    Private Shared Function ConverteLinkHttpsLocaweb(ByVal linkHttps As String) As String
        If String.IsNullOrEmpty(linkHttps) Then Return ""
        ' Returning early keeps links that do not point at the secure host exactly as they were.
        If Not linkHttps.Contains("https://ssl8291.websiteseguro.com/dordetec") Then Return linkHttps
        Return linkHttps.Replace("https://ssl8291.websiteseguro.com/dordetec", "http://www.dordetec.com.br")
    End Function

    ''' <summary>
    ''' Same rule as ConverteLinkHttpsLocaweb, but it maps the secure prefix to the alternate host
    ''' used as the second direct-read attempt.
    ''' </summary>
    Private Shared Function ConverteLinkAlternativoLocaweb(ByVal linkHttps As String) As String
        If String.IsNullOrEmpty(linkHttps) Then Return ""
        If Not linkHttps.Contains("https://ssl8291.websiteseguro.com/dordetec") Then Return linkHttps
        Return linkHttps.Replace("https://ssl8291.websiteseguro.com/dordetec", "http://dordetec.hospedagemdesites.ws")
    End Function

    ''' <summary>
    ''' Tries two direct reads: first through the primary-host rewrite, then through the
    ''' alternate-host rewrite. It returns the first successful RetornoOpenUrl, or the second
    ''' attempt's result.
    ''' </summary>
    Private Shared Function TentaLerConteudoPlainTextDiretamentePeloLink(ByVal url As String) As ClassFtp.RetornoOpenUrl
        'TENTA LER DIRETAMENTE PELO LINK HTTPS POIS TEM INDICACAO QUE O DNS CLEAR DA TRAVA NO IP DA LOCA 
        Dim classeFtp As New ClassFtp
        Dim urlLinkHttp As String = ConverteLinkHttpsLocaweb(url)

        ' If the first read succeeds, the alternate host is never contacted.
        Dim retorno As ClassFtp.RetornoOpenUrl = classeFtp.OpenUrl_New(urlLinkHttp)
        If retorno.DeuCerto Then Return retorno

        ' When the link does not contain the secure prefix, both rewrites return the same url, so
        ' this second attempt repeats the first one.
        Dim urlLinkAlternativo As String = ConverteLinkAlternativoLocaweb(url)
        Return classeFtp.OpenUrl_New(urlLinkAlternativo)
    End Function

    ''' <summary>
    ''' Reads a text resource. A successful direct read of the link wins; otherwise the service
    ''' method Catalogo_GetConteudo fetches the link on the server side. The update routines use it
    ''' to read the MD5 text published next to each data file.
    ''' </summary>
    Public Shared Function GetConteudoDatacenter(ByVal url As String) As String
        Dim retDiretoLeitura As ClassFtp.RetornoOpenUrl = TentaLerConteudoPlainTextDiretamentePeloLink(url)
        ' Dados is the text read directly.
        If retDiretoLeitura.DeuCerto Then Return retDiretoLeitura.Dados

        Dim metodo As String = "http://www.dordetec.com.br/Catalogo_GetConteudo"
        Dim sbParameters As New StringBuilder

        sbParameters.Append("<Catalogo_GetConteudo xmlns='http://www.dordetec.com.br/'>")
        sbParameters.Append("<link>" & url & "</link>")
        ' The server-side fetch authenticates with the SenhaMestre resource.
        ' GetPastaImagensCatalogo uses the Pin resource instead.
        sbParameters.Append("<pin>" & My.Resources.SenhaMestre & "</pin>")
        sbParameters.Append("</Catalogo_GetConteudo>")

        Dim envelope As String = MontaStringEnvelope(sbParameters.ToString)

        Dim listaSites As List(Of String) = GetListaEnderecosWebservices()
        ' Returns Retorno without checking DeuCerto, so on failure the caller receives whatever
        ' text the request helper put there. The MD5 comparisons then simply fail to match.
        Return ChamaWebserviceWebRequest(envelope, metodo, "Catalogo_GetConteudoResult", listaSites).Retorno
    End Function

    ''' <summary>
    ''' Builds a new two-entry endpoint list on each call, with the IP-address endpoint first and
    ''' the named-host endpoint second. Every service call in this file uses this list.
    ''' </summary>
    Public Shared Function GetListaEnderecosWebservices() As List(Of String)
        Return New List(Of String) From {
            "http://203.0.113.10/WebService1.asmx",
            "http://www.dordetec.com.br/aspnet/ServiceCatalogo/WebService1.asmx"
            }
    End Function

#End Region

#Region "Conteudo Base64"

    ''' <summary>
    ''' Base64 counterpart of TentaLerConteudoPlainTextDiretamentePeloLink. It makes the same two
    ''' attempts, primary host then alternate host, through OpenUrlAsBase64.
    ''' </summary>
    Private Shared Function TentaLerConteudoBase64DiretamentePeloLink(ByVal url As String) As ClassFtp.RetornoOpenBytes
        Dim classeFtp As New ClassFtp
        Dim urlLinkHttp As String = ConverteLinkHttpsLocaweb(url)

        Dim retorno As ClassFtp.RetornoOpenBytes = classeFtp.OpenUrlAsBase64(urlLinkHttp)
        If retorno.DeuCerto Then Return retorno

        ' Reached only when the primary-host read failed. The alternate result is returned whether
        ' or not it succeeds.
        Dim urlLinkAlternativo As String = ConverteLinkAlternativoLocaweb(url)
        Return classeFtp.OpenUrlAsBase64(urlLinkAlternativo)
    End Function

    ''' <summary>
    ''' Asks the service to build the local image-folder path for a client id and image number.
    ''' There is no direct-read step here; the service reply text is the result.
    ''' </summary>
    Public Shared Function GetPastaImagensCatalogo(ByVal idCli As String, ByVal numeroFigura As Integer) As String
        Dim metodo As String = "http://www.dordetec.com.br/Catalogo_MontaPathArquivoLocalPastaImagens"
        Dim sbParameters As New StringBuilder

        sbParameters.Append("<Catalogo_MontaPathArquivoLocalPastaImagens xmlns='http://www.dordetec.com.br/'>")
        sbParameters.Append("<idCli>" & idCli & "</idCli>")
        sbParameters.Append("<numeroImagem>" & numeroFigura & "</numeroImagem>")
        ' This call authenticates with the Pin resource, not SenhaMestre.
        sbParameters.Append("<pin>" & My.Resources.Pin & "</pin>")
        sbParameters.Append("</Catalogo_MontaPathArquivoLocalPastaImagens>")

        Dim envelope As String = MontaStringEnvelope(sbParameters.ToString)

        Dim listaSites As List(Of String) = GetListaEnderecosWebservices()
        Return ChamaWebserviceWebRequest(envelope, metodo, "Catalogo_MontaPathArquivoLocalPastaImagensResult", listaSites).Retorno
    End Function

    ''' <summary>
    ''' Returns a resource as Base64. A direct read is tried first; otherwise
    ''' Catalogo_GetConteudoCompactaBase64 compresses and encodes the content on the server.
    ''' </summary>
    Public Shared Function GetConteudoBase64CompactadoDatacenter(ByVal url As String) As String
        Dim retDiretoLeitura As ClassFtp.RetornoOpenBytes = TentaLerConteudoBase64DiretamentePeloLink(url)
        ' DadosBase64 is the encoded content from the direct read.
        If retDiretoLeitura.DeuCerto Then Return retDiretoLeitura.DadosBase64

        Dim metodo As String = "http://www.dordetec.com.br/Catalogo_GetConteudoCompactaBase64"
        Dim sbParameters As New StringBuilder

        sbParameters.Append("<Catalogo_GetConteudoCompactaBase64 xmlns='http://www.dordetec.com.br/'>")
        sbParameters.Append("<link>" & url & "</link>")
        sbParameters.Append("<pin>" & My.Resources.SenhaMestre & "</pin>")
        sbParameters.Append("</Catalogo_GetConteudoCompactaBase64>")

        Dim envelope As String = MontaStringEnvelope(sbParameters.ToString)

        Dim listaSites As List(Of String) = GetListaEnderecosWebservices()
        ' As in GetConteudoDatacenter, Retorno is returned without checking success.
        Return ChamaWebserviceWebRequest(envelope, metodo, "Catalogo_GetConteudoCompactaBase64Result", listaSites).Retorno
    End Function

#End Region

    ''' <summary>
    ''' Refreshes the local group file. It checks the published MD5 first and downloads only if no
    ''' provider's hash matches. The download is then decoded from Base64, unzipped and
    ''' test-decrypted before the file is overwritten. On success it calls ValidaLogin. It returns
    ''' False on any failure and True when nothing needed doing.
    ''' </summary>
    Public Shared Function AtualizaGrupo(ByRef progressBar1 As ToolStripProgressBar, _
                                         ByRef lblMensagem As Label, _
                                         ByVal silentMode As Boolean, _
                                         Optional ByVal siglaFilialAlternativa As String = "") As Boolean

        ' With an alternate branch, or with no network, the group step is skipped but reported as
        ' success, so AtualizaItensAndGrupo carries on to the items.
        If Not String.IsNullOrEmpty(siglaFilialAlternativa) Then Return True
        ' NetworkInterface.GetIsNetworkAvailable only reports whether some network interface is
        ' up, not whether the server is reachable.
        If Not NetworkInterface.GetIsNetworkAvailable Then Return True

        If lblMensagem IsNot Nothing Then lblMensagem.Text = "Atualizando Grupos. Aguarde..."

        Try
            ' Marquee shows indeterminate progress during the download. Errors from touching the
            ' control are swallowed, so UI problems do not stop the update.
            If progressBar1 IsNot Nothing Then progressBar1.Style = ProgressBarStyle.Marquee
        Catch ex As Exception
        End Try

        Dim arquivoComPathLocal As String = Cat.GetCaminhoArquivoGrupo
        ' m_id is used only for the empty check and the log lines. The URL below is built from the
        ' ID_EMPRESA member directly.
        Dim m_id As String = ToUpper(Cat.GetID_EMPRESA)
        If String.IsNullOrEmpty(m_id) Then
            Cat.GravaMensagemLogCataloto("AtualizaGrupo->String.IsNullOrEmpty(m_id)")
            Return False
        End If

        Dim descompactado As Byte()
        Try
            ' Hash of the file currently on disk. It is compared as text with the hash text each
            ' provider publishes.
            Dim md5Local As String = GeraHashMD5_Arquivo(arquivoComPathLocal)

            'CONFERE PRIMEIRO PELO MD5 SE EH PRECISO ATUALIZAR
            For Each opc In GetListaProvedores
                Dim prefixo As String = GetPrefixoHttpWebCatalogo(opc)
                ' Each provider publishes the group file's hash at prefix + "/catalogo/" + company
                ' id + "/CatalogoGrupo2.dll". GetConteudoDatacenter reads that text.
                Dim url As String = prefixo & "/catalogo/" & ID_EMPRESA & "/CatalogoGrupo2.dll"
                Dim md5Web = GetConteudoDatacenter(url)
                ' Any single matching provider is enough to skip the download. For example, if the
                ' first provider returns a different hash and the second returns the local one,
                ' the method returns True on the second pass.
                If md5Local = md5Web Then
                    Cat.GravaMensagemLogCataloto("CONFERIU MD5 DO ARQUIVO DE GRUPOS E NAO PRECISA ATUALIZAR=>" & md5Local)
                    Return True
                End If
            Next

            Dim resultadoGrupo As String = Nothing
            Dim executouCerto As Boolean
            Try
                ' An exception from the download is turned into the executouCerto flag, so it is
                ' reported as a generation failure instead of reaching the outer Catch.
                resultadoGrupo = BuscaDadosGrupoWebMetodoAlternativo()
                executouCerto = True
            Catch ex As Exception
                executouCerto = False
            End Try

            If Not executouCerto Then
                Cat.GravaMensagemLogCataloto("RESULT FALSE NO GeraArquivoAtualizacaoCatalogo_Grupo_New")
                If Not silentMode Then FgMsgBoxVB("NÃO FOI POSSIVEL GERAR O ARQUIVO DE GRUPOS REMOTAMENTE", "Atenção")
                Return False
            End If
            ' A missing reply or non-Base64 text is rejected before Convert.FromBase64String,
            ' which would otherwise throw.
            If resultadoGrupo Is Nothing OrElse Not IsBase64String(resultadoGrupo) Then
                Cat.GravaMensagemLogCataloto("FALHA BASE64 GeraArquivoAtualizacaoCatalogo_Grupo_New")
                Cat.GravaMensagemLogCataloto("id=" & m_id)
                Cat.GravaMensagemLogCataloto("SIGLA_FILIAL=" & SIGLA_FILIAL)
                Return False
            End If

            Dim auxByte() As Byte = Convert.FromBase64String(resultadoGrupo)
            ' The Base64 string is cleared once decoded, so only the byte copy is held from here
            ' on.
            resultadoGrupo = Nothing

            If auxByte Is Nothing Then
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO BAIXADO ESTA NOTHING")
                Return False
            End If

            ' Payloads under 2000 bytes are treated as a text reply rather than a file. They are
            ' decoded as text, checked for a blocking-page message and logged.
            If auxByte.Length < 2000 Then
                Dim retornoWeb As String = TryGetTextoBytes(auxByte)
                ExibeMensagemBloqueioSeForCaso(retornoWeb)
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO BAIXADO ESTA INCORRETO=>" & auxByte.Length)
                Cat.GravaMensagemLogCataloto("Retorno Site para os grupos=>" & retornoWeb)
                Return False
            End If

            ' UnzipAsBytes yields Nothing on failure, which the next check turns into a logged
            ' False.
            descompactado = UnzipAsBytes(auxByte)
            auxByte = Nothing
            If descompactado Is Nothing Then
                Cat.GravaMensagemLogCataloto("FALHA AO DESCOMPACTAR O ARQUIVO DE GRUPOS")
                Cat.GravaMensagemLogCataloto("id=" & m_id)
                Cat.GravaMensagemLogCataloto("SIGLA_FILIAL=" & SIGLA_FILIAL)
                Return False
            Else
                Cat.GravaMensagemLogCataloto("TERMINOU DE DESCOMPACTAR ARQUIVO DOS GRUPOS COM TAMANHO " & descompactado.Length)
            End If

        Catch ex As Exception
            ' When the error message mentions 417, the Expect: 100-continue header is switched off
            ' process-wide through ServicePointManager, so later requests are sent without it.
            If ex.Message.Contains("417") Then ServicePointManager.Expect100Continue = False
            Dim mensagemErro As String = "Não foi possível acessar o servidor de atualizações" & System.Environment.NewLine
            mensagemErro &= "Verifique se a internet possui proxy" & System.Environment.NewLine & System.Environment.NewLine
            mensagemErro &= "Tente acessar o link abaixo para verificar se o firewall está permitindo acesso" & System.Environment.NewLine
            mensagemErro &= "http://www.dordetec.com.br/aspnet/ServiceCatalogo/WebService1.asmx"
            Cat.GravaMensagemLogCataloto(mensagemErro & " -> ERRO: " & ex.Message)
            Return False
        End Try

        ' The decompressed bytes stay encrypted. Decryption with AESPwd2 serves only as a check
        ' that the content ends in the "<FIM>" marker, and the encrypted bytes are what get
        ' written to disk.
        If descompactado.Length < 10 Then
            Cat.GravaMensagemLogCataloto("AtualizaGrupo->Descompactado.Length < 10")
            Return False
        Else
            ' DesCriptografaBytes uses the AESPwd2 resource key. The result is discarded after the
            ' marker check.
            Dim descriptografado As String = DesCriptografaBytes(descompactado, My.Resources.AESPwd2)
            If Not descriptografado.Contains("<FIM>") Then
                Cat.GravaMensagemLogCataloto("AtualizaGrupo->Descompactado.Length < 10")
                Return False
            End If
        End If

        ' Retries every 5 seconds, up to 3 attempts, for example while another process
        ' holds the file. DoEvents keeps the window responsive in the meantime.
        Dim tentativasGravacao As Integer = 0
        ' Trace: a failure raises the counter to 1 and sleeps, a second raises it to 2 and sleeps,
        ' and a third reaches 3 and returns False. That makes at most three writes with about ten
        ' seconds of waiting in between.
        Do
            Try
                File.WriteAllBytes(arquivoComPathLocal, descompactado)
            Catch ex2 As Exception
                tentativasGravacao += 1
                If tentativasGravacao >= 3 Then
                    Cat.GravaMensagemLogCataloto("AtualizaGrupo->ERRO AO GRAVAR ARQUIVO: " & ex2.Message)
                    Return False
                End If
                Thread.Sleep(5000)
                Application.DoEvents()
                Continue Do
            End Try
            Exit Do
        Loop

        ' Always true here, because a non-empty siglaFilialAlternativa already returned at the
        ' top. So every successful write is followed by ValidaLogin with empty arguments.
        If String.IsNullOrEmpty(siglaFilialAlternativa) Then
            ValidaLogin("", "")
        End If

        Return True

    End Function

    ''' <summary>
    ''' Shows a dialog only when the downloaded text contains one of two phrases. The dialog
    ''' includes that text and asks for the first service endpoint to be unblocked. Empty or null
    ''' text, or text without either phrase, does nothing.
    ''' </summary>
    Private Shared Sub ExibeMensagemBloqueioSeForCaso(ByVal conteudo As String)
        If String.IsNullOrEmpty(conteudo) Then Exit Sub

        Dim exibeMensagemBloqueio As Boolean = False
        ' The two checks are independent, so either phrase on its own is enough to show the
        ' dialog.
        If conteudo.Contains("contact the system administrator") Then exibeMensagemBloqueio = True
        If conteudo.Contains("administrator has blocked") Then exibeMensagemBloqueio = True
        If Not exibeMensagemBloqueio Then Exit Sub

        Dim mensagem As String = "Não foi possível atualizar o catálogo pois o endereço do datacenter está bloqueado pelo seu computador" & System.Environment.NewLine & System.Environment.NewLine
        mensagem &= conteudo & System.Environment.NewLine & System.Environment.NewLine
        mensagem &= "Solicite ao seu administrador o desbloqueio do site abaixo:" & System.Environment.NewLine
        mensagem &= "http://203.0.113.10/WebService1.asmx"
        FgMsgBoxVB(mensagem, "Atenção")
    End Sub

    ''' <summary>
    ''' Interprets the bytes as UTF-16 text (Encoding.Unicode) so a short server reply can be logged
    ''' and scanned. Any decoding exception becomes "".
    ''' </summary>
    Private Shared Function TryGetTextoBytes(ByVal auxBytes() As Byte) As String
        Try
            Return Text.Encoding.Unicode.GetString(auxBytes)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Runs the full catalogue refresh in a fixed order: groups, then per-client prices, items,
    ''' branch information, votes and the receipt timestamp. A failure in groups, prices, items or
    ''' votes returns False at once. A failure in branch information is only logged.
    ''' </summary>
    Public Shared Function AtualizaItensAndGrupo(ByRef lbl_Mensagem As Label, _
                                                 ByRef progressBar1 As ToolStripProgressBar, _
                                                 Optional ByVal silentMode As Boolean = False, _
                                                 Optional ByVal siglaFilialAlternativa As String = "") As Boolean

        If lbl_Mensagem IsNot Nothing Then lbl_Mensagem.Text = "Atualizando o Catálogo. Aguarde..."

        Cat.GravaMensagemLogCataloto("INICIO DO ATUALIZA GRUPOS")
        ' Nothing below runs unless the group step succeeds or is skipped. When AtualizaGrupo
        ' fails, the bar is set back from Marquee before returning.
        If Not AtualizaGrupo(progressBar1, lbl_Mensagem, silentMode, siglaFilialAlternativa) Then

            Try
                If progressBar1 IsNot Nothing Then progressBar1.Style = ProgressBarStyle.Continuous
            Catch ex As Exception
            End Try

            Cat.GravaMensagemLogCataloto("ERRO ATUALIZA GRUPOS")
            Return False
        End If

        Cat.GravaMensagemLogCataloto("FIM DO ATUALIZA GRUPOS")

        ' Prices by client are refreshed only when the catalogue is configured for them. They are
        ' loaded into memory before the items are downloaded.
        If Cat.TemPrecoDiferentePorCliente Then
            If Not AtualizaPrecosPorClienteWebService() Then
                Cat.GravaMensagemLogCataloto("ERRO ATUALIZA PRECOS POR CLI")
                Return False
            End If

            ' Runs only after AtualizaPrecosPorClienteWebService returned True, so memory is never
            ' loaded from a failed refresh.
            CarregaPrecosPorClienteEmMemoria()
        End If

        Cat.GravaMensagemLogCataloto("INICIO DO ATUALIZA ITENS")
        If Not AtualizaItensWebService(lbl_Mensagem, silentMode, siglaFilialAlternativa) Then

            Try
                If progressBar1 IsNot Nothing Then progressBar1.Style = ProgressBarStyle.Continuous
            Catch ex As Exception
            End Try

            Cat.GravaMensagemLogCataloto("ERRO ATUALIZA ITENS")
            Return False
        End If

        Cat.GravaMensagemLogCataloto("FIM DO ATUALIZA ITENS")

        ' Branch information is fetched only for clients not served by the head office. Its
        ' failure resets the bar and logs, but does not stop the update.
        If Not Cat.EhAtendidoMatriz Then
            Cat.GravaMensagemLogCataloto("ATUALIZA INFO FILIAL")
            If Not AtualizaInformacoesFilialWebService(lbl_Mensagem) Then

                Try
                    If progressBar1 IsNot Nothing Then progressBar1.Style = ProgressBarStyle.Continuous
                Catch ex As Exception
                End Try

                Cat.GravaMensagemLogCataloto("ERRO ATUALIZA INFO FILIAL")
            End If
        End If

        'BUSCA VOTOS

        Cat.GravaMensagemLogCataloto("ATUALIZA VOTOS")
        ' A votes failure aborts the update, so the receipt timestamp below is not recorded.
        If Not AtualizaVotosWebService(lbl_Mensagem) Then
            Cat.GravaMensagemLogCataloto("ERRO ATUALIZA VOTOS")
            Return False
        End If

        Cat.GravaMensagemLogCataloto("AtualizaDataHoraRecebimento")
        ' Reached only after every step that can abort has passed, so the timestamp marks a
        ' complete update.
        AtualizaDataHoraRecebimento()

        Try
            If progressBar1 IsNot Nothing Then progressBar1.Style = ProgressBarStyle.Continuous
        Catch ex As Exception
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Refreshes the local items (prices) file for the current branch or an alternate one. It has
    ''' the same shape as AtualizaGrupo, plus a check that the unzipped content matches a published
    ''' MD5. After writing, the file is loaded into memory through CarregaListaItens or
    ''' CarregaListaItensMulti.
    ''' </summary>
    Private Shared Function AtualizaItensWebService(ByRef lbl_MENSAGEM As Label, ByVal silentMode As Boolean, Optional ByVal siglaFilialAlternativa As String = "") As Boolean
        If String.IsNullOrEmpty(SIGLA_FILIAL) Then
            Cat.GravaMensagemLogCataloto("NÃO FOI POSSÍVEL DETERMINAR A FILIAL DO CLIENTE PARA OS PREÇOS")
            If Not silentMode Then FgMsgBoxVB("NÃO FOI POSSÍVEL DETERMINAR A FILIAL DO CLIENTE PARA OS PREÇOS" & System.Environment.NewLine & System.Environment.NewLine & _
                               "TENTE NOVAMENTE MAIS TARDE", "Filial: " & SIGLA_FILIAL)
            Return False
        End If

        Dim classeWeb As New ClassFtp
        ' VerificaSeTemInternetMultiplosTestes decides connectivity before any provider is
        ' contacted. Without internet the method returns False, unlike AtualizaGrupo, which
        ' returns True.
        If Not classeWeb.VerificaSeTemInternetMultiplosTestes Then
            Cat.GravaMensagemLogCataloto("SEM INTERNET-> AtualizaItensWebService")
            Return False
        End If

        If lbl_MENSAGEM IsNot Nothing Then lbl_MENSAGEM.Text = "Atualizando Preços. Aguarde..."
        Application.DoEvents()

        'MONTA DO CAMINHO DO SERVIDOR PARA O LOCAL DESTINO DO ARQUIVO
        Dim arquivoComPathLocal As String = Cat.GetCaminhoArquivoItensCatalogo(siglaFilialAlternativa)

        'monta o codigo da empresa
        Dim m_id As String = ToUpper(Cat.GetID_EMPRESA)

        ' Collects every hash text the providers publish, so the downloaded content can be
        ' accepted if it matches any of them.
        Dim listaMd5 As New HashSet(Of String)

        Dim descompactado As Byte()
        Try
            Cat.GravaMensagemLogCataloto("AtualizaItensWebService: GeraArquivoAtualizacaoCatalogo_Itens")
            Dim md5Local As String = GeraHashMD5_Arquivo(arquivoComPathLocal)

            'CONFERE PRIMEIRO PELO MD5 SE EH PRECISO ATUALIZAR
            For Each opc In GetListaProvedores
                Dim url As String = Cat.GetUrl_Itens_Web(opc, siglaFilialAlternativa)
                Dim md5Web = GetConteudoDatacenter(url)
                ' A HashSet ignores duplicates anyway, so the Contains check only guards the Add.
                ' Two providers publishing the same hash leave one entry.
                If Not listaMd5.Contains(md5Web) Then
                    listaMd5.Add(md5Web)
                End If

                If md5Local = md5Web Then
                    Cat.GravaMensagemLogCataloto("AtualizaItensWebService: CONFERIU MD5 DO ARQUIVO DE ITENS E NAO PRECISA ATUALIZAR=>" & md5Local)
                    Return True
                End If
            Next

            Dim retornoWeb As String
            Dim executouCerto As Boolean

            Try
                retornoWeb = BuscaDadosItensWebMetodoAlternativo(siglaFilialAlternativa)
                executouCerto = True
            Catch ex As Exception
                retornoWeb = ""
                executouCerto = False
            End Try

            ' A failed call and a non-Base64 reply are reported the same way. retornoWeb is "" in
            ' the failure case, so IsBase64String receives a string rather than Nothing.
            If Not executouCerto OrElse Not IsBase64String(retornoWeb) Then
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: FALHA BASE64 GeraArquivoAtualizacao")
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: id=" & m_id)
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: SIGLA_FILIAL=" & SIGLA_FILIAL)
                Return False
            End If

            'TRANSFORMA O RETORNO ENCRIPTADO EM VETOR DE BYTES
            Dim auxBytes() As Byte = Convert.FromBase64String(retornoWeb)
            If auxBytes Is Nothing Then
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: AuxBytes NOTHING-> AtualizaItensWebService")
                Return False
            End If

            ' Same 2000-byte rule as the group update: short payloads are read as a text reply,
            ' checked for a blocking page and logged.
            If auxBytes.Length < 2000 Then
                Dim retornoPlain As String = TryGetTextoBytes(auxBytes)
                ExibeMensagemBloqueioSeForCaso(retornoPlain)
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: TAMANHO DO ARQUIVO BAIXADO ESTA INCORRETO=>" & auxBytes.Length)
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: Retorno Site para os itens=>" & retornoPlain)
                Return False
            End If

            ' Unlike the group update, the result is not checked for Nothing here. A failed unzip
            ' surfaces as an exception in GeraHashMD5 or at the Length test below.
            descompactado = UnzipAsBytes(auxBytes)

            Dim md5Web2 = GeraHashMD5(descompactado)
            ' The unzipped content must hash to one of the published values. For example, with
            ' providers publishing hashes A and B, a download hashing to C is rejected. The check
            ' is skipped only when no provider was consulted.
            If Not listaMd5.Contains(md5Web2) AndAlso listaMd5.Count > 0 Then
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: GeraArquivoAtualizacao->MD5 Diferente")
                For Each md5ws As String In listaMd5
                    Cat.GravaMensagemLogCataloto("AtualizaItensWebService: MD5_Web=" & md5ws)
                Next
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: ConteudoBaixadoMD5=" & md5Web2)
                Return False
            End If

            If Not executouCerto Then
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: FALHA GeraArquivoAtualizacao->" & Now)
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: id=" & m_id)
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: SIGLA_FILIAL=" & SIGLA_FILIAL)
                Return False
            Else
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: TERMINOU DE DESCOMPACTAR ARQUIVO DOS ITENS COM TAMANHO " & descompactado.Length)
            End If
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("AtualizaItensWebService: ERRO GeraArquivoAtualizacao->" & ex.Message)
            Return False
        End Try

        Cat.GravaMensagemLogCataloto("AtualizaItensWebService: CONCLUIU GeraArquivoAtualizacao")

        ' Anything shorter than 10 bytes is refused before it can overwrite the existing file.
        If descompactado.Length < 10 Then
            If lbl_MENSAGEM IsNot Nothing Then lbl_MENSAGEM.Text = "Descompactado < 10..."
            Cat.GravaMensagemLogCataloto("AtualizaItensWebService: Descompactado < 10...")
            Return False
        End If

        ' Retries every 5 seconds, up to 3 attempts, logging each failure.
        Dim tentativasGravacao As Integer = 0
        ' The counter follows the same trace as in AtualizaGrupo: a third failure returns False.
        ' Here each failure is logged, not just the last.
        Do
            Try
                File.WriteAllBytes(arquivoComPathLocal, descompactado)
            Catch ex2 As Exception
                Cat.GravaMensagemLogCataloto("AtualizaItensWebService: CRIA O ARQUIVO. ERRO: " & ex2.Message)
                tentativasGravacao += 1
                If tentativasGravacao >= 3 Then Return False
                Thread.Sleep(5000)
                Application.DoEvents()
                Continue Do
            End Try
            Exit Do
        Loop

        If lbl_MENSAGEM IsNot Nothing Then lbl_MENSAGEM.Text = "Carrega Preços da Memória. Aguarde..."
        Application.DoEvents()

        Dim resultado As Boolean
        ' An alternate branch loads into the multi-branch list; otherwise the default item list is
        ' reloaded. The method's result is that load's result.
        If Not String.IsNullOrEmpty(siglaFilialAlternativa) Then
            resultado = CarregaListaItensMulti(siglaFilialAlternativa, arquivoComPathLocal)
        Else
            resultado = CarregaListaItens(arquivoComPathLocal)
        End If

        Return resultado
    End Function

#Region "SALDO"

    ''' <summary>
    ''' Refreshes the balances (saldos) file when PrecisaAtualizarArquivoSaldos reports it is stale,
    ''' then loads it into memory. Only exceptions trigger another attempt; a normal pass,
    ''' successful or not, ends the routine.
    ''' </summary>
    Public Shared Sub AtualizaAutomaticamenteTodosSaldos()
        Dim mensagem As String = "Procurando atualizacao de saldo na internet. Aguarde..."
        Cat.GravaMensagemLogCataloto(mensagem)

        Dim tentativa As Integer = 1
        ' The branch code is needed for the download below. Without it, the client id and branch
        ' code are loaded first.
        If String.IsNullOrEmpty(SIGLA_FILIAL) Then
            CarregaId_Cli()
            CarregaSigla_Filial()
        End If

        Do
            Try
                Application.DoEvents()

                'verifica se precisa atualizar o arquivo de saldos
                If Not PrecisaAtualizarArquivoSaldos().PrecisaAtualizar Then Exit Sub

                ' The compressed balances payload for SIGLA_FILIAL is handed to
                ' SalvaArquivoSaldoAtualizado, which decides whether it was saved. Memory is
                ' reloaded only in that case.
                Dim retornoWeb As String = BuscaDadosSaldoCompressWebMetodoAlternativo(SIGLA_FILIAL)

                'descompacta o arquivo e salva o arquivo atualizando o arquivo de saldos na maquina local
                If SalvaArquivoSaldoAtualizado(retornoWeb) Then

                    'carrega o saldo em memoria
                    CarregaSaldosEmMemoria()
                End If

            Catch ex As Exception
                ' After any exception, Expect100Continue is turned off before retrying, without
                ' the 417 check used in AtualizaGrupo.
                ServicePointManager.Expect100Continue = False

                Dim mensagem2 As String = "Procurando atualizacao de saldo na internet. Tentativa " & tentativa & "..."
                Cat.GravaMensagemLogCataloto(mensagem2)
                Cat.GravaMensagemLogCataloto(ex.Message)

                tentativa += 1
                Application.DoEvents()

                Thread.Sleep(3000)
                Application.DoEvents()

                ' The counter starts at 1 and reaches 4 after the third exception. That allows
                ' three attempts with a 3-second wait after each failure before giving up
                ' silently.
                If tentativa > 3 Then Exit Sub
                Continue Do
            End Try
            ' Leaves after the first pass that raised no exception, even when the file was not
            ' saved.
            Exit Sub
        Loop
    End Sub

#End Region

End Class
