''' <summary>
''' Shows the current order in a grid, with the total, the representative and televendas contacts,
''' and links to clear, print or send the order. Each time the form is activated,
''' MostraDatagridPedidos rebinds the grid to m_Pedido.CreateDataSource_Pedido and then calls
''' ColorirDatagrid. ColorirDatagrid sets the form's IPI and ST flags, which MostraDatagridPedidos
''' reads afterwards to build the total label, so that call has to come first. MouseDown stores the
''' row under the pointer in manipulatedRow, which CellClick and the context menu check before they
''' act. Load fills the header and starts a timer whose single tick loads or downloads the
''' representative's photo.
''' </summary>
Friend NotInheritable Class Frm_pedido
    ''' <summary>
    ''' Row index of the last mouse press on a cell, or -1 when the press hit a header or empty
    ''' area. It starts at 0, so CellClick is not blocked before the first mouse press.
    ''' </summary>
    Dim manipulatedRow As Integer
    ''' <summary>
    ''' Set by ColorirDatagrid and reset when the grid is empty. MostraDatagridPedidos reads it to
    ''' add " + %IPI" to the total and to decide whether the IPI column is shown.
    ''' </summary>
    Dim TemAlgumConteudoIPI As Boolean
    ''' <summary>
    ''' The ST counterpart of TemAlgumConteudoIPI, with the same writer and readers.
    ''' </summary>
    Dim TemAlgumConteudoST As Boolean

    ''' <summary>
    ''' The form is activated each time it regains focus, so changes made to m_Pedido from another
    ''' form show up when the user returns here.
    ''' </summary>
    Private Sub Frm_pedido_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        MostraDatagridPedidos()
    End Sub

    Private Sub MostraDatagridPedidos()
        ' Setting a new data source recreates every row, so the row colours, images and remove
        ' icons applied earlier are lost. ColorirDatagrid and ColocarImagensDatagridPedido below
        ' apply them again.
        DataGridView_Pedido.DataSource = m_Pedido.CreateDataSource_Pedido()
        If DataGridView_Pedido.Rows.Count = 0 Then
            LBL_INFO.Visible = True
            TemAlgumConteudoIPI = False
            TemAlgumConteudoST = False
            LEGENDA_SALDO_INSUFICIENTE.Visible = False
        Else
            LBL_INFO.Visible = False
            ' ColorirDatagrid later sets this column's visibility from TemAlgumConteudoST. That
            ' flag can only become True when TemST is True, so with TemST False the column stays
            ' hidden.
            If TemST = False Then DataGridView_Pedido.Columns("PEDIDO_PERC_ST").Visible = False
            If MostraLinhaNoLugarDoGrupo = True Then 'apresenta a linha no lugar do grupo para os clientes que preferem assim
                If DataGridView_Pedido.Columns.Count > 0 Then DataGridView_Pedido.Columns("PEDIDO_GRUPO").HeaderText = "Linha"
            End If
            ColorirDatagrid()
            ColocarImagensDatagridPedido()
        End If

        ' This runs for an empty grid too, so the saldo column is hidden when OpcaoSaldoCliente is
        ' 0 or NuncaMostrarSaldo, whatever the row count.
        If (Cliente.OpcaoSaldoCliente = 0) OrElse (Cliente.OpcaoSaldoCliente = TipoVisualizacaoSaldo.NuncaMostrarSaldo) Then DataGridView_Pedido.Columns("PEDIDO_SALDO").Visible = False
        LBL_NUM_ITENS.Text = "Número de Itens: " & Tr.TransformaString(m_Pedido.Count)
        LBL_TOTAL_PEDIDO.Text = Tr.FormatMoney(m_Pedido.GetValorTotalPedido(), False, 2, TriState.UseDefault)
        ' The label text is passed through Tr.TransformaCurrency. When that gives 0 while rows
        ' exist, the label shows "Consulte Preços" instead and no tax suffix is added. An empty
        ' grid keeps the formatted total, and both flags were reset above, so it gets no suffix
        ' either.
        If Tr.TransformaCurrency(LBL_TOTAL_PEDIDO.Text) = 0 AndAlso DataGridView_Pedido.Rows.Count > 0 Then
            LBL_TOTAL_PEDIDO.Text = "Consulte Preços"
        Else
            'Total de Impostos, à parte
            If TemDestaqueImpostosForaPreco = True Then
                If TemAlgumConteudoIPI = True Then LBL_TOTAL_PEDIDO.Text &= " + %IPI"
                If TemAlgumConteudoST = True Then LBL_TOTAL_PEDIDO.Text &= " + %ST"
            End If
        End If

        ' All four links are disabled on an empty grid. With rows, LNK_ENVIAR_PEDIDO is enabled
        ' only when TemVendasCatalogoParaEmpresa is True; otherwise it keeps whatever state it
        ' had.
        If DataGridView_Pedido.RowCount = 0 Then
            LNK_LIMPA_PEDIDO.Enabled = False
            LNK_IMPRIME_PEDIDO.Enabled = False
            LNK_ENVIAR_PEDIDO.Enabled = False
            LNK_PEDIDO_REPR.Enabled = False
        Else
            LNK_LIMPA_PEDIDO.Enabled = True
            LNK_IMPRIME_PEDIDO.Enabled = True
            If TemVendasCatalogoParaEmpresa Then LNK_ENVIAR_PEDIDO.Enabled = True
            LNK_PEDIDO_REPR.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Fills each row's PEDIDO_IMAGEM_ITEM cell with the catalogue picture found through its
    ''' PEDIDO_COD_INTERNO, at UltraBaixa60 resolution. It then puts one shared remove icon into
    ''' every REMOVER cell. It must run after every rebind, because the bound data holds neither
    ''' image.
    ''' </summary>
    Private Sub ColocarImagensDatagridPedido()
        For i As Integer = 0 To DataGridView_Pedido.RowCount - 1
            Dim codInterno As String = DataGridView_Pedido.Item("PEDIDO_COD_INTERNO", i).Value.ToString
            Dim PathIImagemProduto As String = Imagem.GetPathImagemCatalogo(codInterno, 1)
            DataGridView_Pedido.Item("PEDIDO_IMAGEM_ITEM", i).Value = Imagem.CriaImagemBinarioBitmap(PathIImagemProduto, ClassImagem.ResolucaoImagem.UltraBaixa60)
        Next

        ' The Delete2 resource goes through an ImageList set to 16x16 and 32-bit colour, so the
        ' icon put in the REMOVER cells has that fixed size whatever the resource's own size.
        Dim pb As PictureBox = New PictureBox
        pb.Image = My.Resources.Resources.Delete2
        Dim imgList As ImageList = New ImageList
        imgList.ImageSize = New Size(16, 16)
        imgList.ColorDepth = ColorDepth.Depth32Bit
        imgList.Images.Add(pb.Image)

        Dim imgRemover As Image = imgList.Images(0)
        For i As Integer = 0 To DataGridView_Pedido.RowCount - 1
            DataGridView_Pedido.Item("REMOVER", i).Value = imgRemover
        Next
        imgList.Dispose()
        pb.Image.Dispose()
        pb.Dispose()

    End Sub

    ''' <summary>
    ''' Makes one pass over the rows. In that pass it colours promotional prices, highlights rows
    ''' that ask for more than the saldo, and records whether any row has an ST or IPI percentage.
    ''' It then shows or hides the two tax columns and the saldo legend from what it found.
    ''' </summary>
    Private Sub ColorirDatagrid()
        TemAlgumConteudoIPI = False
        TemAlgumConteudoST = False
        Dim DestacaSaldoInsuficiente As Boolean = True
        ' The condition reduces to "OpcaoSaldoCliente is 0, NuncaMostrarSaldo or
        ' MostrarSeTemOuNaoEmEstoque". In any of those cases rows are never highlighted. For
        ' example, with MostrarSeTemOuNaoEmEstoque the rows stay uncoloured even when the quantity
        ' is above the saldo.
        If Not (Cliente.OpcaoSaldoCliente <> 0 AndAlso Cliente.OpcaoSaldoCliente <> TipoVisualizacaoSaldo.NuncaMostrarSaldo) OrElse Cliente.OpcaoSaldoCliente = TipoVisualizacaoSaldo.MostrarSeTemOuNaoEmEstoque Then DestacaSaldoInsuficiente = False
        Dim TemSaldoInsuficiente As Boolean = False
        For i As Integer = 0 To DataGridView_Pedido.RowCount - 1
            Dim PedidoPromocao As String = DataGridView_Pedido.Item("PEDIDO_PROMOCAO", i).Value.ToString
            ' Only the price cell changes colour, and only when PEDIDO_PROMOCAO, passed through
            ' Tr.TransformaCurrency, gives more than 0.
            If Tr.TransformaCurrency(PedidoPromocao) > 0 Then DataGridView_Pedido.Item("PEDIDO_PRECO", i).Style.ForeColor = Color.LightCoral

            Dim Saldo As String = DataGridView_Pedido.Item("PEDIDO_SALDO", i).Value.ToString
            Dim Qtd As String = DataGridView_Pedido.Item("QUANTIDADE", i).Value.ToString
            ' A row whose quantity exceeds stock gets PaleGoldenrod, the same colour as the
            ' LEGENDA_SALDO_INSUFICIENTE legend. The row gets a style of its own, as Mono lets the rows
            ' share the row template's style, which would colour every row.
            If (DestacaSaldoInsuficiente = True AndAlso Tr.TransformaCurrency(Qtd) > Tr.TransformaCurrency(Saldo)) Then
                DataGridView_Pedido.Rows(i).DefaultCellStyle = New DataGridViewCellStyle(DataGridView_Pedido.Rows(i).DefaultCellStyle) With {.BackColor = Color.PaleGoldenrod}
                TemSaldoInsuficiente = True
            End If

            ' Once a row has set the flag, later rows skip this check. The loop itself still
            ' visits every row for the colouring.
            If TemST = True AndAlso TemAlgumConteudoST = False Then
                ' A DBNull cell's ToString gives an empty string, so rows with no ST value leave
                ' the flag False, while a cell holding "0" sets it.
                If Not String.IsNullOrEmpty(DataGridView_Pedido.Item("PEDIDO_PERC_ST", i).Value.ToString) Then
                    TemAlgumConteudoST = True
                End If
            End If

            If TemIpi = True AndAlso TemAlgumConteudoIPI = False Then
                If Not String.IsNullOrEmpty(DataGridView_Pedido.Item("PEDIDO_PERC_IPI", i).Value.ToString) Then
                    TemAlgumConteudoIPI = True
                End If
            End If
        Next
        ' Each tax column is shown only if at least one row had a value in it. When TemIpi is
        ' False the IPI flag stays False, so the column is always hidden.
        DataGridView_Pedido.Columns("PEDIDO_PERC_IPI").Visible = TemAlgumConteudoIPI
        DataGridView_Pedido.Columns("PEDIDO_PERC_ST").Visible = TemAlgumConteudoST

        ' The legend appears only when at least one row was highlighted in this pass. This keeps
        ' the legend in step with the PaleGoldenrod rows.
        LEGENDA_SALDO_INSUFICIENTE.Visible = TemSaldoInsuficiente
    End Sub


    Private Sub LNK_LIMPA_PEDIDO_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_LIMPA_PEDIDO.LinkClicked
        ' Button1, the Yes button, is the default, so pressing Enter confirms the clearing.
        ' Answering No leaves the order as it is.
        If MessageBox.Show("Tem certeza de que deseja excluir todo pedido ?", "Confirmar exclusão do Pedido", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, 0) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            m_Pedido.Clear()
            ' After Clear the grid is rebuilt, which also disables the four links, because the
            ' grid is now empty.
            MostraDatagridPedidos()
        End If
    End Sub

    Private Sub LNK_IMPRIME_PEDIDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LNK_IMPRIME_PEDIDO.Click
        ' The link is disabled and the wait cursor shown while GeraPedidoHtml runs on the UI
        ' thread, then both are restored once it returns.
        Me.Cursor = Cursors.WaitCursor
        LNK_IMPRIME_PEDIDO.Enabled = False
        Threading.Thread.Sleep(10)
        m_Pedido.GeraPedidoHtml()
        LNK_IMPRIME_PEDIDO.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Frm_pedido_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
    Private Sub Frm_pedido_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title holds the version from Tr.GetVersion, with " - " and Cliente.RazaoSocial added
        ' only when that name is non-empty.
        Text = "Itens do Pedido ( Versão " & Tr.GetVersion(False) & " )"
        'Cabeçalho
        If Not String.IsNullOrEmpty(Cliente.RazaoSocial) Then Text &= " - " + Cliente.RazaoSocial

        LBL_DATA.Text = Tr.Format(System.DateTime.Now, "dd/MM/yyyy")
        LNK_PEDIDO_REPR.Visible = TemRepresentanteSmartphone

        LEGENDA_PROMOCAO.Visible = Cliente.TemPromocao
        LEGENDA_SALDO_INSUFICIENTE.Visible = False

        LBL_REPRESENTANTE.Text = "Representante " & Representante.Codigo
        LBL_NOME.Text = Representante.Nome
        LBL_SKYPE.Text = Representante.Skype
        Panel_Skype.Visible = Not String.IsNullOrEmpty(Representante.Skype)
        Panel_Email.Visible = Not String.IsNullOrEmpty(Representante.Email)
        LBL_EMAIL.Text = Representante.Email
        MostraTelefoneRepresentante()
        ' The photo is not loaded here. The timer ticks after Load has returned, so the form can
        ' appear first; the tick handler turns the timer off, so it fires once per Load.
        TimerRepresentante.Enabled = True

        LBL_NOME_TELEVENDAS.Text = Televendas.Nome
        LBL_EMAIL_TELEVENDAS.Text = Televendas.Email
        Panel_Email_Televendas.Visible = Not String.IsNullOrEmpty(Televendas.Email)
        MostraTelefoneTelevendas()
        Label_Televendas.Visible = Not String.IsNullOrEmpty(Televendas.Nome)

        ' DoubleBuffered is a protected property of Control, so it is set through reflection with
        ' the NonPublic flag to turn on double buffering for the grid.
        DataGridView_Pedido.[GetType]().InvokeMember("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.SetProperty, Nothing, DataGridView_Pedido, New Object() {True}) 'Tira o flickering

        CB_FILIAL.Visible = TemVisualizacaoSaldoMultiplasFiliais
        LabelFilial.Visible = TemVisualizacaoSaldoMultiplasFiliais

        ' The combo is filled only when several filiais are in use, and SIGLA_FILIAL is
        ' preselected. LNK_ENVIAR_PEDIDO later sends this combo's text along with the order.
        If TemVisualizacaoSaldoMultiplasFiliais = True Then
            CB_FILIAL.DataSource = MostraComboFiliais()
            CB_FILIAL.SelectedValue = SIGLA_FILIAL
        End If
    End Sub

    Private Sub TimerRepresentante_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRepresentante.Tick
        TimerRepresentante.Enabled = False
        CarregaImagemRepresentante()
    End Sub

    Private Sub CarregaImagemRepresentante()
        ' DoEvents handles pending window messages, such as painting, before the file check and a
        ' possible download block the UI thread.
        Application.DoEvents()
        Dim nomeImagem As String = "REPR" & Representante.Codigo
        Dim pathNomeImagem As String = Imagem.GetPathImagemCatalogo(nomeImagem, 1)
        Dim TemFoto As Boolean = False
        ' A photo named "REPR" plus the representative code is used from disk when the file
        ' exists. Otherwise a download is tried.
        If System.IO.File.Exists(pathNomeImagem) Then
            Imagem.CarregaImagemCatalogo(pathNomeImagem, PictureBoxVendedor, False, ClassImagem.ResolucaoImagem.Normal)
        Else
            AtualizaAutomaticamenteImagemRepresentante(nomeImagem)
        End If
    End Sub

    Private Sub AtualizaAutomaticamenteImagemRepresentante(ByVal nomeImagem As String)
        ' The outer Finally sets JaTentouFazerDownloadImagemRepresentante even when the method
        ' leaves through Exit Sub or the inner Catch. After the first call, every later call
        ' returns at once.
        Try
            Try
                'já caiu em Loop, pois entrava de novo em catalogo com if... deve ser porque nunca entrou no Finally

                If JaTentouFazerDownloadImagemRepresentante = True Then Exit Sub
                ' An empty representative code ends the attempt, but the Finally still marks it as
                ' tried.
                If String.IsNullOrEmpty(Representante.Codigo) Then Exit Sub

                Dim resultDownload As CatalogoClass.ResultDownloadPicture = Cat.TryDownloadPictureCatalogo(nomeImagem, True)
                If resultDownload.DeuCerto Then
                    ' If the download fails, the picture box is left as it was. If it succeeds but
                    ' CarregaImagemCatalogo returns False, the placeholder image is shown instead.
                    If Not Imagem.CarregaImagemCatalogo(resultDownload.PathArquivoDownload, PictureBoxVendedor, False, ClassImagem.ResolucaoImagem.Normal) Then PictureBoxVendedor.Image = Imagem.ImagemNaoDisponivel
                End If

            Catch ex As Exception
                ' Any exception is passed to Cat.GravaMensagemLogCataloto with this prefix and
                ' goes no further, so the form keeps loading.
                Cat.GravaMensagemLogCataloto("Erro na atualização automática da imagem do representante -> " & ex.Message)
            End Try
        Finally
            JaTentouFazerDownloadImagemRepresentante = True
        End Try
    End Sub

    Private Sub MostraTelefoneRepresentante()
        ' The mobile number is preferred and the landline is the fallback. The panel is shown only
        ' when the label ends up with non-empty text.
        If Not String.IsNullOrEmpty(Representante.Celular) Then
            LBL_CELULAR.Text = Tr.EditaTelefone(Representante.Celular)
        Else
            LBL_CELULAR.Text = Tr.EditaTelefone(Representante.Telefone)
        End If
        Panel_Telefone.Visible = Not String.IsNullOrEmpty(LBL_CELULAR.Text)
    End Sub

    Private Sub MostraTelefoneTelevendas()
        ' Same rule as MostraTelefoneRepresentante, applied to the televendas contact.
        If Not String.IsNullOrEmpty(Televendas.Celular) Then
            LBL_CELULAR_TELEVENDAS.Text = Tr.EditaTelefone(Televendas.Celular)
        Else
            LBL_CELULAR_TELEVENDAS.Text = Tr.EditaTelefone(Televendas.Telefone)
        End If
        Panel_Celular_Televendas.Visible = Not String.IsNullOrEmpty(LBL_CELULAR_TELEVENDAS.Text)
    End Sub

    Private Sub DataGridView_Pedido_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_Pedido.CellClick

        ' A click on a header makes MouseDown set manipulatedRow to -1, so header clicks end here
        ' and never reach a handler with row index -1.
        If DataGridView_Pedido.RowCount = 0 OrElse manipulatedRow = -1 Then Exit Sub

        Try
            ' The event names the clicked cell: under Mono CellClick comes before the grid selects
            ' it, so SelectedCells may still hold the cell clicked before.
            Dim rowindex As Integer = e.RowIndex
            Dim columnindex As Integer = e.ColumnIndex
            Dim colName As String = DataGridView_Pedido.Columns(columnindex).Name
            ' Each column that acts like a button goes to its own handler. Clicks on any other
            ' column do nothing here.
            Select Case colName
                Case "REMOVER"
                    RemoverItemPedido(rowindex, columnindex)
                Case "PEDIDO_MAIS"
                    SomarQuantidadeItem(rowindex, columnindex)
                Case "PEDIDO_MENOS"
                    DiminuirQuantidadeItem(rowindex, columnindex)
                Case "DETALHES"
                    Engine.MostraAplicacao(DataGridView_Pedido, False)
            End Select
        Catch ex As Exception
            ' Any exception from the handlers is passed to Cat.GravaMensagemLogCataloto and goes
            ' no further, so the grid stays usable.
            Cat.GravaMensagemLogCataloto("Erro ao alterar item do pedido -> " & ex.Message)
        End Try
    End Sub

    Private Sub RemoverItemPedido(ByVal indicelinha As Integer, ByVal indiceColuna As Integer)
        ' Both cell values are read before the row is deleted below, since after the deletion the
        ' row no longer holds them.
        Dim codInterno As String = DataGridView_Pedido.Item("PEDIDO_COD_INTERNO", indicelinha).Value.ToString
        Dim CodigoProduto As String = DataGridView_Pedido.Item("PEDIDO_CODIGO", indicelinha).Value.ToString
        Dim m_Item As CatalogoClass.MyStructItem = New CatalogoClass.MyStructItem
        ' If the code is not in ListaObjetosItem, TryGetValue overwrites m_Item with the type's
        ' default value, and Grupo is taken from that.
        ListaObjetosItem.TryGetValue(Tr.TransformaInteger(codInterno), m_Item)
        Dim Grupo As String = m_Item.Grupo
        m_Pedido.RemoveItem(Grupo, codInterno)
        ' Deleting the bound DataRowView removes the row from the grid without a full rebind. The
        ' total and item count labels are only updated by MostraDatagridPedidos.
        CType(DataGridView_Pedido.Rows(indicelinha).DataBoundItem, DataRowView).Delete()
    End Sub

    Private Sub DiminuirQuantidadeItem(ByVal indicelinha As Integer, ByVal indiceColuna As Integer)
        Dim codInterno As String = DataGridView_Pedido.Item("PEDIDO_COD_INTERNO", indicelinha).Value.ToString
        Dim Embalagem As Integer = Tr.TransformaInteger(DataGridView_Pedido.Item("PEDIDO_EMBALAGEM", indicelinha).Value.ToString)
        Dim m_Item As CatalogoClass.MyStructItem = New CatalogoClass.MyStructItem
        ListaObjetosItem.TryGetValue(Tr.TransformaInteger(codInterno), m_Item)
        Dim Grupo As String = m_Item.Grupo
        ' DiminuiItem returns the new quantity. If it returns 0 or less, the item is removed and
        ' its row deleted. If it returns, say, 5, the row stays and QUANTIDADE shows 5.
        Dim Qtd As Integer = m_Pedido.DiminuiItem(codInterno, Embalagem)
        If Qtd < 1 Then
            Engine.RemoveItemPedido(Grupo, codInterno)
            CType(DataGridView_Pedido.Rows(indicelinha).DataBoundItem, DataRowView).Delete()
        Else
            Engine.AtuatizaItemPedido2(Qtd, Grupo, codInterno)
            DataGridView_Pedido.Rows(CInt(indicelinha)).Cells("QUANTIDADE").Value = Qtd
        End If
    End Sub

    Private Sub SomarQuantidadeItem(ByVal indicelinha As Integer, ByVal indiceColuna As Integer)
        Dim Embalagem As Integer = Tr.TransformaInteger(DataGridView_Pedido.Item("PEDIDO_EMBALAGEM", indicelinha).Value.ToString)
        Dim codInterno As String = DataGridView_Pedido.Item("PEDIDO_COD_INTERNO", indicelinha).Value.ToString
        ' AumentaItem returns the new quantity, which is passed to Engine.AtuatizaItemPedido2 and
        ' written to the QUANTIDADE cell. No upper limit is checked here.
        Dim Qtd As Integer = m_Pedido.AumentaItem(codInterno, Embalagem)
        Dim m_Item As CatalogoClass.MyStructItem = New CatalogoClass.MyStructItem
        ListaObjetosItem.TryGetValue(Tr.TransformaInteger(codInterno), m_Item)
        Dim Grupo As String = m_Item.Grupo
        Engine.AtuatizaItemPedido2(Qtd, Grupo, codInterno)
        DataGridView_Pedido.Rows(CInt(indicelinha)).Cells("QUANTIDADE").Value = Qtd
    End Sub

    Private Sub DataGridView_Pedido_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView_Pedido.DoubleClick
        ' DoubleClick gives no cell position, so the first selected cell is used. MouseDown has
        ' already selected the cell under the pointer.
        If DataGridView_Pedido.SelectedCells.Count = 0 Then Exit Sub
        Dim rowindex As Integer = DataGridView_Pedido.SelectedCells(0).RowIndex
        Dim columnindex As Integer = DataGridView_Pedido.SelectedCells(0).ColumnIndex
        Dim colName As String = DataGridView_Pedido.Columns(columnindex).Name
        ' The button columns and DETALHES are excluded, so a double click on them does only what
        ' CellClick already did. Double-clicking any other column calls MostraAplicacao.
        If colName = "PEDIDO_MAIS" OrElse colName = "PEDIDO_MENOS" OrElse colName = "REMOVER" Then
        ElseIf colName = "DETALHES" Then
        Else
            Engine.MostraAplicacao(DataGridView_Pedido, False)
        End If
    End Sub

    Private Sub DataGridView_Pedido_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView_Pedido.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Pressing Delete and the Excluir menu item both hand the whole grid to
            ' m_Pedido.ExcluirFromDatagrid, which works out which items to remove.
            m_Pedido.ExcluirFromDatagrid(DataGridView_Pedido)
        End If
    End Sub

    Private Sub MenuItem_Excluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_Excluir.Click
        m_Pedido.ExcluirFromDatagrid(DataGridView_Pedido)
    End Sub

    Private Sub DataGridView_Pedido_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView_Pedido.MouseDown
        ' The grid does not select a cell on its own when it is right-clicked. Selecting the row
        ' here lets the context menu and the double-click handler act on the row under the
        ' pointer.
        Dim hti As DataGridView.HitTestInfo = DataGridView_Pedido.HitTest(e.X, e.Y)

        If hti.Type = DataGridViewHitTestType.Cell Then
            manipulatedRow = hti.RowIndex
            ' In both modes the row is selected. The clicked cell is also selected when the grid
            ' is not in full-row mode.
            If DataGridView_Pedido.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                DataGridView_Pedido.Rows(manipulatedRow).Selected = True
            Else
                DataGridView_Pedido.Rows(manipulatedRow).Selected = True
                DataGridView_Pedido(hti.ColumnIndex, manipulatedRow).Selected = True
            End If
        Else
            manipulatedRow = -1
        End If

        Application.DoEvents()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Opening the menu outside a cell is cancelled, so its items never act on a stale
        ' selection.
        If manipulatedRow = -1 Then e.Cancel = True
    End Sub

    Private Sub MostrarDetalhesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MostrarDetalhesToolStripMenuItem.Click
        Engine.MostraAplicacao(DataGridView_Pedido, False)
    End Sub

    Private Sub LNK_ENVIAR_PEDIDO_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_ENVIAR_PEDIDO.LinkClicked
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The filial stays empty unless several filiais are in use, in which case the combo's text
        ' is sent.
        Dim filial As String = ""
        If TemVisualizacaoSaldoMultiplasFiliais = True Then
            filial = CB_FILIAL.Text
        End If
        ' The form is disabled during the send so the order cannot be edited while it is going
        ' out. It is rebuilt afterwards, because the send may change the contents of m_Pedido.
        Dim ret As ClassPedido.RetornoEnvio = m_Pedido.EnviaPedidoWebEmpresa(False, "", filial)
        If ret.DeuCerto Then
            FgMsgBoxVB("PEDIDO ENVIADO COM SUCESSO", "Atenção")
        Else
            FgMsgBoxVB(ret.MensagemErro, "Atenção")
        End If
        MostraDatagridPedidos()
        Me.Cursor = Cursors.Default
        Me.Enabled = True
    End Sub

    Private Sub LNK_PEDIDO_REPR_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_PEDIDO_REPR.LinkClicked
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Same flow as the send to the company, but with no filial and sent through
        ' EnviaPedidoWebRepresentante.
        Dim ret As ClassPedido.RetornoEnvio = m_Pedido.EnviaPedidoWebRepresentante(False, "")
        If ret.DeuCerto Then
            FgMsgBoxVB("PEDIDO ENVIADO COM SUCESSO", "Atenção")
        Else
            FgMsgBoxVB(ret.MensagemErro, "Atenção")
        End If
        MostraDatagridPedidos()
        Me.Cursor = Cursors.Default
        Me.Enabled = True
    End Sub

    Private Sub ImprimirEmHtmlToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirEmHtmlToolStripMenuItem.Click
        m_Pedido.GeraPedidoHtml()
    End Sub

    Private Sub ImprimirEmExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirEmExcelToolStripMenuItem.Click
        m_Pedido.GeraPedidoExcel()
    End Sub

    Private Sub LBL_FECHA_REPR_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_FECHA_REPR.MouseEnter
        LBL_FECHA_REPR.Cursor = Cursors.Hand
    End Sub

    Private Sub LBL_FECHA_REPR_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_FECHA_REPR.MouseLeave
        LBL_FECHA_REPR.Cursor = Cursors.Default
    End Sub

    Private Sub LBL_FECHA_REPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_FECHA_REPR.Click
        ' Collapsing Panel2 hides the representative panel. Nothing in this form opens it again.
        SplitContainer1.Panel2Collapsed = True
    End Sub

    Private Sub PIC_WHATS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC_WHATS.MouseEnter
        PIC_WHATS.Cursor = Cursors.Hand
    End Sub

    Private Sub PIC_WHATS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC_WHATS.MouseLeave
        PIC_WHATS.Cursor = Cursors.Default
    End Sub

    Private Sub PIC_SKYPE_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC_SKYPE.MouseEnter
        PIC_SKYPE.Cursor = Cursors.Hand
    End Sub

    Private Sub PIC_SKYPE_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC_SKYPE.MouseLeave
        PIC_SKYPE.Cursor = Cursors.Default
    End Sub

    Private Sub PIC_WHATS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC_WHATS.Click
        ' The picture and the label both pass the formatted phone text shown on the label to
        ' Cat.AcionaWhats.
        Cat.AcionaWhats(LBL_CELULAR.Text)
    End Sub

    Private Sub LBL_CELULAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_CELULAR.Click
        Cat.AcionaWhats(LBL_CELULAR.Text)
    End Sub

    Private Sub PIC_SKYPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC_SKYPE.Click
        AcionaSkype()
    End Sub

    Private Sub AcionaSkype()
        ' Without a contact name, only a message is shown and no process is started.
        If String.IsNullOrEmpty(LBL_SKYPE.Text) Then
            Tr.FgMsgBoxVB("Solicite para o representante que cadastre o Skype para ser possível integrar com o catálogo", "Atenção")
        Else
            Dim myProcess As System.Diagnostics.ProcessStartInfo
            ' This builds a skype: URI for a chat, for example "skype:name?chat". If no handler
            ' starts, the same URI is passed to iexplore.exe; if that fails too, it is logged.
            Dim Caminho As String = "skype:" & LBL_SKYPE.Text & "?chat"
            myProcess = New System.Diagnostics.ProcessStartInfo(Caminho)
            Try
                System.Diagnostics.Process.Start(myProcess)
            Catch ex As Exception
                Try
                    System.Diagnostics.Process.Start("iexplore.exe", myProcess.FileName)
                Catch ex2 As Exception
                    Cat.GravaMensagemLogCataloto("AcionaSkype -> " & ex2.Message)
                End Try
            End Try
        End If
    End Sub

    Private Sub LBL_SKYPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_SKYPE.Click
        AcionaSkype()
    End Sub

    Private Sub LBL_EMAIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_EMAIL.Click
        ' A new ClassFtp is made on every click to open the mailto: URL. The four e-mail handlers
        ' differ only in which label supplies the address.
        Dim ftp As ClassFtp = New ClassFtp
        ftp.NavegaUrl("mailto:" & LBL_EMAIL.Text, False)
    End Sub

    Private Sub LBL_CELULAR_TELEVENDAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_CELULAR_TELEVENDAS.Click
        Cat.AcionaWhats(LBL_CELULAR_TELEVENDAS.Text)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Calls the same Cat.AcionaWhats as LBL_CELULAR_TELEVENDAS_Click, with the televendas
        ' phone text.
        Cat.AcionaWhats(LBL_CELULAR_TELEVENDAS.Text)
    End Sub

    Private Sub LBL_EMAIL_TELEVENDAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_EMAIL_TELEVENDAS.Click
        Dim ftp As ClassFtp = New ClassFtp
        ftp.NavegaUrl("mailto:" & LBL_EMAIL_TELEVENDAS.Text, False)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim ftp As ClassFtp = New ClassFtp
        ftp.NavegaUrl("mailto:" & LBL_EMAIL_TELEVENDAS.Text, False)
    End Sub

    Private Sub PIC_EMAIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIC_EMAIL.Click
        Dim ftp As ClassFtp = New ClassFtp
        ftp.NavegaUrl("mailto:" & LBL_EMAIL.Text, False)
    End Sub

    Private Sub LNK_HISTORICO_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_HISTORICO.LinkClicked
        Try
            ' My.Forms creates a fresh default instance when the previous one was disposed, so the
            ' history form can be opened again after it was closed. It is restored if minimized,
            ' then focused, and any exception is ignored.
            My.Forms.frm_historico_pedidos.Show()
            If My.Forms.frm_historico_pedidos.WindowState = System.Windows.Forms.FormWindowState.Minimized Then My.Forms.frm_historico_pedidos.WindowState = FormWindowState.Normal
            My.Forms.frm_historico_pedidos.Focus()
        Catch ex As Exception
        End Try
    End Sub

End Class
