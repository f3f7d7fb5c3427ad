' Lists catalog items as thumbnails and calls a SOAP web service. CriaListViewImagens first fills
' the shared ObjPesquisa with the current filters, because PrecisaPularPesquisa reads it for each
' item, and then loads up to 50 matching images per page into the ImageList and ListView, with an
' optional watermark from DrawWatermark. Each service function builds its body, wraps it with
' MontaStringEnvelope and passes it to ChamaWebserviceWebRequest. That function posts it to each
' address from GetListaEnderecosWebservices in turn and reads the named result element through
' GetConteudoFromSoapResultString. MontaHashSetMatch separately collects into HashPesquisaMatch
' the keys whose code fields equal the search fields.
Imports System.IO
Imports System.Xml
Imports System.Net
Imports System.Windows
Imports System.Text
Imports System.Math

Partial Public Class ClassDados

#Region " Classe de Dados "

#Region " Atualiza barra de Progresso"
    ''' <summary>
    ''' Advances the bar by one step; if Increment throws, the maximum is raised by 10 and the step
    ''' is tried once more, outside any handler.
    ''' </summary>
    Private Sub AtualizaProgressbar(ByRef barraProgresso As ToolStripProgressBar)
        Try
            barraProgresso.Increment(1)
        Catch ex As Exception
            barraProgresso.Maximum = barraProgresso.Maximum + 10
            barraProgresso.Increment(1)
        End Try
    End Sub
#End Region

#Region " Cria Match "
    ''' <summary>
    ''' The four tests form one If/ElseIf chain, so each item is offered at most once per call, by
    ''' the first test that holds. The value passed on is the search field that matched. For
    ''' example, with codigoItem "123" and an item whose CodigoInterno is 123 (and descricao not
    ''' matching), the key is offered with "123".
    ''' </summary>
    Private Shared Sub MontaHashSetMatch(ByVal camposPesquisa As CamposPesquisa)
        For Each kvp As KeyValuePair(Of Integer, CatalogoClass.MyStructItem) In ListaObjetosItem
            If (String.IsNullOrEmpty(camposPesquisa.descricao) = False AndAlso kvp.Value.CodigoItemUsuario = camposPesquisa.descricao) Then
                AdicionaSePuderNaListaMatch(kvp.Key, camposPesquisa, camposPesquisa.descricao)
            ElseIf (kvp.Value.CodigoInterno.ToString = camposPesquisa.descricao) Then
                AdicionaSePuderNaListaMatch(kvp.Key, camposPesquisa, camposPesquisa.descricao)
            ElseIf (kvp.Value.CodigoInterno.ToString = camposPesquisa.codigoItem) Then
                AdicionaSePuderNaListaMatch(kvp.Key, camposPesquisa, camposPesquisa.codigoItem)
            ElseIf (kvp.Value.CodigoFabricante = camposPesquisa.codigoItem) Then
                AdicionaSePuderNaListaMatch(kvp.Key, camposPesquisa, camposPesquisa.codigoItem)
            End If
        Next

    End Sub

    ''' <summary>
    ''' An empty match value never adds anything. naoConter is compared for whole-string equality,
    ''' not containment: with naoConter "ABC", a match on "ABC" is dropped but a match on "ABCD" is
    ''' added.
    ''' </summary>
    Private Shared Sub AdicionaSePuderNaListaMatch(ByVal codigoInterno As Integer, ByVal camposPesquisa As CamposPesquisa, ByVal conteudoMatch As String)
        If (String.IsNullOrEmpty(conteudoMatch) = True) Then Exit Sub
        If (String.IsNullOrEmpty(camposPesquisa.naoConter)) Then
            HashPesquisaMatch.Add(codigoInterno)
        Else
            If (camposPesquisa.naoConter <> conteudoMatch) Then
                HashPesquisaMatch.Add(codigoInterno)
            End If
        End If

    End Sub
#End Region

#Region " Montagem de picture e Lista de itens "
    ''' <summary>
    ''' Rebuilds the list for one page of results and always returns True. myListView.Tag holds how
    ''' many matches earlier pages already showed. temMaisRegistros comes back True only when a
    ''' match is found after 50 images are already in the list. Each image is added under its
    ''' codigoInterno key, and the ListView item names that same key.
    ''' </summary>
    Public Shared Function CriaListViewImagens(ByRef myListView As ListView, ByRef imageList As ImageList, _
        ByVal camposFiltro As MyStructListaImagens, ByRef barraProgresso As ToolStripProgressBar, ByRef temMaisRegistros As Boolean) As Boolean


        ' Layout is suspended here and resumed after the loop. Both collections are cleared so the
        ' page starts with no keys or items from the previous one.
        myListView.SuspendLayout()
        myListView.Items.Clear()
        imageList.Images.Clear()

        Dim temGrupo As Boolean = True
        Dim siglaGrupo As String = camposFiltro.grupo
        If (String.IsNullOrEmpty(siglaGrupo) = True) Then temGrupo = False
        ' One less than the item count; it is passed to FgProgress as the bar's extent.
        Dim qtdItens As Integer = ListaObjetosItem.Count() - 1
        ' PrecisaPularPesquisa has cases for zero to six words only. With seven or more words no
        ' case sets encontrou, so every item is skipped.
        Dim palavras As List(Of String) = SeparaPalavras(camposFiltro.descricao)

        ' Exclusion words are split on spaces after accents are removed. PrecisaPularPesquisa
        ' applies the exclusion only when exactly one word results.
        Dim palavrasExcessao As String() = Tr.Split(Tr.TiraAcento(camposFiltro.naoConter), " ")
        Dim numPalavras As Integer = palavras.Count
        Dim numPalavrasExcessao As Integer = palavrasExcessao.Length

        FgProgress(barraProgresso, qtdItens)
        Dim conteudoPesquisa As String
        Dim temExcessao As Boolean
        If (String.IsNullOrEmpty(camposFiltro.naoConter) = False) Then temExcessao = True
        Dim temFiltroCodigo As Boolean = False
        If (String.IsNullOrEmpty(camposFiltro.codigoItem) = False) Then temFiltroCodigo = True

        Dim temFiltroBloqueadosOpcao As Boolean
        ' Stays False unless the catalog has blocked items, so the configuration is read only when
        ' it could matter.
        If (TemItensBloqueados = True) Then temFiltroBloqueadosOpcao = Cat.CarregaConfiguracaoBoolean("OCULTA_ITENS_BLOQUEADOS", False)

        ' Starts paging at zero the first time; afterwards Tag carries the offset set by the
        ' caller.
        If (myListView.Tag Is Nothing) Then myListView.Tag = 0
        Dim numeroGuia As Integer = Tr.TransformaInteger(myListView.Tag?.ToString())
        Dim numItensCarregados As Integer = 0
        temMaisRegistros = False

        ' A fixed-width yyyyMMdd string sorts the same way alphabetically as by date. This lets
        ' PrecisaPularPesquisa compare it directly, as a string, against field 6 of each item.
        Dim dataNovidade As String = Tr.Format(camposFiltro.dataNovidade, "yyyyMMdd")
        ' ObjPesquisa is shared state and must be set before the loop below. Any later call of
        ' this function replaces it.
        ObjPesquisa = New MyStructPularPesquisa() With {.temGrupo = temGrupo, _
            .siglaGrupo = siglaGrupo, _
            .numPalavras = numPalavras, _
            .codigoItem = camposFiltro.codigoItem, _
            .filtroNovidades = camposFiltro.filtroNovidades, _
            .palavras = palavras, _
            .m_dataNovidade = dataNovidade, _
            .filtroPromocao = camposFiltro.filtroPromocao, _
            .temExcessao = temExcessao, _
            .numPalavrasExcessao = numPalavrasExcessao, _
            .palavrasExcessao = palavrasExcessao, _
            .temFiltroCodigo = temFiltroCodigo, _
            .temFiltroBloqueadosOpcao = temFiltroBloqueadosOpcao, _
            .filtroDescricao = camposFiltro.descricao, _
            .temFiltroSomenteInicio = FiltrarSomenteInicio, _
            .temFiltroSomenteComSaldo = camposFiltro.somenteComSaldo _
        }


        For Each kvp As KeyValuePair(Of Integer, CatalogoClass.MyStructItem) In ListaObjetosItem

            ' Pesquisa holds the item's fields joined by "<;>". Here and in PrecisaPularPesquisa,
            ' fields are read by their position.
            conteudoPesquisa = kvp.Value.Pesquisa

            Dim DevePular As Boolean = PrecisaPularPesquisa(conteudoPesquisa)
            If (DevePular = True) Then Continue For

            Dim palavrasDoItemDoBanco As String() = Tr.Split(conteudoPesquisa, "<;>")

            ' A single piece means the separator is absent, so fields 1 and 2 don't exist; the
            ' item is passed over.
            If (palavrasDoItemDoBanco.Length = 1) Then
                Continue For
            End If

            Dim Grupo As String
            ' The same MostraLinhaNoLugarDoGrupo switch picks field 29 for the group filter in
            ' PrecisaPularPesquisa, so the label and the filter use the same field.
            If (MostraLinhaNoLugarDoGrupo) Then
                Grupo = palavrasDoItemDoBanco(29)
            Else
                Grupo = palavrasDoItemDoBanco(0)
            End If

            Dim codigoInterno As String = palavrasDoItemDoBanco(1)
            Dim Descricao As String = palavrasDoItemDoBanco(2)
            ' Display data is looked up by the code as a string, while the price struct below is
            ' looked up by the code as an integer.
            Dim itemResultado As ResultadoItem = CarregaInformacoesItem(codigoInterno)

            Dim itemStruct As CatalogoClass.MyStructItem = GetStructItem(Tr.TransformaInteger(codigoInterno))
            Dim Preco As String = Cat.MontaPreco(itemStruct.PrecoAtacado.ToString, 1, m_multiplicador, itemStruct.PrecoProm.ToString(), itemStruct)
            Dim cod As String = itemResultado.codigoItemUsuario
            Dim MensagemPreco As String = MontaMensagemInfoPreco(itemStruct)
            ' For example, group "GRP", code "A1", description "Bolt" and price "10,00" give "GRP
            ' - A1 - Bolt   R$ 10,00". A non-empty price message is then appended after three more
            ' spaces.
            Dim DescricaoFinal As String = Grupo & " - " & cod & " - " & Descricao & "   R$ " & Preco
            If (String.IsNullOrEmpty(MensagemPreco) = False) Then
                DescricaoFinal = DescricaoFinal & "   " & MensagemPreco
            End If

            ' The limit is checked before the count, so a page holds at most 50 images. For
            ' example, with numeroGuia 50, matches 1 to 50 are counted and passed over, matches 51
            ' to 100 are loaded, and match 101 sets temMaisRegistros and stops.
            If (imageList.Images.Count >= 50) Then
                temMaisRegistros = True
                Exit For
            End If

            numItensCarregados += 1
            ' Matches are counted before loading, and while the count is at or below numeroGuia
            ' (the matches of the earlier pages) they are passed over without loading their images.
            If (numeroGuia > 0) Then
                If (CInt(numeroGuia) >= numItensCarregados) Then Continue For
            End If

            ' The path of the item's first image; the same call is used for the image-exists
            ' filter in PrecisaPularPesquisa.
            Dim caminhoImagem As String = (Imagem.GetPathImagemCatalogo(codigoInterno, 1))
            Dim marcaDaguaAdicionada As Boolean = False
            ' With a watermark, the low-resolution image is first loaded into picImagem. If that
            ' load fails, the box shows the placeholder and the list falls back to reading the
            ' file directly.
            If (TemWaterMark) Then
                If (Imagem.CarregaImagemCatalogo(caminhoImagem, camposFiltro.picImagem, True, ClassImagem.ResolucaoImagem.Baixa165) = False) Then
                    camposFiltro.picImagem.Image = Imagem.ImagemNaoDisponivel
                    marcaDaguaAdicionada = False
                Else

                    ' The watermark is scaled to the picture box. It is centred across and placed
                    ' a third of the way down. For example, a 165x165 image and a 100x60 mark give
                    ' X = 65\2 = 32 and Y = 105\3 = 35.
                    Dim watermark_bitmap As Bitmap = New Bitmap(camposFiltro.picMarcaDagua.Image, camposFiltro.picImagem.Width, camposFiltro.picImagem.Height)
                    Dim result_bm As New Bitmap(camposFiltro.picImagem.Image)
                    Dim X As Integer = (result_bm.Width - watermark_bitmap.Width) \ 2
                    Dim Y As Integer = (result_bm.Height - watermark_bitmap.Height) \ 3
                    DrawWatermark(watermark_bitmap, result_bm, X, Y)
                    ' The scaled mark is needed only for the drawing, so it is disposed right
                    ' away.
                    watermark_bitmap.Dispose()

                    ' The new bitmap is put in the box before the old image is disposed, so the
                    ' box never holds a disposed image.
                    Dim imagemAnterior As Image = camposFiltro.picImagem.Image
                    camposFiltro.picImagem.Image = result_bm
                    imagemAnterior?.Dispose()

                    marcaDaguaAdicionada = True
                End If
            End If
            ' If adding the image or the row throws, the item is left out of the list, but it
            ' still counts in numItensCarregados for paging.
            Try
                If (marcaDaguaAdicionada = False) Then
                    ' Used both when no watermark is set and when the watermarked load failed, so
                    ' the image comes straight from the file path.
                    imageList.Images.Add(codigoInterno, Imagem.CriaImagemSystemDrawing(caminhoImagem))
                Else
                    imageList.Images.Add(codigoInterno, camposFiltro.picImagem.Image)
                End If
                myListView.Items.Add(DescricaoFinal, codigoInterno)
            Catch ex As Exception

            End Try

            ProgressbarIncrement(barraProgresso, 1)
            ' Lets a click on Interromper reach its handler while the images load.
            Tr.FgDoevents()

            ' The flag is cleared before leaving so the next search starts without an interruption
            ' pending.
            If (Interromper = True) Then
                Interromper = False
                Exit For
            End If

        Next


        ' Ends the suspension begun at the top. PerformLayout then lays out all added items in one
        ' pass, and the bar is reset for the next run.
        myListView.ResumeLayout(False)
        myListView.PerformLayout()
        barraProgresso.Value = 0
        Return True

    End Function
#End Region

#Region " Salva cliente catalogo eletrônico "
    ''' <summary>
    ''' String values pass through EscapaConteudoXml while the integers go in as numbers; the
    ''' resource value is inserted as it stands, and cta is always 0. The raw text of the result
    ''' element is returned.
    ''' </summary>
    Friend Shared Function SalvaClienteCatalogoEletronico(ByVal codigoCliente As Integer, ByVal numeroSerial As String, ByVal iD_EMPRESA As String, _
                                                          ByVal nomeComputador As String, ByVal versao As String, ByVal numeroConsultas As Integer) As String
        Dim soapAction As String = "http://www.dordetec.com.br/SalvaClienteCatalogoEletronicoNew"
        Dim requestXML As String = MontaStringEnvelope("<SalvaClienteCatalogoEletronicoNew xmlns='http://www.dordetec.com.br/'><codigoCliente>" & _
                    codigoCliente & "</codigoCliente><serial>" & EscapaConteudoXml(numeroSerial) & _
                    "</serial><idEmpresa>" & EscapaConteudoXml(iD_EMPRESA) & "</idEmpresa><nomeComputador>" & EscapaConteudoXml(nomeComputador) & _
                    "</nomeComputador><versao>" & EscapaConteudoXml(versao) & "</versao><mestre>" & My.Resources.Resources.SenhaMestre & _
                    "</mestre><cta>0</cta><consultas>" & numeroConsultas & "</consultas><retorno></retorno></SalvaClienteCatalogoEletronicoNew>")

        Dim listaEnderecosWebservices As List(Of String) = GetListaEnderecosWebservices()
        ' DeuCerto is not read here. When every address fails, the returned text is the last
        ' exception message, "false", or an empty string.
        Dim retorno As String = ChamaWebserviceWebRequest(requestXML, soapAction, "SalvaClienteCatalogoEletronicoNewResult", listaEnderecosWebservices).Retorno

        Return retorno

    End Function
#End Region

#Region " Grava Histórico do Catalogo Eletronico "
    'SalvaHistoricoCatalogoEletronico
    Friend Shared Function SalvaHistoricoCatalogoEletronico(ByVal codigoCliente As Integer, ByVal iD_EMPRESA As String, ByVal conteudoHistorico As String) As Boolean
        ' The result text becomes a Boolean through Tr.TransformaBoolean with False as the
        ' default, so any failed call is reported as False.
        Dim soapAction As String = "http://www.dordetec.com.br/SalvaHistoricoCatalogoEletronico"
        Dim requestXML As String = MontaStringEnvelope("<SalvaHistoricoCatalogoEletronico xmlns='http://www.dordetec.com.br/'><codigoCliente>" & _
                    codigoCliente & "</codigoCliente><idEmpresa>" & EscapaConteudoXml(iD_EMPRESA) & _
                    "</idEmpresa><mestre>" & My.Resources.Resources.SenhaMestre & _
                    "</mestre><streamHistorico>" & EscapaConteudoXml(conteudoHistorico) & "</streamHistorico></SalvaHistoricoCatalogoEletronico>")

        Dim listaEnderecosWebservices As List(Of String) = GetListaEnderecosWebservices()
        Dim retorno As String = ChamaWebserviceWebRequest(requestXML, soapAction, "SalvaHistoricoCatalogoEletronicoResult", listaEnderecosWebservices).Retorno

        Return Tr.TransformaBoolean(retorno, False)

    End Function
#End Region

    ''' <summary>
    ''' Sends a body-less request to check that some service address answers, and returns the text
    ''' of its result element.
    ''' </summary>
    Friend Shared Function HelloWorld() As String
        Dim soapAction As String = "http://www.dordetec.com.br/HelloWorld"
        Dim requestXML As String = MontaStringEnvelope("<HelloWorld xmlns='http://www.dordetec.com.br/'/>")

        Dim listaEnderecosWebservices As List(Of String) = GetListaEnderecosWebservices()
        Dim resultado As RetornoWebRequest = ChamaWebserviceWebRequest(requestXML, soapAction, "HelloWorldResult", listaEnderecosWebservices)
        ' A failed call is thrown, so Frm_download's Testar Conexao reports it instead of a success.
        If Not resultado.DeuCerto Then Throw New WebException("Não foi possível conectar ao servidor" & Environment.NewLine & resultado.Retorno)
        Dim retorno As String = resultado.Retorno

        Return retorno

    End Function

    ''' <summary>
    ''' True only when the result text is exactly "OK". Any other text, including the empty or error
    ''' text of a failed call, gives False. The password is escaped before it is placed in the body.
    ''' </summary>
    Friend Shared Function ValidaLoginUsuario(ByVal iD_EMPRESA As String, ByVal codigoCliente As Integer, ByVal senhaInformada As String) As Boolean
        Dim soapAction As String = "http://www.dordetec.com.br/ValidaLoginCatalogo"
        Dim requestXML As String = MontaStringEnvelope("<ValidaLoginCatalogo xmlns='http://www.dordetec.com.br/'><idEmpresa>" & _
                    EscapaConteudoXml(iD_EMPRESA) & "</idEmpresa><codigoCliente>" & codigoCliente & _
                    "</codigoCliente><senha>" & EscapaConteudoXml(senhaInformada) & "</senha><pin>" & My.Resources.Resources.SenhaMestre & "</pin></ValidaLoginCatalogo>")

        Dim listaEnderecosWebservices As List(Of String) = GetListaEnderecosWebservices()
        Dim retorno As String = ChamaWebserviceWebRequest(requestXML, soapAction, "ValidaLoginCatalogoResult", listaEnderecosWebservices).Retorno

        If (retorno = "OK") Then
            Return True
        Else
            Return False
        End If

    End Function

#Region " Filtro da Pesquisa "
    ''' <summary>
    ''' Returns True when the item must be skipped. A search word is found when removing it shortens
    ''' the content: for "PARAFUSO" and word "PARA", the length drops by 4, and 4/4 = 1 &gt; 0.
    ''' Replace compares ordinally, so case matters. Every word must be found.
    ''' </summary>
    Private Shared Function PrecisaPularPesquisa(ByVal conteudo As String) As Boolean
        If (String.IsNullOrEmpty(conteudo)) Then
            Return True
        Else
            Dim encontrou As Boolean = False
            Select Case ObjPesquisa.numPalavras
                Case 0
                    encontrou = True
                Case 1
                    If ((conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(0), String.Empty).Length) / ObjPesquisa.palavras(0).Length > 0) Then encontrou = True
                Case 2
                    If ((conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(0), String.Empty).Length) / ObjPesquisa.palavras(0).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(1), String.Empty).Length) / ObjPesquisa.palavras(1).Length > 0) Then encontrou = True
                Case 3
                    If ((conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(0), String.Empty).Length) / ObjPesquisa.palavras(0).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(1), String.Empty).Length) / ObjPesquisa.palavras(1).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(2), String.Empty).Length) / ObjPesquisa.palavras(2).Length > 0) Then encontrou = True
                Case 4
                    If ((conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(0), String.Empty).Length) / ObjPesquisa.palavras(0).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(1), String.Empty).Length) / ObjPesquisa.palavras(1).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(2), String.Empty).Length) / ObjPesquisa.palavras(2).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(3), String.Empty).Length) / ObjPesquisa.palavras(3).Length > 0) Then encontrou = True
                Case 5
                    If ((conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(0), String.Empty).Length) / ObjPesquisa.palavras(0).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(1), String.Empty).Length) / ObjPesquisa.palavras(1).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(2), String.Empty).Length) / ObjPesquisa.palavras(2).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(3), String.Empty).Length) / ObjPesquisa.palavras(3).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(4), String.Empty).Length) / ObjPesquisa.palavras(4).Length > 0) Then encontrou = True
                Case 6
                    If ((conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(0), String.Empty).Length) / ObjPesquisa.palavras(0).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(1), String.Empty).Length) / ObjPesquisa.palavras(1).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(2), String.Empty).Length) / ObjPesquisa.palavras(2).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(3), String.Empty).Length) / ObjPesquisa.palavras(3).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(4), String.Empty).Length) / ObjPesquisa.palavras(4).Length > 0 _
                        AndAlso (conteudo.Length - conteudo.Replace(ObjPesquisa.palavras(5), String.Empty).Length) / ObjPesquisa.palavras(5).Length > 0) Then encontrou = True
            End Select

            ' Each filter below returns True on its first failure; only an item that passes all of
            ' them reaches Return False.
            If (encontrou = False) Then
                Return True
            Else
                If (String.IsNullOrEmpty(conteudo)) Then
                    Return True
                Else
                    ' Fields used: 0 group, 1 code, 2 description, 6 date, 7, 11 reference, 17
                    ' blocked flag, and 29 when the line stands in for the group. Reading field 29
                    ' needs at least 30 fields.
                    Dim camposItem As String() = Tr.Split(conteudo, "<;>")
                    Dim grupoItem As String = camposItem(0)
                    Dim codigoItemBanco As String = camposItem(1)

                    If (ObjPesquisa.temGrupo) Then
                        If (MostraLinhaNoLugarDoGrupo) Then
                            Dim linhaItem As String = camposItem(29)
                            ' Equals is exact and case-sensitive, so the selected group must match
                            ' the field character for character.
                            If (Not linhaItem.Equals(ObjPesquisa.siglaGrupo)) Then Return True
                        Else
                            If (Not grupoItem.Equals(ObjPesquisa.siglaGrupo)) Then Return True
                        End If
                    End If

                    If (ObjPesquisa.temExcessao) Then
                        ' The exclusion word is sought in the whole content, across all fields;
                        ' with two or more exclusion words, no item is excluded here.
                        If (ObjPesquisa.numPalavrasExcessao = 1) Then
                            If (conteudo.Contains(ObjPesquisa.palavrasExcessao(0))) Then Return True
                        End If
                    End If

                    If (ObjPesquisa.filtroPromocao) Then
                        ' Only items whose field 7 is exactly "0" are dropped by the promotion
                        ' filter.
                        If (camposItem(7) = "0") Then Return True
                    End If

                    If (ObjPesquisa.filtroNovidades) Then
                        ' A plain string comparison; it orders by date only if field 6 uses the
                        ' same yyyyMMdd form as m_dataNovidade.
                        If (camposItem(6) < ObjPesquisa.m_dataNovidade) Then Return True
                    End If

                    If (ObjPesquisa.temFiltroSomenteInicio) Then
                        ' The description must begin with the whole search text as typed, not with
                        ' its separate words.
                        If (Not camposItem(2).StartsWith(ObjPesquisa.filtroDescricao)) Then Return True
                    End If

                    If (ObjPesquisa.temFiltroCodigo) Then
                        ' Internal codes match either exactly or as a substring, as
                        ' FiltroSomenteCodigoExato selects. User or manufacturer codes are sought
                        ' as substrings in field 11 and then in the text from
                        ' DesmontaReferenciaAcesso. For example, "12" in "AB123" gives (5-3)/2 =
                        ' 1, so the item is kept.
                        Select Case OpcaoCodigoUsuario
                            Case MyOpcaoCodigo.CodigoInterno
                                If (FiltroSomenteCodigoExato) Then
                                    If (codigoItemBanco <> ObjPesquisa.codigoItem) Then Return True
                                Else
                                    If (Not codigoItemBanco.Contains(ObjPesquisa.codigoItem)) Then Return True
                                End If
                            Case MyOpcaoCodigo.CodigoUsuario, MyOpcaoCodigo.CodigoFabricante
                                Dim referenciaItem As String = camposItem(11)
                                If ((referenciaItem.Length - referenciaItem.Replace(ObjPesquisa.codigoItem, String.Empty).Length) / ObjPesquisa.codigoItem.Length = 0) Then
                                    Dim referenciaAcesso As String = DesmontaReferenciaAcesso(camposItem)
                                    If ((referenciaAcesso.Length - referenciaAcesso.Replace(ObjPesquisa.codigoItem, String.Empty).Length) / ObjPesquisa.codigoItem.Length = 0) Then Return True
                                End If
                        End Select
                    End If

                    ' The file check touches the disk once for each item that reaches this point.
                    If (MostrarSomenteItensComImagem) Then
                        Dim caminhoImagem As String = Imagem.GetPathImagemCatalogo(codigoItemBanco, 1)
                        If (Not File.Exists(caminhoImagem)) Then Return True
                    End If

                    If (ObjPesquisa.temFiltroBloqueadosOpcao) Then
                        Dim itemBloqueado As String = camposItem(17)
                        If (itemBloqueado = "S") Then Return True
                    End If

                    ' Hidden items are matched by their code string from field 1.
                    If (MostrarItensOcultos = False) Then
                        If (HashItensOcultos.Contains(codigoItemBanco)) Then Return True
                    End If

                    ' When ListaGruposOcultos is Nothing the condition is Nothing, which If treats
                    ' as false, so no group is hidden. Field 0 is used here even in line mode.
                    If (Cliente.ListaGruposOcultos?.Contains(grupoItem)) Then
                        Return True
                    Else
                        If (ObjPesquisa.temFiltroSomenteComSaldo) Then
                            ' If the code is absent, TryGetValue leaves the default struct, and
                            ' GetSaldo receives its default Saldo. A balance of zero or below
                            ' skips the item.
                            Dim itemStruct As CatalogoClass.MyStructItem = Nothing
                            ListaObjetosItem.TryGetValue(Tr.TransformaInteger(codigoItemBanco), itemStruct)
                            Dim saldo As Decimal = GetSaldo(codigoItemBanco, itemStruct.Saldo)
                            If (saldo <= 0) Then Return True
                        End If
                        Return False
                    End If
                End If
            End If
        End If
    End Function
#End Region

#Region " Marca d'água "
    ''' <summary>
    ''' Every pixel of the mark gets alpha 80 of 255. Because the alpha is set first, the colour
    ''' read at (0,0) already carries it, and MakeTransparent clears every pixel of that colour. The
    ''' mark is then drawn onto result_bm at (x, y). GetPixel and SetPixel run once per pixel. Any
    ''' exception gives False.
    ''' </summary>
    Private Shared Function DrawWatermark(ByVal watermark_bm As Bitmap, ByVal result_bm As Bitmap, ByVal x As Integer, ByVal y As Integer) As Boolean
        Try
            Dim corPixel As Color
            Dim gr As Graphics
            For linhaPixel As Integer = 0 To watermark_bm.Height - 1
                For colunaPixel As Integer = 0 To watermark_bm.Width - 1
                    corPixel = watermark_bm.GetPixel(colunaPixel, linhaPixel)
                    watermark_bm.SetPixel(colunaPixel, linhaPixel, Color.FromArgb(80, corPixel.R, corPixel.G, corPixel.B))
                Next
            Next

            watermark_bm.MakeTransparent(watermark_bm.GetPixel(0, 0))
            gr = Graphics.FromImage(result_bm)
            Using gr
                gr.DrawImage(watermark_bm, x, y)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region " Funções Chamada Web Service "

    ''' <summary>
    ''' Nothing becomes an empty string. Otherwise the five XML special characters become entities:
    ''' "a&amp;b" becomes "a&amp;amp;b", and a single quote becomes &amp;apos;.
    ''' </summary>
    Private Shared Function EscapaConteudoXml(ByVal valor As String) As String
        If (valor Is Nothing) Then Return String.Empty
        Return System.Security.SecurityElement.Escape(valor)
    End Function

    Private Shared Function MontaStringEnvelope(ByVal conteudoBody As String) As String

        ' The body is inserted unchanged inside soap:Body. The whole string must be well-formed,
        ' because CreateSoapEnvelopeXml parses it with LoadXml before sending.
        Dim soapEnvelopeStr As String = "<soap:Envelope
                xmlns:xsi='http://www.w3.org/2001/XMLSchema-instance'
                xmlns:xsd='http://www.w3.org/2001/XMLSchema'
                xmlns:soap='http://schemas.xmlsoap.org/soap/envelope/'>
            <soap:Body>" + conteudoBody + "</soap:Body></soap:Envelope>"

        ' This swaps every single quote for a double quote. Content escaped by EscapaConteudoXml
        ' carries &apos; rather than a literal quote, so only the markup quotes change.
        Return soapEnvelopeStr.Replace("'", """")
    End Function

    ''' <summary>
    ''' Returns on the first address that gives a readable reply, with the outcome of
    ''' GetConteudoFromSoapResultString.
    ''' </summary>
    Private Shared Function ChamaWebserviceWebRequest(ByVal soapEnvelope As String, ByVal action As String, ByVal nomeResult As String, _
                                                      ByVal listaWebServices As List(Of String)) As RetornoWebRequest


        Dim retornoVazio As String = ""
        ' Addresses are tried in list order. Only an exception or an address that can't be
        ' reached moves on to the next one, so a reply that parses but lacks the result tag still
        ' ends the loop. A reply that is not valid XML throws in GetConteudoFromSoapResultString
        ' and is caught here.
        For Each urlWebService As String In listaWebServices
            Try

                ' The envelope is parsed again for each address. Malformed markup throws here, so
                ' every address logs the same parse error.
                Dim soapEnvelopeXml As XmlDocument = CreateSoapEnvelopeXml(soapEnvelope)
                Dim webRequest As HttpWebRequest = CreateWebRequest(urlWebService, action)
                Dim resultInsertSoap As Boolean = InsertSoapEnvelopeIntoWebRequest(soapEnvelopeXml, webRequest)
                ' If the request body can't be written (the address can't be reached), the next
                ' address is tried.
                If (resultInsertSoap = False) Then
                    retornoVazio = "false"
                    Continue For
                End If

                Dim soapResultString As String = ""

                ' GetResponse throws a WebException on an HTTP error status. This lands in the
                ' Catch, which logs it and moves on to the next address.
                Using webResponse As HttpWebResponse = CType(webRequest.GetResponse(), HttpWebResponse)
                    Using soapResultStream As Stream = webResponse.GetResponseStream()
                        Using reader As StreamReader = New StreamReader(soapResultStream, System.Text.Encoding.UTF8)
                            soapResultString = reader.ReadToEnd()
                        End Using
                    End Using

                End Using

                If (soapResultString Is Nothing) Then
                    soapResultString = ""
                    Cat.GravaMensagemLogCataloto(String.Format("Retorno em branco ao executar a chamada por WebService {0} => URL={1}", action, urlWebService))
                End If

                ' An empty reply makes LoadXml throw inside this call, which is caught below, so
                ' the next address is tried.
                Return GetConteudoFromSoapResultString(soapResultString, nomeResult)

            Catch ex As Exception
                retornoVazio = ex.Message
                Cat.GravaMensagemLogCataloto(String.Format("Exception ao executar a chamada por WebService {0} => {1} URL={2}", action, ex.Message, urlWebService))
            End Try
        Next

        ' Reached only when every address failed. Retorno holds the last exception message, "false"
        ' when the last address could not be reached, or "" when the list is empty.
        Dim r As New RetornoWebRequest() With {.DeuCerto = False, .Retorno = retornoVazio}
        Return r
    End Function

    ''' <summary>
    ''' Sends to the first address only and waits for the reply. On a "WebException" marker or an
    ''' "ERRO: " result, when the two addresses differ, the whole list is tried again through
    ''' ChamaWebserviceWebRequest, starting from its first entry.
    ''' </summary>
    Private Shared Function ChamaWebserviceWebRequestOLD(ByVal soapEnvelope As String, ByVal action As String, ByVal nomeResult As String, _
                                                         ByVal urlWebService1 As String, ByVal urlWebService2 As String) As RetornoWebRequest
        Try
            Dim soapEnvelopeXml As XmlDocument = CreateSoapEnvelopeXml(soapEnvelope)
            Dim webRequest As HttpWebRequest = CreateWebRequest(urlWebService1, action)
            Dim resultInsertSoap As Boolean = InsertSoapEnvelopeIntoWebRequest(soapEnvelopeXml, webRequest)
            If (resultInsertSoap = False) Then
                Dim rWr As New RetornoWebRequest() With {.DeuCerto = False, .Retorno = "resultInsertSoap=False"}
                Return rWr
            End If

            Dim state As New RequestState()
            state.request = webRequest

            ' No callback is given; WaitOne blocks until the response completes, so the call
            ' behaves synchronously.
            Dim asyncResult As IAsyncResult = webRequest.BeginGetResponse(Nothing, Nothing)
            asyncResult.AsyncWaitHandle.WaitOne()

            state.response?.Close()

            Dim retorno As RetornoWebRequest = GetConteudoFromAsyncRequest(webRequest, asyncResult, nomeResult)
            If (retorno.Retorno = "WebException") Then
                If (urlWebService1 <> urlWebService2) Then
                    Dim listaEnderecos As List(Of String) = GetListaEnderecosWebservices()
                    Return ChamaWebserviceWebRequest(soapEnvelope, action, nomeResult, listaEnderecos)
                End If
                Return retorno
            ElseIf (retorno.Retorno?.StartsWith("ERRO: ")) Then
                If (urlWebService1 <> urlWebService2) Then
                    Dim listaEnderecos As List(Of String) = GetListaEnderecosWebservices()
                    Return ChamaWebserviceWebRequest(soapEnvelope, action, nomeResult, listaEnderecos)
                End If
                Return retorno
            Else
                Return retorno
            End If
        Catch ex As Exception
            Dim rWr As New RetornoWebRequest() With {.DeuCerto = False, .Retorno = ex.Message}
            Return rWr
        End Try

    End Function

    ''' <summary>
    ''' Reads the whole response with the reader's default encoding, then closes the response before
    ''' returning the text.
    ''' </summary>
    Private Function GetResponse(ByVal response As System.Net.WebResponse) As String
        Dim responseStream As System.IO.Stream = response.GetResponseStream()

        Using responseStream
            Dim r As System.IO.StreamReader = New System.IO.StreamReader(responseStream)
            Dim conteudoRetorno As String = r.ReadToEnd()
            response.Close()

            Return conteudoRetorno
        End Using
    End Function

    ''' <summary>
    ''' A WebException becomes the fixed text "WebException", the marker
    ''' ChamaWebserviceWebRequestOLD tests for. Any other exception's message goes into both Retorno
    ''' and DetalhesErro.
    ''' </summary>
    Private Shared Function GetConteudoFromAsyncRequest(ByVal webRequest As HttpWebRequest, ByVal asyncResult As IAsyncResult, ByVal tagName As String) As RetornoWebRequest

        Dim soapResultString As String

        Try
            Using webResponse As WebResponse = webRequest.EndGetResponse(asyncResult)
                Using reader As StreamReader = New StreamReader(webResponse.GetResponseStream())
                    soapResultString = reader.ReadToEnd()
                End Using
            End Using
        Catch ex As WebException
            Dim r As New RetornoWebRequest() With {.DeuCerto = False, .Retorno = "WebException"}
            Return r
        Catch ex As Exception
            Dim r As New RetornoWebRequest() With {.DeuCerto = False, .Retorno = ex.Message, .DetalhesErro = ex.Message}
            Return r
        End Try

        Return GetConteudoFromSoapResultString(soapResultString, tagName)

    End Function

    ''' <summary>
    ''' LoadXml throws an XmlException on malformed text; callers rely on their own Try blocks.
    ''' </summary>
    Private Shared Function CreateSoapEnvelopeXml(ByVal soapEnvelopeString As String) As XmlDocument
        Dim soapEnvelopeXml As New XmlDocument()
        soapEnvelopeXml.LoadXml(soapEnvelopeString)
        Return soapEnvelopeXml
    End Function

    ''' <summary>
    ''' Builds a SOAP 1.1 POST. The action goes in the SoapAction header, the body is declared as
    ''' UTF-8 XML, and the proxy comes from ClassFtp.GetProxy.
    ''' </summary>
    Private Shared Function CreateWebRequest(ByVal url As String, ByVal action As String) As HttpWebRequest
        Dim webRequest As HttpWebRequest = HttpWebRequest.Create(url)
        webRequest.Headers.Add("SoapAction", action)
        webRequest.ContentType = "text/xml;charset=""utf-8"""
        webRequest.Accept = "text/xml"
        webRequest.Method = "POST"
        webRequest.Proxy = ClassFtp.GetProxy()
        Return webRequest
    End Function

    ''' <summary>
    ''' XmlResolver is set to Nothing so parsing fetches no external DTDs or entities. LoadXml sits
    ''' outside the Try, so a malformed reply throws to the caller. The element is found by its
    ''' plain name: for "&lt;HelloWorldResult&gt;abc&lt;/HelloWorldResult&gt;" the result is "abc"
    ''' with DeuCerto True. An empty element gives Nothing.
    ''' </summary>
    Private Shared Function GetConteudoFromSoapResultString(ByVal soapResult As String, ByVal tagName As String) As RetornoWebRequest
        Dim xmlContent As New XmlDocument()
        xmlContent.XmlResolver = Nothing
        xmlContent.LoadXml(soapResult)

        Try
            Dim xmlnode As XmlNodeList = xmlContent.GetElementsByTagName(tagName)
            If (xmlnode IsNot Nothing) Then
                If (xmlnode.Count = 0) Then
                    Dim rr As New RetornoWebRequest() With {.DeuCerto = False, .Retorno = ""}
                    Return rr
                End If
            End If

            Dim retorno As String = xmlnode?.Item(0).FirstChild?.Value()
            Dim r As New RetornoWebRequest() With {.DeuCerto = True, .Retorno = retorno, .TextoRetorno = soapResult}
            Return r
        Catch ex As Exception
            Dim r As New RetornoWebRequest() With {.DeuCerto = False, .Retorno = "", .DetalhesErro = soapResult}
            Return r
        End Try
    End Function


    ''' <summary>
    ''' Opening the request stream is where the connection is made, so an unreachable address shows
    ''' up here as False. ChamaWebserviceWebRequest then moves on to the next address.
    ''' </summary>
    Private Shared Function InsertSoapEnvelopeIntoWebRequest(ByVal soapEnvelopeXml As XmlDocument, ByVal webRequest As HttpWebRequest) As Boolean
        Try
            Using stream As Stream = webRequest.GetRequestStream()
                soapEnvelopeXml.Save(stream)
            End Using

            Return True
        Catch ex As WebException
            Return False
        Catch ex2 As Exception
            Return False
        End Try
    End Function
#End Region

#End Region

End Class
