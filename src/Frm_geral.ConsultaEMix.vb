' Drives the results grid and the side panel of Frm_geral. It paints search terms highlighted
' inside result cells, and it turns a click on a result or cart row into a load of that item's
' equivalents, originals, applications, image, votes, price and balance grids. It also keeps the
' cart grid and its counter in step with m_Pedido and Engine after each quantity change or
' removal. A results click goes to the comparison form when EhPesquisa is set, and to MontaMix in
' mixed mode. Searches are saved on MemoriaVoltar as one "<$>"-joined string each, and the back
' action reads them in the same field order.
Imports System.Text

Partial Public NotInheritable Class Frm_geral
    Inherits Form

    ''' <summary>
    ''' Runs for every cell the grid paints, so the highlight terms are read again on each paint and
    ''' edits to TXT_PESQUISA or TXT_CODIGO show on the next repaint. Cells in other columns keep
    ''' default painting because e.Handled stays False.
    ''' </summary>
    Private Sub DataGridView_Consulta_CellPainting(ByVal sender As Object,
                                                ByVal e As DataGridViewCellPaintingEventArgs) _
                           Handles DataGridView_Consulta.CellPainting

        ' Tr.TiraAcento is applied to the search text only; TXT_CODIGO is passed as typed.
        Dim palavraProcurada As String = Tr.TiraAcento(TXT_PESQUISA.Text)

        ' A row or column index of -1 is a header cell, which is left to default painting.
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            Dim coluna As String = DataGridView_Consulta.Columns(e.ColumnIndex).Name

            'Se for uma das colunas com o dado avaliar se a palavra de busca está contida no conteudo
            Select Case coluna

                ' Description columns highlight only the search words.
                Case "NOME", "APLICACAO"

                    If Not String.IsNullOrEmpty(palavraProcurada) Then
                        DestacaColunaPalavra(palavraProcurada, e)
                    End If

                ' Code columns highlight the code box text and the search words, each through its
                ' own DestacaColunaPalavra call.
                Case "CODIGO", "COD_INTERNO"

                    'Destaca o conteúdo TXT_CODIGO
                    If Not String.IsNullOrEmpty(TXT_CODIGO.Text) Then
                        DestacaColunaPalavra(TXT_CODIGO.Text, e)
                    End If

                    'Destaca a coluna com o destaque da busca de palavras
                    If Not String.IsNullOrEmpty(palavraProcurada) Then
                        DestacaColunaPalavra(palavraProcurada, e)
                    End If

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Takes over the painting of one cell in a fixed order: background, selection and border
    ''' first, then a filled rectangle behind each occurrence of each space-separated term, then the
    ''' text. Matching ignores case because both sides go through ToLower.
    ''' </summary>
    Private Sub DestacaColunaPalavra(conteudoBusca As String, ByVal e As DataGridViewCellPaintingEventArgs)

        ' Setting Handled stops the grid's default painting, so everything the cell shows must be
        ' painted in this method.
        e.Handled = True
        ' What PaintBackground(e.CellBounds, True) paints, selection background included (Mono's
        ' PaintBackground leaves the selection out, under the selected row's white text).
        e.Paint(e.CellBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.SelectionBackground Or DataGridViewPaintParts.Border)

        ' Each piece is searched for separately; empty pieces, such as those from doubled spaces,
        ' are skipped by the check below.
        Dim palavras() As String = Tr.Split(conteudoBusca, " ")
        For Each itemPalavra In palavras
            If Not String.IsNullOrEmpty(itemPalavra) Then
                ' The cell's formatted value must be a String, or DirectCast throws.
                Dim textoCelula As String = DirectCast(e.FormattedValue, String)
                Dim posicaoBusca As Integer = 0
                While True
                    ' Restarting one character past each hit also finds overlapping matches: in
                    ' "AAA" the term "aa" is found at 0 and again at 1, and both get a rectangle.
                    posicaoBusca = textoCelula.ToLower.IndexOf(itemPalavra.ToLower, posicaoBusca)
                    If posicaoBusca < 0 Then
                        Exit While
                    Else
                        AuxDestacaIndicePalavra(itemPalavra, posicaoBusca, e)
                        posicaoBusca += 1
                    End If
                End While
            End If
        Next

        ' Painted after the rectangles so the text lies on top of the highlight.
        e.PaintContent(e.CellBounds)

    End Sub

    ''' <summary>
    ''' Draws one highlight rectangle for the match that starts at indice. It measures the text
    ''' before the match and the match itself with the cell font, then places the rectangle from
    ''' those two widths.
    ''' </summary>
    Private Sub AuxDestacaIndicePalavra(palavraProcurada As String, indice As Integer,
                                      ByVal e As DataGridViewCellPaintingEventArgs)

        Dim texto As String = DirectCast(e.FormattedValue, String)
        Dim parteInicial As String = texto.Substring(0, indice)
        ' Cut from the cell text rather than the term, so the measured width follows the cell's
        ' own casing; indice plus the term length must stay within the text.
        Dim parteProcurada As String = texto.Substring(indice, palavraProcurada.Length)

        Dim tamanhoParteInicial = System.Windows.Forms.TextRenderer.MeasureText(e.Graphics, parteInicial, e.CellStyle.Font, e.CellBounds.Size)
        Dim tamanhoParteProcurada = System.Windows.Forms.TextRenderer.MeasureText(e.Graphics, parteProcurada, e.CellStyle.Font, e.CellBounds.Size)

        Dim retangulo As New Rectangle()
        ' A 2 px inset at the top and a height 5 px smaller keep the rectangle inside the cell
        ' border.
        retangulo.Y = e.CellBounds.Y + 2
        retangulo.Height = e.CellBounds.Height - 5

        ' The fixed 5 and 6 px trims offset the padding that TextRenderer.MeasureText adds.
        ' Example: cell X 100, prefix width 40 and match width 30 give X 135 and width 24. A match
        ' at the start has an empty or very narrow prefix, so it is pinned 2 px from the left edge
        ' instead.
        If tamanhoParteInicial.Width > 5 Then
            retangulo.X = e.CellBounds.X + tamanhoParteInicial.Width - 5
            retangulo.Width = tamanhoParteProcurada.Width - 6
        Else
            retangulo.X = e.CellBounds.X + 2
            retangulo.Width = tamanhoParteProcurada.Width - 6
        End If

        Dim brush As SolidBrush
        ' A darker colour on selected rows keeps the highlight visible against the selection
        ' background.
        If ((e.State And DataGridViewElementStates.Selected) <> 0) Then
            brush = New SolidBrush(Color.DarkGoldenrod)
        Else
            brush = New SolidBrush(Color.Yellow)
        End If
        e.Graphics.FillRectangle(brush, retangulo)
        ' A brush is created for every match, so each one is disposed right after use.
        brush.Dispose()

    End Sub

    Private Sub DataGridView_Consulta_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_Consulta.CellClick
        ' Under Mono CellClick comes before the grid selects the clicked row, so the row is selected
        ' here first. A click on a column header picks no item.
        If e.RowIndex < 0 Then Return
        DataGridView_Consulta.Rows(e.RowIndex).Selected = True
        AcionaListaConsulta()
    End Sub


    ''' <summary>
    ''' Routes a click in the results. While EhPesquisa is set, the selected item goes to the
    ''' comparison form and the flag is cleared. Otherwise the side panel is filled through
    ''' MontaMix, but only in mixed mode.
    ''' </summary>
    Private Sub AcionaListaConsulta()

        Dim grupo As String = ""
        Dim Codigo As String = ""

        'Nova Regra, ao clicar no grid vai exibir para comparação
        If EhPesquisa Then
            ' Fills grupo and Codigo from the selected row, or from row 0; both stay empty when
            ' the grid has no rows.
            CarregaIdentificacaoItem(grupo, Codigo)
            ClassDados.SetGrupoCodigo(grupo, Codigo)
            ' Errors while showing or restoring the comparison form are ignored, and the flag is
            ' still cleared below.
            Try
                Frm_comparar.Show()
                If Frm_comparar.WindowState = FormWindowState.Minimized Then Frm_comparar.WindowState = FormWindowState.Normal
                Frm_comparar.Focus()
            Catch ex As Exception

            End Try
            ' With the flag cleared, the next click gets normal handling.
            EhPesquisa = False
            Return
        End If

        If OPT_MISTO.Checked = False Then Return
        MontaMix(DataGridView_Consulta)

    End Sub

    ''' <summary>
    ''' Clears the equivalents grid, then reads GRUPO and COD_INTERNO of the first selected row,
    ''' falling back to row 0 when nothing is selected. On an empty grid the ByRef outputs keep
    ''' whatever the caller passed.
    ''' </summary>
    Private Sub CarregaIdentificacaoItem(ByRef group As String,
                                         ByRef codigo As String)

        LimpaDataSource(DataGridView_Equiv)

        If DataGridView_Consulta.RowCount = 0 Then Return

        If DataGridView_Consulta.SelectedRows.Count = 0 Then
            group = DataGridView_Consulta.Item("GRUPO", 0).Value.ToString
            codigo = DataGridView_Consulta.Item("COD_INTERNO", 0).Value.ToString
        Else
            Dim itemSelecionado As Integer = DataGridView_Consulta.SelectedRows(0).Index
            group = DataGridView_Consulta.Item("GRUPO", itemSelecionado).Value.ToString
            codigo = DataGridView_Consulta.Item("COD_INTERNO", itemSelecionado).Value.ToString
        End If

    End Sub


    ''' <summary>
    ''' TXT_QUANTIDADE.Increment was set from the item's package quantity when the item was loaded,
    ''' so each press adds one step. The quantity that m_Pedido returns becomes the box value and is
    ''' copied to Engine with the group and code. The cart grid is then rebuilt to show it.
    ''' </summary>
    Private Sub BT_AUMENTA_Click(sender As Object, e As EventArgs) Handles BT_AUMENTA.Click

        Dim quantidade As Integer = Tr.TransformaInteger(TXT_QUANTIDADE.Increment)

        TXT_QUANTIDADE.Value = m_Pedido.AumentaItem(TXT_COD_ITEM.Text, quantidade)
        Engine.AtuatizaItemPedido2(Tr.TransformaInteger(TXT_QUANTIDADE.Value.ToString), TXT_GRUPO.Text, TXT_COD_ITEM.Text)
        RemontaListaPedidos()

    End Sub

    ''' <summary>
    ''' Works like BT_AUMENTA_Click, but once the quantity falls below 1 the item is removed from
    ''' Engine instead of updated.
    ''' </summary>
    Private Sub BT_DIMINUI_Click(sender As Object, e As EventArgs) Handles BT_DIMINUI.Click

        Dim quantidade As Integer = Tr.TransformaInteger(TXT_QUANTIDADE.Increment)
        TXT_QUANTIDADE.Value = m_Pedido.DiminuiItem(TXT_COD_ITEM.Text, quantidade)

        If Tr.TransformaCurrency(TXT_QUANTIDADE.Text) < 1 Then
            Engine.RemoveItemPedido(TXT_GRUPO.Text, TXT_COD_ITEM.Text)
            ' On this path the cart grid is rebuilt only in mixed mode; the path below always
            ' rebuilds it.
            If OPT_MISTO.Checked Then RemontaListaPedidos()
            Return
        End If

        Engine.AtuatizaItemPedido2(Tr.TransformaInteger(TXT_QUANTIDADE.Value.ToString), TXT_GRUPO.Text, TXT_COD_ITEM.Text)
        RemontaListaPedidos()

    End Sub

    ''' <summary>
    ''' With no item loaded there is nothing to remove, so only the quantity box is reset.
    ''' </summary>
    Private Sub BT_EXCLUIR_Click(sender As Object, e As EventArgs) Handles BT_EXCLUIR.Click

        If String.IsNullOrWhiteSpace(TXT_COD_ITEM.Text) Then
            TXT_QUANTIDADE.Text = "0"
            Return
        End If

        'Solicita confirmação
        If FgMsgBox("Deseja remover este Item do Carrinho de Compras?", "Atenção",
               Tr.My_MessageBoxButtons.YesNo, Tr.My_MessageBoxIcon.Question, False) = Tr.My_MessageBoxResult.No Then
            Return
        End If

        ' Removed by the group and code shown in the side panel; the cart grid is rebuilt and the
        ' box reset afterwards.
        Engine.RemoveItemPedido(TXT_GRUPO.Text, TXT_COD_ITEM.Text)
        RemontaListaPedidos()
        TXT_QUANTIDADE.Text = "0"

    End Sub

    ''' <summary>
    ''' Errors while showing or restoring the cart form are ignored.
    ''' </summary>
    Private Sub CarrinhoDeComprasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CarrinhoDeComprasToolStripMenuItem1.Click

        Try
            Frm_pedido.Show()
            If Frm_pedido.WindowState = FormWindowState.Minimized Then Frm_pedido.WindowState = FormWindowState.Normal
            Frm_pedido.Focus()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads an item into the side panel from values the caller passes rather than from a grid row.
    ''' It sets the code boxes, the quantity step from embalagem (default "1"), equivalents,
    ''' originals, applications, image and votes, and the quantity already in the cart. An exception
    ''' at any step skips the remaining steps without a message.
    ''' </summary>
    Private Sub MontaMixSimplificado(codigoItem As String, grupo As String, codigoItemUsuario As String, Optional embalagem As String = "1")
        Try

            TXT_COD_ITEM.Text = codigoItem
            TXT_GRUPO.Text = grupo
            TXT_QUANTIDADE.Increment = Tr.TransformaCurrency(embalagem)
            TXT_COD_USER.Text = codigoItemUsuario

            ClassDados.MontaEquivalenciasNew(codigoItem, DataGridView_Equiv)
            ClassDados.MontaOriginaisDatagrid(codigoItem, DataGridView_Originais)

            LBL_APLIC.Clear()
            LBL_APLIC.Text = ClassDados.MontaAplicacoesNew(codigoItem)

            CarregaImagem(codigoItem, 1)
            CarregaVotos(codigoItem)

            TXT_QUANTIDADE.Text = Tr.TransformaString(m_Pedido.GetQuantidadePedido(codigoItem))

            MontaListasEspeciais()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Fills the side panel for the row selected in the given grid. That grid can be the results
    ''' grid, keyed by COD_INTERNO, or the cart grid, keyed by PEDIDO_COD_INTERNO. Nothing is loaded
    ''' when the grid is empty or has no selection, and any exception ends the load silently.
    ''' </summary>
    Private Sub MontaMix(ByRef dataGridView As DataGridView)

        LimpaDataSource(DataGridView_Equiv)

        If dataGridView.RowCount = 0 Then Return

        Dim itemSelecionado As Integer

        Try

            ' The first load opens the collapsed side panel and runs ClicouModoMisto before
            ' filling it.
            If SplitContainer_BarraLateral.Panel2Collapsed Then
                SplitContainer_BarraLateral.Panel2Collapsed = False
                ClicouModoMisto()
            End If

            Dim resultCarrega As Boolean = True

            ' In cell selection mode SelectedRows is empty, so the row is taken from the first
            ' selected cell instead.
            If dataGridView.SelectionMode = DataGridViewSelectionMode.CellSelect Then
                If dataGridView.SelectedCells.Count = 0 Then Return
                itemSelecionado = dataGridView.SelectedCells(0).RowIndex
            Else
                If dataGridView.SelectedRows.Count = 0 Then Return
                itemSelecionado = dataGridView.SelectedRows(0).Index
            End If

            Dim codigoItem As String

            If dataGridView.SelectedRows.Count = 0 Then
                If dataGridView.Columns.Contains("COD_INTERNO") Then
                    codigoItem = dataGridView.Item("COD_INTERNO", itemSelecionado).Value.ToString
                Else
                    codigoItem = dataGridView.Item("PEDIDO_COD_INTERNO", itemSelecionado).Value.ToString
                End If

            Else
                If dataGridView.Columns.Contains("COD_INTERNO") Then
                    codigoItem = dataGridView.Item("COD_INTERNO", itemSelecionado).Value.ToString
                Else
                    codigoItem = dataGridView.Item("PEDIDO_COD_INTERNO", itemSelecionado).Value.ToString
                End If
            End If

            Dim objetoItem As CatalogoClass.MyStructItem = New CatalogoClass.MyStructItem
            ' The code must convert with CInt; the cached item record supplies the group, package
            ' quantity and child-list flag used below.
            ListaObjetosItem.TryGetValue(CInt(codigoItem), objetoItem)

            If dataGridView.Columns.Contains("CODIGO") Then
                ' Only grids with a CODIGO column fill the user code box; otherwise the box keeps
                ' its earlier text.
                TXT_COD_USER.Text = dataGridView.Item("CODIGO", itemSelecionado).Value.ToString
            End If
            TXT_COD_ITEM.Text = codigoItem
            TXT_GRUPO.Text = objetoItem.Grupo
            TXT_QUANTIDADE.Increment = objetoItem.QuantidadeEmbalagemVenda
            PictureBoxComponente.Visible = objetoItem.TemListaFilhos

            ClassDados.MontaEquivalenciasNew(codigoItem, DataGridView_Equiv)

            ClassDados.MontaOriginaisDatagrid(codigoItem, DataGridView_Originais)

            MostraGridPrecoQuantidadeMix(objetoItem)

            LBL_APLIC.Clear()
            LBL_APLIC.Text = ClassDados.MontaAplicacoesNew(codigoItem)
            ' The applications text is loaded first so the search words can then be highlighted in
            ' it.
            DestacaPalavras(TXT_PESQUISA.Text, LBL_APLIC)

            ' The cart grid is rebuilt before the quantity below is read from m_Pedido.
            If resultCarrega Then RemontaListaPedidos()

            CarregaImagemNovo(codigoItem, 1, False)
            CarregaVotos(codigoItem)

            Dim resultCarrega3 As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(codigoItem)
            ' The per-branch balance grid is offered only when that option is on; otherwise it is
            ' hidden.
            If TemVisualizacaoSaldoMultiplasFiliais Then
                MostraGridSaldoMix(resultCarrega3)
            Else
                DataGridViewSaldo.Visible = False
            End If

            TXT_QUANTIDADE.Text = Tr.TransformaString(m_Pedido.GetQuantidadePedido(codigoItem))

            MontaListasEspeciais()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the balance grid only when the item has balances and the built table has at least one
    ''' row; either empty case hides it.
    ''' </summary>
    Private Sub MostraGridSaldoMix(resultCarrega As ClassDados.ResultadoItem)

        If resultCarrega.ListaSaldos.Count = 0 Then
            DataGridViewSaldo.Visible = False
            Return
        End If

        DataGridViewSaldo.DataSource = ClassDados.MontaGridSaldos(resultCarrega.ListaSaldos)
        If DataGridViewSaldo.RowCount = 0 Then
            DataGridViewSaldo.Visible = False
            Return
        End If

        DataGridViewSaldo.Visible = True

    End Sub

    ''' <summary>
    ''' Shows the price-by-quantity grid beside the applications text when the option is on and the
    ''' item's entry yields rows; otherwise hides it.
    ''' </summary>
    Private Sub MostraGridPrecoQuantidadeMix(objetoItem As CatalogoClass.MyStructItem)

        'Ver se este sistema se pode ver o preço por quantidade
        If TemPrecoPorQuantidade = False Then
            OcultaGridQuantidade()
            Return
        End If

        Dim listaPrecoQuantidade As List(Of String) = Cat.GetListaPrecosQuantidadeFromRegistroPesquisa(objetoItem.Pesquisa)
        DataGridViewEmbalagem.DataSource = ClassDados.MontaGridPrecoQuantidade(listaPrecoQuantidade)
        If DataGridViewEmbalagem.RowCount = 0 Then
            OcultaGridQuantidade()
            Return
        End If

        'Tem informação para mostrar o grid preço x quantidade
        LBL_APLIC.Width = Panel_Aplic_PrecoQtd.Width - DataGridViewEmbalagem.Width - 5
        ' The applications text has just been narrowed by the grid width plus a 5 px gap: a 600 px
        ' panel and a 200 px grid leave 395 px.
        DataGridViewEmbalagem.Visible = True

    End Sub

    Private Sub OcultaGridQuantidade()
        ' Gives the applications text the full panel width back.
        LBL_APLIC.Width = Panel_Aplic_PrecoQtd.Width
        DataGridViewEmbalagem.Visible = False
    End Sub

    'Media de Votos
    Private Sub CarregaVotos(codigoItem As String)

        ' Only averages 0 to 5 pick an image; any other value leaves the previous item's image in
        ' place.
        Dim media As Integer = Engine.GetMediaVotosItem(codigoItem)

        Select Case media
            Case 0
                PictureBoxOpinioes.Image = My.Resources.rating0star
            Case 1
                PictureBoxOpinioes.Image = My.Resources.rating1star
            Case 2
                PictureBoxOpinioes.Image = My.Resources.rating2star
            Case 3
                PictureBoxOpinioes.Image = My.Resources.rating3star
            Case 4
                PictureBoxOpinioes.Image = My.Resources.rating4star
            Case 5
                PictureBoxOpinioes.Image = My.Resources.rating5star
        End Select

        'Numero total de Votos
        Dim qtd As Integer = Engine.GetNumeroTotalVotos(codigoItem)
        ' Exactly one vote gets singular wording; two or more get the count with plural wording.
        Select Case qtd
            Case 0
                LBL_VOTOS.Text = "Nenhuma Avaliação"
            Case 1
                LBL_VOTOS.Text = "1 Avaliação"
            Case Else
                LBL_VOTOS.Text = CStr(qtd) & " Avaliações"
        End Select

    End Sub

    ''' <summary>
    ''' Saves the current filters as one entry on MemoriaVoltar and enables the back button. The
    ''' entry holds eleven fields, each followed by "&lt;$&gt;", and the check boxes are stored as
    ''' True or False text. CarregaPesquisaVoltar reads the fields by position, so the order here
    ''' and there must change together. Each link label's Tag must be set, since ToString is called
    ''' on it.
    ''' </summary>
    Private Sub GuardaPesquisaHistorico()

        'GRUPO, PESQUISA, NAO_CONTER, IN_PROMOCAO, IN_NOVIDADE, 
        'SUB_CATEGORIA, LINHA, FAIXA_PRECO, CODIGO_SIMILAR, ORDEM_CONSULTA
        Dim Sb As New StringBuilder

        Sb.Append(CB_GRUPO.SelectedValue & "<$>")
        Sb.Append(TXT_PESQUISA.Text & "<$>")
        Sb.Append(TXT_NAO_CONTER.Text & "<$>")
        Sb.Append(CHK_PROMOCAO.Checked & "<$>")
        Sb.Append(CHK_NOVIDADE.Checked & "<$>")
        Sb.Append(LNK_SUB_CATEGORIA.Tag.ToString & "<$>")
        Sb.Append(LNK_MARCAS.Tag.ToString & "<$>")
        Sb.Append(LNK_FAIXA_PRECO.Tag.ToString & "<$>")
        Sb.Append(LNK_GRUPOS.Tag.ToString & "<$>")
        Sb.Append(UltimaOpcaoSelecionada & "<$>")
        Sb.Append(TXT_CODIGO.Text & "<$>")

        MemoriaVoltar.Add(Sb.ToString)
        PictureBox_Voltar.Enabled = True
        PictureBox_Voltar.Image = PictureBox_Voltar.InitialImage

    End Sub

    ''' <summary>
    ''' Restores the previous saved search and runs it again; with none left, it clears the filters
    ''' and queries from scratch.
    ''' </summary>
    Private Sub CarregaPesquisaVoltar()

        Dim UltPesquisa As String = CapturaUltimoLista(MemoriaVoltar)

        If String.IsNullOrEmpty(UltPesquisa) Then
            Limpar()
            Consultar(False)
            Return
        End If

        ' Indices follow the order written by GuardaPesquisaHistorico.
        Dim LstPesquisa() As String = Tr.Split(UltPesquisa, "<$>")

        Dim grupo As String = LstPesquisa(0)
        TXT_GRUPO.Text = grupo
        TXT_PESQUISA.Text = LstPesquisa(1)
        TXT_NAO_CONTER.Text = LstPesquisa(2)
        CHK_PROMOCAO.Checked = Tr.TransformaBoolean(LstPesquisa(3), False)
        ' The saved search is restored without the date picker and query of checking the box.
        RemoveHandler CHK_NOVIDADE.CheckedChanged, AddressOf CHK_NOVIDADE_CheckedChanged
        CHK_NOVIDADE.Checked = Tr.TransformaBoolean(LstPesquisa(4), False)
        AddHandler CHK_NOVIDADE.CheckedChanged, AddressOf CHK_NOVIDADE_CheckedChanged
        LNK_SUB_CATEGORIA.Tag = LstPesquisa(5)
        LNK_MARCAS.Tag = LstPesquisa(6)
        LNK_FAIXA_PRECO.Tag = LstPesquisa(7)
        LNK_GRUPOS.Tag = LstPesquisa(8)
        ' SelectionChangeCommitted fires only for user changes, so setting the value here starts
        ' no query of its own.
        CB_GRUPO.SelectedValue = grupo
        TXT_CODIGO.Text = LstPesquisa(10)

        ' Once the list is emptied, the back button is disabled and shows the other image.
        If MemoriaVoltar.Count = 0 Then
            PictureBox_Voltar.Image = PictureBoxEnabled.Image
            PictureBox_Voltar.Enabled = False
        End If

        Consultar(False)

    End Sub

    ''' <summary>
    ''' Drops the last entry, then removes and returns the one before it, so each call removes two
    ''' entries. Example: [A, B, C] returns B and leaves [A]. A list holding only A is emptied and
    ''' "" is returned, as for an empty list. The loops count the items to reach the last index.
    ''' </summary>
    Private Function CapturaUltimoLista(ByRef lista As List(Of String)) As String

        If lista.Count = 0 Then Return ""

        Dim result As String = ""
        Dim cont As Integer = 0

        'Captura Item
        For Each item In lista
            result = item
            cont += 1
        Next

        'Remove
        lista.RemoveAt(cont - 1)
        If lista.Count = 0 Then Return ""

        'Recupera
        cont = 0
        For Each item In lista
            result = item
            cont += 1
        Next

        'Remove
        lista.RemoveAt(cont - 1)

        Return result

    End Function

    ''' <summary>
    ''' Rebinds the cart grid to a fresh data source from m_Pedido, or to none when m_Pedido is
    ''' Nothing. It then puts the delete icon on each row, renames the group header when lines are
    ''' shown instead, and updates the item counter.
    ''' </summary>
    Public Sub RemontaListaPedidos()

        DataGridView_Pedido.DataSource = m_Pedido?.CreateDataSource_Pedido

        'Carrega as imagens de excluir
        ColocarImagensDatagridPedido()

        'Estilo do Datagrid com o nome da linha
        If MostraLinhaNoLugarDoGrupo Then
            ' Guards the PEDIDO_GRUPO lookup for the case where nothing is bound and the grid has
            ' no columns.
            If DataGridView_Pedido.Columns.Count > 0 Then
                DataGridView_Pedido.Columns("PEDIDO_GRUPO").HeaderText = "Linha"
            End If
        End If

        'Altera icone do carrinho de compras
        AtualizaNumeroItensPedido()

    End Sub

    ''' <summary>
    ''' Puts the Delete2 image, held in a 16x16, 32-bit ImageList, into the REMOVER cell of every
    ''' cart row; with no rows nothing is set.
    ''' </summary>
    Private Sub ColocarImagensDatagridPedido()
        Dim PicColumn As PictureBox
        Dim pic As New PictureBox With {.Image = My.Resources.Delete2}
        PicColumn = pic
        Dim ilist As New ImageList
        With ilist
            .ImageSize = New Size(16, 16)
            .ColorDepth = ColorDepth.Depth32Bit
            .Images.Add(PicColumn.Image)
        End With
        'Esta linha pode ficar dentro de um ciclo para carrega-las todas
        For i As Integer = 0 To DataGridView_Pedido.RowCount - 1
            DataGridView_Pedido.Item("REMOVER", i).Value = ilist.Images(0)
        Next
    End Sub

    ''' <summary>
    ''' When m_Pedido is Nothing the comparison yields Nothing, which If treats as False, so the
    ''' counter is hidden just as for an empty cart.
    ''' </summary>
    Private Sub AtualizaNumeroItensPedido()

        If m_Pedido?.Count > 0 Then
            LBL_NUM_ITENS_CESTA.Text = m_Pedido.Count.ToString
            LBL_NUM_ITENS_CESTA.Visible = True
            ' Refresh repaints the form at once so the new count shows.
            Me.Refresh()
        Else
            LBL_NUM_ITENS_CESTA.Visible = False
        End If

    End Sub


    'Escolhas de Menu

    Private Sub AtualizaMenuExibeAplicacao()
        ' CByte(True) is 255 in Visual Basic, so this and the other column settings are saved as
        ' "255" or "0".
        DataGridView_Consulta.Columns("APLICACAO").Visible = MenuAplicacao.Checked
        Cat.SalvaConfiguracao("EXIBE_APLICACAO", CStr(CByte(MenuAplicacao.Checked)))
    End Sub

    Private Sub MenuAplicacao_CheckedChanged(sender As Object, e As EventArgs) Handles MenuAplicacao.CheckedChanged
        AtualizaMenuExibeAplicacao()
    End Sub

    Private Sub MenuAplicacao_Click(sender As Object, e As EventArgs) Handles MenuAplicacao.Click
        ' Toggles the check and mirrors it to the matching item of the other menu; the
        ' CheckedChanged handler then applies and saves the column visibility.
        MenuAplicacao.Checked = Not MenuAplicacao.Checked
        AplicacaoToolStripMenuItem.Checked = MenuAplicacao.Checked
    End Sub

    Private Sub MenuNCM_CheckedChanged(sender As Object, e As EventArgs) Handles MenuNCM.CheckedChanged
        DataGridView_Consulta.Columns("NCM").Visible = MenuNCM.Checked
        Cat.SalvaConfiguracao("EXIBE_NCM", CStr(CByte(MenuNCM.Checked)))
    End Sub

    Private Sub MenuIPI_Click(sender As Object, e As EventArgs) Handles MenuNCM.Click
        MenuNCM.Checked = Not MenuNCM.Checked
        NCMToolStripMenuItem.Checked = MenuNCM.Checked
    End Sub

    Private Sub MenuDescricao_CheckedChanged(sender As Object, e As EventArgs) Handles MenuDescricao.CheckedChanged
        DataGridView_Consulta.Columns("NOME").Visible = MenuDescricao.Checked
        Cat.SalvaConfiguracao("EXIBE_DESCRICAO", CStr(CByte(MenuDescricao.Checked)))
    End Sub

    Private Sub MenuDescricao_Click(sender As Object, e As EventArgs) Handles MenuDescricao.Click
        MenuDescricao.Checked = Not MenuDescricao.Checked
        DescricaoToolStripMenuItem.Checked = MenuDescricao.Checked
    End Sub

    Private Sub DataGridView_Consulta_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView_Consulta.DoubleClick

        ' In list and mixed modes the application is shown for the grid row; in photo mode it is
        ' shown for the image list.
        If OPT_LISTA.Checked OrElse OPT_MISTO.Checked Then
            Engine.MostraAplicacao(DataGridView_Consulta, False)
        Else
            Engine.MostraAplicacao(ListView_Imagens)
        End If

    End Sub

    Private Sub OPT_LISTA_Click(sender As Object, e As EventArgs) Handles OPT_LISTA.Click
        ClickBotaoLista()
    End Sub

    ''' <summary>
    ''' Redraws the layout and loads the column layout stored under the form name plus the
    ''' mixed-mode flag. The listing is rerun only when photo mode has flagged it.
    ''' </summary>
    Private Sub ClickBotaoLista()

        RedesenhaTela()
        CarregaDimensoesDatagrid(DataGridView_Consulta, Me.Name & CBool(OPT_MISTO.Checked))
        If OPT_LISTA.Checked Then ExibeListaSelecionada(m_PrecisaRefazerConsulta)
        m_PrecisaRefazerConsulta = False

    End Sub

    Private Sub OPT_FOTO_Click(sender As Object, e As EventArgs) Handles OPT_FOTO.Click
        ClickBotaoFoto()
    End Sub

    ''' <summary>
    ''' Photo mode always reloads its list and flags the next switch to list or mixed mode to reload
    ''' as well.
    ''' </summary>
    Private Sub ClickBotaoFoto()
        RedesenhaTela()
        If OPT_FOTO.Checked Then ExibeListaSelecionada(True)
        m_PrecisaRefazerConsulta = True
    End Sub

    Private Sub Frm_catalogo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Opens the download dialog modally; any error is written to the log with this handler's name.
    ''' </summary>
    Private Sub MenuAtualizaPrecos_Click(sender As Object, e As EventArgs) Handles MenuAtualizaPrecos.Click

        Try
            Frm_download.ShowDialog()
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("MenuAtualizaPrecos_Click -> " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Unchecking does nothing. Checking asks for the novelty date, seeded with the last one
    ''' chosen, and then queries with it.
    ''' </summary>
    Private Sub CHK_NOVIDADE_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_NOVIDADE.CheckedChanged

        If CHK_NOVIDADE.Checked = False Then Return

        Frm_calendario.SetDataNovidade(m_dataNovidade)
        Frm_calendario.ShowDialog()
        m_dataNovidade = Frm_calendario.GetData()
        Consultar(True)

    End Sub

    Private Sub Menu_SubstTribut_CheckedChanged(sender As Object, e As EventArgs) Handles Menu_MVA.CheckedChanged
        DataGridView_Consulta.Columns("MVA").Visible = Menu_MVA.Checked
        Cat.SalvaConfiguracao("EXIBE_MVA", CStr(CByte(Menu_MVA.Checked)))
    End Sub

    Private Sub Menu_SubstTribut_Click(sender As Object, e As EventArgs) Handles Menu_MVA.Click
        Menu_MVA.Checked = Not Menu_MVA.Checked
        MVAToolStripMenuItem.Checked = Menu_MVA.Checked
    End Sub

    Private Sub Menu_Comparativo_Click(sender As Object, e As EventArgs) Handles Menu_Comparativo.Click
        Try

            Frm_comparar.Show()
            If Frm_comparar.WindowState = FormWindowState.Minimized Then Frm_comparar.WindowState = FormWindowState.Normal
            Frm_comparar.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fires only when the user commits a choice.
    ''' </summary>
    Private Sub CB_GRUPO_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_GRUPO.SelectionChangeCommitted
        Consultar(True)
    End Sub

    ''' <summary>
    ''' On first show, the cart grid is built and the cursor is put in the search box.
    ''' </summary>
    Private Sub Frm_catalogo_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        RemontaListaPedidos()
        TXT_PESQUISA.Focus()
    End Sub

    ''' <summary>
    ''' Fills the side panel from the current results row before the layout switches to mixed mode.
    ''' The listing is rerun only when photo mode has flagged it.
    ''' </summary>
    Private Sub SelecionaModoMisto()

        MontaMix(DataGridView_Consulta)

        CarregaDimensoesDatagrid(DataGridView_Consulta, Me.Name & CBool(OPT_MISTO.Checked))
        RedesenhaTela()
        If OPT_MISTO.Checked Then ExibeListaSelecionada(m_PrecisaRefazerConsulta)
        m_PrecisaRefazerConsulta = False

    End Sub

    Private Sub OPT_MISTO_Click(sender As Object, e As EventArgs) Handles OPT_MISTO.Click
        SelecionaModoMisto()
    End Sub

    ''' <summary>
    ''' Moves focus to the control named in CampoAtualMouse so that it gets the wheel. Failing that,
    ''' focus goes to the image list in photo mode or to the results grid otherwise.
    ''' </summary>
    Private Sub Frm_catalogo_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel

        Select Case CampoAtualMouse
            Case "LBL_APLIC"
                LBL_APLIC.Focus()
            Case "DataGridView_Consulta"
                DataGridView_Consulta.Focus()
            Case Else
                If OPT_FOTO.Checked Then
                    If ListView_Imagens.Focused = False Then ListView_Imagens.Focus()
                Else
                    If DataGridView_Consulta.Focused = False Then DataGridView_Consulta.Focus()
                End If
        End Select

    End Sub

    'Menu Visualizar Aplicacao em Pedido
    Private Sub MenuVisualizarImagem_Click(sender As Object, e As EventArgs) Handles MenuVisualizarImagem.Click
        Engine.AcionaGridConsulta(DataGridView_Pedido)
    End Sub

    ''' <summary>
    ''' A click in the REMOVER column deletes that cart item after confirmation; a click in any
    ''' other column loads the item into the side panel.
    ''' </summary>
    Private Sub DataGridView_Pedido_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_Pedido.CellClick

        If DataGridView_Pedido.RowCount = 0 OrElse e.RowIndex < 0 Then Return

        ' The event names the clicked cell: under Mono CellClick comes before the grid selects
        ' it, so SelectedCells may still hold the cell clicked before, or none after a removal.
        Dim index As Integer = e.RowIndex
        Dim colunaSelecionada As String = DataGridView_Pedido.Columns(e.ColumnIndex).Name

        Select Case colunaSelecionada
            Case "REMOVER"

                Dim codigoInternoPedido As String = DataGridView_Pedido.Item("PEDIDO_COD_INTERNO", index).Value.ToString
                ' PEDIDO_GRUPO shows the line when MostraLinhaNoLugarDoGrupo is on; the cart is keyed
                ' by the item's group.
                Dim grupoPedido As String = ClassDados.GetGrupoDoItem(codigoInternoPedido)

                Dim codigoPrintPedido As String
                ' The code shown in the prompt comes from CODIGO when that column exists, else
                ' from PEDIDO_CODIGO.
                If DataGridView_Pedido.Columns.Contains("CODIGO") Then
                    codigoPrintPedido = DataGridView_Pedido.Item("CODIGO", index).Value.ToString
                Else
                    codigoPrintPedido = DataGridView_Pedido.Item("PEDIDO_CODIGO", index).Value.ToString
                End If

                'Solicita confirmação
                If MessageBox.Show("DESEJA REALMENTE EXCLUIR O ITEM: " & codigoPrintPedido, "ATENÇÃO", MessageBoxButtons.YesNo,
                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, 0) = DialogResult.No Then
                    Return
                End If

                ' Removes the item from m_Pedido by group and code, then deletes the bound row
                ' itself, which needs a DataRowView behind each row; the grid is not rebuilt here.
                m_Pedido.RemoveItem(grupoPedido, codigoInternoPedido)
                CType(DataGridView_Pedido.Rows(index).DataBoundItem, DataRowView).Delete()

            Case Else

                MontaMix(DataGridView_Pedido)

        End Select

    End Sub

End Class
