''' <summary>
''' Supports a parts-catalog client. It keeps settings in one registry key of the current user and
''' writes a log file. It builds local paths and provider URLs for the group, item, stock and branch
''' files, parses "&lt;;&gt;"-separated item lines into MyStructItem, and prices an item from its
''' base price, quantity tier, price mode, client markup, group discounts and promotion. Background
''' work runs on the Thread properties, which create a new Thread only after the previous one has
''' stopped and return it unstarted. The search counter is shared by IncrementaContador and the
''' EnviaContador loop under TravaContador and mirrored in the CONTADOR_CONSULTAS setting. Nearly
''' every method catches its own exceptions, logs them through GravaMensagemLogCataloto and returns
''' an empty or default result.
''' </summary>
Public Class CatalogoClass

    ''' <summary>
    ''' Both SalvaConfiguracao and CarregaConfiguracao use this one key, so the search counter and
    ''' every other setting live side by side under it.
    ''' </summary>
    Private Const CaminhoRegistroConfiguracao As String = "HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo"
    ''' <summary>
    ''' Only a file name: it is combined with Tr.GetPath() on each write, so the log follows that
    ''' folder.
    ''' </summary>
    Private Const ArquivoLog As String = "CatalogoLog.txt"
    ''' <summary>
    ''' The folder under Tr.GetPath() that SubstitiuArquivosDownloadManual scans for files placed by
    ''' hand.
    ''' </summary>
    Private Const PastaDownloadManual As String = "Download"
    ''' <summary>
    ''' Used by the ValorLiquido mode of MontaPreco, which takes this percentage off the price:
    ''' 100.00 becomes 100 × (1 − 0.45) = 55.00.
    ''' </summary>
    Private Const PercentualDescontoPrecoLiquido As Decimal = 45D
    ''' <summary>
    ''' Port joined to the host from ObterIpRestRedundante to form the image request URL.
    ''' </summary>
    Private Const PortaServicoRest As Integer = 5000
    ''' <summary>
    ''' EnviaContador sleeps this many minutes after each pass, whether or not the pass succeeded.
    ''' </summary>
    Private Const IntervaloContadorMinutos As Integer = 30

    ''' <summary>
    ''' Serializes appends to the log, so lines written by the update threads and the UI thread do
    ''' not interleave in the file.
    ''' </summary>
    Private ReadOnly TravaLog As New Object
    ''' <summary>
    ''' Guards m_NumeroConsultas together with its registry copy, so a read, change and save happen
    ''' as one step.
    ''' </summary>
    Private ReadOnly TravaContador As New Object
    ''' <summary>
    ''' Searches counted but not yet sent. EnviaContador subtracts only the amount it sent, so
    ''' searches counted during a send wait for the next one.
    ''' </summary>
    Private m_NumeroConsultas As Integer

    ''' <summary>
    ''' Backing fields of the Thread properties below. Each holds the last Thread handed out, and
    ''' GetThread replaces it once that Thread has stopped.
    ''' </summary>
    Private m_ThreadAtualizaDadosCatalogo As Threading.Thread
    Private m_ThreadAtualizaSaldos As Threading.Thread
    Private m_ThreadAtualizaVersaoCatalogo As Threading.Thread
    Private m_ThreadContador As Threading.Thread

    ''' <summary>
    ''' The declared order is the order GetListaProvedores returns, so it is also the fallback order
    ''' of every download loop that walks the providers.
    ''' </summary>
    Public Enum OpcaoProvedor
        HostGator
        HttpsWebLocaweb
        HttpAlternativoLocaweb
    End Enum

    ''' <summary>
    ''' Pesquisa keeps the raw line so that the list fields (applications, equivalences, price
    ''' tiers, children) can be read again later through GetListaCampo without storing them here.
    ''' </summary>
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
        ''' <summary>
        ''' The lowest positive price among the tier entries of field 23, or 0 when no entry has a
        ''' price.
        ''' </summary>
        Public MelhorPrecoQuantidade As Decimal
        Public Linha As String
    End Structure

    Public Structure MyStructPreco
        Public PrecoItem As Decimal
        Public PercIpi As Decimal
        Public PercST As Decimal
    End Structure

    ''' <summary>
    ''' PathArquivoDownload holds a file path once a picture is saved, but FazDownloadImagemComRest
    ''' puts the Base64 content of the image there instead.
    ''' </summary>
    Public Structure ResultDownloadPicture
        Public DeuCerto As Boolean
        Public PathArquivoDownload As String
    End Structure

    ''' <summary>
    ''' NomeArquivo is the full path in the temp folder, not just the name that was passed in.
    ''' </summary>
    Public Structure RetornoSalvaArquivo64
        Public DeuCerto As Boolean
        Public NomeArquivo As String
        Public MensagemErro As String
    End Structure

#Region "Log e configuracoes"

    ''' <summary>
    ''' Any failure, including a locked or missing file, is swallowed, so logging can never throw
    ''' into its caller. Each call appends one line with a day-first timestamp.
    ''' </summary>
    Public Sub GravaMensagemLogCataloto(mensagem As String)
        Try
            SyncLock TravaLog
                IO.File.AppendAllText(IO.Path.Combine(Tr.GetPath(), ArquivoLog), Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & " " & mensagem & Environment.NewLine)
            End SyncLock
        Catch ex As Exception
        End Try
    End Sub

    Public Sub CriaArquivoConfig()
        Try
            Dim caminhoConfig As String = IO.Path.Combine(Tr.GetPath(), "CatalogoPecas.exe.config")
            ' The embedded text is written only when the file is missing, so a config already on
            ' disk, edited or not, is left untouched.
            If Not IO.File.Exists(caminhoConfig) Then IO.File.WriteAllText(caminhoConfig, My.Resources.CatalogoPecas_exe)
        Catch ex As Exception
            GravaMensagemLogCataloto("CriaArquivoConfig -> " & ex.Message)
        End Try
    End Sub

    Public Sub SalvaConfiguracao(chave As String, valor As String)
        Try
            ' Registry.SetValue creates the key when it does not exist. The value is stored as a
            ' string.
            Microsoft.Win32.Registry.SetValue(CaminhoRegistroConfiguracao, chave, valor)
        Catch ex As Exception
            GravaMensagemLogCataloto("SalvaConfiguracao " & chave & " -> " & ex.Message)
        End Try
    End Sub

    Public Function CarregaConfiguracao(chave As String, Optional valorDefault As String = "") As String
        Try
            ' GetValue returns Nothing when the key is missing and the given String.Empty when
            ' only the value is missing. The ?. operator keeps Nothing, and both cases fall to
            ' valorDefault.
            Dim valor As String = Microsoft.Win32.Registry.GetValue(CaminhoRegistroConfiguracao, chave, String.Empty)?.ToString()
            ' An empty stored value counts as unset, so a setting saved as "" reads back as
            ' valorDefault.
            If String.IsNullOrEmpty(valor) Then Return valorDefault
            Return valor
        Catch ex As Exception
            Return valorDefault
        End Try
    End Function

    Public Function CarregaConfiguracaoBoolean(chave As String, valorDefault As Boolean) As Boolean
        Return Tr.TransformaBoolean(CarregaConfiguracao(chave), valorDefault)
    End Function

    ''' <summary>
    ''' The text after the first occurrence of the tag, up to the next "&lt;", trimmed.
    ''' </summary>
    Public Function GetConteudoXML(tag As String, conteudo As String) As String
        ' Also returns "" when the tag is not found, so an empty result cannot tell a missing tag
        ' from an empty value.
        If String.IsNullOrEmpty(conteudo) OrElse String.IsNullOrEmpty(tag) Then Return ""
        Dim inicio As Integer = conteudo.IndexOf(tag, StringComparison.Ordinal)
        If inicio < 0 Then Return ""
        inicio += tag.Length
        ' The tag already carries its own brackets, so the value runs to the next "<" without
        ' needing a closing tag. For "<X> ab <Y>" with tag "<X>", inicio lands after "<X>", fim
        ' lands at "<Y>", and the result is "ab".
        Dim fim As Integer = conteudo.IndexOf("<", inicio, StringComparison.Ordinal)
        ' With no "<" after the tag, the value runs to the end of the text.
        If fim < 0 Then fim = conteudo.Length
        Return conteudo.Substring(inicio, fim - inicio).Trim()
    End Function

#End Region

#Region "Caminhos e identificacao"

    Public Function GetCaminhoArquivoGrupo() As String
        Return IO.Path.Combine(Tr.GetPath(), ArquivoGrupo2)
    End Function

    Public Function GetCaminhoArquivoItensCatalogo(siglaFilial As String) As String
        ' The client's own branch, or no branch, uses the unsuffixed file.
        If String.IsNullOrEmpty(siglaFilial) OrElse siglaFilial = SIGLA_FILIAL Then
            Return IO.Path.Combine(Tr.GetPath(), ArquivoItens2)
        End If
        ' For any other branch the code is inserted before the extension: with a file named
        ' itens.dat and branch ABC, the name becomes itens_ABC.dat.
        Return IO.Path.Combine(Tr.GetPath(), IO.Path.GetFileNameWithoutExtension(ArquivoItens2) & "_" & siglaFilial & IO.Path.GetExtension(ArquivoItens2))
    End Function

    Public Function GetCaminhoArquivoInformacoesFilial() As String
        Return IO.Path.Combine(Tr.GetPath(), ArquivoInformacoesFilial2)
    End Function

    Public Function GetCaminhoArquivoVotos() As String
        Return IO.Path.Combine(Tr.GetPath(), ArquivoVotos)
    End Function

    Public Function GetCaminhoArquivoItensOcultos() As String
        Return IO.Path.Combine(Tr.GetPath(), ArquivoItensOcultos)
    End Function

    Public Function GetCaminhoArquivoPrecos() As String
        Return IO.Path.Combine(Tr.GetPath(), "CatalogoPrecos.dll")
    End Function

    Public Function GetID_EMPRESA() As String
        Return ID_EMPRESA
    End Function

    ''' <summary>
    ''' The company name the server knows, the inverse of ClassDados.GetPastaClienteCatalogo.
    ''' </summary>
    Public Function GetNomeEmpresaBD() As String
        ' Comparison happens after Tr.ToUpper, so an id not in the list is returned in that form.
        Dim id As String = Tr.ToUpper(ID_EMPRESA)
        Select Case id
            Case "TOTAL" : Return "TOTALMOTOS"
            Case "SOMA" : Return "SOMADISTR"
            Case "WELDATO" : Return "WELDATOELETROPECAS"
            Case "VALVAFEN" : Return "GMVMOTOPECAS"
            Case "WELNODEX" : Return "WELNETRA"
            Case "ELVORIA" : Return "RN"
            Case "JALTETRA" : Return "ROSOAUTOPECAS"
        End Select
        Return id
    End Function

    ''' <summary>
    ''' The client's &lt;FILIAL&gt; in &lt;CLIENTES&gt;, else the head office of &lt;INFO&gt;.
    ''' </summary>
    Public Function GetSiglaFilialCliente(conteudoArquivoGrupo As String, codigoCliente As Integer) As String
        If String.IsNullOrEmpty(conteudoArquivoGrupo) Then Return ""
        Dim siglaFilial As String = ""
        Dim partes() As String = Tr.Split(conteudoArquivoGrupo, "<CLIENTES>")
        ' A client code of 0 skips the client search and goes straight to the head-office
        ' fallback.
        If partes.Length > 1 AndAlso codigoCliente <> 0 Then
            ' partes(1) is the piece right after the first <CLIENTES> marker.
            Dim clientes As String = partes(1)
            ' The plain entry is tried before the X-prefixed one. The trailing <P> keeps client 12
            ' from matching the entry of client 123, because "<C>12<P>" is not contained in
            ' "<C>123<P>".
            For Each chave As String In {"<C>" & codigoCliente & "<P>", "<C>X" & codigoCliente & "<P>"}
                If clientes.Contains(chave) Then
                    siglaFilial = GetConteudoXML_UserCatalogo(chave, clientes, "<FILIAL>").Trim()
                    Exit For
                End If
            Next
        End If
        ' A client that is not listed, or one listed with an empty <FILIAL>, is served by the head
        ' office named in <INFO>.
        If String.IsNullOrEmpty(siglaFilial) Then
            Dim info() As String = Tr.Split(conteudoArquivoGrupo, "<INFO>")
            If info.Length > 1 Then siglaFilial = GetConteudoXML("<SIGLA_MATRIZ>", info(1))
        End If
        Return siglaFilial
    End Function

    ''' <summary>
    ''' The branches of &lt;SIGLAS&gt; (separated by ";"), without empty or repeated entries, and the
    ''' client's own branch. recarrega rebuilds the list kept in ClassDados.
    ''' </summary>
    Public Function GetListaSiglasFiliais(recarrega As Boolean) As List(Of String)
        ' The list is cached in ClassDados.m_ListaTodasSiglasFiliais and built only on the first
        ' call or when recarrega is set.
        If recarrega OrElse ClassDados.m_ListaTodasSiglasFiliais Is Nothing Then
            Dim lista As New List(Of String)
            If Not String.IsNullOrEmpty(ClassDados.m_TodasSiglasFiliais) Then
                For Each sigla As String In Tr.Split(ClassDados.m_TodasSiglasFiliais, ";")
                    sigla = sigla.Trim()
                    ' Entries are trimmed, and empty or repeated ones are dropped while the
                    ' first-seen order is kept: "A; B;;A" gives A, B.
                    If sigla <> "" AndAlso Not lista.Contains(sigla) Then lista.Add(sigla)
                Next
            End If
            ' The client's own branch is appended last, and only when it is not already in the
            ' list.
            If Not String.IsNullOrWhiteSpace(SIGLA_FILIAL) AndAlso Not lista.Contains(SIGLA_FILIAL.Trim()) Then lista.Add(SIGLA_FILIAL.Trim())
            ClassDados.m_ListaTodasSiglasFiliais = lista
        End If
        ' A copy is returned, so callers can change their list without touching the cache.
        Return New List(Of String)(ClassDados.m_ListaTodasSiglasFiliais)
    End Function

    Public Function EhAtendidoMatriz() As Boolean
        ' No branch at all counts as being served by the head office.
        Return String.IsNullOrEmpty(SIGLA_FILIAL) OrElse SIGLA_FILIAL = ClassDados.GetSiglaMatriz
    End Function

    ''' <summary>
    ''' Per-client price files apply when the distributor's &lt;INFO&gt; has &lt;PRECO_POR_CLIENTE&gt;S.
    ''' </summary>
    Public Function TemPrecoDiferentePorCliente() As Boolean
        Try
            Dim caminho As String = GetCaminhoArquivoGrupo()
            ' A missing file, no <INFO> section or any error all answer False.
            If Not IO.File.Exists(caminho) Then Return False
            Dim info() As String = Tr.Split(ClassDados.ObtemConteudoArquivoMultiVersao(caminho), "<INFO>")
            If info.Length = 1 Then Return False
            Return Tr.TransformaBoolean(GetConteudoXML("<PRECO_POR_CLIENTE>", info(1)), False)
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Linha do item"

    ''' <summary>
    ''' Parses one item line (fields separated by "&lt;;&gt;", layout in the item file). An empty or
    ''' short line gives an item with Pesquisa = Nothing. Never throws.
    ''' </summary>
    Public Function GetInformacoesStruct(linha As String) As MyStructItem
        Dim item As New MyStructItem
        Try
            If String.IsNullOrEmpty(linha) Then Return item
            Dim campos() As String = Tr.Split(linha, "<;>")
            ' At least 30 fields are required because index 29 is read below. A line failing any
            ' test returns the empty item, with Pesquisa left Nothing.
            If campos.Length < 30 OrElse Not Tr.TemSomenteNumeros(campos(1)) OrElse campos(1) = "" Then Return item

            item.Grupo = campos(0)
            item.CodigoInterno = Tr.TransformaInteger(campos(1))
            item.Nome = campos(2)
            item.Unidade = campos(3)
            item.PrecoAtacado = GetNumero(campos(4))
            item.PrecoProm = GetNumero(campos(5))
            ' DataPreco keeps the raw yyyyMMdd text and is set only when EdData can read it as a
            ' date. Otherwise it stays Nothing.
            If EdData(campos(6)) <> "" Then item.DataPreco = campos(6)
            item.QuantidadeEmbalagemVenda = Tr.TransformaInteger(GetNumero(campos(8)))
            item.PercMVA = GetNumero(campos(9))
            item.Ncm = campos(10)
            item.CodigoFabricante = campos(11)
            item.RefAcesso = ClassDados.DesmontaReferenciaAcesso(campos)
            item.PercIPI = GetNumero(campos(15))
            item.PercST = GetNumero(campos(16))
            ' Only an exact "S" blocks ordering. "s" or any other text leaves BloqPedido False.
            item.BloqPedido = (campos(17) = "S")
            item.MotivoBloqueio = campos(18)
            item.Saldo = GetNumero(campos(19))
            item.CEST = campos(20)
            ' GetListaCampo splits the whole line again on each call, so only non-blank entries
            ' count toward these flags.
            item.TemAplic = GetListaCampo(linha, 21).Count > 0
            item.TemListaFilhos = GetListaCampo(linha, 24).Count > 0
            For Each faixa As String In GetListaCampo(linha, 23)
                ' Each tier entry is "quantity;price". Appending ";" guarantees index 1 exists: an
                ' entry "10" becomes "10;", its price reads as 0, and it is skipped.
                Dim preco As Decimal = GetNumero(Tr.Split(faixa & ";", ";")(1))
                ' Keeps the lowest positive price. For entries "10;9.50" and "50;8.90",
                ' MelhorPrecoQuantidade ends at 8.90.
                If preco > 0 AndAlso (item.MelhorPrecoQuantidade = 0 OrElse preco < item.MelhorPrecoQuantidade) Then item.MelhorPrecoQuantidade = preco
            Next
            item.TemPrecosQuantidadeItem = item.MelhorPrecoQuantidade > 0
            item.Linha = campos(29)
            item.CodigoItemUsuario = ClassDados.FormataCodigoItemUsuario(item.CodigoInterno.ToString, item.CodigoFabricante, item.RefAcesso)
            ' Pesquisa is set last, so it is non-Nothing only when every step above succeeded.
            item.Pesquisa = linha
        Catch ex As Exception
            GravaMensagemLogCataloto("GetInformacoesStruct -> " & ex.Message)
            ' Returns a fresh item rather than the partly filled one, so a failure always looks
            ' like an empty parse.
            Return New MyStructItem
        End Try
        Return item
    End Function

    Private Function GetNumero(campo As String) As Decimal
        ' Trocaps_Catalogo runs first, so "12.5" is read as "12,5".
        Dim valor As Decimal = Tr.TransformaCurrency(Trocaps_Catalogo(campo))
        ' A zero read from "0.00" keeps its scale and would print "0,00"; callers compare with "0".
        If valor = 0 Then Return 0D
        Return valor
    End Function

    ''' <summary>
    ''' The non-empty entries of one field of the item line, split on "{L}".
    ''' </summary>
    Private Function GetListaCampo(pesquisa As String, indiceCampo As Integer) As List(Of String)
        Dim lista As New List(Of String)
        If String.IsNullOrEmpty(pesquisa) Then Return lista
        Dim campos() As String = Tr.Split(pesquisa, "<;>")
        ' A field index beyond the line's fields gives an empty list instead of an error.
        If campos.Length <= indiceCampo Then Return lista
        For Each entrada As String In Tr.Split(campos(indiceCampo), "{L}")
            ' Blank entries are dropped and the rest are trimmed.
            If Not String.IsNullOrWhiteSpace(entrada) Then lista.Add(entrada.Trim())
        Next
        Return lista
    End Function

    Public Function GetListaAplicacoesFromStream(pesquisa As String) As List(Of String)
        Return GetListaCampo(pesquisa, 21)
    End Function

    Public Function MontaListaEquivalencias(pesquisa As String) As List(Of Integer)
        Dim lista As New List(Of Integer)
        For Each codigo As String In GetListaCampo(pesquisa, 22)
            ' Keeps only all-digit codes, each once, in the order found.
            If Tr.TemSomenteNumeros(codigo) AndAlso Not lista.Contains(Tr.TransformaInteger(codigo)) Then lista.Add(Tr.TransformaInteger(codigo))
        Next
        Return lista
    End Function

    Public Function GetListaPrecosQuantidadeFromRegistroPesquisa(pesquisa As String) As List(Of String)
        Return GetListaCampo(pesquisa, 23)
    End Function

    Public Function GetListaFilhosFromRegistroPesquisa(pesquisa As String) As List(Of String)
        Return GetListaCampo(pesquisa, 24)
    End Function

#End Region

#Region "Precos"

    ''' <summary>
    ''' The unit price after the price tier for the quantity, the price mode (m_tipoPreco with
    ''' multiplicador), the client's cluster markup and group discount, or the promotion where it is
    ''' lower, times the quantity. "Consulte" when prices may not be shown.
    ''' </summary>
    Public Function MontaPreco(precoBase As String, quantidade As Double, multiplicador As Double, precoPromocional As String, item As MyStructItem) As String
        ' Returns before any calculation, so no figure is computed for a client who may not see
        ' prices.
        If Not PodeMostrarPreco() Then Return "Consulte"

        Dim preco As Decimal = Tr.TransformaCurrency(precoBase)

        Dim precoQuantidade As Decimal = ClassDados.GetPrecoQuantidade(item, quantidade)
        ' The tier price replaces the base price only when it is positive and lower.
        If precoQuantidade > 0 AndAlso precoQuantidade < preco Then preco = precoQuantidade

        ' The mode applies after the tier price. Any mode not listed leaves the price as it is.
        Select Case m_tipoPreco
            Case MyPreco.ValorLiquido
                preco = preco * (1 - PercentualDescontoPrecoLiquido / 100)
            Case MyPreco.ValorConsumidor
                ' A multiplicador of 0 or less is ignored in this mode, so the price never drops
                ' to zero here.
                If multiplicador > 0 Then preco = preco * CDec(multiplicador)
            Case MyPreco.ValorFixo
                ' In this mode multiplicador is a discount percentage: 100 with multiplicador 10
                ' gives 90.
                preco = preco * (1 - CDec(multiplicador) / 100)
        End Select

        ' The cluster markup applies after the mode: 100 with a 20 percent markup gives 120.
        If Cliente.PercentualAdicionalSobrePreco <> 0 Then preco = preco * (1 + Cliente.PercentualAdicionalSobrePreco / 100)

        Dim desconto As Decimal = 0
        ' A group missing from the dictionary leaves desconto at 0.
        If Cliente.ListaDescontoGrupo IsNot Nothing AndAlso item.Grupo IsNot Nothing Then Cliente.ListaDescontoGrupo.TryGetValue(item.Grupo, desconto)
        If Cliente.Limitadores IsNot Nothing Then
            For Each limitador As CamposLimitador In Cliente.Limitadores
                ' A limiter applies to the item by code, or to its whole group when the limiter's
                ' CodigoItem is 0.
                If limitador.CodigoItem = item.CodigoInterno OrElse (limitador.CodigoItem = 0 AndAlso limitador.Grupo = item.Grupo) Then
                    ' Math.Min caps the group discount at the limiter's percentage: a group
                    ' discount of 15 with a limiter of 10 gives 10. With no group discount,
                    ' desconto stays at 0.
                    desconto = Math.Min(desconto, limitador.Percentual)
                End If
            Next
        End If
        ' Continuing the example, 120 with a 10 percent discount gives 108.
        If desconto <> 0 Then preco = preco * (1 - desconto / 100)

        ' The promotional price is a final price: it replaces the client's price only when lower, so
        ' the callers that drop a promotion above that price get lines that add up.
        ' GetPrecoPromocional hands the best tier price as the promotion, for display; the tier of
        ' this quantity is applied above, so only the item's own promotion counts here.
        Dim promocao As Decimal = Tr.TransformaCurrency(precoPromocional)
        ' Worked numbers: a passed promotion of 8.00 with item.PrecoProm 9.00 gives 9.00. An item
        ' whose own PrecoProm is 0 drops the promotion entirely.
        If promocao > 0 Then promocao = If(item.PrecoProm > 0, Math.Max(promocao, item.PrecoProm), 0D)
        ' The promotion needs both the global and the client's flag, and it replaces the price
        ' only when lower.
        If TemPromocoes AndAlso Cliente.TemPromocao AndAlso promocao > 0 AndAlso promocao < preco Then preco = promocao

        ' The unit price is rounded before the quantity multiplies it, so each line equals the
        ' rounded unit times the quantity. Decimal rounding goes to even: a unit of 10.125 becomes
        ' 10.12, and 3 units give 30.36.
        Return Tr.FormatMoney(Math.Round(preco, 2) * CDec(quantidade), False, 2)
    End Function

    ''' <summary>
    ''' False when the installation shows no prices, without a valid login, or when the client's
    ''' entry hides them.
    ''' </summary>
    Public Function PodeMostrarPreco() As Boolean
        ' This installation mode hides prices even from a valid login.
        If P0232_InstalacaoCatalogo = SegurancaCatalogo.ConsultaLiberadaSemPrecos Then Return False
        Return Cliente.UserOK AndAlso Cliente.ExibePreco
    End Function

    Public Function ExibirColunaSaldo() As Boolean
        ' Both the global flag and the client's option must allow the stock column.
        Return TemVisualizacaoSaldo AndAlso Cliente.OpcaoSaldoCliente <> TipoVisualizacaoSaldo.NuncaMostrarSaldo
    End Function

    ''' <summary>
    ''' A number with "." as decimal point ("25.90") in the pt-BR form TransformaCurrency reads
    ''' ("25,90"). Text that already has a comma is left as it is.
    ''' </summary>
    Public Function Trocaps_Catalogo(valor As String) As String
        If String.IsNullOrEmpty(valor) Then Return ""
        valor = valor.Trim()
        ' Text with a comma is taken as already in the comma form: "1.234,56" is left alone.
        ' "25.90" becomes "25,90", and "1.234" becomes "1,234".
        If valor.Contains(",") Then Return valor
        Return valor.Replace(".", ",")
    End Function

    ''' <summary>
    ''' yyyyMMdd to dd/MM/yyyy; "" when empty or not a date.
    ''' </summary>
    Public Function EdData(data As String) As String
        Dim resultado As Date
        If String.IsNullOrWhiteSpace(data) Then Return ""
        ' Only exactly eight digits in year-month-day order parse, and the invariant culture fixes
        ' the output. Text with separators fails and gives "".
        If Not Date.TryParseExact(data.Trim(), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, resultado) Then Return ""
        Return resultado.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Servidor"

    Public Shared Function GetListaProvedores() As List(Of OpcaoProvedor)
        ' This order is the fallback order used by GetMD5Web, TryDownloadPictureCatalogo and
        ' ObterIpRestRedundante.
        Return New List(Of OpcaoProvedor) From {OpcaoProvedor.HostGator, OpcaoProvedor.HttpsWebLocaweb, OpcaoProvedor.HttpAlternativoLocaweb}
    End Function

    Public Shared Function GetPrefixoHttpWebCatalogo(opcao As OpcaoProvedor) As String
        Select Case opcao
            Case OpcaoProvedor.HttpsWebLocaweb
                Return PrefixoHttpsWebLocaweb
            Case OpcaoProvedor.HttpAlternativoLocaweb
                Return PrefixoHttpAlternativoLocaweb
            ' Any value not listed above gets this prefix.
            Case Else
                Return PrefixoHttpHostGator
        End Select
    End Function

    Private Function GetUrlPastaFilial(opcao As OpcaoProvedor, siglaFilial As String) As String
        ' An empty branch means the client's own branch.
        If String.IsNullOrEmpty(siglaFilial) Then siglaFilial = SIGLA_FILIAL
        Return GetPrefixoHttpWebCatalogo(opcao) & "/catalogo/" & ID_EMPRESA & "/" & siglaFilial
    End Function

    Public Function GetUrl_Itens_Web(opcao As OpcaoProvedor, siglaFilial As String) As String
        Return GetUrlPastaFilial(opcao, siglaFilial) & "/" & ArquivoItens2
    End Function

    Public Function GetUrl_Saldos_Web(opcao As OpcaoProvedor, siglaFilial As String) As String
        Return GetUrlPastaFilial(opcao, siglaFilial) & "/" & ArquivoSaldos
    End Function

    ''' <summary>
    ''' The first 32-digit hexadecimal answer of the providers for the given file, else "".
    ''' </summary>
    Private Function GetMD5Web(caminhoArquivo As String) As String
        For Each opcao As OpcaoProvedor In GetListaProvedores()
            ' Always passes an empty branch, so the hash is read from the client's own branch
            ' folder.
            Dim md5 As String = GetMD5Link(GetUrlPastaFilial(opcao, "") & caminhoArquivo)
            If md5 <> "" Then Return md5
        Next
        Return ""
    End Function

    Private Function GetMD5Link(link As String) As String
        Try
            Dim md5 As String = ClassDados.GetConteudoDatacenter(link)
            ' Only a body that is exactly 32 hex characters after trimming counts, so an empty
            ' body or an error page leads on to the next provider. A match is returned
            ' lower-cased.
            If md5 IsNot Nothing AndAlso Text.RegularExpressions.Regex.IsMatch(md5.Trim(), "^[0-9a-fA-F]{32}$") Then Return md5.Trim().ToLowerInvariant()
        Catch ex As Exception
            GravaMensagemLogCataloto("GetMD5Link " & link & " -> " & ex.Message)
        End Try
        Return ""
    End Function

    Public Function GetMD5_Saldos_Web() As String
        Return GetMD5Web("/" & ArquivoSaldos)
    End Function

    Public Function GetMD5_InformacoesFilial_Web() As String
        Return GetMD5Web("/" & ArquivoInformacoesFilial2)
    End Function

    Public Function GetMD5_Precos_Web() As String
        ' The per-client price file is looked up under Files, named by the client code.
        Return GetMD5Web("/Files/" & Cliente.CodigoCliente & ".dll")
    End Function

    Public Function GetMD5_Versao_Web(link As String) As String
        ' The hash is read from the same link with its extension changed to .dll: ".../pacote.zip"
        ' becomes ".../pacote.dll".
        Return GetMD5Link(IO.Path.ChangeExtension(link, ".dll"))
    End Function

    ''' <summary>
    ''' A Thread runs once: a new one is handed out when the previous one has ended.
    ''' </summary>
    Private Function GetThread(ByRef thread As Threading.Thread, rotina As Threading.ThreadStart) As Threading.Thread
        ' A .NET Thread cannot be started twice, so a new one is made only when none exists or the
        ' Stopped bit of the flags value is set. An unstarted or running Thread is returned as is,
        ' and calling Start on a running one throws.
        If thread Is Nothing OrElse (thread.ThreadState And Threading.ThreadState.Stopped) <> 0 Then
            thread = New Threading.Thread(rotina)
            ' A background thread does not keep the process alive, which matters for the endless
            ' loop of EnviaContador.
            thread.IsBackground = True
        End If
        Return thread
    End Function

    Public ReadOnly Property ThreadAtualizaDadosCatalogo As Threading.Thread
        Get
            Return GetThread(m_ThreadAtualizaDadosCatalogo, AddressOf ThreadAtualizaItensAndGruposForcado)
        End Get
    End Property

    Public ReadOnly Property ThreadAtualizaSaldos As Threading.Thread
        Get
            Return GetThread(m_ThreadAtualizaSaldos, AddressOf ClassDados.AtualizaAutomaticamenteTodosSaldos)
        End Get
    End Property

    Public ReadOnly Property ThreadAtualizaVersaoCatalogo As Threading.Thread
        Get
            Return GetThread(m_ThreadAtualizaVersaoCatalogo, Sub() ClassDados.AtualizaVersao(Nothing))
        End Get
    End Property

    Public ReadOnly Property ThreadContador As Threading.Thread
        Get
            Return GetThread(m_ThreadContador, AddressOf EnviaContador)
        End Get
    End Property

    Public Sub ThreadAtualizaItensAndGruposForcado()
        Try
            ' The flag is set for the whole update and cleared in Finally, so it is reset even
            ' when the update throws.
            EstaAtualizandoCatalogo = True
            ' A False result is only logged. The caller of the thread gets no result back.
            If Not ClassDados.AtualizaItensAndGrupo(Nothing, Nothing, True) Then GravaMensagemLogCataloto("Atualizacao do catalogo nao concluida")
        Catch ex As Exception
            GravaMensagemLogCataloto("ThreadAtualizaItensAndGruposForcado -> " & ex.Message)
        Finally
            EstaAtualizandoCatalogo = False
        End Try
    End Sub

    ''' <summary>
    ''' After a login: refreshes the group file (client list) and reloads what the splash screen loads
    ''' for the client, so the representative, televendas, titles and cluster markup are the new
    ''' client's.
    ''' </summary>
    Public Sub ThreadAtualizaUsuariosForcado()
        Try
            ' The group file is refreshed first, so the reload below reads the new client list.
            ClassDados.AtualizaGrupo(Nothing, Nothing, True)
            RecarregaDadosDoCliente()
        Catch ex As Exception
            GravaMensagemLogCataloto("ThreadAtualizaUsuariosForcado -> " & ex.Message)
        End Try
    End Sub

    Private Sub RecarregaDadosDoCliente()
        Try
            ClassDados.CarregaVendedores()
            ' Televendas, the titles and the markup are reset before each load, so none of the
            ' previous client's values remain when the load finds nothing.
            Televendas = New StructRepresentanteTelevendas
            ClassDados.CarregaTelevendas()
            ListaTitulos.Clear()
            ClassDados.CarregaTitulos()
            Cliente.PercentualAdicionalSobrePreco = 0
            ClassDados.CarregaTabelaCluster()
        Catch ex As Exception
            GravaMensagemLogCataloto("RecarregaDadosDoCliente -> " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Installs the data files the user put by hand in the Download folder of the program over the
    ''' local ones.
    ''' </summary>
    Public Sub SubstitiuArquivosDownloadManual(exibeMensagem As Boolean)
        Dim pasta As String = IO.Path.Combine(Tr.GetPath(), PastaDownloadManual)
        ' Without the folder nothing is done and no message is shown.
        If Not IO.Directory.Exists(pasta) Then Exit Sub
        Dim instalados As Integer = 0
        ' Only these four file names are picked up. Any other file in the folder is left alone.
        For Each nomeArquivo As String In {ArquivoGrupo2, ArquivoItens2, ArquivoSaldos, ArquivoInformacoesFilial2}
            Dim origem As String = IO.Path.Combine(pasta, nomeArquivo)
            If Not IO.File.Exists(origem) Then Continue For
            Try
                ' The source is deleted only after the copy succeeded, so a failed copy leaves the
                ' file in place for the next run. Each file succeeds or fails on its own.
                IO.File.Copy(origem, IO.Path.Combine(Tr.GetPath(), nomeArquivo), True)
                IO.File.Delete(origem)
                instalados += 1
            Catch ex As Exception
                GravaMensagemLogCataloto("SubstitiuArquivosDownloadManual " & nomeArquivo & " -> " & ex.Message)
            End Try
        Next
        ' The count covers only the files actually installed.
        If exibeMensagem AndAlso instalados > 0 Then FgMsgBoxVB(instalados & " arquivo(s) do catálogo atualizado(s)", "Atenção")
    End Sub

    Public Sub RemoveArquivoOLD()
        Try
            ' Only the top folder is searched. A file that cannot be deleted is logged and the
            ' loop continues.
            For Each arquivo As String In IO.Directory.GetFiles(Tr.GetPath(), "*.old", IO.SearchOption.TopDirectoryOnly)
                Try
                    IO.File.Delete(arquivo)
                Catch ex As Exception
                    GravaMensagemLogCataloto("RemoveArquivoOLD " & arquivo & " -> " & ex.Message)
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The searches not sent yet are kept in the settings store, so a reload of the settings or the
    ''' end of the program loses none: the next send carries them.
    ''' </summary>
    Public Sub InicializaBufferContador()
        SyncLock TravaContador
            ' A missing setting reads as "0", so the counter starts at zero.
            m_NumeroConsultas = Tr.TransformaInteger(CarregaConfiguracao("CONTADOR_CONSULTAS", "0"))
        End SyncLock
    End Sub

    Public Sub IncrementaContador()
        SyncLock TravaContador
            m_NumeroConsultas += 1
            ' The count is persisted on every increment, so an abrupt exit loses no search.
            SalvaConfiguracao("CONTADOR_CONSULTAS", m_NumeroConsultas.ToString)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Sends the searches counted so far with the viewed-items history, then again at every
    ''' interval while the program runs.
    ''' </summary>
    Private Sub EnviaContador()
        ' Loops for as long as the process runs. Only process exit ends it, which the background
        ' flag allows.
        Do
            Try
                Dim consultas As Integer
                SyncLock TravaContador
                    ' A snapshot is taken under the lock, and the network call runs outside it, so
                    ' IncrementaContador is not blocked while sending.
                    consultas = m_NumeroConsultas
                End SyncLock
                Dim drive As String = IO.Path.GetPathRoot(Tr.GetPath())
                ClassDados.SalvaClienteCatalogoEletronico(Cliente.CodigoCliente, DriveSerialNumberNew(drive), ID_EMPRESA, Environment.MachineName, Tr.GetVersion(False), consultas)
                SyncLock TravaContador
                    ' Subtracting the snapshot, not zeroing, keeps searches counted during the
                    ' send: with 5 sent and 2 more counted meanwhile, 7 − 5 leaves 2. If the send
                    ' throws, nothing is subtracted and the same count goes out next time.
                    m_NumeroConsultas -= consultas
                    SalvaConfiguracao("CONTADOR_CONSULTAS", m_NumeroConsultas.ToString)
                End SyncLock

                ' A local copy keeps m_Pedido from changing between the test and its use.
                Dim pedido As ClassPedido = m_Pedido
                If pedido IsNot Nothing Then
                    Dim historico As String = pedido.LeConteudoHistoricoConsultas()
                    ' The history file is deleted only when the server reports that it stored the
                    ' history.
                    If Not String.IsNullOrEmpty(historico) AndAlso ClassDados.SalvaHistoricoCatalogoEletronico(Cliente.CodigoCliente, ID_EMPRESA, historico) Then
                        IO.File.Delete(IO.Path.Combine(Tr.GetPath(), HistoricoConsultas))
                    End If
                End If
            Catch ex As Exception
                GravaMensagemLogCataloto("EnviaContador -> " & ex.Message)
            End Try
            ' The sleep also follows a failed pass, so retries come at the same interval.
            Threading.Thread.Sleep(TimeSpan.FromMinutes(IntervaloContadorMinutos))
        Loop
    End Sub

    Public Function ValidaLoginWeb(codigoCliente As Integer, senha As String, ByRef mensagemErro As String) As Boolean
        Try
            ' A rejection by the server returns False and leaves mensagemErro untouched.
            If Not ClassDados.ValidaLoginUsuario(ID_EMPRESA, codigoCliente, senha) Then Return False
            ' Accepted by the server: the users refresh brings the client's entry, the local login
            ' then holds the client's profile, and what depends on it is reloaded, as for a local login.
            ClassDados.AtualizaGrupo(Nothing, Nothing, True)
            ' The result of the local login does not change the True returned, because the server
            ' has already accepted the login.
            If ClassDados.ValidaLogin(codigoCliente.ToString, senha) Then RecarregaDadosDoCliente()
            Return True
        Catch ex As Exception
            ' Only an exception fills mensagemErro.
            mensagemErro = ex.Message
            Return False
        End Try
    End Function

#End Region

#Region "Imagens, arquivos e links"

    Private Function GetDiretorioImagens(numeroImagem As Integer) As String
        Select Case numeroImagem
            Case 2 : Return Imagem.DiretorioImagens2
            Case 3 : Return Imagem.DiretorioImagens3
            ' Any photo number other than 2 or 3 uses the first folder.
            Case Else : Return Imagem.DiretorioImagens1
        End Select
    End Function

    ''' <summary>
    ''' Gets the photo from the image service, encrypts it as the local image files are and saves it
    ''' as &lt;codigo&gt;.dlz in the folder of that photo number.
    ''' </summary>
    Public Function TryDownloadPictureCatalogoFromSQLite(codigoItem As String, numeroImagem As Integer) As ResultDownloadPicture
        Try
            Dim retorno As ResultDownloadPicture = FazDownloadImagemComRest(codigoItem, numeroImagem, ClassDados.GetGrupoDoItem(codigoItem))
            If Not retorno.DeuCerto Then Return New ResultDownloadPicture
            ' The Base64 text is decoded to the plain image bytes and then encrypted with the
            ' resource key before saving.
            Dim bytes As Byte() = Tr.CriptografaComoByte(Convert.FromBase64String(retorno.PathArquivoDownload), My.Resources.AESPwd2)
            ' A result under 1000 bytes counts as a failure, and nothing is written.
            If bytes Is Nothing OrElse bytes.Length < 1000 Then Return New ResultDownloadPicture
            Dim diretorio As String = GetDiretorioImagens(numeroImagem)
            If Not IO.Directory.Exists(diretorio) Then IO.Directory.CreateDirectory(diretorio)
            Dim arquivo As String = IO.Path.Combine(diretorio, codigoItem & ".dlz")
            ' An existing file for the item is overwritten.
            IO.File.WriteAllBytes(arquivo, bytes)
            Return New ResultDownloadPicture With {.DeuCerto = True, .PathArquivoDownload = arquivo}
        Catch ex As Exception
            GravaMensagemLogCataloto("TryDownloadPictureCatalogoFromSQLite " & codigoItem & " -> " & ex.Message)
            Return New ResultDownloadPicture
        End Try
    End Function

    ''' <summary>
    ''' PathArquivoDownload carries the Base64 of the plain image bytes the image service returns.
    ''' </summary>
    Public Function FazDownloadImagemComRest(codigoItem As String, numeroImagem As Integer, grupo As String) As ResultDownloadPicture
        Try
            Dim ip As String = ObterIpRestRedundante()
            If String.IsNullOrEmpty(ip) Then Return New ResultDownloadPicture
            ' Each query value is escaped, and a Nothing group is sent as an empty value.
            Dim url As String = String.Format("http://{0}:{1}/api/Imagem?empresa={2}&codigo={3}&numero={4}&grupo={5}", ip, PortaServicoRest,
                                              Uri.EscapeDataString(ID_EMPRESA), Uri.EscapeDataString(codigoItem), numeroImagem, Uri.EscapeDataString(If(grupo, "")))
            Using cliente As New Net.WebClient
                cliente.Headers.Add("Authorization", My.Resources.Token)
                cliente.Proxy = ClassFtp.GetProxy()
                ' Surrounding quotes are trimmed, since the body may come back as a quoted string.
                Dim conteudo As String = cliente.DownloadString(url).Trim().Trim(""""c)
                ' The text must pass IsBase64String and be non-empty, or the result is a failure.
                If Not ClassDados.IsBase64String(conteudo) OrElse conteudo = "" Then Return New ResultDownloadPicture
                Return New ResultDownloadPicture With {.DeuCerto = True, .PathArquivoDownload = conteudo}
            End Using
        Catch ex As Exception
            GravaMensagemLogCataloto("FazDownloadImagemComRest " & codigoItem & " -> " & ex.Message)
            Return New ResultDownloadPicture
        End Try
    End Function

    ''' <summary>
    ''' A picture kept on the server as an already encrypted image (e.g. the representative's
    ''' REPR&lt;n&gt;), saved in the first image folder. A local copy is kept unless atualiza is set.
    ''' </summary>
    Public Function TryDownloadPictureCatalogo(nomeImagem As String, atualiza As Boolean) As ResultDownloadPicture
        Try
            Dim arquivo As String = IO.Path.Combine(Imagem.DiretorioImagens1, nomeImagem & ".dlz")
            ' A local copy is returned without any network access unless atualiza is set.
            If Not atualiza AndAlso IO.File.Exists(arquivo) Then Return New ResultDownloadPicture With {.DeuCerto = True, .PathArquivoDownload = arquivo}
            For Each opcao As OpcaoProvedor In GetListaProvedores()
                ' Each provider is tried in turn at
                ' prefix/Catalogo/<ID_EMPRESA>/Imagens/<name>.doc.
                Dim url As String = GetPrefixoHttpWebCatalogo(opcao) & "/Catalogo/" & ID_EMPRESA & "/Imagens/" & nomeImagem & ".doc"
                Dim conteudo As String = ClassDados.GetConteudoBase64CompactadoDatacenter(url)
                If Not ClassDados.IsBase64String(conteudo) OrElse conteudo = "" Then Continue For
                Dim bytes As Byte() = Tr.UnzipAsBytes(Convert.FromBase64String(conteudo))
                ' An empty or short unzipped result moves on to the next provider instead of
                ' failing.
                If bytes Is Nothing OrElse bytes.Length < 1000 Then Continue For
                If Not IO.Directory.Exists(Imagem.DiretorioImagens1) Then IO.Directory.CreateDirectory(Imagem.DiretorioImagens1)
                IO.File.WriteAllBytes(arquivo, bytes)
                Return New ResultDownloadPicture With {.DeuCerto = True, .PathArquivoDownload = arquivo}
            Next
        Catch ex As Exception
            GravaMensagemLogCataloto("TryDownloadPictureCatalogo " & nomeImagem & " -> " & ex.Message)
        End Try
        Return New ResultDownloadPicture
    End Function

    ''' <summary>
    ''' The host of the REST services (no scheme): the host of the first provider.
    ''' </summary>
    Public Function ObterIpRestRedundante() As String
        For Each opcao As OpcaoProvedor In GetListaProvedores()
            Dim endereco As Uri = Nothing
            ' Only an absolute http prefix qualifies, so an https prefix is passed over. When no
            ' prefix qualifies, the result is "", which FazDownloadImagemComRest treats as
            ' failure.
            If Uri.TryCreate(GetPrefixoHttpWebCatalogo(opcao), UriKind.Absolute, endereco) AndAlso endereco.Scheme = Uri.UriSchemeHttp Then Return endereco.Host
        Next
        Return ""
    End Function

    Public Function SalvaArquivoBase64(conteudoBase64 As String, nomeArquivo As String) As RetornoSalvaArquivo64
        If String.IsNullOrEmpty(conteudoBase64) OrElse Not ClassDados.IsBase64String(conteudoBase64) Then
            Return New RetornoSalvaArquivo64 With {.MensagemErro = "Não foi possível obter o arquivo " & nomeArquivo & " do servidor"}
        End If
        Try
            ' The file goes to the temp folder under the given name, overwriting any file already
            ' there.
            Dim caminho As String = IO.Path.Combine(IO.Path.GetTempPath(), nomeArquivo)
            IO.File.WriteAllBytes(caminho, Convert.FromBase64String(conteudoBase64))
            Return New RetornoSalvaArquivo64 With {.DeuCerto = True, .NomeArquivo = caminho}
        Catch ex As Exception
            Return New RetornoSalvaArquivo64 With {.MensagemErro = ex.Message}
        End Try
    End Function

    Public Sub CarregaPictureboxFromStream(ByRef pictureBox As PictureBox, imagemBase64 As String)
        Try
            Dim bytes As Byte() = Convert.FromBase64String(imagemBase64)
            Using ms As New IO.MemoryStream(bytes)
                ' Image.FromStream needs its stream to stay open, so a Bitmap copy is taken before
                ' Using disposes the stream.
                pictureBox.Image = New Bitmap(Image.FromStream(ms))
            End Using
        Catch ex As Exception
            GravaMensagemLogCataloto("CarregaPictureboxFromStream -> " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The distributor's logo, or the default picture when there is none or imagemPadrao is set.
    ''' </summary>
    Public Sub CarregaLogotipoCliente(ByRef pictureBox As PictureBox, imagemPadrao As Boolean)
        ' The default picture is set first, so it stays whenever CarregaLogotipoStream loads
        ' nothing.
        pictureBox.Image = My.Resources.picture_no_pic_cliente
        If Not imagemPadrao Then ClassDados.CarregaLogotipoStream(pictureBox)
    End Sub

    ''' <summary>
    ''' Module1.HashItensOcultos from the hidden-items file (zipped "cod;cod;").
    ''' </summary>
    Public Sub MontaHashItensOcultos()
        ' A new set is created before reading, so a missing or unreadable file leaves an empty set
        ' rather than the previous one.
        HashItensOcultos = New HashSet(Of String)
        Try
            Dim caminho As String = GetCaminhoArquivoItensOcultos()
            If Not IO.File.Exists(caminho) Then Exit Sub
            For Each codigo As String In Tr.Split(Tr.Unzip(IO.File.ReadAllBytes(caminho)), ";")
                If Not String.IsNullOrWhiteSpace(codigo) Then HashItensOcultos.Add(codigo.Trim())
            Next
        Catch ex As Exception
            GravaMensagemLogCataloto("MontaHashItensOcultos -> " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The volume serial of the drive; where the system gives none, a serial made from this
    ''' machine's name and the drive.
    ''' </summary>
    Public Function DriveSerialNumberNew(drive As String) As String
        Dim serial As String = DriveSerialNumber(drive)
        ' An empty or "0" serial is replaced by the first 8 characters of a hash of the machine
        ' name and the drive, so the value stays the same on the same machine.
        If String.IsNullOrEmpty(serial) OrElse serial = "0" Then serial = Tr.GeraHashMD5(Environment.MachineName & drive).Substring(0, 8)
        Return serial.ToUpperInvariant()
    End Function

    ''' <summary>
    ''' Opens the WhatsApp link of the number: digits only, with the country code 55 when missing.
    ''' </summary>
    Public Sub AcionaWhats(telefone As String)
        If String.IsNullOrWhiteSpace(telefone) Then Exit Sub
        Dim numero As String = Tr.GetSomenteNumeros(telefone)
        If numero = "" Then Exit Sub
        ' A number of 11 digits or fewer gets 55 in front, so an 11-digit mobile number becomes 13
        ' digits. A 13-digit number is left as is.
        If numero.Length <= 11 Then numero = "55" & numero
        Try
            ' UseShellExecute hands the link to the system's default handler for the URL.
            Process.Start(New ProcessStartInfo("https://api.whatsapp.com/send?phone=" & numero) With {.UseShellExecute = True})
        Catch ex As Exception
            GravaMensagemLogCataloto("AcionaWhats -> " & ex.Message)
        End Try
    End Sub

    Public Sub FinalizaProjeto()
        Tr.FinalizaProjeto()
    End Sub

#End Region

End Class
