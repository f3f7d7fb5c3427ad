' Works out which client the installed catalog belongs to and sets shared feature flags from that
' identity. It also fetches catalog data from a list of web providers and works out which product
' images a client still needs. CarregaId_Cli reads the local group file, puts the client id into
' ID_EMPRESA and switches on it to fill id_cli and the Tem* flags; the fetch routines read
' ID_EMPRESA and SIGLA_FILIAL, so they depend on that load having run. The image path starts at
' GetListaImagensCatalogoPorGrupoCompress3WebService, which decodes the client's list of code#size
' pairs, compares it with one group's INDEX and SIZE files and returns the missing or resized
' codes as a compressed Base64 string. Every provider loop tries providers in the order
' GetListaProvedores gives them and stops at the first usable answer.
Imports System.IO
Imports System.Text

Imports CatalogoPecas.CatalogoClass

Partial Public Class ClassDados

    ''' <summary>
    ''' Fills ID_EMPRESA, id_cli and the client-specific flags; any flag a branch does not assign
    ''' keeps whatever value it held before, and only TemWaterMark is reset for every client that
    ''' reaches the switch.
    ''' </summary>
    Public Shared Sub CarregaId_Cli()
        Try

            Dim caminhoArquivo As String = Cat.GetCaminhoArquivoGrupo()
            ' A missing group file is fatal: after the warning, End terminates the whole process,
            ' so nothing later in startup runs with an unset client.
            If Not File.Exists(caminhoArquivo) Then
                Dim mensagem As String = "Não foi possível localizar o arquivo abaixo:" & Environment.NewLine
                mensagem &= caminhoArquivo & Environment.NewLine & Environment.NewLine
                mensagem &= "Solicite ao seu representante a reinstalação do catálogo"
                FgMsgBoxVB(mensagem, "Atenção")
                End
            End If

            'VERIFICACAO DO CONTEUDO DO ARQUIVO --> CATALOGO_GRUPO.TXT
            Dim conteudoCatalogoGrupo As String = ClassDados.ObtemConteudoArquivoMultiVersao(caminhoArquivo)

            'ENCONTRA PONTO DE SEPARACAO COM ARQUIVO DE EMPRESA
            Dim arrInfo() As String = Tr.Split(conteudoCatalogoGrupo, "<INFO>" & Environment.NewLine)
            ' When the split yields a single piece, the method returns early and leaves
            ' ID_EMPRESA, id_cli and every flag as they were, TemWaterMark included.
            If arrInfo.Length = 1 Then
                Return
            End If

            'CARREGA VARIAVEL GLOBAL
            Dim conteudoArquivoInfo As String = arrInfo(1)
            ' ID_EMPRESA is shared state; BuscaDadosGrupoWebMetodoAlternativo reads it later to
            ' build the group URL.
            ID_EMPRESA = Cat.GetConteudoXML("<ID_CLI>", conteudoArquivoInfo)


            'RETORNO DE MENSAGEM DE ERRO, CASO A ID_EMPRESA SEJA NA
            If String.IsNullOrWhiteSpace(ID_EMPRESA) Then
                ' A blank id only produces this message; execution does not stop and continues
                ' into the switch below.
                Dim erro As String = "O Arquivo '" & caminhoArquivo & "' está corrompido" & Environment.NewLine & Environment.NewLine
                erro &= "Solicite uma reinstação com o seu representante"

                MessageBox.Show(erro, "Catálogo", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)

            End If

            'tem marca d'agua para testes
            TemWaterMark = False

            ' The id is passed through Tr.ToUpper before matching, and all case labels are upper
            ' case; each branch assigns id_cli plus the subset of flags that client differs on.
            Select Case Tr.ToUpper(ID_EMPRESA)
                Case "SOMA"
                    id_cli = IdCli.SomaDistr
                    TemIpi = True
                    TemRepresentanteSmartphone = True
                    TemItensBloqueados = False
                Case "PEGASUS"
                    id_cli = IdCli.Pegasus
                    TemIpi = True
                    TemRepresentanteSmartphone = True
                    TemItensBloqueados = False
                Case "TOTAL"
                    id_cli = IdCli.TotalMotos
                    TemRepresentanteSmartphone = True
                    TemIpi = True
                    TemItensBloqueados = False
                Case "JAVALI"
                    id_cli = IdCli.Javali
                    TemIpi = True
                    TemNaoConter = False
                    TemRepresentanteSmartphone = True
                    TemItensBloqueados = False

                Case "CUNHADOS"
                    id_cli = IdCli.Cunhados
                    TemVendasCatalogoParaEmpresa = True
                    TemAutenticacao2Fatores = True
                    TemRepresentanteSmartphone = True

                Case "TALBETO"
                    id_cli = IdCli.TalbeTo
                    TemIpi = True
                    TemAutenticacao2Fatores = True
                    TemRepresentanteSmartphone = True
                    TemVendasCatalogoParaEmpresa = True
                    TemPrecoPorQuantidade = True
                    ' This branch is the only one that assigns P0232_InstalacaoCatalogo.
                    P0232_InstalacaoCatalogo = SegurancaCatalogo.ConsultaLiberadaComPrecosAposLogin_SemLoginMostraSemPrecos
                    TemSegundaViaSicredi = True
                    TemVisualizacaoSaldoMultiplasFiliais = True
                ' Two ids share this branch and map to the same id_cli value.
                Case "HS", "JALTAFEN"
                    id_cli = IdCli.JaltaFen
                    TemPrecoPorQuantidade = True
                Case "SYSAVEX"
                    id_cli = IdCli.Sysavex
                    TemRepresentanteSmartphone = True
                Case "DIFERENCIAL"
                    id_cli = IdCli.Diferencial
                    TemVendasCatalogoParaEmpresa = True
                    TemAutenticacao2Fatores = True
                    TemRepresentanteSmartphone = True
                    TemSegundaViaSicredi = True
                    TemPrecoPorQuantidade = True
                Case "JALTETRA"
                    id_cli = IdCli.Jaltetra
                    TemRepresentanteSmartphone = True
                    ' MostrarSomenteItensComImagem is assigned only in this branch.
                    MostrarSomenteItensComImagem = True
                    TemVendasCatalogoParaEmpresa = True
                Case "WELVEDEX"
                    id_cli = IdCli.Welvedex
                    TemRepresentanteSmartphone = False
                    ExibeMensagemAoFinalizarAtualizacaoAutomatica = True
                    ' This branch alone sets ExibeMensagemAoFinalizarAtualizacaoAutomatica and
                    ' OpcaoCodigoUsuario.
                    OpcaoCodigoUsuario = MyOpcaoCodigo.CodigoInterno

                Case "WELNODEX"
                    id_cli = IdCli.WelneTra
                    TemRepresentanteSmartphone = True
                Case "ELVORIA"
                    id_cli = IdCli.ElvoRia
                    TemRepresentanteSmartphone = True
                    TemLinhas = True
                Case "CALNOMEX"
                    TemVendasCatalogoParaEmpresa = True
                    id_cli = IdCli.CalnomexMotoPecas
                    TemLinhas = True
                Case "RA"
                    id_cli = IdCli.RA
                    TemRepresentanteSmartphone = False
                Case "RA2"
                    id_cli = IdCli.RA2
                    TemRepresentanteSmartphone = False
                Case "VALVAFEN"
                    id_cli = IdCli.VALVAFEN
                    TemRepresentanteSmartphone = True
                    TemVendasCatalogoParaEmpresa = True
                    ' MostraLinhaNoLugarDoGrupo is assigned only here.
                    MostraLinhaNoLugarDoGrupo = True
                Case "RALRIREN"
                    id_cli = IdCli.Ralriren
                    TemRepresentanteSmartphone = False
                    ' This branch switches off several features and is the only one that assigns
                    ' TemST, TemDestaqueImpostosForaPreco, TemVisualizacaoSaldo, TemComponentes,
                    ' TemPromocoes and TemResumoCarrinhoTelaGeral.
                    TemVisualizacaoSaldo = False
                    TemComponentes = False
                    TemIpi = True
                    TemPromocoes = False
                    TemST = True
                    TemDestaqueImpostosForaPreco = True
                    TemResumoCarrinhoTelaGeral = False
                Case "WELDATO"
                    id_cli = IdCli.Weldato
                    TemRepresentanteSmartphone = True
                    TemVendasCatalogoParaEmpresa = True
                    TemAutenticacao2Fatores = True
                    TemItensBloqueados = False
                Case "SHARK"
                    id_cli = IdCli.Shark
                    TemRepresentanteSmartphone = True
                Case "LANNEFEN"
                    id_cli = IdCli.LanneFen
                    TemRepresentanteSmartphone = True
                    TemRepresentanteSmartphone = False
                    TemVendasCatalogoParaEmpresa = False
                Case "PRIVIMEX"
                    id_cli = IdCli.PriviMexDistr
                    TemRepresentanteSmartphone = True
                Case "LANVAZA"
                    id_cli = IdCli.LanvazaDistr
                    TemRepresentanteSmartphone = True
                Case "BRATETO"
                    id_cli = IdCli.Brateto
                    TemRepresentanteSmartphone = True
                Case Else
                    ' An unlisted id leaves id_cli and the flags unchanged and only shows a notice
                    ' with the upper-cased id.
                    FgMsgBoxVB("FALTA FAZER ->" & Tr.ToUpper(ID_EMPRESA), "Atenção")
            End Select

            ' Application.DoEvents processes pending window messages, such as repaints after the
            ' message boxes, before the method returns.
            Application.DoEvents()
        Catch ex As Exception
            ' Any exception during the load is only reported and then swallowed, so the caller
            ' continues with whatever state was set before the failure.
            MessageBox.Show(ex.Message, "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Tries each provider's items URL for the branch code, changes its extension to ".doc" and
    ''' returns the first download that passes IsBase64String; an empty string means no provider
    ''' gave usable data. The branch code is passed on unchanged, even when empty.
    ''' </summary>
    Private Shared Function BuscaDadosItensWebMetodoAlternativo(Optional siglaFilialAlternativa As String = "") As String
        For Each op In CatalogoClass.GetListaProvedores()


            Dim urlWeb As String = Cat.GetUrl_Itens_Web(op, siglaFilialAlternativa)

            ' Path.ChangeExtension replaces only the text after the last dot of the final segment,
            ' so ".../itens.txt" becomes ".../itens.doc"; a URL without an extension gets ".doc"
            ' appended.
            Dim urlITens As String = System.IO.Path.ChangeExtension(urlWeb, ".doc")
            Dim resultado As String = ClassDados.GetConteudoBase64CompactadoDatacenter(urlITens)
            If IsBase64String(resultado) Then
                Return resultado
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Fallback for the group data. It builds
    ''' "&lt;prefix&gt;/catalogo/&lt;ID_EMPRESA&gt;/CatalogoGrupo2.doc" for each provider, so it
    ''' relies on CarregaId_Cli having set ID_EMPRESA, and returns "" when no provider yields
    ''' Base64.
    ''' </summary>
    Private Shared Function BuscaDadosGrupoWebMetodoAlternativo() As String
        For Each op In GetListaProvedores()
            Dim urlBase As String = CatalogoClass.GetPrefixoHttpWebCatalogo(op)
            Dim urlWebGrupoAntiga As String = urlBase & "/catalogo/" & ID_EMPRESA & "/CatalogoGrupo2.doc"

            Dim resultadoAntigo As String = ClassDados.GetConteudoBase64CompactadoDatacenter(urlWebGrupoAntiga)
            If IsBase64String(resultadoAntigo) Then
                Return resultadoAntigo
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Same provider fallback as the items routine, applied to the stock balance file.
    ''' </summary>
    Private Shared Function BuscaDadosSaldoCompressWebMetodoAlternativo(Optional siglaFilialAlternativa As String = "") As String
        For Each op In GetListaProvedores()


            ' An empty branch code is replaced by SIGLA_FILIAL on the first pass; because the
            ' parameter itself is overwritten, later providers reuse that value.
            If String.IsNullOrEmpty(siglaFilialAlternativa) Then
                siglaFilialAlternativa = SIGLA_FILIAL
            End If
            Dim urlWebSaldosNova As String = Cat.GetUrl_Saldos_Web(op, siglaFilialAlternativa)

            Dim urlSaldo As String = System.IO.Path.ChangeExtension(urlWebSaldosNova, ".doc")
            Dim resultado As String = ClassDados.GetConteudoBase64CompactadoDatacenter(urlSaldo)
            If IsBase64String(resultado) Then
                Return resultado
            End If
        Next
        Return ""
    End Function


    ''' <summary>
    ''' Public entry for an image sync request. streamImagensCliente is the encoded list of images
    ''' the client already holds, numeroImagem selects the image folder and group limits the
    ''' comparison to that group's INDEX and SIZE files; sizes are always checked on this path.
    ''' </summary>
    Public Shared Function GetListaImagensCatalogoPorGrupoCompress3WebService(cliente As String, streamImagensCliente As String, numeroImagem As Integer, [group] As String) As String
        Dim listaImagensClienteUsuarioCatalogo = MontaListaImagensComTamanhoUsuario(streamImagensCliente)
        Dim download As String = GetListaImagensCatalogoComTamanhoCompressPorGrupo(cliente, listaImagensClienteUsuarioCatalogo, numeroImagem.ToString, [group], validarTamanhos:=True)
        Return download
    End Function

    ''' <summary>
    ''' Nothing from the difference step becomes "NULO + " and an empty set becomes "NADA + ", each
    ''' followed by the diagnostic trail, so callers must tell these plain-text replies apart from a
    ''' Base64 payload.
    ''' </summary>
    Private Shared Function GetListaImagensCatalogoComTamanhoCompressPorGrupo(clienteEmpresa As String, listaImagensClienteUsuarioCatalogo As List(Of CamposImagem), numeroImagem As String, [group] As String, validarTamanhos As Boolean) As String
        Dim detalhesErro As String = ""
        Dim listaImagens = MontaHashDownloadPorGrupo(clienteEmpresa, listaImagensClienteUsuarioCatalogo, numeroImagem, [group], detalhesErro, validarTamanhos)
        If listaImagens Is Nothing Then
            Return "NULO + " & detalhesErro
        ElseIf listaImagens.Count = 0 Then
            Return "NADA + " & detalhesErro
        End If
        Dim sb As New StringBuilder
        For Each imagem As String In listaImagens
            ' Each code is followed by "<;>", so {"A1","B2"} becomes "A1<;>B2<;>" before
            ' CompactaConteudoAndTransformaEmBase64 passes it to Tr.Zip and Base64-encodes the
            ' bytes.
            sb.Append(imagem & "<;>")
        Next
        Return CompactaConteudoAndTransformaEmBase64(sb.ToString)
    End Function

    Private Shared Function MontaHashDownloadPorGrupo(clienteEmpresa As String, listaImagensClienteUsuarioCatalogo As List(Of CamposImagem), numeroImagem As String, [group] As String, ByRef detalhesErro As String, validarTamanhos As Boolean) As HashSet(Of String)

        'REMONTA O HASH DO CLIENTE VALIDANDO TAMANHOS DAS IMAGENS
        Dim hashImagensCliente As Dictionary(Of String, Long) = MontaHashImagensClienteFinal(listaImagensClienteUsuarioCatalogo)
        ' The trail is cleared first, so it only describes this request.
        detalhesErro = ""

        Return MontaHashDiferencaImagensPorGrupoClienteFinal(clienteEmpresa, numeroImagem, hashImagensCliente, [group], detalhesErro, validarTamanhos)
    End Function

    ''' <summary>
    ''' Walks the providers in order and skips one when its INDEX download fails IsBase64String, is
    ''' blank or yields no codes. The first provider that passes those checks decides the result,
    ''' even when that result is an empty set. Nothing is returned only when every provider was
    ''' skipped.
    ''' </summary>
    Private Shared Function MontaHashDiferencaImagensPorGrupoClienteFinal(cliente As String, numeroImagem As String, hashCliente As Dictionary(Of String, Long), [group] As String, ByRef detalhes As String, validarTamanhos As Boolean) As HashSet(Of String)
        For Each provedor In CatalogoClass.GetListaProvedores

            'pasta de imagens
            Dim pastaImagens As String = GetDiretorioImagensCatalogo(cliente, numeroImagem, provedor)

            'INDEX
            Dim caminhoArquivoIndex As String = pastaImagens & "/INDEX_" & [group] & ".docx"
            Dim conteudoIndex As String = ClassDados.GetConteudoBase64CompactadoDatacenter(caminhoArquivoIndex)
            If Not IsBase64String(conteudoIndex) Then
                Continue For
            End If

            'SIZE
            Dim caminhoArquivoSize As String = pastaImagens & "/SIZE_" & [group] & ".docx"
            Dim conteudoSize As String = ClassDados.GetConteudoBase64CompactadoDatacenter(caminhoArquivoSize)
            ' The SIZE download is not checked here; if it is missing or unreadable, the
            ' dictionary is empty and every web size reads as 0.
            Dim listaTamanhosFotos As Dictionary(Of String, Long) = MontaListaTamanhoFotos(conteudoSize)


            'IDENTIFICA DIFERENCIAS
            detalhes = conteudoIndex
            If String.IsNullOrWhiteSpace(conteudoIndex) Then
                Continue For
            End If

            detalhes &= " & A"
            Dim listaArquivosIndex As List(Of String) = MontaListaArquivosFromIndex(conteudoIndex, detalhes)
            detalhes &= " & ListaArquivosIndex.Count=" & listaArquivosIndex.Count
            If listaArquivosIndex.Count = 0 Then
                Continue For
            End If


            'MONTA LISTA DIFERENCA
            Dim listaGruposDiferenca As New HashSet(Of String)
            For Each arquivoNovo In listaArquivosIndex
                Dim chaveImagemNova As String = arquivoNovo
                Dim tamanhoFotoCliente As Long = 0L
                ' A code the client does not hold is always requested.
                If Not hashCliente.TryGetValue(chaveImagemNova, tamanhoFotoCliente) Then

                    'CASO A FOTO NAO EXISTA, DEVE SER FEITA A SOLICITACAO NO DOWNLOAD
                    If Not listaGruposDiferenca.Contains(chaveImagemNova) Then
                        listaGruposDiferenca.Add(chaveImagemNova)
                    End If

                ElseIf validarTamanhos Then
                    Dim tamanhoFotoWeb As Long = 0
                    listaTamanhosFotos.TryGetValue(chaveImagemNova, tamanhoFotoWeb)
                    If TemDiferencaConsideravelTamanhoImagens(tamanhoFotoCliente, tamanhoFotoWeb) Then
                        If Not listaGruposDiferenca.Contains(chaveImagemNova) Then
                            listaGruposDiferenca.Add(chaveImagemNova)
                        End If
                    End If
                End If
            Next
            Return listaGruposDiferenca
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The tolerance is 15 bytes either way, inclusive: client 1000 against web 1015 gives -15 and
    ''' counts as equal, while 1000 against 1016 gives -16 and triggers a download.
    ''' </summary>
    Private Shared Function TemDiferencaConsideravelTamanhoImagens(tamanhoFotoCliente As Long, tamanhoFotoWeb As Long) As Boolean
        Dim diferencaTamanho As Long = tamanhoFotoCliente - tamanhoFotoWeb
        If diferencaTamanho > 15 OrElse diferencaTamanho < -15 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Decodes a SIZE file in two layers (Base64, UnzipRedundante, Base64 again, UnzipRedundante
    ''' again) into "code=size" pairs separated by ";". Any exception, including lista.Add on a
    ''' duplicate code, returns an empty dictionary and discards the pairs already read.
    ''' </summary>
    Private Shared Function MontaListaTamanhoFotos(conteudoArquivoSize As String) As Dictionary(Of String, Long)
        Try
            If String.IsNullOrWhiteSpace(conteudoArquivoSize) Then
                Return New Dictionary(Of String, Long)

            End If

            Dim lista = New Dictionary(Of String, Long)
            Dim bytes As Byte() = Convert.FromBase64String(conteudoArquivoSize)
            If bytes Is Nothing Then
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO SIZE BAIXADO ESTA NOTHING")
                Return New Dictionary(Of String, Long)
            End If

            Dim conteudoBase64 As String = UnzipRedundante(bytes)
            bytes = Convert.FromBase64String(conteudoBase64)
            Dim conteudo As String = UnzipRedundante(bytes)
            Dim itens() As String = Tr.Split(conteudo, ";")
            For Each item In itens
                If String.IsNullOrEmpty(item) Then
                    Continue For
                End If

                ' "A1=2048" gives key "A1" and the text "2048" for Tr.TransformaLong; entries
                ' without "=" are skipped, and anything after a second "=" is ignored.
                Dim bits As String() = Tr.Split(item, "=")
                If bits.Length <= 1 Then
                    Continue For
                End If

                Dim chave As String = bits(0)
                Dim tamanho As Long = Tr.TransformaLong(bits(1))
                lista.Add(chave, tamanho)
            Next
            Return lista
        Catch ex As Exception
            Return New Dictionary(Of String, Long)
        End Try
    End Function


    ''' <summary>
    ''' numeroImagem "2" to "5" selects the folders Imagens2 to Imagens5; any other value, such as
    ''' "1" or "", falls to the plain Imagens folder. The client name first goes through
    ''' GetPastaClienteCatalogo.
    ''' </summary>
    Private Shared Function GetDiretorioImagensCatalogo(cliente As String, numeroImagem As String, provedor As CatalogoClass.OpcaoProvedor) As String
        Dim nomeDiretorioCliente As String = GetPastaClienteCatalogo(cliente)
        Dim prefixoHTTPWeb = CatalogoClass.GetPrefixoHttpWebCatalogo(provedor)
        Dim pastaImagens As String
        Select Case numeroImagem
            Case "2"
                pastaImagens = prefixoHTTPWeb & "/Catalogo/" & nomeDiretorioCliente & "/Imagens2"
            Case "3"
                pastaImagens = prefixoHTTPWeb & "/Catalogo/" & nomeDiretorioCliente & "/Imagens3"
            Case "4"
                pastaImagens = prefixoHTTPWeb & "/Catalogo/" & nomeDiretorioCliente & "/Imagens4"
            Case "5"
                pastaImagens = prefixoHTTPWeb & "/Catalogo/" & nomeDiretorioCliente & "/Imagens5"
            Case Else

                pastaImagens = prefixoHTTPWeb & "/Catalogo/" & nomeDiretorioCliente & "/Imagens"
        End Select
        Return pastaImagens

    End Function

    ''' <summary>
    ''' Maps several client identifiers to a different folder name; any value not listed is returned
    ''' as is.
    ''' </summary>
    Public Shared Function GetPastaClienteCatalogo(cliente As String) As String
        Dim nomeDiretorioCliente = cliente
        If cliente = "TOTALMOTOS" Then
            nomeDiretorioCliente = "TOTAL"
        ElseIf cliente = "SOMADISTR" Then
            nomeDiretorioCliente = "SOMA"
        ElseIf cliente = "WELDATOELETROPECAS" Then
            nomeDiretorioCliente = "WELDATO"
        ElseIf cliente = "GMVMOTOPECAS" Then
            nomeDiretorioCliente = "VALVAFEN"
        ElseIf cliente = "WELNETRA" Then
            nomeDiretorioCliente = "WELNODEX"
        ElseIf cliente = "RN" Then
            nomeDiretorioCliente = "ELVORIA"
        ElseIf cliente = "ROSOAUTOPECAS" Then
            nomeDiretorioCliente = "JALTETRA"
        End If
        Return nomeDiretorioCliente
    End Function

    ''' <summary>
    ''' Uses the same two-layer decoding as the SIZE file, but entries are bare codes separated by
    ''' ";" and empty ones are dropped. On an exception the message is appended to detalhes and an
    ''' empty list is returned, which makes the caller move to the next provider.
    ''' </summary>
    Private Shared Function MontaListaArquivosFromIndex(conteudoArquivoIndex As String, ByRef detalhes As String) As List(Of String)
        Try
            Dim bytes As Byte() = Convert.FromBase64String(conteudoArquivoIndex)
            If bytes Is Nothing Then
                Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO INDEX BAIXADO ESTA NOTHING")
                Return New List(Of String)
            End If

            Dim conteudoBase64 As String = UnzipRedundante(bytes)
            Dim bytesConteudo As Byte() = Convert.FromBase64String(conteudoBase64)
            ' B records the length of the outer decoded bytes and C the fully decoded text.
            detalhes &= " & B" & bytes.Length
            Dim conteudo As String = UnzipRedundante(bytesConteudo)
            detalhes &= " & C" & conteudo
            Dim itens() As String = Split(conteudo, ";")
            Dim lista As New List(Of String)
            For Each item In itens
                If String.IsNullOrEmpty(item) Then
                    Continue For
                End If
                lista.Add(item)
            Next
            Return lista
        Catch ex As Exception
            detalhes &= " & Ex=" & ex.Message
            Return New List(Of String)
        End Try

    End Function


    ''' <summary>
    ''' Keeps the first size seen for each code; entries with an empty code and later duplicates are
    ''' dropped, and a Nothing list gives an empty dictionary.
    ''' </summary>
    Private Shared Function MontaHashImagensClienteFinal(listaImagensCliente As List(Of CamposImagem)) As Dictionary(Of String, Long)
        Dim hash As New Dictionary(Of String, Long)

        If listaImagensCliente Is Nothing Then
            Return hash
        End If

        For Each imagemCliente In listaImagensCliente
            If String.IsNullOrEmpty(imagemCliente.CodigoItem) Then
                Continue For
            End If
            If Not hash.ContainsKey(imagemCliente.CodigoItem) Then
                hash.Add(imagemCliente.CodigoItem, imagemCliente.Tamanho)
            End If
        Next
        Return hash
    End Function

    Private Shared Function CompactaConteudoAndTransformaEmBase64(conteudo As String) As String
        Dim bytes As Byte() = Tr.Zip(conteudo)
        Return Convert.ToBase64String(bytes)
    End Function

    ''' <summary>
    ''' The client stream has a single compressed layer: Base64, then UnzipRedundante, then
    ''' "code#size" entries separated by ";". An empty stream or "0" means the client holds no
    ''' images, so the result is an empty list and every indexed code is requested. There is no
    ''' exception handling here, so invalid Base64 raises a FormatException to the caller.
    ''' </summary>
    Private Shared Function MontaListaImagensComTamanhoUsuario(streamImagensCliente As String) As List(Of CamposImagem)
        Dim lista As New List(Of CamposImagem)

        If String.IsNullOrEmpty(streamImagensCliente) OrElse streamImagensCliente = "0" Then
            Return lista
        End If

        Dim bytes As Byte() = Convert.FromBase64String(streamImagensCliente)
        If bytes Is Nothing Then
            Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO DE IMAGENS BAIXADO ESTA NOTHING")
            Return lista
        End If

        Dim conteudoCliente As String = UnzipRedundante(bytes)
        Dim itensCliente() As String = Split(conteudoCliente, ";")
        For Each itemStreamImagem In itensCliente
            If String.IsNullOrEmpty(itemStreamImagem) Then
                Continue For
            End If
            If Not itemStreamImagem.Contains("#") Then
                'CODIGO ANTIGO, GARANTE COMPATIBILIDADE COM VERSOES ANTERIORES A 3.3.0
                Continue For
            End If

            ' "A1#2048" yields code "A1" and size text "2048"; anything after a second "#" is
            ' ignored.
            Dim infos As String() = Split(itemStreamImagem, "#")
            Dim codigo As String = infos(0)
            Dim tamanho As String = infos(1)
            Dim modelo As New CamposImagem
            With modelo
                .CodigoItem = codigo
                .Tamanho = Tr.TransformaLong(tamanho)
            End With
            lista.Add(modelo)
        Next
        Return lista
    End Function


    ''' <summary>
    ''' Calls Tr.Unzip and, when that returns Nothing or an empty string, retries the same bytes
    ''' with Tr.Unzip2 and returns that second result.
    ''' </summary>
    Private Shared Function UnzipRedundante(bytes As Byte()) As String
        Dim conteudoBase64 As String = Tr.Unzip(bytes)
        If String.IsNullOrEmpty(conteudoBase64) Then
            conteudoBase64 = Tr.Unzip2(bytes)
        End If
        Return conteudoBase64
    End Function

End Class
