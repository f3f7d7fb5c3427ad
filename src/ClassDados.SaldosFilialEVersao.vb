Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data.SqlClient
Imports CatalogoPecas.CatalogoClass
Imports System.Text.RegularExpressions

Partial Public Class ClassDados

#Region "INFORMAÇÕES DO CABECALHO"


    ''' <summary>
    ''' Filled at the start of CarregaInformacoesEmpresa by CarregaSiglaDaMatriz, which always reads
    ''' the group file, even when the other header fields below come from the branch file; it is set
    ''' to empty when that file has no &lt;INFO&gt; section.
    ''' </summary>
    Private Shared m_SiglaMatriz As String
    Private Shared m_NomeEmpresa As String
    Private Shared m_RazaoSocial As String
    Private Shared m_Telefone As String
    Private Shared m_Email As String
    Private Shared m_Web As String
    ''' <summary>
    ''' Kept exactly as the &lt;PRECO_DEFAULT&gt; tag text. It is not converted or checked here.
    ''' </summary>
    Private Shared m_Preco_default As String
    ''' <summary>
    ''' The three price flags come from CBool applied to tag text. CBool throws on empty or
    ''' non-boolean text, and that sends CarregaInformacoesEmpresa into its message box before the
    ''' later fields are assigned.
    ''' </summary>
    Private Shared m_TemPrecoBruto As Boolean
    Private Shared m_TemPrecoLiquido As Boolean
    Private Shared m_TemPrecoConsumidor As Boolean
    ''' <summary>
    ''' m_MensagemRotativa is cleared and IndiceMensagemAtual is set to 1 on every load, so rotation
    ''' restarts at slot 1. Slot 1 holds the tag text, slot 2 the update date message and slot 3
    ''' fixed text.
    ''' </summary>
    Private Shared m_MensagemRotativa As String
    Private Shared m_MensagemRotativa1 As String
    Private Shared m_MensagemRotativa2 As String
    Private Shared m_MensagemRotativa3 As String
    Private Shared m_CorFundo As Color
    Private Shared IndiceMensagemAtual As Integer
    ''' <summary>
    ''' Logo and banner are stored as the raw base64 text from their tags. Nothing here decodes
    ''' them, so bad content only shows up wherever they are later used.
    ''' </summary>
    Private Shared m_LogotipoBase64 As String
    Private Shared m_BannerBase64 As String


#End Region


    ''' <summary>
    ''' There are three outcomes. If the balances file is missing, the result asks for an update
    ''' with both MD5 fields left unset. If the two hashes are equal, no update is needed and the
    ''' fields stay unset. If they differ, an update is needed and both hashes are carried back to
    ''' the caller.
    ''' </summary>
    Public Shared Function PrecisaAtualizarArquivoSaldos() As CamposAtualizacaoMD5
        Dim caminhoArquivoSaldo As String = IO.Path.Combine(Tr.GetPath(), "CatalogoSaldo.dll")
        If (IO.File.Exists(caminhoArquivoSaldo) = False) Then
            Return New CamposAtualizacaoMD5 With {.PrecisaAtualizar = True}
        End If
        Dim md5ArquivoLocal As String = Tr.GeraHashMD5_Arquivo(caminhoArquivoSaldo)
        Dim md5Web As String = Cat.GetMD5_Saldos_Web()
        ' Plain string equality decides the result. Any difference at all, including one side
        ' being empty, counts as needing an update.
        If md5ArquivoLocal = md5Web Then
            'Nao precisa atualizar
            Return New CamposAtualizacaoMD5 With {.PrecisaAtualizar = False}
        Else
            Return New CamposAtualizacaoMD5 With {.PrecisaAtualizar = True, .MD5Local = md5ArquivoLocal, .MD5Web = md5Web}
        End If
    End Function

    ''' <summary>
    ''' Returns False only when the items file was written strictly later than the balances file, so
    ''' equal timestamps still count as newer. FileInfo does not throw for a missing path: it
    ''' reports the earliest possible file time instead. So a missing items file always lets the
    ''' balances load.
    ''' </summary>
    Private Shared Function DataArquivoSaldoEhMaisRecenteQueArquivoItens() As Boolean
        Dim myInfoItensCatalogo As IO.FileInfo = New IO.FileInfo(Cat.GetCaminhoArquivoItensCatalogo(""))
        Dim caminhoArquivoSaldo As String = IO.Path.Combine(Tr.GetPath(), "CatalogoSaldo.dll")
        Dim myInfoSaldos As IO.FileInfo = New IO.FileInfo(caminhoArquivoSaldo)
        ' Example: items written at 10:05 and balances at 10:00 gives False, and the caller skips
        ' loading balances that are older than the catalog.
        If myInfoItensCatalogo.LastWriteTime > myInfoSaldos.LastWriteTime Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The dictionary is loaded only when the file exists and is not older than the items file. If
    ''' either check fails, whatever ListaSaldos already held stays untouched. Each CRLF-separated
    ''' line is read as code;balance, and only the first two fields are used.
    ''' </summary>
    Public Shared Sub CarregaSaldosEmMemoria()
        Dim caminhoArquivoSaldo As String = IO.Path.Combine(Tr.GetPath(), "CatalogoSaldo.dll")
        If (IO.File.Exists(caminhoArquivoSaldo) = False) Then
            Exit Sub
        End If
        If DataArquivoSaldoEhMaisRecenteQueArquivoItens() = False Then
            Exit Sub
        End If
        Try
            ' The new dictionary is assigned before parsing starts. If a line fails partway
            ' through the file, ListaSaldos keeps the entries added before that line, not the
            ' previous full set.
            ListaSaldos = New Generic.Dictionary(Of Integer, Decimal)
            Dim myConteudoSaldos As String = ObtemConteudoArquivoVersao2(caminhoArquivoSaldo)
            Dim arrLinhas() As String = Tr.Split(myConteudoSaldos, vbCrLf)
            For Each linha In arrLinhas
                ' Blank pieces are skipped, so a trailing CRLF or a doubled CRLF adds no entry.
                If String.IsNullOrEmpty(linha) Then Continue For
                Dim arrCampos() As String = Tr.Split(linha, ";")
                Dim cod_item As String = arrCampos(0)
                Dim SALDO_DISPONIVEL As String = arrCampos(1)
                ' Add throws on a repeated item code. The catch below then ends the whole load at
                ' that line, and the error is logged rather than raised.
                ListaSaldos.Add(Tr.TransformaInteger(cod_item), Tr.TransformaCurrency(SALDO_DISPONIVEL))
            Next
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Falha ao carregar saldos em memoria: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the balances load, there is no timestamp check here: the file only has to exist.
    ''' Records are separated by '#' rather than CRLF, and each one is code;price;IPI%;ST%.
    ''' </summary>
    Public Shared Sub CarregaPrecosPorClienteEmMemoria()
        Dim caminhoArquivoPreco As String = Cat.GetCaminhoArquivoPrecos()
        If (IO.File.Exists(caminhoArquivoPreco) = False) Then
            Exit Sub
        End If
        Try
            ' Replaced before parsing, so an error partway through leaves a partly filled
            ' ListaPrecos. A repeated code throws in Add and stops the loop in the same way as for
            ' balances.
            ListaPrecos = New Generic.Dictionary(Of Integer, MyStructPreco)()
            Dim myConteudoPrecos As String = ObtemConteudoArquivoVersao2(caminhoArquivoPreco)
            Dim arrLinhas() As String = Tr.Split(myConteudoPrecos, "#")
            For Each linha In arrLinhas
                If String.IsNullOrEmpty(linha) Then Continue For
                Dim arrCampos() As String = Tr.Split(linha, ";")
                Dim cod_item As String = arrCampos(0)
                Dim PRECO_ITEM As String = arrCampos(1)
                Dim PERC_IPI As String = arrCampos(2)
                Dim PERC_ST As String = arrCampos(3)
                Dim precoStruct As New MyStructPreco
                precoStruct.PrecoItem = Tr.TransformaCurrency(PRECO_ITEM)
                precoStruct.PercIpi = Tr.TransformaCurrency(PERC_IPI)
                precoStruct.PercST = Tr.TransformaCurrency(PERC_ST)
                ListaPrecos.Add(Tr.TransformaInteger(cod_item), precoStruct)
            Next
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Falha ao carregar saldos em memoria: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Takes base64 text, decodes it, decompresses it and writes the result as the local balances
    ''' file. The file on disk therefore holds the decompressed bytes, and those are what
    ''' PrecisaAtualizarArquivoSaldos hashes later. Every failure path returns False after logging,
    ''' except the short-content case, which returns False silently.
    ''' </summary>
    Private Shared Function SalvaArquivoSaldoAtualizado(ByVal arquivoBase64 As String) As Boolean
        If arquivoBase64 Is Nothing OrElse IsBase64String(arquivoBase64) = False Then
            Cat.GravaMensagemLogCataloto("FALHA BASE64 " & NameOf(SalvaArquivoSaldoAtualizado))
            Cat.GravaMensagemLogCataloto("SIGLA_FILIAL=" & SIGLA_FILIAL)
            Return False
        End If
        Try
            Dim myBytes As Byte() = Convert.FromBase64String(arquivoBase64)
            If (myBytes Is Nothing) Then
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO DE SALDOS BAIXADO ESTA NOTHING")
                Return False
            End If
            myBytes = Tr.UnzipAsBytes(myBytes)
            ' Decompressed content under 10 bytes is rejected before the existing balances file is
            ' overwritten.
            If myBytes.Length < 10 Then
                Return False
            End If
            Dim caminhoArquivoSaldo As String = IO.Path.Combine(Tr.GetPath(), "CatalogoSaldo.dll")
            Dim tentativas As Integer = 0
            ' Up to five write attempts, 5 s apart. Success leaves through Exit Do before DoEvents
            ' runs, so DoEvents only runs after a wait. On the fifth failure, Throw passes the
            ' error to the outer catch, which logs it and returns False after about 20 s of
            ' waiting.
            Do
                Try
                    IO.File.WriteAllBytes(caminhoArquivoSaldo, myBytes)
                    Exit Do
                Catch ex As Exception
                    tentativas += 1
                    If tentativas >= 5 Then Throw
                    Threading.Thread.Sleep(5000)
                End Try
                Application.DoEvents()
            Loop
            Return True
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("FALHA NO " & NameOf(SalvaArquivoSaldoAtualizado) & " -> " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A cheap shape check done before Convert.FromBase64String. The text is trimmed, its length
    ''' must be a multiple of 4, and only letters, digits, '+' and '/' may appear, with at most
    ''' three '=' and only at the end. Example: "abcd" passes, while "abc" (length 3) and "ab=c"
    ''' ('=' not at the end) fail.
    ''' </summary>
    Public Shared Function IsBase64String(ByVal s As String) As Boolean
        If s Is Nothing Then
            Return False
        End If
        s = s.Trim()
        Return (s.Length Mod 4 = 0) AndAlso Regex.IsMatch(s, "^[a-zA-Z0-9\+/]*={0,3}$", RegexOptions.None)
    End Function


#Region "INFORMACAO FILIAL"

    ''' <summary>
    ''' Unlike the balances check, this does not test whether the branch file exists before hashing
    ''' it. It returns both hashes only when they differ.
    ''' </summary>
    Public Shared Function PrecisaAtualizarDadosFilial() As CamposAtualizacaoMD5
        Dim caminhoArquivoInformacoesFilial As String = Cat.GetCaminhoArquivoInformacoesFilial()
        Dim md5ArquivoLocal As String = Tr.GeraHashMD5_Arquivo(caminhoArquivoInformacoesFilial)
        Dim md5Web As String = Cat.GetMD5_InformacoesFilial_Web()
        If md5ArquivoLocal = md5Web Then
            'Nao precisa atualizar
            Return New CamposAtualizacaoMD5 With {.PrecisaAtualizar = False}
        Else
            Return New CamposAtualizacaoMD5 With {.PrecisaAtualizar = True, .MD5Local = md5ArquivoLocal, .MD5Web = md5Web}
        End If
    End Function

    ''' <summary>
    ''' Checks the branch-info hash and stops with True when it matches. Otherwise it downloads the
    ''' base64 package, decodes it, rejects short replies, decompresses it and writes it to disk
    ''' with retries. Every failure returns False. The label is touched only when the decompressed
    ''' content is under 10 bytes.
    ''' </summary>
    Private Shared Function AtualizaInformacoesFilialWebService(ByRef lbl_MENSAGEM As Label) As Boolean
        Application.DoEvents()

        'Seta qual o caminho para salvar o arquivo local
        Dim caminhoArquivoInformacoesFilial As String = Cat.GetCaminhoArquivoInformacoesFilial()
        'verificar se precisa atualizar
        If PrecisaAtualizarDadosFilial().PrecisaAtualizar = False Then
            Cat.GravaMensagemLogCataloto("CONFERIU METADADOS FILIAL E NAO PRECISA ATUALIZAR")
            ' EstaAtualizandoCatalogo is cleared only on this already-current path. Every other
            ' return leaves it as it was.
            EstaAtualizandoCatalogo = False
            Return True
        End If

        ' The upper-cased company id becomes a segment of the download URL path.
        Dim myID_BASE_APP As String = Tr.ToUpper(Cat.GetID_EMPRESA())

        'invocar o webservice, lê o arquivo, carrega o estream descomprimido, salva o cache em memoria 
        'e salva no disco local o arquivo descomprimido 
        Dim myInfoFilialBytesUncompress As Byte()
        Try
            Cat.GravaMensagemLogCataloto("GeraArquivoAtualizacaoCatalogo_InformacoesFilial")
            Dim strBase64 As String
            Dim resultado As Boolean
            ' This inner Try turns any exception from the download into resultado = False. Such a
            ' failure is logged as a BASE64 failure and returns normally, without reaching the
            ' outer catch that deletes the config file.
            Try
                strBase64 = GeraArquivoAtualizacaoCatalogo_InformacoesFilial_WebService(myID_BASE_APP, SIGLA_FILIAL)
                resultado = True
            Catch ex As Exception
                strBase64 = ""
                resultado = False
            End Try
            If resultado = False OrElse IsBase64String(strBase64) = False Then
                Cat.GravaMensagemLogCataloto("FALHA BASE64 GeraArquivoAtualizacaoCatalogo_InformacoesFilial")
                Cat.GravaMensagemLogCataloto("id=" & myID_BASE_APP)
                Cat.GravaMensagemLogCataloto("SIGLA_FILIAL=" & SIGLA_FILIAL)
                Return False
            End If
            Dim myInfoFilialBytes As Byte() = Convert.FromBase64String(strBase64)
            If (myInfoFilialBytes Is Nothing) Then
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO BAIXADO ESTA NOTHING")
                Return False
            End If
            ' A decoded payload under 1000 bytes is treated as a text reply from the site rather
            ' than a package. For example, a 300-byte reply is read as text, passed to
            ' ExibeMensagemBloqueioSeForCaso, and logged together with its length.
            If myInfoFilialBytes.Length < 1000 Then
                Dim retorno As String = TryGetTextoBytes(myInfoFilialBytes)
                ExibeMensagemBloqueioSeForCaso(retorno)
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO BAIXADO ESTA INCORRETO=>" & myInfoFilialBytes.Length)
                Cat.GravaMensagemLogCataloto("Retorno Site para o InformacoesFilial=>" & retorno)
                Return False
            End If
            Dim md5ArquivoBaixado As String = Tr.GeraHashMD5(myInfoFilialBytes)
            myInfoFilialBytesUncompress = Tr.UnzipAsBytes(myInfoFilialBytes)

            If resultado = False Then
                Cat.GravaMensagemLogCataloto("FALHA GeraArquivoAtualizacaoCatalogo_InformacoesFilial")
                Cat.GravaMensagemLogCataloto("id=" & myID_BASE_APP)
                Cat.GravaMensagemLogCataloto("SIGLA_FILIAL=" & SIGLA_FILIAL)
                Return False
            End If
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("ERRO GeraArquivoAtualizacaoCatalogo_InformacoesFilial->" & ex.Message)
            ' This catch is reached by exceptions after the download, such as decoding or
            ' decompression failures. It deletes CatalogoPecas.exe.config from the application
            ' folder before returning False.
            Dim caminhoConfig As String = IO.Path.Combine(Tr.GetPath(), "CatalogoPecas.exe.config")
            If IO.File.Exists(caminhoConfig) Then
                IO.File.Delete(caminhoConfig)
            End If
            Return False
        End Try
        Cat.GravaMensagemLogCataloto("CONCLUIU GeraArquivoAtualizacaoCatalogo_InformacoesFilial")

        ' The decompressed size is checked outside the Try. At least 10 bytes are required before
        ' the existing branch file is overwritten.
        If myInfoFilialBytesUncompress.Length < 10 Then
            If lbl_MENSAGEM IsNot Nothing Then
                lbl_MENSAGEM.Text = "Descompactado < 10..."
            End If
            Return False
        End If

        'salva no disco o local o arquivo baixado e descomprimido
        Dim tentativas As Integer = 0
        ' Up to five write attempts with a 5 s wait after each failure. Continue Do retries, and
        ' Exit Do is reached only after a successful write. Unlike SalvaArquivoSaldoAtualizado,
        ' the fifth failure returns False directly instead of rethrowing.
        Do
            Try
                IO.File.WriteAllBytes(caminhoArquivoInformacoesFilial, myInfoFilialBytesUncompress)
            Catch ex As Exception
                Cat.GravaMensagemLogCataloto("Falha ao salvar o arquivo de informacoes da filial: " & ex.Message)
                tentativas += 1
                If tentativas >= 5 Then Return False
                Threading.Thread.Sleep(5000)
                Application.DoEvents()
                Continue Do
            End Try
            Exit Do
        Loop
        Application.DoEvents()
        Return True
    End Function

    ''' <summary>
    ''' Tries each provider in the order GetListaProvedores yields them. Each URL has the form
    ''' prefix/catalogo/&lt;id&gt;/&lt;branch&gt;/CatalogoFilial2.doc. The first content that passes
    ''' IsBase64String is returned, and an empty string is returned if no provider gives one.
    ''' </summary>
    Private Shared Function GeraArquivoAtualizacaoCatalogo_InformacoesFilial_WebService(ByVal myId As String, ByVal sIGLA_FILIAL As String) As String
        'cria o web service em modo de descoberta de arquivos na web
        For Each provedor In GetListaProvedores
            Dim prefixoHttp As String = GetPrefixoHttpWebCatalogo(provedor)
            Dim urlDownload As String = prefixoHttp & "/catalogo/" & myId & "/" & sIGLA_FILIAL & "/CatalogoFilial2.doc"
            Dim strBase64 As String = GetConteudoBase64CompactadoDatacenter(urlDownload)
            If IsBase64String(strBase64) Then
                Return strBase64
            End If
        Next
        Return ""
    End Function

    Private Shared Function GeraArquivoAtualizacaoCatalogo_PrecosPorCliente_WebService(ByVal myId As String, ByVal sIGLA_FILIAL As String, ByVal codigoCliente As Integer) As String
        'cria o web service em modo de descoberta de arquivos na web
        For Each provedor In GetListaProvedores
            Dim prefixoHttp As String = GetPrefixoHttpWebCatalogo(provedor)
            ' Same provider loop, but the path ends in Files/<client code>.doc. For example,
            ' client code 57 under branch ABC gives prefix/catalogo/<id>/ABC/Files/57.doc.
            Dim urlDownload As String = prefixoHttp & "/catalogo/" & myId & "/" & sIGLA_FILIAL & "/Files/" & codigoCliente & ".doc"
            Dim strBase64 As String = GetConteudoBase64CompactadoDatacenter(urlDownload)
            If IsBase64String(strBase64) Then
                Return strBase64
            End If
        Next
        Return ""
    End Function

#End Region


    ''' <summary>
    ''' Follows the same sequence as AtualizaInformacoesFilialWebService for the current client's
    ''' price file. The hashes are compared inline, the URL is built from Cliente.CodigoCliente, and
    ''' the same under-1000-byte text-reply handling, config deletion, minimum size and write
    ''' retries apply.
    ''' </summary>
    Private Shared Function AtualizaPrecosPorClienteWebService() As Boolean
        Application.DoEvents()
        'Seta qual o caminho para salvar o arquivo local
        Dim caminhoArquivoPrecos As String = Cat.GetCaminhoArquivoPrecos()
        'verificar se precisa atualizar
        Dim md5AquivoLocal As String = Tr.GeraHashMD5_Arquivo(caminhoArquivoPrecos)
        Dim md5Web As String = Cat.GetMD5_Precos_Web()
        ' A matching hash returns True and clears EstaAtualizandoCatalogo without contacting the
        ' providers.
        If md5AquivoLocal = md5Web Then
            Cat.GravaMensagemLogCataloto("CONFERIU METADADOS PRECOS E NAO PRECISA ATUALIZAR")
            EstaAtualizandoCatalogo = False
            Return True
        End If

        Dim myID_BASE_APP As String = Tr.ToUpper(Cat.GetID_EMPRESA())

        'invocar o webservice, lê o arquivo, carrega o estream descomprimido, salva o cache em memoria 
        'e salva no disco local o arquivo descomprimido 
        Dim bytesArquivoUncompress As Byte()
        Try
            Cat.GravaMensagemLogCataloto("GeraArquivoAtualizacaoCatalogo_Precos")
            Dim strBase64 As String
            Dim resultado As Boolean
            Try
                strBase64 = GeraArquivoAtualizacaoCatalogo_PrecosPorCliente_WebService(myID_BASE_APP, SIGLA_FILIAL, Cliente.CodigoCliente)
                resultado = True
            Catch ex As Exception
                strBase64 = ""
                resultado = False
            End Try
            If resultado = False OrElse IsBase64String(strBase64) = False Then
                Cat.GravaMensagemLogCataloto("FALHA BASE64 " & NameOf(GeraArquivoAtualizacaoCatalogo_PrecosPorCliente_WebService))
                Cat.GravaMensagemLogCataloto("id=" & myID_BASE_APP)
                Cat.GravaMensagemLogCataloto("SIGLA_FILIAL=" & SIGLA_FILIAL)
                Return False
            End If
            Dim bytesArquivo As Byte() = Convert.FromBase64String(strBase64)

            If (bytesArquivo Is Nothing) Then
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO BAIXADO ESTA NOTHING")
                Return False
            End If

            If bytesArquivo.Length < 1000 Then
                Dim retorno As String = TryGetTextoBytes(bytesArquivo)
                ExibeMensagemBloqueioSeForCaso(retorno)
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO BAIXADO ESTA INCORRETO=>" & bytesArquivo.Length)
                Cat.GravaMensagemLogCataloto("Retorno Site para o PrecosPorCliente=>" & retorno)
                Return False
            End If

            bytesArquivoUncompress = Tr.UnzipAsBytes(bytesArquivo)

            If resultado = False Then
                Cat.GravaMensagemLogCataloto("FALHA GeraArquivoAtualizacaoCatalogo_PrecosPorCliente_WebService")
                Cat.GravaMensagemLogCataloto("id=" & myID_BASE_APP)
                Cat.GravaMensagemLogCataloto("SIGLA_FILIAL=" & SIGLA_FILIAL)
                Return False
            End If
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("ERRO GeraArquivoAtualizacaoPrecos->" & ex.Message)
            Dim caminhoConfig As String = IO.Path.Combine(Tr.GetPath(), "CatalogoPecas.exe.config")
            If IO.File.Exists(caminhoConfig) Then
                IO.File.Delete(caminhoConfig)
            End If
            Return False
        End Try
        Cat.GravaMensagemLogCataloto("CONCLUIU GeraArquivoAtualizacaoPrecos")

        ' Both Nothing and content under 10 bytes return False before the local price file is
        ' overwritten.
        If bytesArquivoUncompress Is Nothing Then
            Return False
        End If
        If bytesArquivoUncompress.Length < 10 Then
            Return False
        End If

        'salva no disco o local o arquivo baixado e descomprimido
        Dim tentativas As Integer = 0
        ' Five write attempts at most, 5 s apart. The fifth failure returns False and leaves the
        ' previous price file in place.
        Do
            Try
                IO.File.WriteAllBytes(caminhoArquivoPrecos, bytesArquivoUncompress)
            Catch ex As Exception
                Cat.GravaMensagemLogCataloto("Falha ao salvar o arquivo de precos: " & ex.Message)
                tentativas += 1
                If tentativas >= 5 Then Return False
                Threading.Thread.Sleep(5000)
                Application.DoEvents()
                Continue Do
            End Try
            Exit Do
        Loop
        Application.DoEvents()
        Return True
    End Function

    Private Shared Function AtualizaVotosWebService(ByRef lbl_MENSAGEM As Label) As Boolean
        ' Always reports success and does no work, so callers never see a votes update fail.
        Return True
    End Function

    ''' <summary>
    ''' Tries the links in list order. The first non-empty hash wins, and an exception on one link
    ''' simply moves on to the next. Returns an empty string when every link fails or gives nothing.
    ''' </summary>
    Private Shared Function ObtemConteudoMD5Web(ByVal listaLinks As List(Of String)) As String
        For Each link In listaLinks
            If String.IsNullOrEmpty(link) Then Continue For
            Try
                Dim md5 As String = Cat.GetMD5_Versao_Web(link)
                If Not String.IsNullOrEmpty(md5) Then
                    Return md5
                End If
            Catch ex As Exception
            End Try
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Returns False only when the running executable's hash equals the published one; in that case
    ''' the leftover .old file is also removed. A differing hash returns True, and so does any
    ''' exception, which is logged first.
    ''' </summary>
    Private Shared Function PrecisaAtualizarVersao(ByVal md5web As String) As Boolean
        Try
            Dim caminhoArquivoCatalogoEXE As String = IO.Path.Combine(Tr.GetPath(), "CatalogoPecas.exe")
            Dim md5Local As String = Tr.GeraHashMD5_Arquivo(caminhoArquivoCatalogoEXE)
            If md5Local = md5web Then
                ExcluiArquivoTemporarioVersao()
                Cat.GravaMensagemLogCataloto("Nao vai atualizar versao pois o MD5 está igual")
                Return False 'se o md5 for igual, nao precisa atualizar
            Else
                Cat.GravaMensagemLogCataloto("PrecisaAtualizarVersao = MD5_Local -> " & md5Local & "   MD5_Web -> " & md5web)
            End If
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Erro ao verificar o MD5 -> " & ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Makes up to five delete attempts on CatalogoPecas.exe.old, checking that it exists on each
    ''' pass, so a file that disappears between attempts ends the loop. The fifth failure is logged
    ''' and the method returns without raising.
    ''' </summary>
    Private Shared Sub ExcluiArquivoTemporarioVersao()
        Dim caminhoOld As String = IO.Path.Combine(Tr.GetPath(), "CatalogoPecas.exe.old")
        Dim tentativas As Integer = 0
        Do
            If IO.File.Exists(caminhoOld) = False Then Exit Sub
            Try
                IO.File.Delete(caminhoOld)
            Catch ex As Exception
                tentativas += 1
                If tentativas >= 5 Then
                    Cat.GravaMensagemLogCataloto("Falha ao excluir o arquivo temporario da versao: " & ex.Message)
                    Exit Sub
                End If
                Tr.Sleep(5000)
                Continue Do
            End Try
            Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' Sets the progress bar style, ignoring any error from it. It then reads the published hash
    ''' from the first link that answers and stops if the executable already matches. Otherwise it
    ''' tries each link with Tr.AtualizaArquivoWeb and returns on the first one that reports
    ''' success.
    ''' </summary>
    Public Shared Sub AtualizaVersao(ByRef progressBar1 As ToolStripProgressBar)
        Try
            'progressbar para mostrar progresso da atualizacao
            If progressBar1 IsNot Nothing Then
                progressBar1.Style = ProgressBarStyle.Continuous
            End If
        Catch ex As Exception
        End Try
        Dim link0 As String = "https://downloads.fornecedor.example/Update/PackageCatalogoNew.exe"
        Dim link1 As String = "http://www.fornecedor.example/Update/PackageCatalogoNew.exe"
        Dim link2 As String = "http://203.0.113.10/Update/PackageCatalogoNew.exe"
        ' The order of this list is the preference order for both the hash lookup and the download
        ' attempts.
        Dim listaLinks As List(Of String) = New List(Of String) From {link0, link1, link2}
        Dim md5Publicado As String = ObtemConteudoMD5Web(listaLinks)
        ' The hash check runs before the debugger check. When the hashes match, the .old cleanup
        ' therefore still happens even while debugging.
        If PrecisaAtualizarVersao(md5Publicado) = False Then Exit Sub 'sai se o md5 for o mesmo na web
        If Debugger.IsAttached Then
            Cat.GravaMensagemLogCataloto("Nao vai atualizar versao pois esta na maquina de desenvolvimento")
            Exit Sub
        End If
        Dim caminhoApp As String = Tr.GetPath()

        For Each link As String In listaLinks
            If String.IsNullOrEmpty(link) Then Continue For
            Try
                Dim atualizou As Boolean = Tr.AtualizaArquivoWeb(link, md5Publicado, False, False)
                If atualizou Then
                    Exit Sub
                End If
            Catch ex As Exception
                Cat.GravaMensagemLogCataloto("Erro AtualizaVersao->" + ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Reads the group file first to get the head-office code. When the branch is not served by the
    ''' head office and a branch file exists, the header is read from the branch file instead. Each
    ''' field then comes from a tag inside the section after the first &lt;INFO&gt; marker. An
    ''' exception shows a message box, and fields already assigned keep their new values.
    ''' </summary>
    Public Shared Sub CarregaInformacoesEmpresa()
        Cat.GravaMensagemLogCataloto("CarregaInformacoesEmpresa_1")
        Try
            Dim caminhoArquivo As String = Cat.GetCaminhoArquivoGrupo()

            m_SiglaMatriz = CarregaSiglaDaMatriz()

            If Not Cat.EhAtendidoMatriz() Then
                Dim caminhoArquivo2 As String = Cat.GetCaminhoArquivoInformacoesFilial()
                If IO.File.Exists(caminhoArquivo2) Then
                    caminhoArquivo = caminhoArquivo2
                End If
            End If
            Cat.GravaMensagemLogCataloto("CarregaInformacoesEmpresa_2")
            Dim conteudo As String = ObtemConteudoArquivoMultiVersao(caminhoArquivo)
            Cat.GravaMensagemLogCataloto("CarregaInformacoesEmpresa_2a")
            Dim arrConteudoEmpresa() As String = Tr.Split(conteudo, "<INFO>" & Environment.NewLine)
            conteudo = Nothing 'libera memoria
            ' A split that yields one piece means no <INFO> marker was found. In that case the
            ' method exits and every header field keeps its previous value.
            If arrConteudoEmpresa.Length = 1 Then
                Cat.GravaMensagemLogCataloto("CarregaInformacoesEmpresa_2...")
                Exit Sub
            End If
            Cat.GravaMensagemLogCataloto("CarregaInformacoesEmpresa_3")
            Dim conteudoLeftGroup As String = arrConteudoEmpresa(1)
            m_NomeEmpresa = Cat.GetConteudoXML("<ID_CLI>", conteudoLeftGroup)
            m_RazaoSocial = Cat.GetConteudoXML("<EMPRESA>", conteudoLeftGroup)
            ' When <EMPRESA> is empty, the company name (<ID_CLI>) is used as the legal name.
            If String.IsNullOrEmpty(m_RazaoSocial) Then
                m_RazaoSocial = m_NomeEmpresa
            End If
            m_Telefone = Cat.GetConteudoXML("<TELEFONE>", conteudoLeftGroup)
            m_Email = Cat.GetConteudoXML("<EMAIL>", conteudoLeftGroup)
            m_Web = Cat.GetConteudoXML("<SITE>", conteudoLeftGroup)
            m_Preco_default = Cat.GetConteudoXML("<PRECO_DEFAULT>", conteudoLeftGroup)
            m_TemPrecoBruto = CBool(Cat.GetConteudoXML("<OPCAO_BRUTO>", conteudoLeftGroup))
            m_TemPrecoLiquido = CBool(Cat.GetConteudoXML("<OPCAO_LIQUIDO>", conteudoLeftGroup))
            m_TemPrecoConsumidor = CBool(Cat.GetConteudoXML("<OPCAO_CONSUMIDOR>", conteudoLeftGroup))

            'primeira mensagem: rotativa
            m_MensagemRotativa = ""
            IndiceMensagemAtual = 1
            m_MensagemRotativa1 = Cat.GetConteudoXML("<MENSAGEM_ROTATIVA>", conteudoLeftGroup)
            'segunda mensagem: data e hora reajuste
            m_MensagemRotativa2 = GetMensagemDataHoraAtualizacao()
            'terceira mensagen: caso queira colocar link de propaganda do programa
            m_MensagemRotativa3 = "Sistema para Auto e Moto-peças a partir de R$ 150 mensais, ligue para a Fornecedor Exemplo: (00) 0000-0000 ou whats (00) 00000-0000"


            m_CorFundo = GetCorFundo(conteudoLeftGroup)
            ' Both action settings go through their enum converters using the raw tag text from
            ' the same section.
            m_ACAO_CLI_INATIVOS = GetEnumAcaoInativos(Cat.GetConteudoXML("<ACAO_CLI_INATIVOS>", conteudoLeftGroup))
            m_ACAO_SEM_SALDO = GetEnumAcaoSemSaldo(Cat.GetConteudoXML("<ACAO_SEM_SALDO>", conteudoLeftGroup))


            ' The sync date and the list of all branch codes are stored as tag text without
            ' conversion.
            m_DataSync = Cat.GetConteudoXML("<DATA_SYNC>", conteudoLeftGroup)
            m_TodasSiglasFiliais = Cat.GetConteudoXML("<SIGLAS>", conteudoLeftGroup)

            ' Grid column settings are read from the same section text that was used for the
            ' header fields.
            CarregaConfigColunasGridConsulta(conteudoLeftGroup)

            'carrega icone
            Dim simbolo As String = Cat.GetConteudoXML("<ICONE>", conteudoLeftGroup)
            ' The <ICONE> tag text is passed to CriaIcone as it stands.
            CriaIcone(simbolo)

            m_LogotipoBase64 = Cat.GetConteudoXML("<LOGO>", conteudoLeftGroup)
            m_BannerBase64 = Cat.GetConteudoXML("<BANNER>", conteudoLeftGroup)
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)
        End Try
        Cat.GravaMensagemLogCataloto("CarregaInformacoesEmpresa_Fim")
    End Sub


    ''' <summary>
    ''' Always reads the group file, whichever file CarregaInformacoesEmpresa later uses. It writes
    ''' the same log labels as that method, so they appear twice per load. It returns an empty
    ''' string when there is no &lt;INFO&gt; section. Exceptions are not caught here and reach the
    ''' caller's message box.
    ''' </summary>
    Private Shared Function CarregaSiglaDaMatriz() As String
        Dim caminhoArquivo As String = Cat.GetCaminhoArquivoGrupo()

        Dim conteudo As String = ObtemConteudoArquivoMultiVersao(caminhoArquivo)
        Cat.GravaMensagemLogCataloto("CarregaInformacoesEmpresa_2a")
        Dim arrConteudoEmpresa() As String = Tr.Split(conteudo, "<INFO>" & Environment.NewLine)
        conteudo = Nothing 'libera memoria
        If arrConteudoEmpresa.Length = 1 Then
            Return ""
        End If
        Cat.GravaMensagemLogCataloto("CarregaInformacoesEmpresa_3")
        Dim conteudoLeftGroup As String = arrConteudoEmpresa(1)

        Dim sigla_matriz As String = Cat.GetConteudoXML("<SIGLA_MATRIZ>", conteudoLeftGroup)
        Return sigla_matriz
    End Function


End Class
