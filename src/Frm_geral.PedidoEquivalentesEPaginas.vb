' Event handlers for the main catalogue form: order grid selection, quantity editing, clicks in
' the equivalents grid, paging of the image list, show and hide menus for columns, a scrolling
' message and a background stock refresh. Editing a quantity flows from TXT_QUANTIDADE into
' AtualizaQuantidadeNoPedido. That method updates m_Pedido, then Engine, then rebuilds the order
' list. Most columns have two menu items that mirror each other: a Click handler flips one item
' and copies its state to the twin, and a CheckedChanged handler shows or hides the column and
' saves the setting through Cat.SalvaConfiguracao. The handlers share form state: manipulatedRow,
' the page offset kept in ListView_Imagens.Tag, MostrarItensOcultos, OpcaoOrdenacao and
' FiltrarSomenteInicio.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports System.Threading
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices


Imports CatalogoPecas.Mensageiro


Partial Public NotInheritable Class Frm_geral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For any button other than the left one, selects the row under the pointer and stores its
    ''' index in manipulatedRow, then calls MontaMix with that selection, so a context menu that
    ''' opens afterwards works on the row that was clicked.
    ''' </summary>
    Private Sub DataGridView_Pedido_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView_Pedido.MouseDown

        ' The grid's own handling covers left clicks; only other buttons move the selection here.
        If (e.Button = System.Windows.Forms.MouseButtons.Left) Then
            Return
        End If
        Dim hti As System.Windows.Forms.DataGridView.HitTestInfo = DataGridView_Pedido.HitTest(e.X, e.Y)
        If (hti.Type = System.Windows.Forms.DataGridViewHitTestType.Cell) Then
            manipulatedRow = hti.RowIndex
            ' In full-row mode, selecting the row is enough. In other modes the clicked cell is
            ' selected as well, so SelectedCells also points at that row.
            If DataGridView_Pedido.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                DataGridView_Pedido.Rows(manipulatedRow).Selected = True
            Else
                DataGridView_Pedido.Rows(manipulatedRow).Selected = True
                DataGridView_Pedido(hti.ColumnIndex, manipulatedRow).Selected = True
            End If
            MontaMix(DataGridView_Pedido)
        Else
            ' -1 means the press landed on a header or on empty space, so code that reads
            ' manipulatedRow can tell that no row is targeted.
            manipulatedRow = -1
        End If
        ' Processes pending window messages, so the new selection is painted before the handler
        ' returns.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Reuses the single history window: it is shown, restored if minimized and brought to the
    ''' front. Any exception is caught and nothing else happens.
    ''' </summary>
    Private Sub GerenciadorDePedidosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_HistoricoPedidos.Click
        Try
            frm_historico_pedidos.Show()
            If (frm_historico_pedidos.WindowState = FormWindowState.Minimized) Then
                frm_historico_pedidos.WindowState = FormWindowState.Normal
            End If
            frm_historico_pedidos.Focus()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView_Consulta_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView_Consulta.SelectionChanged
        ' While the compare window waits for an item only a click picks it: the selection also
        ' changes when a search fills the grid.
        If EhPesquisa Then Return
        AcionaListaConsulta()
    End Sub

    Private Sub TXT_QUANTIDADE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_QUANTIDADE.Click


    End Sub


    ''' <summary>
    ''' Pushes the quantity in TXT_QUANTIDADE into the current order, provided an item code is
    ''' loaded. With a pack size of 6 and a typed 10, 10 Mod 6 = 4, so the box is reset to 6, a
    ''' warning shows 6, and 6 is what reaches the order. Assigning Value here can raise
    ''' ValueChanged, which calls this method again with the corrected number.
    ''' </summary>
    Private Sub AtualizaQuantidadeNoPedido()

        If String.IsNullOrWhiteSpace(TXT_COD_ITEM.Text) Then
            Return
        End If
        Dim quant As Int32 = Tr.TransformaInteger(TXT_QUANTIDADE.Value)
        ' A pack size of 1 accepts any whole number, so the multiple check only runs for larger
        ' packs.
        If (TXT_QUANTIDADE.Increment > 1) Then
            If quant Mod TXT_QUANTIDADE.Increment <> 0 Then
                TXT_QUANTIDADE.Value = TXT_QUANTIDADE.Increment
                FgMsgBoxVB("A QUANTIDADE SÓ ACEITA MULTIPLOS DE " & TXT_QUANTIDADE.Increment, "Atenção")
                quant = CInt(TXT_QUANTIDADE.Increment)
            End If
        End If

        ' The order object is updated before Engine, so both hold the same quantity when the list
        ' is rebuilt.
        m_Pedido.AtualizaQuantidadeItem(quant)

        ' A quantity of 12 updates the line through AtuatizaItemPedido2. A quantity of 0 or less
        ' removes the line, keyed by group and item code.
        If quant > 0 Then
            Engine.AtuatizaItemPedido2(quant, TXT_GRUPO.Text, TXT_COD_ITEM.Text)
        Else
            Engine.RemoveItemPedido(TXT_GRUPO.Text, TXT_COD_ITEM.Text)
        End If

        ' Rebuilds the order list so it shows the new quantity or the removed line.
        RemontaListaPedidos()
    End Sub


    ''' <summary>
    ''' Moving focus to ListView_Misto makes the box lose focus, which runs the pack-size check in
    ''' TXT_QUANTIDADE_Leave.
    ''' </summary>
    Private Sub TXT_QUANTIDADE_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_QUANTIDADE.KeyUp
        If e.KeyCode = Keys.Enter Then
            ListView_Misto.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks the quantity on leaving the box, whatever the pack size. With a pack of 5 and a value
    ''' of 7, the remainder is 2, so the user is warned and the value falls back to 5. The method
    ''' then returns without calling the update itself.
    ''' </summary>
    Private Sub TXT_QUANTIDADE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_QUANTIDADE.Leave

        Dim resto = TXT_QUANTIDADE.Value Mod TXT_QUANTIDADE.Increment
        If resto <> 0 Then
            Tr.FgMsgBoxVB("A quantidade informada deve observar a embalagem de venda" & Environment.NewLine & Environment.NewLine & _
                     "Embalagem de venda = " & TXT_QUANTIDADE.Increment, "Atenção")
            TXT_QUANTIDADE.Value = TXT_QUANTIDADE.Increment
            Return
        End If

        AtualizaQuantidadeNoPedido()

    End Sub

    ''' <summary>
    ''' Works only while OPT_MISTO is checked. It turns a clicked equivalent into a new search: it
    ''' reads the row's group, code, user code and pack, sets the search fields, builds the mixed
    ''' list for that item and runs Consultar. Any failure resets the cursor and is written to the
    ''' log with the handler name.
    ''' </summary>
    Private Sub DataGridView_Equiv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_Equiv.CellClick
        Dim idx As Integer
        Dim sCodigo As String
        Dim sGrupo As String
        Dim sCodigoUser As String
        Dim sEmbalagem As String

        If (Not OPT_MISTO.Checked) Then
            Return
        End If

        Try
            ' Uses the first selected row, not e.RowIndex. If no row is selected, Item(0) throws
            ' and the catch below logs it.
            idx = DataGridView_Equiv.SelectedRows.Item(0).Index
            sGrupo = DataGridView_Equiv("EQUIV_GRUPO", idx).Value.ToString
            sCodigo = DataGridView_Equiv("EQUIV_CODIGO", idx).Value.ToString
            sCodigoUser = DataGridView_Equiv("EQUIV_COD_USER", idx).Value.ToString
            sEmbalagem = DataGridView_Equiv("EQUIV_EMBALAGEM", idx).Value.ToString
            ' Runs before the search fields are cleared and overwritten, so it still sees the
            ' previous search.
            GuardaPesquisaHistorico()

            ' The group combo is only moved to the equivalent's group when it already shows a
            ' group; an empty combo is left empty.
            If Not String.IsNullOrEmpty(CB_GRUPO.Text) Then
                CB_GRUPO.SelectedValue = sGrupo
            End If

            ' Clears the exclusion and free-text filters, so the new query is driven by the code
            ' alone.
            TXT_NAO_CONTER.Text = ""
            TXT_PESQUISA.Text = ""
            TXT_CODIGO.Text = sCodigoUser
            MontaMixSimplificado(sCodigo, sGrupo, sCodigoUser, sEmbalagem)
            Consultar(True)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim erro = ex.Message
            Cat.GravaMensagemLogCataloto("DataGridView_Equiv_CellClick->" & erro)
        End Try

    End Sub

    ''' <summary>
    ''' When enabled, the picture box keeps its hover image in ErrorImage and its normal image in
    ''' InitialImage. When disabled, it always shows PictureBoxEnabled's image.
    ''' </summary>
    Private Sub PictureBox_Voltar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_Voltar.MouseEnter

        If PictureBox_Voltar.Enabled Then

            PictureBox_Voltar.Image = PictureBox_Voltar.ErrorImage
            PictureBox_Voltar.Cursor = Cursors.Hand

        Else
            PictureBox_Voltar.Image = PictureBoxEnabled.Image
        End If


    End Sub

    ''' <summary>
    ''' Undoes the hover from MouseEnter: restores InitialImage and the default cursor, or keeps the
    ''' disabled image.
    ''' </summary>
    Private Sub PictureBox_Voltar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_Voltar.MouseLeave
        If PictureBox_Voltar.Enabled Then
            PictureBox_Voltar.Image = PictureBox_Voltar.InitialImage
            PictureBox_Voltar.Cursor = Cursors.Default
        Else
            PictureBox_Voltar.Image = PictureBoxEnabled.Image
        End If
    End Sub

    Private Sub PictureBox_Voltar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_Voltar.Click
        'CHAMAR A LISTA DE ITENS QUE FOI CARREGADO QUANDO SE DO DATAGRIDVIEW CODIGO PARA A LISTA PARA QUE ELA SEJA PREENCHIDA NOVAMENTE
        CarregaPesquisaVoltar()
    End Sub

    Private Sub MontaListasEspeciais()
    End Sub


    ''' <summary>
    ''' The opinions window is shown first, then given the current item code.
    ''' </summary>
    Private Sub PictureBoxOpinioes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxOpinioes.MouseClick
        Frm_opiniao.Show()
        Frm_opiniao.RecebeItem(TXT_COD_ITEM.Text)

    End Sub

    Private Sub PictureBoxOpinioes_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxOpinioes.MouseEnter
        PictureBoxOpinioes.Cursor = Cursors.Hand
    End Sub

    Private Sub PictureBoxOpinioes_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxOpinioes.MouseLeave
        PictureBoxOpinioes.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs for every change of the check mark, including those set from IPIToolStripMenuItem. It
    ''' shows or hides the IPI field and saves the choice.
    ''' </summary>
    Private Sub MenuItemOcultarIpi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemExibirIpi.CheckedChanged

        PERC_IPI.Visible = MenuItemExibirIpi.Checked
        ' In Visual Basic, CByte(True) is 255 and CByte(False) is 0, so these are the values
        ' stored for each setting.
        Cat.SalvaConfiguracao("EXIBE_PERC_IPI", CByte(MenuItemExibirIpi.Checked))

    End Sub

    ''' <summary>
    ''' Flipping Checked here raises the CheckedChanged handler above, which saves the setting. This
    ''' handler also mirrors the state to the toolstrip item and the grid column.
    ''' </summary>
    Private Sub MenuItemOcultarIpi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemExibirIpi.Click

        MenuItemExibirIpi.Checked = Not MenuItemExibirIpi.Checked
        IPIToolStripMenuItem.Checked = MenuItemExibirIpi.Checked
        PERC_IPI.Visible = MenuItemExibirIpi.Checked
        DataGridView_Consulta.Columns("PERC_IPI").Visible = MenuItemExibirIpi.Checked

    End Sub

    ''' <summary>
    ''' Fills the image column of the search grid with very low resolution thumbnails, looked up by
    ''' internal code. It only runs when the image option is checked. With 1200 rows, rows 0 through
    ''' 500 get images, and the loop stops at index 501. Any exception ends the loop and is caught.
    ''' </summary>
    Private Sub ColocarImagensDatagridItens()
        If Not MostrarImagensNaPesquisaToolStripMenuItem.Checked Then
            Return
        End If

        Tr.FgDoevents()
        Thread.Sleep(100)

        ' Invoke runs the loop on the grid's own thread, so this method can be called from a
        ' worker thread.
        DataGridView_Consulta.Invoke(Sub()
                                         Try
                                             Dim total As Integer
                                             total = DataGridView_Consulta.RowCount - 1
                                             For i = 0 To total
                                                 If (i > 500) Then
                                                     Exit For
                                                 End If
                                                 ' On rows 0, 10, 20 and so on, messages are
                                                 ' processed to keep the window responding, and a
                                                 ' collection frees bitmaps that are no longer
                                                 ' referenced.
                                                 If i Mod 10 = 0 Then
                                                     Tr.FgDoevents()
                                                     GC.Collect()
                                                 End If

                                                 Dim icodIntern = DataGridView_Consulta("COD_INTERNO", i).Value.ToString
                                                 Dim VarPath = Imagem.GetPathImagemCatalogo(icodIntern, 1)


                                                 DataGridView_Consulta("IMAGEM_ITEM_CONSULTA", i).Value = Imagem.CriaImagemBinarioBitmap(VarPath, ClassImagem.ResolucaoImagem.UltraBaixa60)

                                             Next

                                             GC.Collect()

                                         Catch
                                         Finally
                                         End Try
                                     End Sub)

    End Sub

    ''' <summary>
    ''' Called from a background task, so the walk over the rows goes through Invoke onto the grid's
    ''' thread. Exceptions, including one from Invoke, are caught here.
    ''' </summary>
    Private Sub Colorir()

        Dim cor = Color.FromArgb(255, 235, 235)

        Try
            DataGridView_Consulta.Invoke(Sub()
                                             With Me
                                                 Dim i As Integer
                                                 For Each row As DataGridViewRow In DataGridView_Consulta.Rows
                                                     If (row.Cells("PERC_IPI").Value.ToString) <> "" Then
                                                         If Not String.IsNullOrEmpty(.TXT_PESQUISA.Text) Then
                                                         End If
                                                     End If
                                                     i += 1
                                                 Next
                                             End With
                                         End Sub)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The new state is saved before the grid is refreshed, so AtualizaItensBloqueadosGrid runs
    ''' after the setting is stored.
    ''' </summary>
    Private Sub MenuItemOcultarItensBloqueados_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOcultarItensBloqueados.Click

        MenuItemOcultarItensBloqueados.Checked = Not MenuItemOcultarItensBloqueados.Checked

        Cat.SalvaConfiguracao("OCULTA_ITENS_BLOQUEADOS", CByte(MenuItemOcultarItensBloqueados.Checked))

        AtualizaItensBloqueadosGrid()


    End Sub

    Private Sub LegendasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LegendasToolStripMenuItem.Click
        Frm_legenda.Show()
    End Sub

    ''' <summary>
    ''' Scrolls the rotating message: each tick adds one leading space, pushing the text one
    ''' character to the right. The text length times 3.1 estimates its width. On an 800 pixel form,
    ''' 259 characters gives 803, so the next message is loaded and the label is cleared. An empty
    ''' message switches at once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try

            ClassDados.EspacosMensagemRotativa = " " & ClassDados.EspacosMensagemRotativa
            lbl_msg.Text = ClassDados.EspacosMensagemRotativa & ClassDados.MensagemRotativa

            Dim largura As Long = Me.Width
            Dim larguraLabel As Long = CLng(lbl_msg.Text.Length * 3.1)

            If larguraLabel > largura OrElse String.IsNullOrEmpty(ClassDados.MensagemRotativa) Then
                ClassDados.TrocaMensagensRotativas()
                lbl_msg.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Header clicks re-sort the grid, so Colorir is run again on a task; it marshals its own work
    ''' back to the grid's thread.
    ''' </summary>
    Private Sub DataGridView_Consulta_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView_Consulta.ColumnHeaderMouseClick
        Task.Factory.StartNew(Sub() Colorir())
    End Sub

    ''' <summary>
    ''' Opens the components window for the selected search row. Which selection is checked depends
    ''' on the mode: cells in CellSelect mode, otherwise rows. If the grid has no rows or nothing is
    ''' selected, nothing happens.
    ''' </summary>
    Private Sub MenuItemMostrarComponentes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemMostrarComponentes.Click
        If DataGridView_Consulta.RowCount = 0 Then
            Return
        End If

        If DataGridView_Consulta.SelectionMode = DataGridViewSelectionMode.CellSelect Then
            If DataGridView_Consulta.SelectedCells.Count = 0 Then
                Return
            End If
        Else
            If DataGridView_Consulta.SelectedRows.Count = 0 Then
                Return
            End If
        End If

        Dim idx As Integer
        If DataGridView_Consulta.SelectionMode = DataGridViewSelectionMode.CellSelect Then
            idx = DataGridView_Consulta.SelectedCells(0).RowIndex
        Else
            idx = DataGridView_Consulta.SelectedRows(0).Index
        End If

        Dim codIntern As String
        ' A grid filled with the order layout has PEDIDO_COD_INTERNO instead of COD_INTERNO, so
        ' either layout works here.
        If DataGridView_Consulta.Columns.Contains("COD_INTERNO") Then
            codIntern = DataGridView_Consulta.Item("COD_INTERNO", idx).Value.ToString
        Else
            codIntern = DataGridView_Consulta.Item("PEDIDO_COD_INTERNO", idx).Value.ToString
        End If


        ' The window is shown before RecebeItem, matching the other calls that open it.
        Frm_componente.Show()
        Frm_componente.RecebeItem(codIntern)


    End Sub

    ''' <summary>
    ''' Same window as the menu item, but keyed by the code of the item currently loaded, not by the
    ''' grid selection.
    ''' </summary>
    Private Sub PictureBoxComponente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxComponente.Click
        Frm_componente.Show()
        Frm_componente.RecebeItem(TXT_COD_ITEM.Text)

    End Sub

    ''' <summary>
    ''' Records which control the pointer is over, for code that reads CampoAtualMouse.
    ''' </summary>
    Private Sub DataGridView_Consulta_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView_Consulta.MouseEnter
        CampoAtualMouse = "DataGridView_Consulta"
    End Sub

    Private Sub MenuItemMostrarOcultarProdutos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemMostrarOcultarProdutos.Click

        Try
            Frm_gerenciar_itens.Show()
            If (Frm_gerenciar_itens.WindowState = FormWindowState.Minimized) Then
                Frm_gerenciar_itens.WindowState = FormWindowState.Normal
            End If
            Frm_gerenciar_itens.Focus()
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Flips the hidden-items flag, mirrors it to the menu and searches again so the grid reflects
    ''' it at once.
    ''' </summary>
    Private Sub MostrarItensOcultosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MostrarItensOcultosToolStripMenuItem.Click
        MostrarItensOcultos = Not MostrarItensOcultos
        MostrarItensOcultosToolStripMenuItem.Checked = MostrarItensOcultos
        Consultar(True)
    End Sub

    ''' <summary>
    ''' Opens a new image window for the item in TXT_COD_ITEM, not for the list entry that was
    ''' double-clicked. It needs the list to have a selection, and shows a wait cursor while the
    ''' window loads.
    ''' </summary>
    Private Sub ListView_Misto_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_Misto.MouseDoubleClick
        If ListView_Misto.Items.Count = 0 Then
            Return
        End If
        If ListView_Misto.SelectedItems.Count = 0 Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim frm_img As New frm_imagem
        frm_img.Show()
        frm_img.CarregaItem(TXT_COD_ITEM.Text)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' ListView_Imagens.Tag holds the offset of the current page of 50 results. Tag must already
    ''' hold a number, since ToString is called on it. From 0 it becomes 50, the query reruns in
    ''' paging mode, and Previous is enabled.
    ''' </summary>
    Private Sub LNK_PROXIMO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LNK_PROXIMO.Click
        If ListView_Imagens.Items.Count = 0 Then
            Return
        End If
        Dim inicial As Integer = Tr.TransformaInteger(ListView_Imagens.Tag.ToString)
        inicial += 50
        ListView_Imagens.Tag = inicial

        Consultar(True, True)
        LNK_ANTERIOR.Enabled = True
    End Sub

    ''' <summary>
    ''' Steps back 50 results: 100 becomes 50, and 50 becomes 0. Previous is only disabled on a
    ''' click made while already at 0, which changes nothing else.
    ''' </summary>
    Private Sub LNK_ANTERIOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LNK_ANTERIOR.Click
        If ListView_Imagens.Items.Count = 0 Then
            Return
        End If

        Dim inicial As Integer = Tr.TransformaInteger(ListView_Imagens.Tag.ToString)
        If inicial <= 0 Then
            LNK_ANTERIOR.Enabled = False
            Return
        End If

        inicial -= 50
        ListView_Imagens.Tag = inicial
        Consultar(True, True)

    End Sub
    ''' <summary>
    ''' Flips this menu item and copies its state to the matching item in the other menu, so both
    ''' menus agree.
    ''' </summary>
    Private Sub AplicacaoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AplicacaoToolStripMenuItem.Click
        AplicacaoToolStripMenuItem.Checked = Not AplicacaoToolStripMenuItem.Checked
        MenuAplicacao.Checked = AplicacaoToolStripMenuItem.Checked
    End Sub
    Private Sub NCMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NCMToolStripMenuItem.Click
        NCMToolStripMenuItem.Checked = Not NCMToolStripMenuItem.Checked
        MenuNCM.Checked = NCMToolStripMenuItem.Checked

    End Sub
    Private Sub DescricaoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescricaoToolStripMenuItem.Click
        DescricaoToolStripMenuItem.Checked = Not DescricaoToolStripMenuItem.Checked
        MenuDescricao.Checked = DescricaoToolStripMenuItem.Checked
    End Sub
    Private Sub MVAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MVAToolStripMenuItem.Click
        MVAToolStripMenuItem.Checked = Not MVAToolStripMenuItem.Checked
        Menu_MVA.Checked = MVAToolStripMenuItem.Checked
    End Sub
    Private Sub PromocaoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PromocaoToolStripMenuItem.Click
        PromocaoToolStripMenuItem.Checked = Not PromocaoToolStripMenuItem.Checked
        MenuPromocao.Checked = PromocaoToolStripMenuItem.Checked
    End Sub
    Private Sub ComponentesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComponentesToolStripMenuItem.Click
        ComponentesToolStripMenuItem.Checked = Not ComponentesToolStripMenuItem.Checked
        MenuComponentes.Checked = ComponentesToolStripMenuItem.Checked
    End Sub
    Private Sub PrecoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecoToolStripMenuItem.Click
        PrecoToolStripMenuItem.Checked = Not PrecoToolStripMenuItem.Checked
        MenuPreco.Checked = PrecoToolStripMenuItem.Checked
    End Sub
    ''' <summary>
    ''' Mirrors the component check mark to the toolstrip twin. The column itself is updated by the
    ''' CheckedChanged handler below.
    ''' </summary>
    Private Sub MenuComponentes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuComponentes.Click
        MenuComponentes.Checked = Not MenuComponentes.Checked
        ComponentesToolStripMenuItem.Checked = MenuComponentes.Checked
    End Sub

    ''' <summary>
    ''' Runs for changes from either menu, so the icon column and the saved setting follow whichever
    ''' item was clicked.
    ''' </summary>
    Private Sub MenuComponentes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuComponentes.CheckedChanged
        DataGridView_Consulta.Columns("ICONE_COMPONENTE").Visible = MenuComponentes.Checked
        Cat.SalvaConfiguracao("EXIBE_COMPONENTE", CByte(MenuComponentes.Checked))
    End Sub

    ''' <summary>
    ''' Flips the price check mark and mirrors it to the toolstrip item. The CheckedChanged handler
    ''' below applies it.
    ''' </summary>
    Private Sub MenuPreco_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPreco.Click
        MenuPreco.Checked = Not MenuPreco.Checked
        PrecoToolStripMenuItem.Checked = MenuPreco.Checked
    End Sub

    ''' <summary>
    ''' Shows or hides the price column and saves the setting whenever the check mark changes,
    ''' whichever menu changed it.
    ''' </summary>
    Private Sub MenuPreco_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPreco.CheckedChanged
        DataGridView_Consulta.Columns("PRECO").Visible = MenuPreco.Checked
        Cat.SalvaConfiguracao("EXIBE_PRECO", CByte(MenuPreco.Checked))

    End Sub

    ''' <summary>
    ''' Every value change, whether typed or from the arrows, goes straight to the order through
    ''' AtualizaQuantidadeNoPedido.
    ''' </summary>
    Private Sub TXT_QUANTIDADE_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_QUANTIDADE.ValueChanged
        AtualizaQuantidadeNoPedido()
    End Sub

    ''' <summary>
    ''' Setting MenuItemExibirIpi.Checked raises that item's CheckedChanged handler, which also
    ''' saves the choice. The field and the grid column are updated here as well.
    ''' </summary>
    Private Sub IPIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPIToolStripMenuItem.Click
        IPIToolStripMenuItem.Checked = Not IPIToolStripMenuItem.Checked
        MenuItemExibirIpi.Checked = IPIToolStripMenuItem.Checked
        PERC_IPI.Visible = MenuItemExibirIpi.Checked
        DataGridView_Consulta.Columns("PERC_IPI").Visible = MenuItemExibirIpi.Checked

    End Sub


    ''' <summary>
    ''' The three sort options act as a radio group: one is checked and the others cleared. The
    ''' search reruns before the choice is saved.
    ''' </summary>
    Private Sub MenuItemOrdenarCodigo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOrdenarCodigo.Click
        MenuItemOrdenarCodigo.Checked = True
        MenuItemOrdenarDescricao.Checked = False
        MenuItemOrdenarFabricante.Checked = False
        OpcaoOrdenacao = MyOpcaoOrdenacao.CodigoItem
        Consultar(True)
        Cat.SalvaConfiguracao("ORDEM_EXIBE", "CODIGO")
    End Sub

    ''' <summary>
    ''' Sorting by manufacturer is saved under the value "GRUPO".
    ''' </summary>
    Private Sub MenuItemOrdenarFabricante_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOrdenarFabricante.Click
        MenuItemOrdenarCodigo.Checked = False
        MenuItemOrdenarDescricao.Checked = False
        MenuItemOrdenarFabricante.Checked = True
        OpcaoOrdenacao = MyOpcaoOrdenacao.Fabricante
        Consultar(True)
        Cat.SalvaConfiguracao("ORDEM_EXIBE", "GRUPO")
    End Sub

    Private Sub MenuItemOrdenarDescricao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOrdenarDescricao.Click
        MenuItemOrdenarCodigo.Checked = False
        MenuItemOrdenarDescricao.Checked = True
        MenuItemOrdenarFabricante.Checked = False
        OpcaoOrdenacao = MyOpcaoOrdenacao.Descricao
        Consultar(True)
        Cat.SalvaConfiguracao("ORDEM_EXIBE", "DESCRICAO")
    End Sub

    ''' <summary>
    ''' Applies the internal-code column and saves the setting. It is called from CheckedChanged, so
    ''' it runs after either menu item changes.
    ''' </summary>
    Private Sub AtualizaMenuExibeCodigoInterno()
        DataGridView_Consulta.Columns("COD_INTERNO").Visible = MenuItemCodigoInterno.Checked
        Cat.SalvaConfiguracao("EXIBE_COD_INTERNO", CByte(MenuItemCodigoInterno.Checked))
    End Sub

    ''' <summary>
    ''' Both internal-code menu items flip MenuItemCodigoInterno and copy it to this item, whose
    ''' CheckedChanged then updates the column.
    ''' </summary>
    Private Sub MenuItemMostrarCodigoInterno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemMostrarCodigoInterno.Click
        MenuItemCodigoInterno.Checked = Not MenuItemCodigoInterno.Checked
        MenuItemMostrarCodigoInterno.Checked = MenuItemCodigoInterno.Checked
    End Sub
    Private Sub MenuItemMostrarCodigoInterno_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemMostrarCodigoInterno.CheckedChanged
        AtualizaMenuExibeCodigoInterno()
    End Sub

    Private Sub MenuItemCodigoInterno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemCodigoInterno.Click
        MenuItemCodigoInterno.Checked = Not MenuItemCodigoInterno.Checked
        MenuItemMostrarCodigoInterno.Checked = MenuItemCodigoInterno.Checked
    End Sub

    ''' <summary>
    ''' The timer switches itself off first, so a slow tick cannot start the same work twice, and
    ''' back on at the end for the next tick.
    ''' </summary>
    Private Sub TimerDownloadSaldos_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerDownloadSaldos.Tick

        TimerDownloadSaldos.Enabled = False
        ' Cat hands out a new thread once the previous one has ended, so stock levels are
        ' refreshed on every tick where the last refresh is over.
        If Not Cat.ThreadAtualizaSaldos.IsAlive Then
            Try
                Cat.ThreadAtualizaSaldos.Start()
            Catch ex As Exception
            End Try
        End If

        ' The stopwatch counts time since its last restart. Past 240 minutes it is restarted
        ' before the catalogue thread starts, so the next full refresh waits another 240 minutes.
        If StopWatchAtualizacao.Elapsed.TotalMinutes > 240 Then
            StopWatchAtualizacao.Restart()
            Cat.ThreadAtualizaDadosCatalogo.Start()
        End If

        TimerDownloadSaldos.Enabled = True

    End Sub

    ''' <summary>
    ''' The flag and the saved setting change, but no search runs here. The new mode applies to the
    ''' next search.
    ''' </summary>
    Private Sub MenuItem_PesquisarSomenteInicio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_PesquisarSomenteInicio.Click

        MenuItem_PesquisarSomenteInicio.Checked = Not MenuItem_PesquisarSomenteInicio.Checked
        Cat.SalvaConfiguracao("PESQUISA_SOMENTE_INICIO", CByte(MenuItem_PesquisarSomenteInicio.Checked))
        FiltrarSomenteInicio = MenuItem_PesquisarSomenteInicio.Checked

    End Sub

    ''' <summary>
    ''' Both the phone label and the icon pass the number shown in the label to Cat.AcionaWhats.
    ''' </summary>
    Private Sub LBL_CELULAR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBL_CELULAR.Click
        Cat.AcionaWhats(LBL_CELULAR.Text)
    End Sub

    Private Sub PIC_WHATS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PIC_WHATS.Click
        Cat.AcionaWhats(LBL_CELULAR.Text)
    End Sub

    ''' <summary>
    ''' Mirrors the price-change check mark to the toolstrip item. The CheckedChanged handler below
    ''' applies the column.
    ''' </summary>
    Private Sub MenuPrecoAlterado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPrecoAlterado.Click
        MenuPrecoAlterado.Checked = Not MenuPrecoAlterado.Checked
        PrecoAlteradoToolStripMenuItem.Checked = MenuPrecoAlterado.Checked
    End Sub

    ''' <summary>
    ''' Shows or hides the price-date column and saves the setting on every change of the check
    ''' mark.
    ''' </summary>
    Private Sub MenuPrecoAlterado_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPrecoAlterado.CheckedChanged
        DataGridView_Consulta.Columns("DT_PRECO").Visible = MenuPrecoAlterado.Checked
        Cat.SalvaConfiguracao("EXIBE_DT_PRECO", CByte(MenuPrecoAlterado.Checked))

    End Sub

    Private Sub PrecoAlteradoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecoAlteradoToolStripMenuItem.Click
        PrecoAlteradoToolStripMenuItem.Checked = Not PrecoAlteradoToolStripMenuItem.Checked
        MenuPrecoAlterado.Checked = PrecoAlteradoToolStripMenuItem.Checked
    End Sub

    Private Sub ItensEmDestaqueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItensEmDestaqueToolStripMenuItem.Click
        MostraPainelItensDestaque()

    End Sub

    ''' <summary>
    ''' Both filter checkboxes rerun the search as soon as they are clicked.
    ''' </summary>
    Private Sub CHK_COM_SALDO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHK_COM_SALDO.Click
        Consultar(True)
    End Sub

    Private Sub CHK_PROMOCAO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHK_PROMOCAO.Click
        Consultar(True)
    End Sub

    ''' <summary>
    ''' Mirrors the line check mark to the toolstrip item. CheckedChanged applies the SIGLA_LINHA
    ''' column.
    ''' </summary>
    Private Sub MenuMostrarLinha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuMostrarLinha.Click
        MenuMostrarLinha.Checked = Not MenuMostrarLinha.Checked
        LinhaToolStripMenuItem.Checked = MenuMostrarLinha.Checked
    End Sub

    Private Sub MenuMostrarLinha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuMostrarLinha.CheckedChanged
        DataGridView_Consulta.Columns("SIGLA_LINHA").Visible = MenuMostrarLinha.Checked
        Cat.SalvaConfiguracao("EXIBE_LINHA", CByte(MenuMostrarLinha.Checked))
    End Sub

    Private Sub LinhaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinhaToolStripMenuItem.Click
        LinhaToolStripMenuItem.Checked = Not LinhaToolStripMenuItem.Checked
        MenuMostrarLinha.Checked = LinhaToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Mirrors the sales-pack check mark. CheckedChanged applies the EMBALAGEM_VENDA column and
    ''' saves it.
    ''' </summary>
    Private Sub MenuEmbalagemVenda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuEmbalagemVenda.Click
        MenuEmbalagemVenda.Checked = Not MenuEmbalagemVenda.Checked
        EmbalagemVendaMenuItem.Checked = MenuEmbalagemVenda.Checked
    End Sub

    Private Sub MenuEmbalagemVenda_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuEmbalagemVenda.CheckedChanged
        DataGridView_Consulta.Columns("EMBALAGEM_VENDA").Visible = MenuEmbalagemVenda.Checked
        Cat.SalvaConfiguracao("EXIBE_EMBALAGEM_VENDA", CByte(MenuEmbalagemVenda.Checked))
    End Sub

    Private Sub EmbalagemVendaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbalagemVendaMenuItem.Click
        EmbalagemVendaMenuItem.Checked = Not EmbalagemVendaMenuItem.Checked
        MenuEmbalagemVenda.Checked = EmbalagemVendaMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Pressing Enter in the code box runs the search.
    ''' </summary>
    Private Sub TXT_CODIGO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_CODIGO.KeyUp
        If e.KeyCode = Keys.Enter Then
            Consultar(True)
        End If
    End Sub

    ''' <summary>
    ''' Here the toolstrip item is flipped first and its state copied back to MenuSaldo. Both items
    ''' still end up flipped, and MenuSaldo's CheckedChanged applies the change.
    ''' </summary>
    Private Sub MenuSaldo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSaldo.Click
        SaldoToolStripMenuItem.Checked = Not SaldoToolStripMenuItem.Checked
        MenuSaldo.Checked = SaldoToolStripMenuItem.Checked

    End Sub
    ''' <summary>
    ''' The stock setting controls a column in two grids: the search grid and the equivalents grid.
    ''' </summary>
    Private Sub MenuSaldo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSaldo.CheckedChanged
        DataGridView_Consulta.Columns("SALDO").Visible = MenuSaldo.Checked
        DataGridView_Equiv.Columns("EQUIV_SALDO").Visible = MenuSaldo.Checked
        Cat.SalvaConfiguracao("EXIBE_COLUNA_SALDO", CByte(MenuSaldo.Checked))
    End Sub
    Private Sub SaldoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaldoToolStripMenuItem.Click
        SaldoToolStripMenuItem.Checked = Not SaldoToolStripMenuItem.Checked
        MenuSaldo.Checked = SaldoToolStripMenuItem.Checked
    End Sub
    Private Sub MenuST_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuST.Click
        MenuST.Checked = Not MenuST.Checked
        STToolStripMenuItem.Checked = MenuST.Checked

    End Sub

    Private Sub MenuST_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuST.CheckedChanged
        DataGridView_Consulta.Columns("PERC_ST").Visible = MenuST.Checked
        Cat.SalvaConfiguracao("EXIBE_COLUNA_ST", CByte(MenuST.Checked))
    End Sub

    ''' <summary>
    ''' Flips MenuST and copies its state here, so the ST column follows MenuST's CheckedChanged
    ''' handler.
    ''' </summary>
    Private Sub STToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STToolStripMenuItem.Click
        MenuST.Checked = Not MenuST.Checked
        STToolStripMenuItem.Checked = MenuST.Checked
    End Sub

    ''' <summary>
    ''' Highlights the searched text, with accents removed, in the original-codes grid. Header
    ''' cells, where the row or column index is -1, and empty searches keep the default painting.
    ''' </summary>
    Private Sub DataGridView_Originais_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView_Originais.CellPainting
        Dim str As String

        'pinta a palavra pesquisada nas colunas de códigos originais
        str = Tr.TiraAcento(TXT_PESQUISA.Text)
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            If Not String.IsNullOrEmpty(str) Then
                DestacaColunaPalavra(str, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reacts only to clicks on the component icon. It reads the COMPONENTE flag for the row first,
    ''' and "0" means there is nothing to show. The internal code comes from whichever code column
    ''' the current layout has.
    ''' </summary>
    Private Sub DataGridView_Consulta_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_Consulta.CellContentClick

        If e.RowIndex < 0 Then
            Return
        End If

        Dim comp As String
        Dim codIntern As String


        comp = DataGridView_Consulta("COMPONENTE", e.RowIndex).Value.ToString
        If comp = "0" Then
            Return
        End If

        If DataGridView_Consulta.Columns.Contains("COD_INTERNO") Then
            codIntern = DataGridView_Consulta("COD_INTERNO", e.RowIndex).Value.ToString
        Else
            codIntern = DataGridView_Consulta("PEDIDO_COD_INTERNO", e.RowIndex).Value.ToString
        End If

        Dim cln As String

        cln = DataGridView_Consulta.Columns.Item(e.ColumnIndex).Name

        ' The window is restored to normal and focused, so it comes to the front even if it was
        ' already open or minimized.
        If cln = "ICONE_COMPONENTE" Then

            Frm_componente.Show()
            Frm_componente.RecebeItem(codIntern)
            Dim st As String = Frm_componente.WindowState.ToString
            Frm_componente.WindowState = FormWindowState.Normal
            Frm_componente.Focus()

        End If



    End Sub

    ''' <summary>
    ''' Clicking the basket item count opens the order screen.
    ''' </summary>
    Private Sub LBL_NUM_ITENS_CESTA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBL_NUM_ITENS_CESTA.Click

        AbreTelaPedidos()

    End Sub

    Private Sub Frm_geral_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    ''' <summary>
    ''' Opens the about box as a modal dialog. A failure is logged under the menu handler's name
    ''' instead of being shown.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        Try
            FrmAbout.ShowDialog()
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("SobreOCatalogoToolStripMenuItem1_Click->" & ex.Message)
        End Try

    End Sub

End Class
