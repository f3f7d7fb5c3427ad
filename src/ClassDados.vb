' Builds the data a catalogue screen shows from the shared item dictionary
' Module1.ListaObjetosItem: single-item lookups, the group or line list, and the filtered item
' grid with prices, promotions, stock and tax columns. CreateDataSource_Itens packs the search
' filters into the shared ObjPesquisa, walks every item, skips those PrecisaPularPesquisa rejects,
' and hands each survivor's code to AdicionaItemDataTable, which applies markup, multiplier, stock
' and promotion rules to fill one row. Shared fields such as HashPesquisaMatch, FiguraBranco and
' FiguraComponente are set at the start of each search and read while rows are built. Rotating
' status messages cycle through up to four texts, and a per-instance set of manufacturer names
' feeds progress messages during synchronisation.
Option Explicit On
Option Strict Off

Imports System.Globalization

Partial Public Class ClassDados
    ''' <summary>
    ''' Manufacturer names waiting to be shown; CriaGruposMensagem fills it and SorteiaGrupoMensagem
    ''' removes one name per call.
    ''' </summary>
    Private ListaSorteio As New HashSet(Of String)

    ''PROPRIEDADES PUBLICAS CLASSE 
    Public Shared ReadOnly Property GetSiglaMatriz() As String
        Get
            Return m_SiglaMatriz
        End Get
    End Property


    ''' <summary>
    ''' When empty, the rotation in TrocaMensagensRotativas skips the fourth slot and goes from the
    ''' third message straight back to the first.
    ''' </summary>
    Shared m_MensagemRotativa4 As String
    ''' <summary>
    ''' Cleared on every message change in TrocaMensagensRotativas.
    ''' </summary>
    Shared m_EspacosMensagemRotativa As String

#Region "DADOS SYNC"
    Public Shared m_DataSync As String
    Public Shared m_TodasSiglasFiliais As String
    Public Shared m_ListaTodasSiglasFiliais As List(Of String)
#End Region

#Region "IMPORTA NOVA TABELA_PRECO"
    ''' <summary>
    ''' Not read in this file's shown members.
    ''' </summary>
    Private Shared m_ACAO_CLI_INATIVOS As EnumAcaoInativos
    ''' <summary>
    ''' Read in AdicionaItemDataTable: with DeixarSemPreco, an item whose stock text is empty gets
    ''' no price and no promotion from PrecoProm.
    ''' </summary>
    Private Shared m_ACAO_SEM_SALDO As EnumAcaoSemSaldo
#End Region


    Public Shared m_ColunasGridConsulta As ColunasGridConsulta
    Private Shared m_Grupo As String
    Private Shared m_CodigoInterno As String

    ''' <summary>
    ''' Holds the current search criteria for the whole item loop; PrecisaPularPesquisa receives
    ''' only the item's search record.
    ''' </summary>
    Private Shared ObjPesquisa As MyStructPularPesquisa
    ''' <summary>
    ''' Icons put in ICONE_COMPONENTE; CreateDataSource_Itens replaces them on each call before any
    ''' row is built.
    ''' </summary>
    Private Shared FiguraBranco, FiguraComponente As Drawing.Image

    ''' <summary>
    ''' Instance property over a shared field, so every instance sees the value last set by
    ''' SetGrupoCodigo.
    ''' </summary>
    Public ReadOnly Property Grupo() As String
        Get
            Return m_Grupo
        End Get
    End Property
    Public Shared ReadOnly Property Codigo() As String
        Get
            Return m_CodigoInterno
        End Get
    End Property
    ''' <summary>
    ''' Sets the shared pair read back through Grupo and Codigo; both calls overwrite whatever a
    ''' previous caller stored.
    ''' </summary>
    Public Shared Sub SetGrupoCodigo(grupo As String, codigoItem As String)
        m_Grupo = grupo
        m_CodigoInterno = codigoItem
    End Sub
    ''' <summary>
    ''' Fills the ByRef outputs from the item dictionary. When the code is empty, not all digits, or
    ''' not found, it exits early and every output keeps the caller's value.
    ''' </summary>
    Public Shared Sub SAI_DO_COD_ITEM(ByRef codigo As String, ByRef nome As String, ByRef grupo As String,
                                     ByRef unidade As String, ByRef multV As String,
                                     ByRef mva As String,
                                     ByRef pBruto As String, ByRef pPromo As String,
                                     ByRef refAcesso As String,
                                     ByRef imagemInformada As String)
        If String.IsNullOrEmpty(codigo) Then Exit Sub
        If Not Tr.TemSomenteNumeros(codigo) Then Exit Sub
        ' Safe to convert here because the line above accepted only digit-only text.
        Dim codigoInterno As Integer = CInt(codigo)
        Dim StrucItem As New CatalogoClass.MyStructItem
        If Not Module1.ListaObjetosItem.TryGetValue(codigoInterno, StrucItem) Then
            Exit Sub
        Else
            codigo = StrucItem.CodigoInterno.ToString
            nome = StrucItem.Nome
            ' The same grupo output holds either the product line or the group, matching the
            ' choice CreateDataSource_Grupos makes for its list.
            If Module1.MostraLinhaNoLugarDoGrupo Then
                grupo = StrucItem.Linha
            Else
                grupo = StrucItem.Grupo
            End If
            unidade = StrucItem.Unidade
            mva = Tr.TransformaString(StrucItem.PercMVA)
            multV = Tr.TransformaString(StrucItem.QuantidadeEmbalagemVenda)
            ' When prices may not be shown, the gross price becomes the text "Consulte" and the
            ' promotion is blanked instead of showing numbers.
            If Not Module1.Cat.PodeMostrarPreco() Then
                pBruto = "Consulte"
                pPromo = ""
            Else
                pBruto = Tr.TransformaString(StrucItem.PrecoAtacado)
                pPromo = Tr.TransformaString(StrucItem.PrecoProm)
            End If
            refAcesso = StrucItem.RefAcesso
            ' Always cleared; no image name is taken from the item.
            imagemInformada = ""
        End If
    End Sub
    ''' <summary>
    ''' Returns the element two positions after the first element containing "&lt;E&gt;". An
    ''' "&lt;E&gt;" in the last element gives "", and any index past the end throws into the Catch,
    ''' which also yields "". Example: {"A","B&lt;E&gt;","C","D"} stops at index 1 and returns "D".
    ''' </summary>
    Public Shared Function DesmontaReferenciaAcesso(vetor() As String) As String
        'codigo comum#<E>#codigo acesso #<E>#codigo espec#<E>#
        Try
            Dim i As Integer
            For i = 0 To vetor.Length - 1
                If vetor(i).Contains("<E>") Then
                    Exit For
                End If
            Next
            If i = vetor.Length - 1 Then
                Return ""
            Else
                Return vetor(i + 2)
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Splits on "&lt;ALT&gt;" and drops the first piece. Example:
    ''' "123&lt;ALT&gt;456&lt;ALT&gt;789" gives {"456","789"}; text without the separator gives an
    ''' empty list.
    ''' </summary>
    Public Shared Function DesmontaCOD_ALT(conteudo As String) As List(Of String)
        'se nao tiver itens alternativos, retornar lista vazia
        Dim vetor() As String = Tr.Split(conteudo, "<ALT>")
        If vetor.Length = 1 Then Return New List(Of String)
        Dim MeuRetorno As New List(Of String)
        For i As Integer = 1 To vetor.Length - 1
            MeuRetorno.Add(vetor(i))
        Next
        vetor = Nothing
        Return MeuRetorno
    End Function
#Region "Propriedades"

    Public Shared ReadOnly Property NomeEmpresa() As String
        Get
            Return m_NomeEmpresa
        End Get
    End Property

    Public ReadOnly Property RazaoSocial() As String
        Get
            Return m_RazaoSocial
        End Get
    End Property

    Public Shared ReadOnly Property Telefone() As String
        Get
            Return m_Telefone
        End Get
    End Property

    Public Shared ReadOnly Property Email() As String
        Get
            Return m_Email
        End Get
    End Property

    Public Shared ReadOnly Property Homepage() As String
        Get
            Return m_Web
        End Get
    End Property

    Public Shared ReadOnly Property OpcaoPrecoDefault() As String
        Get
            Return m_Preco_default
        End Get
    End Property

    Public Shared ReadOnly Property TemPrecoBruto() As Boolean
        Get
            Return m_TemPrecoBruto
        End Get
    End Property

    Public Shared ReadOnly Property TemPrecoLiquido() As Boolean
        Get
            Return m_TemPrecoLiquido
        End Get
    End Property

    Public Shared ReadOnly Property TemPrecoConsumidor() As Boolean
        Get
            Return m_TemPrecoConsumidor
        End Get
    End Property

#Region "Mensagem Rotativa"

    ''' <summary>
    ''' Never returns Nothing; the text "PECAS" is shown as "PEÇAS" on every read.
    ''' </summary>
    Public Shared ReadOnly Property MensagemRotativa() As String
        Get
            If m_MensagemRotativa Is Nothing Then
                Return ""
            Else
                Return m_MensagemRotativa.Replace("PECAS", "PEÇAS")
            End If
        End Get
    End Property

    ''' <summary>
    ''' Instance property over a shared field.
    ''' </summary>
    Public ReadOnly Property CorFundo() As Color
        Get
            Return m_CorFundo
        End Get
    End Property

    Public Shared Property EspacosMensagemRotativa() As String
        Get
            Return m_EspacosMensagemRotativa
        End Get
        Set(value As String)
            m_EspacosMensagemRotativa = value
        End Set
    End Property

    ''' <summary>
    ''' Advances a rotation slot 1→2→3→(4)→1, showing the message of the slot being left. Example:
    ''' at index 3 with an empty fourth message it shows message 3 and sets index 1. Index 0 is
    ''' treated like 1, and any other value only resets to 1 without changing the current message.
    ''' </summary>
    Public Shared Sub TrocaMensagensRotativas()
        Select Case IndiceMensagemAtual
            Case 0, 1
                m_MensagemRotativa = m_MensagemRotativa1
                IndiceMensagemAtual = 2
            Case 2
                m_MensagemRotativa = m_MensagemRotativa2
                IndiceMensagemAtual = 3
            Case 3
                m_MensagemRotativa = m_MensagemRotativa3
                If String.IsNullOrEmpty(m_MensagemRotativa4) Then
                    IndiceMensagemAtual = 1
                Else
                    IndiceMensagemAtual = 4
                End If
            Case 4
                m_MensagemRotativa = m_MensagemRotativa4
                IndiceMensagemAtual = 1
            Case Else
                IndiceMensagemAtual = 1
        End Select
        m_EspacosMensagemRotativa = ""
    End Sub
#End Region
#End Region

#Region "GRUPOS"
    ''' <summary>
    ''' Entries hold "sigla&lt;;&gt;nome"; entries without the separator are skipped wherever the
    ''' list is read.
    ''' </summary>
    Private Shared ReadOnly ListaGrupos As New List(Of String)
    ''' <summary>
    ''' Keys are "produto;linha" and values the line name, so one line appears under many keys.
    ''' </summary>
    Private Shared ReadOnly HashLinhas As New Dictionary(Of String, String)
    Public Class RetornoLinhas
        Public ListaSiglasLinhas As List(Of String)
        Public HashSiglaNome As Dictionary(Of String, String)
    End Class
    ''' <summary>
    ''' Reduces the product-to-line entries to one name per line code, keeping the first value met
    ''' for each code, and returns the codes sorted. Each key must contain ";" or registro(1)
    ''' throws.
    ''' </summary>
    Private Shared Function GetListaLinhas() As RetornoLinhas
        'produto;linha
        Dim hashSiglaNomeLinhas As New Dictionary(Of String, String)
        Dim mySiglas As New List(Of String)
        For Each kvp As KeyValuePair(Of String, String) In HashLinhas
            Dim registro() As String = Split(kvp.Key, ";")
            Dim siglaLinha As String = registro(1)
            If hashSiglaNomeLinhas.ContainsKey(siglaLinha) Then Continue For
            hashSiglaNomeLinhas.Add(siglaLinha, kvp.Value)
            mySiglas.Add(siglaLinha)
        Next
        mySiglas.Sort()
        Return New RetornoLinhas With {
            .ListaSiglasLinhas = mySiglas,
            .HashSiglaNome = hashSiglaNomeLinhas
        }
    End Function

    ''' <summary>
    ''' Expects the first two columns to be code and name, as both data sources here create them.
    ''' </summary>
    Private Shared Sub AdicionaConteudoDataTable(codigo As String, conteudo As String, ByRef dt As DataTable)
        Dim myRow As DataRow = dt.NewRow
        myRow.Item(0) = codigo
        myRow.Item(1) = conteudo
        dt.Rows.Add(myRow)
    End Sub
    ''' <summary>
    ''' Lists either product lines or groups, depending on MostraLinhaNoLugarDoGrupo, as a
    ''' CODIGO/NOME table. The leading blank row serves as a "no filter" choice, and since the table
    ''' is finally sorted by NOME its empty name sorts first.
    ''' </summary>
    Public Shared Function CreateDataSource_Grupos() As DataTable
        Using dt As New DataTable
            With dt
                .Locale = CultureInfo.GetCultureInfo("pt-BR")
                .Columns.Add(New DataColumn("CODIGO"))
                .Columns.Add(New DataColumn("NOME"))
                .BeginLoadData()
                AdicionaConteudoDataTable("", "", dt)
                If Module1.MostraLinhaNoLugarDoGrupo Then
                    'pass da sigla da linha
                    Dim retorno As RetornoLinhas = GetListaLinhas()
                    For Each siglaLinha As String In retorno.ListaSiglasLinhas
                        AdicionaConteudoDataTable(siglaLinha, retorno.HashSiglaNome.Item(siglaLinha), dt)
                    Next
                Else
                    'pass do grupo
                    ListaGrupos.Sort()
                    For Each registro As String In ListaGrupos
                        Dim subItem() As String = Tr.Split(registro, "<;>")
                        If subItem.Length = 1 Then Continue For

                        Dim siglaGrupo As String = subItem(0)

                        Try
                            ' Groups the current customer has hidden are left out. If the check
                            ' throws, the error is logged and shown, and the group is then still
                            ' added.
                            If Module1.Cliente.ListaGruposOcultos?.Contains(siglaGrupo) = True Then
                                Continue For
                            End If
                        Catch ex As Exception
                            Dim msg As String = "Falha ao montar a lista de fabricantes" + Environment.NewLine + ex.Message
                            Module1.Cat.GravaMensagemLogCataloto(msg)
                            MsgBox(msg)
                        End Try

                        Dim nomeGrupo As String = subItem(1)
                        AdicionaConteudoDataTable(siglaGrupo, nomeGrupo, dt)
                    Next
                End If
                .EndLoadData()
                ' DefaultView.ToTable copies the rows in NOME order, so the returned table is
                ' already sorted.
                .DefaultView.Sort = "NOME"
                Using dt1 As DataTable = dt.DefaultView.ToTable
                    Return dt1
                End Using
            End With
        End Using
    End Function
    ''' <summary>
    ''' Rebuilds the name set from ListaGrupos, keeping each manufacturer name once even when
    ''' several group codes share it.
    ''' </summary>
    Public Sub CriaGruposMensagem()
        ListaSorteio = New HashSet(Of String)
        Dim cont As Integer = ListaGrupos.Count - 1
        For Each s As String In ListaGrupos
            Dim sb() As String = Tr.Split(s, "<;>")
            If sb.Length = 1 Then Continue For
            Dim NomeFabricante As String = sb(1)
            If ListaSorteio.Contains(NomeFabricante) Then Continue For
            ListaSorteio.Add(NomeFabricante)
        Next
    End Sub

    ''' <summary>
    ''' Returns and removes one pending name per call; the set has no defined order. Returning right
    ''' after Remove ends the enumeration, so the set is not enumerated after it changes. With
    ''' nothing left, a fixed sync text is returned.
    ''' </summary>
    Public Function SorteiaGrupoMensagem() As String
        For Each s As String In ListaSorteio
            ListaSorteio.Remove(s)
            Return "Atualizando " & s
        Next
        Return "Sincronizando Bytes Recebidos..."
    End Function
#End Region

#Region "LISTA DE ITENS"

    Private Shared HashPesquisaMatch As HashSet(Of Integer) = New HashSet(Of Integer)
    ''' <summary>
    ''' Splits on spaces and drops blank pieces, so "  filtro  oleo " gives {"filtro","oleo"}; an
    ''' empty string gives an empty list.
    ''' </summary>
    Private Shared Function SeparaPalavras(textDescricao As String) As List(Of String)
        Dim MyList As New List(Of String)
        If textDescricao.Equals(String.Empty) Then Return MyList
        Dim vet() As String = Tr.Split(textDescricao, " ")
        For Each s As String In vet
            If String.IsNullOrWhiteSpace(s) Then Continue For
            MyList.Add(s.Trim)
        Next
        Return MyList
    End Function
    Private Shared Function TemMatch(camposPesquisa As CamposPesquisa) As Boolean
        Return False
    End Function
    Private Shared Function PrecisaPesquisarPorResultados(camposPesquisa As CamposPesquisa) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Builds the item grid for the given filters. Typed columns (Int32 code, Decimal prices,
    ''' DateTime price date) let the grid sort numerically and by date. Matched items, if any, go
    ''' first in their own table, followed by the regular rows; otherwise the rows are sorted by the
    ''' user's ordering option.
    ''' </summary>
    Public Shared Function CreateDataSource_Itens(camposFiltro As CamposPesquisa, myFiguraBranco As Image, myFiguraComponente As Image) As DataTable
        Using dt As New DataTable
            With dt
                .Locale = CultureInfo.GetCultureInfo("pt-BR")
                .Columns.Add(New DataColumn("GRUPO"))

                ' CODIGO is numeric only when the internal code is shown; user codes may hold
                ' letters and stay text.
                If OpcaoCodigoUsuario = MyOpcaoCodigo.CodigoInterno Then
                    .Columns.Add(New DataColumn("CODIGO", Type.GetType("System.Int32")))
                Else
                    .Columns.Add(New DataColumn("CODIGO"))
                End If

                .Columns.Add(New DataColumn("NOME"))
                .Columns.Add(New DataColumn("UNIDADE"))

                .Columns.Add(New DataColumn("PRECO", Type.GetType("System.Decimal")))
                .Columns.Add(New DataColumn("PROMOCAO", Type.GetType("System.Decimal")))

                .Columns.Add(New DataColumn("NCM"))
                .Columns.Add(New DataColumn("APLICACAO"))
                .Columns.Add(New DataColumn("PATH_IMAGEM"))
                .Columns.Add(New DataColumn("MVA"))
                .Columns.Add(New DataColumn("REF_ACESSO"))
                .Columns.Add(New DataColumn("EMBALAGEM_VENDA"))
                .Columns.Add(New DataColumn("PERC_IPI"))
                .Columns.Add(New DataColumn("BLOQ_PED"))
                .Columns.Add(New DataColumn("MOTIVO_BLOQ_PED"))
                .Columns.Add(New DataColumn("COD_INTERNO", Type.GetType("System.Int32")))
                .Columns.Add(New DataColumn("COMPONENTE"))
                .Columns.Add(New DataColumn("CHK_MOSTRA_ITEM", GetType(Boolean)))
                .Columns.Add(New DataColumn("ICONE_COMPONENTE", GetType(Object)))
                .Columns.Add(New DataColumn("SALDO"))
                .Columns.Add(New DataColumn("MATCH"))
                .Columns.Add(New DataColumn("DT_PRECO", Type.GetType("System.DateTime")))
                .Columns.Add(New DataColumn("SIGLA_LINHA"))
                .Columns.Add(New DataColumn("PERC_ST", Type.GetType("System.Decimal")))
                .Columns.Add(New DataColumn("CEST"))

                .BeginLoadData()
                ' Clone copies the column layout without rows, so match rows can be built with the
                ' same schema and merged later.
                Using dtMatch As DataTable = dt.Clone
                    'COMECAR FILTROS AQUI
                    FiguraBranco = myFiguraBranco
                    FiguraComponente = myFiguraComponente
                    Dim temGrupo As Boolean = True
                    Dim siglaGrupo As String = camposFiltro.grupo
                    If String.IsNullOrEmpty(siglaGrupo) Then temGrupo = False
                    ' Reset per search; AdicionaItemDataTable reads it to keep matched items out
                    ' of the regular pass.
                    HashPesquisaMatch = New HashSet(Of Integer)
                    'filtros bolean

                    Dim numKeys As Integer = ListaObjetosItem.Count - 1
                    Dim listaPalavrasPesquisa As List(Of String) = SeparaPalavras(camposFiltro.descricao)
                    Dim vetDescricao() As String = Nothing
                    If Not String.IsNullOrEmpty(camposFiltro.naoConter) Then
                        ' Accents are removed from the exclusion words before splitting on spaces;
                        ' the search words above are only split and trimmed.
                        Dim descricao As String = Tr.TiraAcento(camposFiltro.naoConter)
                        vetDescricao = Tr.Split(descricao, " ")
                    End If
                    Dim numPalavras As Integer = listaPalavrasPesquisa.Count
                    Dim numPalavrasExcessao As Integer = 0
                    If vetDescricao IsNot Nothing Then numPalavrasExcessao = vetDescricao.Length
                    Dim temFiltroCodigo As Boolean = False
                    If Not String.IsNullOrEmpty(camposFiltro.codigoItem) Then temFiltroCodigo = True
                    Dim BoolFiltroBloqueadosOpcao As Boolean = False
                    ' The hide-blocked-items setting is read only when the catalogue has blocked
                    ' items; otherwise it stays False.
                    If TemItensBloqueados Then
                        BoolFiltroBloqueadosOpcao = Cat.CarregaConfiguracaoBoolean("OCULTA_ITENS_BLOQUEADOS", False)
                    End If

                    ' A search with seven or more words stops here and returns the table with its
                    ' columns but no rows.
                    If numPalavras > 6 Then
                        Module1.FgMsgBoxVB("O numero máximo de palavras na pesquisa é seis", "Atenção")
                        Return dt
                    End If
                    If Not PrecisaPesquisarPorResultados(camposFiltro) Then Return dt
                    If TemMatch(camposFiltro) Then MontaHashSetMatch(camposFiltro)
                    Try
                        Dim temExcessao As Boolean
                        If Not String.IsNullOrEmpty(camposFiltro.naoConter) Then temExcessao = True
                        ' The novelty date is turned into eight-digit year-month-day text before
                        ' it goes into the criteria.
                        Dim dataMaior As String = Tr.Format(camposFiltro.dataNovidade, "yyyyMMdd")


                        ObjPesquisa = New MyStructPularPesquisa With {
                                .temGrupo = temGrupo,
                                .siglaGrupo = siglaGrupo,
                                .numPalavras = numPalavras,
                                .codigoItem = camposFiltro.codigoItem,
                                .filtroNovidades = camposFiltro.filtroNovidades,
                                .palavras = listaPalavrasPesquisa,
                                .filtroDescricao = camposFiltro.descricao,
                                .m_dataNovidade = dataMaior,
                                .filtroPromocao = camposFiltro.filtroPromocao,
                                .temExcessao = temExcessao,
                                .numPalavrasExcessao = numPalavrasExcessao,
                                .palavrasExcessao = vetDescricao,
                                .temFiltroCodigo = temFiltroCodigo,
                                .temFiltroBloqueadosOpcao = BoolFiltroBloqueadosOpcao,
                                .temFiltroSomenteInicio = camposFiltro.somenteInicio,
                                .temFiltroSomenteComSaldo = camposFiltro.somenteComSaldo}

                        ' Items without a search record are never shown. The code passed on is the
                        ' second "<;>" field of that record, not the dictionary key.
                        For Each k As KeyValuePair(Of Integer, CatalogoClass.MyStructItem) In Module1.ListaObjetosItem
                            If k.Value.Pesquisa Is Nothing Then Continue For
                            Dim itemMatch As Boolean = False
                            Dim conteudo As String = k.Value.Pesquisa
                            Dim PularItem As Boolean = PrecisaPularPesquisa(conteudo)
                            If PularItem Then Continue For
                            Dim codigoInterno As String = GetCodigoInternoFromConteudo(conteudo)
                            conteudo = Nothing
                            AdicionaItemDataTable(dt, codigoInterno, camposFiltro.multiplicador, False)
                        Next


                    Catch ex As IndexOutOfRangeException
                        Dim msg As String
                        msg = "O Arquivo 'Catalogo.dll' com a lista de preços está incompleto" + Environment.NewLine _
                        + Environment.NewLine + "Clique em 'Menu -> Atualizar Preços' para atualizar a lista"
                        Cat.GravaMensagemLogCataloto(msg)
                        FgMsgBoxVB(msg, "IndexOutOfRangeException")
                    Catch ex As Exception
                        Cat.GravaMensagemLogCataloto("CreateDataSource_Itens => " & ex.Message)
                        FgMsgBoxVB(ex.Message, "CreateDataSource_Itens")
                    End Try
                    .EndLoadData()
                    ' Match rows are added first and the regular rows merged after them, so
                    ' matches lead the grid and this path skips the ordering option.
                    If HashPesquisaMatch.Count > 0 Then
                        For Each i As Integer In HashPesquisaMatch
                            AdicionaItemDataTable(dtMatch, i.ToString, camposFiltro.multiplicador, True)
                        Next
                        dtMatch.Merge(dt)
                        Return dtMatch
                    Else
                        Select Case Module1.OpcaoOrdenacao
                            Case MyOpcaoOrdenacao.CodigoItem
                                .DefaultView.Sort = "CODIGO"
                            Case MyOpcaoOrdenacao.Fabricante
                                .DefaultView.Sort = "GRUPO"
                            Case Else
                                .DefaultView.Sort = "NOME"
                        End Select
                        Using dt1 As DataTable = dt.DefaultView.ToTable
                            Return dt1
                        End Using
                    End If
                End Using
            End With
        End Using
    End Function
    ''' <summary>
    ''' Records with fewer than four "&lt;;&gt;" fields yield "", which AdicionaItemDataTable
    ''' ignores.
    ''' </summary>
    Private Shared Function GetCodigoInternoFromConteudo(registro As String) As String
        Dim myVet() As String
        myVet = Tr.Split(registro, "<;>")
        Dim tam As Integer = myVet.Length
        If tam < 4 Then Return ""
        Dim cod As String = myVet(1)
        Return cod
    End Function
    ''' <summary>
    ''' Builds one grid row for an internal code. In the regular pass (isMatch False) a code already
    ''' in HashPesquisaMatch is skipped so it is not listed twice.
    ''' </summary>
    Private Shared Sub AdicionaItemDataTable(ByRef dt As DataTable,
                                         codigoInterno As String,
                                         multiplicador As Double,
                                         isMatch As Boolean)
        If String.IsNullOrEmpty(codigoInterno) Then Exit Sub
        If Not isMatch AndAlso HashPesquisaMatch.Contains(Tr.TransformaInteger(codigoInterno)) Then Exit Sub

        Dim Codigo As Integer = Tr.TransformaInteger(codigoInterno)
        Dim subItem As CatalogoClass.MyStructItem = GetStructItem(Codigo)
        Dim strPrecoSemMult As String = subItem.PrecoAtacado.ToString
        ' When a markup price list is loaded it replaces the wholesale price. A code missing from
        ' that list keeps PrecoAtacado.
        If ListaPrecos IsNot Nothing AndAlso ListaPrecos.Count > 0 Then
            Dim precoAposMarkup As CatalogoClass.MyStructPreco
            If ListaPrecos.TryGetValue(Codigo, precoAposMarkup) Then
                strPrecoSemMult = precoAposMarkup.PrecoItem.ToString
            End If
        End If

        ' Applies the sale multiplier to the base or markup price with a fixed factor of 1.0.
        Dim strPreco As String = Cat.MontaPreco(strPrecoSemMult, 1.0#, multiplicador, "", subItem)

        Dim SaldoParaGrid As String = MostraSaldoConformePreferencia(GetSaldo(codigoInterno, subItem.Saldo))
        ' Stock text is empty both when the stock display option hides it and when the balance is
        ' zero under the full-balance option, so either can blank the price here.
        If m_ACAO_SEM_SALDO = EnumAcaoSemSaldo.DeixarSemPreco AndAlso String.IsNullOrEmpty(SaldoParaGrid) Then
            strPreco = ""
            ' Zeroing PrecoProm keeps that price out of GetPrecoPromocional; a quantity price can
            ' still supply a promotion there.
            subItem.PrecoProm = 0
        End If

        Dim refAcesso As String = subItem.RefAcesso
        Dim strMVA As String = subItem.PercMVA.ToString
        ' A nonzero MVA gets a percent sign, e.g. 12.5 becomes "12.5%"; zero stays "0".
        If strMVA <> "0" Then strMVA += "%"
        Dim EmbalagemVenda As String = subItem.QuantidadeEmbalagemVenda.ToString
        ' A sales pack of 0 is shown as 1.
        If EmbalagemVenda = "0" Then EmbalagemVenda = "1"
        Dim precoPromocional As String = GetPrecoPromocional(subItem)
        ' A promotion above the regular price is dropped, e.g. price 10,00 with promotion 12,00
        ' leaves PROMOCAO empty.
        If Tr.TransformaCurrency(strPreco) < Tr.TransformaCurrency(precoPromocional) Then precoPromocional = ""

        Dim row As DataRow = dt.NewRow()
        row("GRUPO") = subItem.Grupo
        row("SIGLA_LINHA") = subItem.Linha
        row("CODIGO") = subItem.CodigoItemUsuario
        row("NOME") = subItem.Nome 'descricao
        row("UNIDADE") = subItem.Unidade 'unidade
        ' A zero price leaves PRECO as DBNull, so the grid shows an empty cell instead of 0.
        If decimal.Compare(Tr.TransformaCurrency(strPreco), 0) <> 0 Then
            row("PRECO") = strPreco
        End If
        If Not String.IsNullOrEmpty(precoPromocional) Then
            row("PROMOCAO") = precoPromocional
        End If
        row("NCM") = subItem.Ncm
        row("APLICACAO") = GetAplicToShow(subItem)
        row("PATH_IMAGEM") = ""
        row("MVA") = strMVA
        row("CEST") = subItem.CEST
        row("REF_ACESSO") = refAcesso
        row("EMBALAGEM_VENDA") = EmbalagemVenda
        ' IPI is filled only when the catalogue uses IPI; a zero percentage becomes empty text via
        ' CZeroToEmpty.
        If TemIpi Then row("PERC_IPI") = Tr.CZeroToEmpty(subItem.PercIPI.ToString)
        row("BLOQ_PED") = ConverteBooleanToString(subItem.BloqPedido)
        row("MOTIVO_BLOQ_PED") = subItem.MotivoBloqueio
        row("COD_INTERNO") = codigoInterno
        ' Number of child components found in the item's search record.
        row("COMPONENTE") = Cat.GetListaFilhosFromRegistroPesquisa(subItem.Pesquisa).Count
        row("CHK_MOSTRA_ITEM") = True

        If subItem.TemListaFilhos Then
            row("ICONE_COMPONENTE") = FiguraComponente
        Else
            row("ICONE_COMPONENTE") = FiguraBranco
        End If
        If Not String.IsNullOrEmpty(SaldoParaGrid) Then
            row("SALDO") = SaldoParaGrid
        End If
        row("MATCH") = ConverteBooleanToString(isMatch)
        If Not String.IsNullOrWhiteSpace(subItem.DataPreco) Then
            row("DT_PRECO") = Cat.EdData(subItem.DataPreco)
        End If

        ' ST is written only when the catalogue uses ST and the item's percentage is nonzero.
        If TemST AndAlso Tr.TransformaCurrency(subItem.PercST) <> 0 Then
            row("PERC_ST") = subItem.PercST
        End If
        dt.Rows.Add(row)
    End Sub
    ''' <summary>
    ''' Builds the tax note shown beside a price, IPI first, then ST. Example: IPI 5 and ST 10 give
    ''' "+5% IPI+10% ST "; with neither positive the result is empty.
    ''' </summary>
    Public Shared Function MontaMensagemInfoPreco(subItem As CatalogoClass.MyStructItem) As String
        'SE NÃO TEM IPI OU ST, A MSG FICA VAZIA...
        If Not TemDestaqueImpostosForaPreco Then Return String.Empty

        'SE TEM ST OU É FORA DO PREÇO...
        If (TemST AndAlso subItem.PercST > 0) OrElse (TemIpi AndAlso subItem.PercIPI > 0) Then
            Dim msg As String = ""
            If TemIpi AndAlso subItem.PercIPI > 0 Then
                msg = "+" & subItem.PercIPI & "% IPI"
            End If
            If TemST AndAlso subItem.PercST > 0 Then
                msg = msg & "+" & subItem.PercST & "% ST "
            End If
            Return msg
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Chooses the promotional price and then adds IPI. A positive best quantity price replaces the
    ''' promotion when lower or when there is no promotion, even if the customer has no promotions.
    ''' Example: PrecoProm 0, best quantity price 8,00 and IPI 10 give 8,00 + 0,80 = 8,80.
    ''' </summary>
    Public Shared Function GetPrecoPromocional(subItem As CatalogoClass.MyStructItem) As String
        Dim precoPromocional As String
        If Not Cliente.TemPromocao OrElse subItem.PrecoProm = 0 Then
            precoPromocional = ""
        Else
            precoPromocional = Tr.FormatMoney(subItem.PrecoProm, False, 2, TriState.UseDefault)
        End If

        'melhor preco quantidade
        If subItem.MelhorPrecoQuantidade > 0 Then
            If subItem.MelhorPrecoQuantidade < subItem.PrecoProm OrElse subItem.PrecoProm = 0 Then
                precoPromocional = Tr.FormatMoney(subItem.MelhorPrecoQuantidade, False, 2, TriState.UseDefault)
            End If
        End If

        'IPI
        If subItem.PercIPI > 0 Then
            Dim valor As Decimal = Tr.TransformaCurrency(precoPromocional)
            Dim novo As Decimal = valor + (valor * (subItem.PercIPI / 100))
            precoPromocional = Tr.FormatMoney(novo, True, 2, TriState.UseDefault)
        End If
        Return precoPromocional
    End Function

    ''' <summary>
    ''' Without a loaded balance list the item's own balance is used; with one, a code missing from
    ''' it counts as zero stock, not the item's own balance.
    ''' </summary>
    Public Shared Function GetSaldo(codigoInternoItem As String, saldoCadastro As Decimal) As Decimal
        If ListaSaldos Is Nothing Then Return saldoCadastro
        If ListaSaldos.Count = 0 Then Return saldoCadastro
        Dim codInt As Integer = Tr.TransformaInteger(codigoInternoItem)
        Dim saldo As Decimal = 0I
        If ListaSaldos.TryGetValue(codInt, saldo) Then
            Return saldo
        Else
            Return 0I
        End If
    End Function

    ''' <summary>
    ''' Reports the quantity of the lowest-priced tier; on equal prices the later tier wins because
    ''' of &lt;=. Example: tiers "10;5,00" and "50;4,00" give "* Preço promocional para 50 UN" for
    ''' unit UN.
    ''' </summary>
    Public Shared Function GetLabelObservacaoPrecoQuantidade(subItem As CatalogoClass.MyStructItem, quantidadeVenda As Double) As String
        If Not subItem.TemPrecosQuantidadeItem Then Return ""
        Dim quantidade As Decimal = 0I
        Dim PrecoMenor As Decimal = 0I
        Dim listaPrecos As List(Of String) = Cat.GetListaPrecosQuantidadeFromRegistroPesquisa(subItem.Pesquisa)
        For Each s As String In listaPrecos
            If String.IsNullOrEmpty(s) Then Continue For
            Dim subRet As StructPrecoQuantidade = MontaStructPrecoQuantidade(s)
            If PrecoMenor = 0 Then PrecoMenor = subRet.Preco
            If subRet.Preco <= PrecoMenor Then
                PrecoMenor = subRet.Preco
                quantidade = subRet.Quantidade
            End If
        Next

        Return "* Preço promocional para " & quantidade & " " & subItem.Unidade

    End Function

    ''' <summary>
    ''' Returns the price of the last tier, in list order, whose quantity is at most the sale
    ''' quantity, or 0 when none qualifies. Example: tiers 10→5,00 and 50→4,00 give 5,00 for 30
    ''' units and 4,00 for 60.
    ''' </summary>
    Public Shared Function GetPrecoQuantidade(subItem As CatalogoClass.MyStructItem, quantidadeVenda As Double) As Decimal
        If Not subItem.TemPrecosQuantidadeItem Then Return 0I
        Dim PrecoMenor As Decimal = 0I
        Dim listaPrecos As List(Of String) = Cat.GetListaPrecosQuantidadeFromRegistroPesquisa(subItem.Pesquisa)
        For Each s As String In listaPrecos
            If String.IsNullOrEmpty(s) Then Continue For
            Dim subRet As StructPrecoQuantidade = MontaStructPrecoQuantidade(s)
            If subRet.Quantidade <= quantidadeVenda Then PrecoMenor = subRet.Preco
        Next
        Return PrecoMenor

    End Function

    ''' <summary>
    ''' Each tier record is "quantidade;preco"; both parts pass through Trocaps_Catalogo before
    ''' conversion. A record with no ";" throws on vet(1).
    ''' </summary>
    Private Shared Function MontaStructPrecoQuantidade(registro As String) As StructPrecoQuantidade
        Dim vet() As String = Tr.Split(registro, ";")
        Dim quantidade As Decimal = Tr.TransformaCurrency(Cat.Trocaps_Catalogo(vet(0)))
        Dim preco As Decimal = Tr.TransformaCurrency(Cat.Trocaps_Catalogo(vet(1)))
        Return New StructPrecoQuantidade With {
            .Preco = preco,
            .Quantidade = quantidade
        }
    End Function
    ''' <summary>
    ''' Converts stock to grid text by the customer's option: the number (empty when zero), an
    ''' in-stock or out-of-stock word, always empty, or "N/D" for any other option.
    ''' </summary>
    Public Shared Function MostraSaldoConformePreferencia(saldo As Decimal) As String
        Select Case Cliente.OpcaoSaldoCliente
            Case TipoVisualizacaoSaldo.MostrarSaldoCompleto
                If saldo = 0 Then Return ""
                Return saldo.ToString
            Case TipoVisualizacaoSaldo.MostrarSeTemOuNaoEmEstoque
                If Tr.TransformaCurrency(saldo) > 0 Then
                    Return "Disponível"
                Else
                    Return "Em falta"
                End If
            Case TipoVisualizacaoSaldo.NuncaMostrarSaldo
                Return ""
            Case Else
                Return "N/D"
        End Select
    End Function
    ''' <summary>
    ''' Shows only the first application; TemAplic must mean the list has at least one entry,
    ''' otherwise listaAplic(0) throws.
    ''' </summary>
    Private Shared Function GetAplicToShow(produto As CatalogoClass.MyStructItem) As String
        If produto.TemAplic Then
            Dim listaAplic As List(Of String) = Cat.GetListaAplicacoesFromStream(produto.Pesquisa)
            Return listaAplic(0)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Produces the "S"/"N" flags stored in BLOQ_PED and MATCH.
    ''' </summary>
    Private Shared Function ConverteBooleanToString(conteudo As Boolean) As String
        If conteudo Then
            Return "S"
        Else
            Return "N"
        End If
    End Function
#End Region


End Class
