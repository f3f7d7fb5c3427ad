' Shows one catalog item in detail (prices, stock, applications, equivalents, originals, photos
' and the quantity already on the order) and lets the user change that quantity. CarregaDadosTela
' fills the form from an item code and must run first, because it sets m_codigoItem and SubItem,
' which the total, the promotion label and the quantity handlers read. A quantity change goes
' through CalculaTotal and then to Engine.AtuatizaItemPedido2, while Enter or Tab commits through
' AddItem and closes the form. Missing photos start a background download whose result comes back
' to the UI thread through BeginInvoke.
Imports CatalogoClass
Imports System.IO

Friend Class Frm_aplicacao

    ''' <summary>
    ''' Item code given to CarregaDadosTela; it stays empty until then, and the quantity handlers
    ''' check for that and do nothing.
    ''' </summary>
    Private m_codigoItem As String
    ''' <summary>
    ''' Set once per load and appended to the total text by CalculaTotal.
    ''' </summary>
    Private m_MensagemInfoPreco As String

    ''' <summary>
    ''' A Thread can be started only once, so CarregaImagem replaces this one with a new instance
    ''' whenever it has left the Unstarted state.
    ''' </summary>
    Public ThreadAtualizaFoto As New Threading.Thread(AddressOf AtualizaFotoItem)

    ''' <summary>
    ''' Item structure loaded in CarregaDadosTela; its wholesale price and promotional price feed
    ''' the total and the promotion label.
    ''' </summary>
    Private SubItem As CatalogoClass.MyStructItem

    ''' <summary>
    ''' desabilitaQuantidade can only disable the quantity box, because nothing here enables it
    ''' again. A form reused for another item therefore keeps it disabled.
    ''' </summary>
    Public Sub CarregaDadosTela(ByVal codigo As String, Optional ByVal desabilitaQuantidade As Boolean = False)

        m_codigoItem = codigo
        Dim resultCarrega As ClassDados.ResultadoItem

        resultCarrega = ClassDados.CarregaInformacoesItem(codigo)

        ' The global flag picks Linha or Grupo for the title, and the same choice is repeated
        ' below for LBL_GRUPO.
        If MostraLinhaNoLugarDoGrupo Then

            Me.Text = resultCarrega.Detalhes.Linha & " - " & resultCarrega.codigoItemUsuario

        Else

            Me.Text = resultCarrega.Detalhes.Grupo & " - " & resultCarrega.codigoItemUsuario

        End If

        LBL_APLIC.Clear()
        LBL_APLIC.Text = ClassDados.MontaAplicacoesNew(m_codigoItem)

        ClassDados.MontaEquivalenciasNew(m_codigoItem, Me.DataGridView_Equiv)
        ClassDados.MontaOriginaisNew(m_codigoItem, Me.ListView_Originais)

        Dim qtd_pedido As Integer

        qtd_pedido = m_Pedido.GetQuantidadePedido(m_codigoItem)
        SubItem = ClassDados.GetStructItem(m_codigoItem)

        Dim precoPromocional As String

        precoPromocional = ClassDados.GetPrecoPromocional(SubItem)

        Dim precoUnitario As String

        ' Gives the price for quantity 1 with the multiplier applied. The result can be the text
        ' "Consulte", which is handled where LBL_PRECO is filled.
        precoUnitario = Cat.MontaPreco(SubItem.PrecoAtacado.ToString, _
                                                   1, m_multiplicador, precoPromocional, _
                                                   resultCarrega.Detalhes)

        If Tr.TransformaCurrency(precoUnitario) < Tr.TransformaCurrency(precoPromocional) Then

            precoPromocional = ""

        End If

        ' In the "has it or not" mode, any balance above zero shows "Disponível" and zero or less
        ' shows "Em falta". Frm_aplicacao_Load hides LBL_SALDO in this mode, though.
        If Cliente.OpcaoSaldoCliente = TipoVisualizacaoSaldo.MostrarSeTemOuNaoEmEstoque Then

            If Tr.TransformaCurrency(resultCarrega.saldo) > 0 Then

                Me.LBL_SALDO.Text = "Disponível"

            Else

                Me.LBL_SALDO.Text = "Em falta"

            End If

        Else

            Me.LBL_SALDO.Text = resultCarrega.saldo

        End If

        ' The equivalents balance column appears only when Cat.ExibirColunaSaldo is on and the
        ' EXIBE_COLUNA_SALDO setting, which defaults to True, is also on.
        If Cat.ExibirColunaSaldo Then

            Dim exibirColunaSaldo As Boolean

            exibirColunaSaldo = Cat.CarregaConfiguracaoBoolean("EXIBE_COLUNA_SALDO", True)
            Me.DataGridView_Equiv.Columns("EQUIV_SALDO").Visible = exibirColunaSaldo

        Else

            Me.DataGridView_Equiv.Columns("EQUIV_SALDO").Visible = False

        End If

        Dim grupoOuLinha As String

        If MostraLinhaNoLugarDoGrupo Then

            grupoOuLinha = resultCarrega.Detalhes.Linha

        Else

            grupoOuLinha = resultCarrega.Detalhes.Grupo

        End If

        Me.LBL_GRUPO.Text = grupoOuLinha

        Me.TXT_CODIGO.Text = resultCarrega.codigoItemUsuario
        Me.LBL_DESCRICAO.Text = resultCarrega.Detalhes.Nome
        Me.LBL_UNIDADE.Text = resultCarrega.Detalhes.Unidade
        Me.LBL_DT_PRECO.Text = Cat.EdData(resultCarrega.Detalhes.DataPreco)

        m_MensagemInfoPreco = ClassDados.MontaMensagemInfoPreco(SubItem)

        ' When the date formatter returns an empty text, "N/D" is shown instead.
        If String.IsNullOrEmpty(Me.LBL_DT_PRECO.Text) Then

            Me.LBL_DT_PRECO.Text = "N/D"

        End If

        ' The visible label shows "Consulte Preço" in that case, but Tag always receives the
        ' formatted value.
        If precoUnitario = "Consulte" Then

            Me.LBL_PRECO.Text = "Consulte Preço"

        Else

            Me.LBL_PRECO.Text = Tr.FormatMoney(precoUnitario, False, 2, TriState.UseDefault)

        End If


        Me.LBL_PRECO.Tag = Tr.FormatMoney(precoUnitario, False, 2, TriState.UseDefault)
        If desabilitaQuantidade Then Me.TXT_QTD.Enabled = False

        Me.TXT_QTD.Text = qtd_pedido.ToString
        ' Increment is the sales package. TXT_QTD_Leave rejects values that are not multiples of
        ' it, and the +/- buttons step by it. With a package of 6 the valid quantities are 0, 6,
        ' 12 and so on.
        Me.TXT_QTD.Increment = Tr.TransformaCurrency(resultCarrega.embalagemVenda)

        ' The blocked banner shows only when the blocked-items feature is on and the item has a
        ' reason. The reason text itself is appended only if ExibeMotivoBloqueioItensBloqueados is
        ' set.
        If TemItensBloqueados = False OrElse String.IsNullOrEmpty(resultCarrega.Detalhes.MotivoBloqueio) Then

            Me.LBL_MOTIVO_BLOQUEIO.Text = ""
            Me.LBL_MOTIVO_BLOQUEIO.Visible = False

        Else

            If ExibeMotivoBloqueioItensBloqueados Then

                Me.LBL_MOTIVO_BLOQUEIO.Text = "ITEM BLOQUEADO PARA COMPRA! " & resultCarrega.Detalhes.MotivoBloqueio

            Else

                Me.LBL_MOTIVO_BLOQUEIO.Text = "ITEM BLOQUEADO PARA COMPRA!"

            End If

            Me.LBL_MOTIVO_BLOQUEIO.Visible = True

        End If

        Me.PictureBox_FILHOS.Visible = resultCarrega.Detalhes.TemListaFilhos
        ' This must come after LBL_PRECO and TXT_QTD are filled, since MostraLabelObservacaoPreco
        ' reads both.
        MostraLabelObservacaoPreco()

        Dim ObjetoItem As CatalogoClass.MyStructItem
        ObjetoItem = New CatalogoClass.MyStructItem

        ' If the code is not a key of ListaObjetosItem, TryGetValue sets ObjetoItem to the type's
        ' default value and replaces the New instance.
        ListaObjetosItem.TryGetValue(Tr.TransformaInteger(codigo), ObjetoItem)
        MostraGridPrecoQuantidadeMix(ObjetoItem)

        ' CalculaTotal needs SubItem and TXT_QTD, which are set above. CarregaImagem exits early
        ' unless TXT_CODIGO is already filled.
        CalculaTotal()
        CarregaImagem(1)

        If TemVisualizacaoSaldoMultiplasFiliais Then

            MostraGridSaldo(resultCarrega)

        Else

            Me.DataGridViewSaldo.Visible = False

        End If

        Dim PathFoto As String

        ' Photo 3 is checked only if photo 2 exists on disk. Without photo 2, both buttons are
        ' disabled.
        PathFoto = Imagem.GetPathImagemCatalogo(m_codigoItem, 2)

        If System.IO.File.Exists(PathFoto) Then

            OPT_FOTO2.Enabled = True
            PathFoto = Imagem.GetPathImagemCatalogo(m_codigoItem, 3)

            If System.IO.File.Exists(PathFoto) Then

                OPT_FOTO3.Enabled = True

            Else

                OPT_FOTO3.Enabled = False

            End If

        Else

            OPT_FOTO2.Enabled = False
            OPT_FOTO3.Enabled = False

        End If

        m_Pedido.ColocaConsultaHistorico((m_codigoItem))
    End Sub

    ''' <summary>
    ''' Shows the quantity-price grid only when the item has quantity prices and the grid gets rows.
    ''' LBL_APLIC is then narrowed by the grid width plus 5 pixels, and otherwise it regains the
    ''' full panel width.
    ''' </summary>
    Private Sub MostraGridPrecoQuantidadeMix(ByVal objetoItem As CatalogoClass.MyStructItem)

        If objetoItem.TemPrecosQuantidadeItem = False Then Exit Sub
        Dim listaPrecosQuantidade As List(Of String) = Cat.GetListaPrecosQuantidadeFromRegistroPesquisa(objetoItem.Pesquisa)
        Me.DataGridViewEmbalagem.DataSource = ClassDados.MontaGridPrecoQuantidade(listaPrecosQuantidade)

        If Me.DataGridViewEmbalagem.RowCount = 0 Then

            OcultaGridQuantidade()

        Else

            Me.LBL_APLIC.Width = Me.SplitContainer2.Panel1.Width - Me.DataGridViewEmbalagem.Width - 5
            Me.DataGridViewEmbalagem.Visible = True

        End If

    End Sub


    ''' <summary>
    ''' The balance grid is hidden when the item has no balances, or when the built source produces
    ''' no rows.
    ''' </summary>
    Private Sub MostraGridSaldo(ByVal resultCarrega As ClassDados.ResultadoItem)

        If resultCarrega.ListaSaldos.Count = 0 Then

            DataGridViewSaldo.Visible = False
            Exit Sub

        End If

        Me.DataGridViewSaldo.DataSource = ClassDados.MontaGridSaldos(resultCarrega.ListaSaldos)

        If Me.DataGridViewSaldo.RowCount = 0 Then

            DataGridViewSaldo.Visible = False

        Else

            DataGridViewSaldo.Visible = True

        End If
 
    End Sub

    Private Sub OcultaGridQuantidade()

        Me.LBL_APLIC.Width = Me.SplitContainer2.Panel1.Width
        Me.DataGridViewEmbalagem.Visible = False

    End Sub

    Private Sub Frm_aplicacao_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp

        If e.KeyData = Keys.Escape Then Me.Close()

    End Sub


    ''' <summary>
    ''' The balance label and its caption are hidden in both restricted balance modes, and also
    ''' whenever balance display is turned off globally.
    ''' </summary>
    Private Sub Frm_aplicacao_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim TemPromocao As Boolean = False
        Dim exibeColunaSaldo As Boolean = False

        If Cliente.OpcaoSaldoCliente = TipoVisualizacaoSaldo.MostrarSeTemOuNaoEmEstoque _
           OrElse Cliente.OpcaoSaldoCliente = TipoVisualizacaoSaldo.NuncaMostrarSaldo _
           OrElse TemVisualizacaoSaldo = False Then

            Me.LBL_SALDO.Visible = False
            Me.Label11.Visible = False

        End If

        If MostraLinhaNoLugarDoGrupo Then

            Me.Label_Grupo.Text = "Linha"

        End If

    End Sub

    ''' <summary>
    ''' When promotions are off, every promotion control is hidden. Otherwise the promotional price
    ''' is dropped if it exceeds the displayed price, and it is hidden if it is empty or zero. The
    ''' caption gets an asterisk when a quantity-based note exists.
    ''' </summary>
    Private Sub MostraLabelObservacaoPreco()

        If TemPromocoes = False Then


            Me.LBL_PROMOCAO.Visible = False
            Me.LabelPromocao.Visible = False
            Me.LBL_INFO_PROMO.Visible = False

            Exit Sub

        End If

        Dim precoPromocional As String

        precoPromocional = ClassDados.GetPrecoPromocional(SubItem)

        If Tr.TransformaCurrency(Me.LBL_PRECO.Text) < Tr.TransformaCurrency(precoPromocional) Then

            precoPromocional = ""

        End If

        If String.IsNullOrEmpty(precoPromocional) OrElse Tr.TransformaCurrency(precoPromocional) = 0 Then

            Me.LabelPromocao.Visible = False
            Me.LBL_PROMOCAO.Text = ""

        Else

            If TemPromocoes Then Me.LabelPromocao.Visible = True
            Me.LBL_PROMOCAO.Text = Tr.FormatMoney(precoPromocional, False, 2, TriState.UseDefault)

        End If


        Dim mensagem As String

        ' This method is called only from CarregaDadosTela, so the note reflects the quantity on
        ' the order at load time.
        mensagem = ClassDados.GetLabelObservacaoPrecoQuantidade(Me.SubItem, Me.TXT_QTD.Value)

        If String.IsNullOrEmpty(mensagem) Then

            Me.LBL_INFO_PROMO.Visible = False
            Me.LabelPromocao.Text = "Promoção:"

        Else
            Me.LabelPromocao.Text = "Promoção*:"
            Me.LBL_INFO_PROMO.Visible = True
            Me.LBL_INFO_PROMO.Text = mensagem

        End If


    End Sub

    ''' <summary>
    ''' Paints a placeholder and then loads the numbered photo from disk. If that fails, it shows
    ''' the "not available" image and starts AtualizaFotoItem, which always downloads photo 1
    ''' whatever number was asked for.
    ''' </summary>
    Private Sub CarregaImagem(ByVal numeroImagem As Integer)

        Dim ConsultaFoto As Boolean = False
        Dim PathFoto As String

        ' An empty TXT_CODIGO means CarregaDadosTela has not filled the form yet.
        If String.IsNullOrEmpty(Me.TXT_CODIGO.Text) Then Exit Sub

        Me.PictureBox1.Image = My.Resources.CarregandoImagem
        ' Lets the placeholder paint before the load blocks. It also processes pending input, so
        ' other handlers can run during this call.
        Application.DoEvents()

        PathFoto = Imagem.GetPathImagemCatalogo(m_codigoItem, numeroImagem)

        If Imagem.CarregaImagemCatalogo(PathFoto, PictureBox1, False, ClassImagem.ResolucaoImagem.Normal) Then

            If TemWaterMark Then

                PictureBox1.Image = Imagem.AplicaWaterMarkPicture(Me.PictureBox1, PictureBoxMarcaDagua)

            End If

        Else

            If ThreadAtualizaFoto.ThreadState <> Threading.ThreadState.Unstarted Then ThreadAtualizaFoto = New Threading.Thread(AddressOf AtualizaFotoItem)
            ThreadAtualizaFoto.Start()
            PictureBox1.Image = Imagem.ImagemNaoDisponivel

        End If

    End Sub

    ''' <summary>
    ''' Runs on the background thread and reads m_codigoItem when it executes. Controls are touched
    ''' only inside BeginInvoke, because they belong to the UI thread.
    ''' </summary>
    Private Sub AtualizaFotoItem()

        Dim resultadoDownload As ResultDownloadPicture

        resultadoDownload = Cat.TryDownloadPictureCatalogoFromSQLite(m_codigoItem, 1)

        ' A window closed before the download ends has no handle left to show the photo on.
        If resultadoDownload.DeuCerto AndAlso IsHandleCreated Then

            Me.BeginInvoke(New MethodInvoker(Sub()
                If Imagem.CarregaImagemCatalogo(resultadoDownload.PathArquivoDownload, PictureBox1, False, ClassImagem.ResolucaoImagem.Normal) Then

                    If TemWaterMark Then

                        PictureBox1.Image = Imagem.AplicaWaterMarkPicture(Me.PictureBox1, PictureBoxMarcaDagua)

                    End If

                End If
            End Sub))

        End If

    End Sub

    ''' <summary>
    ''' Recomputes the total for the current quantity from the wholesale price, the multiplier and
    ''' the promotional price. Any info message is appended after three spaces, for example "total
    ''' message".
    ''' </summary>
    Private Sub CalculaTotal()


        Dim precoPromocional As String

        precoPromocional = ClassDados.GetPrecoPromocional(Me.SubItem)

        Me.LBL_TOTAL.Text = Cat.MontaPreco(Me.SubItem.PrecoAtacado.ToString, Me.TXT_QTD.Value, _
                                           m_multiplicador, precoPromocional, Me.SubItem)

        If Not String.IsNullOrEmpty(Me.m_MensagemInfoPreco) Then Me.LBL_TOTAL.Text &= "   " & Me.m_MensagemInfoPreco

    End Sub

    Private Sub LNK_FECHAR_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_FECHAR.LinkClicked
        Me.Close()
    End Sub


    ''' <summary>
    ''' Reloads the item to get its Grupo and access reference. The order entry always uses
    ''' Detalhes.Grupo, whereas the quantity handlers pass LBL_GRUPO.Text, which can hold Linha.
    ''' </summary>
    Private Sub AddItem()

        Dim codigoItem As String = m_codigoItem
        Dim resultCarrega As ClassDados.ResultadoItem
        Dim qtd_pedido As Integer

        resultCarrega = ClassDados.CarregaInformacoesItem(codigoItem)

        Tr.AssumeValorDigitado(Me.TXT_QTD)
        qtd_pedido = Tr.TransformaInteger(Me.TXT_QTD.Value.ToString)

        ' Zero removes the item from the order instead of adding it, as in the other item windows.
        If qtd_pedido = 0 Then
            m_Pedido.RemoveItem(resultCarrega.Detalhes.Grupo, codigoItem)
        Else
            m_Pedido.AddItem(resultCarrega.Detalhes.Grupo, codigoItem, qtd_pedido, resultCarrega.Detalhes.RefAcesso, True)
        End If
        Me.Close()

    End Sub

    Private Sub TXT_QTD_KeyDown(sender As Object, e As KeyEventArgs) Handles TXT_QTD.KeyDown

        ' Enter or Tab commits the quantity to the order and closes the window.
        If e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Tab Then

            AddItem()

        End If

    End Sub

    Private Sub TXT_QTD_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TXT_QTD.KeyPress

        ' Keystrokes that fail the check are swallowed and never reach the box.
        If Not Tr.VerificaNumerico(e.KeyChar, Me.TXT_QTD.Value.ToString, False) Then e.Handled = True

    End Sub

    Private Sub TXT_QTD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_QTD.Leave

        If String.IsNullOrWhiteSpace(m_codigoItem) Then Exit Sub
        Tr.AssumeValorDigitado(Me.TXT_QTD)
        ' With a package of 6 and a typed value of 10, 10 Mod 6 = 4, so the warning is shown and
        ' the value is reset to 6. That assignment raises ValueChanged, which recalculates the
        ' total and updates the order.
        If (Me.TXT_QTD.Value Mod Me.TXT_QTD.Increment) <> 0 Then

            Tr.FgMsgBoxVB("A quantidade informada deve observar a embalagem de venda" & Environment.NewLine & Environment.NewLine & _
                                "Embalagem de venda = " & Me.TXT_QTD.Increment, "Atenção")

            Me.TXT_QTD.Value = Me.TXT_QTD.Increment

        Else

            CalculaTotal()

            ' While LBL_GRUPO still holds its own name as text, CarregaDadosTela has not filled
            ' it, so the order is not updated. A disabled quantity box only recalculates the
            ' total.
            If Me.LBL_GRUPO.Text = "LBL_GRUPO" Then Exit Sub
            If Me.TXT_QTD.Enabled Then Engine.AtuatizaItemPedido2(Tr.TransformaInteger(Me.TXT_QTD.Value.ToString), Me.LBL_GRUPO.Text, m_codigoItem)

        End If

    End Sub

    ''' <summary>
    ''' Every value change, including those from the +/- buttons and from the reset in Leave,
    ''' recalculates the total and updates the order.
    ''' </summary>
    Private Sub TXT_QTD_ValueChanged(sender As Object, e As EventArgs) Handles TXT_QTD.ValueChanged

        AtualizaQuantidadeItemPedido()

    End Sub

    Private Sub AtualizaQuantidadeItemPedido()

        ' Nothing happens before CarregaDadosTela has set an item code.
        If String.IsNullOrEmpty(Tr.Trim(m_codigoItem)) Then Exit Sub

        CalculaTotal()

        If Me.LBL_GRUPO.Text = "LBL_GRUPO" Then Exit Sub
        If Me.TXT_QTD.Enabled Then Engine.AtuatizaItemPedido2(Tr.TransformaInteger(Me.TXT_QTD.Value.ToString), Me.LBL_GRUPO.Text, m_codigoItem)

    End Sub

    Private Sub OPT_FOTO1_Click(sender As Object, e As EventArgs) Handles OPT_FOTO1.Click
        CarregaImagem(1)
    End Sub

    Private Sub OPT_FOTO2_Click(sender As Object, e As EventArgs) Handles OPT_FOTO2.Click
        CarregaImagem(2)
    End Sub

    ''' <summary>
    ''' The window is shown before it receives the code, using the default form instance.
    ''' </summary>
    Private Sub PictureBox_FILHOS_Click(sender As Object, e As EventArgs) Handles PictureBox_FILHOS.Click

        Frm_componente.Show()
        Frm_componente.RecebeItem(m_codigoItem)

    End Sub

    Private Sub PictureBox_FILHOS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_FILHOS.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub PictureBox_FILHOS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_FILHOS.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OPT_FOTO3_Click(sender As Object, e As EventArgs) Handles OPT_FOTO3.Click
        CarregaImagem(3)
    End Sub

    Private Sub BT_AUMENTA_Click(sender As Object, e As EventArgs) Handles BT_AUMENTA.Click
        ' A step that would pass Maximum is ignored. With Maximum 100, value 96 and package 6, the
        ' result would be 102, so the value stays at 96.
        If Me.TXT_QTD.Value + Me.TXT_QTD.Increment <= Me.TXT_QTD.Maximum Then
            Me.TXT_QTD.Value += Me.TXT_QTD.Increment
        End If
    End Sub

    Private Sub BT_DIMINUI_Click(sender As Object, e As EventArgs) Handles BT_DIMINUI.Click
        ' Decreasing clamps at zero. With value 4 and package 6 the result is 0, and AddItem then
        ' removes the item.
        If Me.TXT_QTD.Value - Me.TXT_QTD.Increment < 0 Then

            Me.TXT_QTD.Value = 0

        Else

            Me.TXT_QTD.Value -= Me.TXT_QTD.Increment

        End If
    End Sub

    Private Sub TXT_QTD_MouseWheel(sender As Object, e As MouseEventArgs) Handles TXT_QTD.MouseWheel
        ' The wheel never changes the quantity. Moving focus to the grid also raises TXT_QTD's
        ' Leave, which runs the package check.
        CType(e, HandledMouseEventArgs).Handled = True
        Me.DataGridView_Equiv.Focus()
    End Sub

End Class
