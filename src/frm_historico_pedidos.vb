''' <summary>
''' Shows a client's order history in two linked grids: the upper grid lists each stored order with
''' its quote number, date, total and a destination icon, and the lower grid lists the items of the
''' selected order. On load, m_Pedido reads the history content, which is split into order streams
''' at "&lt;/PEDIDO!&gt;" and sorted by quote number, highest first, before the first order is
''' shown. Each row keeps its raw stream in STREAM_PEDIDO, and GetDadosFromStream parses it again
''' each time an order is shown, totalled or printed. A right-click on a cell sets manipulatedRow,
''' which decides whether the context menu opens. The menu prints the selected order or resends it
''' to the representative or the company according to its destination type.
''' </summary>
Friend NotInheritable Class frm_historico_pedidos

    ''' <summary>
    ''' Row index of the last right-click on a cell of the orders grid, or -1 when the last
    ''' mouse-down missed a cell; it starts at 0 by default, and a left-click leaves it unchanged.
    ''' </summary>
    Private manipulatedRow As Integer

    ''' <summary>
    ''' Pairs an order's parsed items with its header; when the stream has no item lines, Header
    ''' keeps its default value.
    ''' </summary>
    Private Structure CamposPedido
        Public Itens As List(Of ClassPedido.MyStructItemPed)
        Public Header As ClassPedido.CamposHeaderStreamPedido
    End Structure

    Private Sub Frm_gerenciar_pedidos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Histórico de pedidos ( Versão " & Tr.GetVersion(False) & " ) - Cliente: " & Cliente.CodigoCliente.ToString
        LBL_REPRESENTANTE.Text = ("Representante " & Representante.Codigo)
        LBL_EMPRESA.Text = ID_EMPRESA & " - " & SIGLA_FILIAL
        MontaDatagridPedidos()

        ' Row 0 holds the highest NUM_COTACAO because the data source was sorted in descending
        ' order; with no rows the info label is shown and the item grid stays empty.
        If DataGridViewTotais.RowCount > 0 Then
            LBL_INFO.Visible = False
            MostraPedido(0)
        Else
            LBL_INFO.Visible = True
        End If
        LBL_DATA.Text = Tr.Format(Date.Now, "dd/MM/yyyy")
    End Sub

    Private Sub MontaDatagridPedidos()
        ' When this file is missing, no data source is assigned and RowCount stays 0, so Load
        ' shows LBL_INFO.
        Dim myArq As String = IO.Path.Combine(Tr.GetPath(), "HistoricoPedidos.dll")
        If IO.File.Exists(myArq) Then
            Dim streamPedidos As String = m_Pedido.LeConteudoHistoricoPedidos()
            ' Splitting on the closing tag can leave a trailing piece after the last order;
            ' CreateDataSource_Pedido drops it because it has no "<DATA!>" marker.
            Dim vetorPedidos() As String = Tr.Split(streamPedidos, "</PEDIDO!>")
            DataGridViewTotais.DataSource = CreateDataSource_Pedido(vetorPedidos)
            ' Must run after DataSource is assigned, because it reads and writes the grid's cells,
            ' not the table.
            ColocarImagensDatagrid()
        End If
    End Sub

  
    ''' <summary>
    ''' Builds one row per order piece that contains "&lt;DATA!&gt;". NUM_COTACAO is typed Int32 so
    ''' the sort is numeric: 10 sorts before 9 in descending order, whereas as text "9" would come
    ''' first. COLUNA_DESTINO is an Image column that stays empty here and is filled later by
    ''' ColocarImagensDatagrid.
    ''' </summary>
    Function CreateDataSource_Pedido(ByRef vetorPedidos() As String) As DataTable
        Dim mtable As New DataTable With {.Locale = System.Globalization.CultureInfo.GetCultureInfo("pt-BR")}
        Using mtable
            'Create a Column that will contain an Item object.
            mtable.Columns.Add(New DataColumn("NUM_COTACAO", Type.GetType("System.Int32")))
            mtable.Columns.Add(New DataColumn("DATA_PED"))
            mtable.Columns.Add(New DataColumn("VLR_TOTAL"))
            mtable.Columns.Add(New DataColumn("CHAVE_COTACAO"))
            mtable.Columns.Add(New DataColumn("STREAM_PEDIDO"))
            mtable.Columns.Add(New DataColumn("COLUNA_DESTINO", GetType(Image)))
            mtable.Columns.Add(New DataColumn("COLUNA_TIPO_DESTINO"))

            mtable.BeginLoadData()
            For Each myPedido As String In vetorPedidos
                If Not myPedido.Contains("<DATA!>") Then Continue For
                Dim Campos As ClassPedido.CamposHeaderStreamPedido = m_Pedido.GetHeaderStreamPedido(myPedido)
                ' The numeric quote number comes from the header's quote key, which is also stored
                ' in CHAVE_COTACAO.
                Dim numCotacao As Integer = m_Pedido.GetNumCotacaoFromChave(Campos.myCotacao)

                Dim imgconverter As New ImageConverter
                Dim mrowPedido As DataRow = mtable.NewRow()
                    With mrowPedido
                        .Item("NUM_COTACAO") = numCotacao
                        .Item("DATA_PED") = Campos.myData
                        ' The total is not read from the stream; GetTotalCotacaoFromHistorico
                        ' parses the items again and prices each one through ClassDados.
                        .Item("VLR_TOTAL") = GetTotalCotacaoFromHistorico(myPedido)
                        .Item("CHAVE_COTACAO") = Campos.myCotacao
                        .Item("STREAM_PEDIDO") = myPedido
                        .Item("COLUNA_TIPO_DESTINO") = Campos.myTipoDestino
                    End With
                    mtable.Rows.Add(mrowPedido)
            Next
            mtable.EndLoadData()

            'OrderBy NUM_COTACAO DESC
            mtable.DefaultView.Sort = "NUM_COTACAO DESC"

            'create new datatable
            Using dt2 = mtable.DefaultView.ToTable()
                ' ToTable copies the rows in the order of the sorted view, so the grid receives
                ' them already sorted by quote number, highest first.
                Return dt2
            End Using
        End Using  'mtable
    End Function

    ''' <summary>
    ''' Sets a 16x16 icon on each row by destination type: "R" gets the representative icon, "E" the
    ''' warehouse icon, and any other value, including an empty one, gets a 1x1 bitmap so that every
    ''' row's image cell holds an image.
    ''' </summary>
    Private Sub ColocarImagensDatagrid()
        For var As Integer = 0 To DataGridViewTotais.RowCount - 1
            ' A DBNull value turns into an empty string here, which falls through to Case Else.
            Dim tipoDestino As String = DataGridViewTotais.Item("COLUNA_TIPO_DESTINO", var).Value.ToString()
            Dim myPictureBox As New PictureBox
            Dim MyImageList As New ImageList With {.ImageSize = New Size(16, 16), .ColorDepth = ColorDepth.Depth32Bit}
            Select Case tipoDestino
                Case "R"
                    MyImageList.Images.Add(My.Resources.REPR_32)
                    DataGridViewTotais.Item("COLUNA_DESTINO", var).Value = MyImageList.Images(0)

                Case "E"
                    MyImageList.Images.Add(My.Resources.WAREHOUSE_32)
                    DataGridViewTotais.Item("COLUNA_DESTINO", var).Value = MyImageList.Images(0)
                Case Else
                    DataGridViewTotais.Item("COLUNA_DESTINO", var).Value = New Bitmap(1, 1)
            End Select
            MyImageList.Dispose()
            myPictureBox.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Returns "" for an order with no items, "Consulte" when prices may not be shown, and
    ''' otherwise the sum of precoBruto times quantity. Each line total is formatted to 2 decimals
    ''' and parsed back before it is added, so rounding happens per line; for example, 2,50 x 4 =
    ''' 10,00 plus 1,25 x 2 = 2,50 gives 12,50.
    ''' </summary>
    Private Function GetTotalCotacaoFromHistorico(ByVal streamPedido As String) As String
        Dim campos As CamposPedido = GetDadosFromStream(streamPedido)

        ' This check runs before the price permission, so an empty order shows a blank total, not
        ' "Consulte".
        If campos.Itens.Count = 0 Then Return ""

        If (Not Cat.PodeMostrarPreco) Then Return "Consulte"

        Dim dSoma As Double

        For Each myItem As ClassPedido.MyStructItemPed In campos.Itens
            Dim Codigo As String = myItem.Codigo
            Dim qtd As String = myItem.Quantidade.ToString()
            Dim resp As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(Codigo)

            Dim precoUnitario As String = resp.precoBruto
            Dim valorTotal As String = Tr.FormatMoney(Tr.TransformaCurrency(resp.precoBruto) * Tr.TransformaCurrency(qtd), False, 2, TriState.UseDefault)
            dSoma += Tr.TransformaCurrency(valorTotal)
        Next
        Return Tr.FormatMoney(dSoma, False, 2, TriState.UseDefault)
    End Function

    Private Sub DataGridViewTotais_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewTotais.CellClick
        AcionaDatagridPedidos()
    End Sub

    Private Sub AcionaDatagridPedidos()
        If DataGridViewTotais.RowCount = 0 Then Exit Sub
        ' Covers clicks that leave no row selected, such as a click on a header.
        If DataGridViewTotais.SelectedRows.Count = 0 Then Exit Sub

        Dim indice As Integer = DataGridViewTotais.SelectedRows(0).Index
        MostraPedido(indice)
    End Sub

    ''' <summary>
    ''' The item grid is rebuilt from the stored stream on every call; nothing is cached between
    ''' selections.
    ''' </summary>
    Private Sub MostraPedido(ByVal indice As Integer)
        Dim streamPedido As String = DataGridViewTotais.Item("STREAM_PEDIDO", indice).Value.ToString()
        Dim campos As CamposPedido = GetDadosFromStream(streamPedido)
        DataGridView_Pedido.DataSource = CreateDataSource_PedidoHistorico(campos.Itens)
    End Sub

    ''' <summary>
    ''' The column layout is created even when the list is empty, so the grid keeps its columns. The
    ''' unit price comes from Cat.MontaPreco using the wholesale price, quantity 1, m_multiplicador,
    ''' the promotional price and the item details, and the total is unit price times quantity at 2
    ''' decimals, e.g. 12,00 x 3 = 36,00. Both are computed first and then replaced by "Consulte"
    ''' when prices are hidden.
    ''' </summary>
    Private Function CreateDataSource_PedidoHistorico(ByVal listaItens As List(Of ClassPedido.MyStructItemPed)) As DataTable
        Dim mtable As New DataTable With {.Locale = System.Globalization.CultureInfo.GetCultureInfo("pt-BR")}
        Using mtable
            'Create a Column that will contain an Item object.
            mtable.Columns.Add(New DataColumn("PEDIDO_GRUPO"))
            mtable.Columns.Add(New DataColumn("PEDIDO_CODIGO"))
            mtable.Columns.Add(New DataColumn("PEDIDO_NOME"))
            mtable.Columns.Add(New DataColumn("PEDIDO_UNIDADE"))
            mtable.Columns.Add(New DataColumn("PEDIDO_PRECO"))
            mtable.Columns.Add(New DataColumn("QUANTIDADE"))
            mtable.Columns.Add(New DataColumn("Total"))
            mtable.Columns.Add(New DataColumn("PEDIDO_PROMOCAO"))
            mtable.Columns.Add(New DataColumn("PEDIDO_REF_ACESSO"))
            mtable.Columns.Add(New DataColumn("PEDIDO_PATH_IMAGEM"))
            mtable.Columns.Add(New DataColumn("REMOVER"))
            mtable.Columns.Add(New DataColumn("DETALHES"))
            mtable.Columns.Add(New DataColumn("PEDIDO_EMBALAGEM"))
            mtable.Columns.Add(New DataColumn("PEDIDO_COD_INTERNO"))

            If listaItens.Count = 0 Then Return mtable
            mtable.BeginLoadData()
            For Each myItem As ClassPedido.MyStructItemPed In listaItens
                Dim codInterno As String = myItem.Codigo
                Dim qtd As String = myItem.Quantidade.ToString()
                Dim resp As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(codInterno)
                Dim st As CatalogoClass.MyStructItem = ClassDados.GetStructItem(codInterno)
                Dim precoPromocional As String = ClassDados.GetPrecoPromocional(st)

                Dim precoUnitario As String = Cat.MontaPreco(st.PrecoAtacado.ToString(), 1, m_multiplicador, precoPromocional, resp.Detalhes)
                Dim valorTotal As String = Tr.FormatMoney(Tr.TransformaCurrency(precoUnitario) * Tr.TransformaCurrency(qtd), False, 2, TriState.UseDefault)

                If Not Cat.PodeMostrarPreco Then
                    precoUnitario = "Consulte"
                    valorTotal = "Consulte"
                End If

                Dim mrow As DataRow = mtable.NewRow()
                With mrow
                    .Item("PEDIDO_GRUPO") = resp.Detalhes.Grupo
                    .Item("PEDIDO_CODIGO") = resp.codigoItemUsuario
                    .Item("PEDIDO_NOME") = resp.Detalhes.Nome
                    .Item("PEDIDO_UNIDADE") = resp.Detalhes.Unidade
                    .Item("PEDIDO_PRECO") = precoUnitario
                    .Item("QUANTIDADE") = qtd
                    ' Column lookup by name ignores case here, so "TOTAL" resolves to the column
                    ' added as "Total".
                    .Item("TOTAL") = valorTotal
                    .Item("PEDIDO_PROMOCAO") = resp.precoPromocao
                    .Item("PEDIDO_REF_ACESSO") = resp.Detalhes.RefAcesso
                    .Item("PEDIDO_PATH_IMAGEM") = ""
                    .Item("REMOVER") = "X"          'uma coluna textual , que aparece como um botao 
                    .Item("DETALHES") = "Detalhes"
                    .Item("PEDIDO_EMBALAGEM") = resp.embalagemVenda
                    .Item("PEDIDO_COD_INTERNO") = codInterno
                    mtable.Rows.Add(mrow)
                End With
            Next
            mtable.EndLoadData()
            Return mtable
        End Using  'mtable
    End Function

    Private Sub DataGridView_Pedido_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_Pedido.CellClick
        If DataGridView_Pedido.RowCount = 0 Then Exit Sub
        ' The column is taken from the first selected cell rather than from the event arguments;
        ' only DETALHES triggers an action, which receives the whole item grid.
        Dim colName As String = DataGridView_Pedido.Columns(DataGridView_Pedido.SelectedCells(0).ColumnIndex).Name
        Select Case colName
            Case "DETALHES"
                Engine.MostraAplicacao(DataGridView_Pedido, True)
            Case Else
                'nao faz nada
        End Select
    End Sub

    Private Sub Frm_gerenciar_pedidos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
            If Not DataGridView_Pedido.Focused Then
                If Not DataGridViewTotais.Focused Then DataGridViewTotais.Focus()
            End If
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' The menu opens only after a right-click that hit a cell; the resend entry is disabled
        ' when TemReEnvioPedido is false and is not re-enabled here.
        If manipulatedRow = -1 Then e.Cancel = True
        If (Not TemReEnvioPedido) Then ToolStripMenuItemReEnviarPedido.Enabled = False
    End Sub

    Private Sub DataGridViewTotais_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridViewTotais.MouseDown
        Dim ht As DataGridView.HitTestInfo = DataGridViewTotais.HitTest(e.X, e.Y)

        If ht.Type = DataGridViewHitTestType.Cell Then
            ' A right-click selects the cell under the pointer so that the menu handlers, which
            ' read SelectedCells(0), act on that row.
            If e.Button <> MouseButtons.Right Then Exit Sub
            manipulatedRow = ht.RowIndex
            DataGridViewTotais.Item(ht.ColumnIndex, manipulatedRow).Selected = True
        Else
            manipulatedRow = -1
        End If
        fg.FgDoevents()
    End Sub

    Private Sub ImprimirPedidoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirPedidoToolStripMenuItem.Click
        If DataGridViewTotais.RowCount = 0 Then Exit Sub
        ' The order is taken from the row of the first selected cell, which the right-click in the
        ' MouseDown handler has just set.
        Dim indice As Integer = DataGridViewTotais.SelectedCells(0).RowIndex
        Dim streamPedido As String = DataGridViewTotais.Item("STREAM_PEDIDO", indice).Value.ToString()
        Dim campos As CamposPedido = GetDadosFromStream(streamPedido)
        ' The items, the Medio size and the representative number from the stream header are
        ' passed to GeraPedidoHtml.
        m_Pedido.GeraPedidoHtml(campos.Itens, ClassPedido.Tamanho.Medio, campos.Header.numeroRepresentante)
    End Sub

    ''' <summary>
    ''' Splits the stream on "&lt;LINHA&gt;"; a single piece means there is no marker, so an empty
    ''' item list is returned with a default header. Each piece is then split on "&lt;;&gt;", and
    ''' pieces without that separator, such as the header text before the first marker, are skipped.
    ''' </summary>
    Private Function GetDadosFromStream(ByVal streamPedido As String) As CamposPedido
        Dim vlinhas() As String = Tr.Split(streamPedido, "<LINHA>")
        If vlinhas.Length = 1 Then
            'não tem itens nesse pedido 
            Return New CamposPedido With {.Itens = New List(Of ClassPedido.MyStructItemPed)}
        End If
        Dim Campos As ClassPedido.CamposHeaderStreamPedido = m_Pedido.GetHeaderStreamPedido(streamPedido)

        ' The capacity excludes the leading piece before the first "<LINHA>".
        Dim listaItens As New List(Of ClassPedido.MyStructItemPed)(vlinhas.Length - 1)

        For LINHA = 0 To vlinhas.Length - 1
            Dim camposItem() As String = Tr.Split(vlinhas(LINHA), "<;>")
            If camposItem.Length = 1 Then Continue For
            ' Field 2 is the item code and field 3 the quantity; for example, "a<;>b<;>X1<;>5"
            ' gives code X1 and quantity 5.
            Dim Codigo As String = camposItem(2)
            Dim qtd As String = camposItem(3)
            Dim resp As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(Codigo)
            ' The quantity is parsed once and stored in both quanti and Quantidade, while group
            ' and access reference come from the item lookup.
            Dim st As New ClassPedido.MyStructItemPed With {.Codigo = Codigo, .Grupo = resp.Detalhes.Grupo, .quanti = Tr.TransformaInteger(qtd), .Quantidade = Tr.TransformaInteger(qtd), .Ref_Acesso = resp.Detalhes.RefAcesso}
            listaItens.Add(st)
        Next
        Return New CamposPedido With {.Itens = listaItens, .Header = Campos}
    End Function

    ''' <summary>
    ''' Keyboard navigation in the orders grid refreshes the item grid the same way a click does.
    ''' </summary>
    Private Sub DataGridViewTotais_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewTotais.KeyUp
        AcionaDatagridPedidos()
    End Sub

    Private Sub ToolStripMenuItemReEnviarPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemReEnviarPedido.Click
        If DataGridViewTotais.RowCount = 0 Then Exit Sub
        Dim indice As Integer = DataGridViewTotais.SelectedCells(0).RowIndex
        Dim streamPedido As String = DataGridViewTotais.Item("STREAM_PEDIDO", indice).Value.ToString()
        Dim tipoDestino As String = DataGridViewTotais.Item("COLUNA_TIPO_DESTINO", indice).Value.ToString()
        Dim resp As ClassPedido.RetornoEnvio
        ' "R" resends to the representative and every other type resends to the company; success
        ' returns early, so only a failed send reaches the error message below, which includes
        ' resp.MensagemErro.
        If tipoDestino = "R" Then
            resp = m_Pedido.ReEnviaPedidoWebRepresentante(streamPedido)
            If resp.DeuCerto Then
                FgMsgBoxVB("PEDIDO RE-ENVIADO COM SUCESSO", "Atenção")
                Return
            End If
        Else
            resp = m_Pedido.ReEnviaPedidoWebEmpresa(streamPedido)
            If resp.DeuCerto Then
                FgMsgBoxVB("PEDIDO RE-ENVIADO COM SUCESSO", "Atenção")
                Return
            End If
        End If

        FgMsgBoxVB("FALHA AO RE-ENVIAR O PEDIDO" & Environment.NewLine & Environment.NewLine & resp.MensagemErro, "Atenção")
    End Sub
End Class
