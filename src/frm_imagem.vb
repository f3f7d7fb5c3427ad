''' <summary>
''' Shows one catalogue item in a window: its header, unit price, promotional price, price date, a
''' quantity spinner with the running total, and up to three photos on tabs. CarregaItem must run
''' first, because it sets the item code and the SubItem structure that the price, total and photo
''' methods read. Photo 1 loads at once; if it is missing, it is downloaded on a worker thread and
''' passed back to the UI thread with BeginInvoke. Photos 2 and 3 load each time their tab is
''' selected, and they download synchronously. Every change of quantity is sent to the order through
''' Engine. Leaving the quantity box checks the value against the sales package, then adds or
''' removes the item.
''' </summary>
Friend NotInheritable Class frm_imagem

    Private m_codigoItem As String
    Private SubItem As CatalogoClass.MyStructItem
    Private m_MensagemInfoPreco As String

    ''' <summary>
    ''' Built together with the form. CarregaImagem starts it only when photo 1 is not found
    ''' locally, and it then runs AtualizaFotoItem.
    ''' </summary>
    Public ThreadAtualizaFoto As New System.Threading.Thread(AddressOf AtualizaFotoItem)

    Sub CarregaItem(ByVal codigoInterno As String)

        m_codigoItem = codigoInterno
        Dim iPed As Integer = m_Pedido.GetQuantidadePedido(m_codigoItem)

        Dim Item As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(m_codigoItem)
        ' SubItem must be filled before the price message, MontaPreco, MostraLabelObservacaoPreco
        ' and CalculaTotal, because each of them reads it.
        SubItem = ClassDados.GetStructItem(m_codigoItem)

        m_MensagemInfoPreco = ClassDados.MontaMensagemInfoPreco(SubItem)

        ' Unit price for quantity 1 with no promotional price. The literal "Consulte" is checked
        ' below to show a "ask for price" text instead of an amount.
        Dim sPreco As String = Cat.MontaPreco(SubItem.PrecoAtacado.ToString, 1, m_multiplicador, "", SubItem)

        ' Setting LBL_GRUPO before TXT_QTD.Value matters: the ValueChanged handler skips the order
        ' update while the label still has its initial text.
        If MostraLinhaNoLugarDoGrupo = True Then
            Me.Text = Item.Detalhes.Linha + " - " + Item.codigoItemUsuario
        Else
            Me.Text = Item.Detalhes.Grupo + " - " + Item.codigoItemUsuario
        End If

        If MostraLinhaNoLugarDoGrupo = True Then
            LBL_GRUPO.Text = Item.Detalhes.Linha
        Else
            LBL_GRUPO.Text = Item.Detalhes.Grupo
        End If

        TXT_CODIGO.Text = Item.codigoItemUsuario
        LNK_DESCRICAO.Text = Item.Detalhes.Nome

        LBL_UNIDADE.Text = Item.Detalhes.Unidade


        If sPreco = "Consulte" Then
            LBL_PRECO.Text = "Consulte Preço"
        Else
            LBL_PRECO.Text = Tr.FormatMoney(sPreco, False, 2, TriState.UseDefault)
        End If

        ' If this changes the value, ValueChanged fires and pushes this quantity through
        ' AtualizaQuantidadeItemPedido.
        TXT_QTD.Value = iPed

        Dim sPrecoPromo As String = ClassDados.GetPrecoPromocional(SubItem)

        ' A promotional price above the regular price is dropped. For example, a price of 10.00
        ' and a promo of 12.00 clears the promo, so the label is hidden below.
        If Tr.TransformaCurrency(sPreco) < Tr.TransformaCurrency(sPrecoPromo) Then sPrecoPromo = ""

        If String.IsNullOrEmpty(sPrecoPromo) OrElse Tr.TransformaCurrency(sPrecoPromo) = 0 Then
            LabelPromocao.Visible = False
            LBL_PROMOCAO.Text = ""
        Else
            ' The promo amount is written even when TemPromocoes is off. In that case only the
            ' caption stays hidden, as the Load handler also does.
            If TemPromocoes = True Then LabelPromocao.Visible = True
            LBL_PROMOCAO.Text = Tr.FormatMoney(sPrecoPromo, False, 2, TriState.UseDefault)
        End If

        ' The spinner then steps by the sales package. A package of 6 makes the buttons move 0, 6,
        ' 12 and so on.
        TXT_QTD.Increment = Tr.TransformaCurrency(Item.embalagemVenda)

        LBL_DT_PRECO.Text = Cat.EdData(Item.Detalhes.DataPreco)
        ' EdData returns empty when there is no usable date, and the label shows "N/D" instead.
        If String.IsNullOrEmpty(LBL_DT_PRECO.Text) Then LBL_DT_PRECO.Text = "N/D"

        ' Runs after the quantity is set, so the note matches the quantity already in the order.
        Me.MostraLabelObservacaoPreco()

        CalculaTotal()
        Me.CarregaImagem()

        'coloca na consulta de historico a estrutura
        m_Pedido.ColocaConsultaHistorico(m_codigoItem)

    End Sub

    ''' <summary>
    ''' The note depends on the current quantity. The asterisk in the caption marks that a note is
    ''' being shown under it.
    ''' </summary>
    Private Sub MostraLabelObservacaoPreco()

        Dim ObsDesc As String = ClassDados.GetLabelObservacaoPrecoQuantidade(SubItem, Me.TXT_QTD.Value)

        If String.IsNullOrEmpty(ObsDesc) Then
            Me.LBL_INFO_PROMO.Visible = False
            LabelPromocao.Text = "Promoção:"
        Else
            Me.LabelPromocao.Text = "Promoção*:"
            Me.LBL_INFO_PROMO.Visible = True
            Me.LBL_INFO_PROMO.Text = ObsDesc
        End If

    End Sub

    ''' <summary>
    ''' Exits when TXT_CODIGO is empty, that is, before CarregaItem has filled the item. DoEvents
    ''' lets the "loading" image paint before a possibly slow disk load.
    ''' </summary>
    Private Sub CarregaImagem()

        Dim Caminho As String
        Dim Achou As Boolean = False
        If String.IsNullOrEmpty(TXT_CODIGO.Text) Then Exit Sub

        PictureBox1.Image = My.Resources.CarregandoImagem
        Application.DoEvents()

        Caminho = Imagem.GetPathImagemCatalogo(Me.m_codigoItem, 1)

        If Imagem.CarregaImagemCatalogo(Caminho, PictureBox1, False, ClassImagem.ResolucaoImagem.Normal) Then
            If TemWaterMark = True Then
                PictureBox1.Image = Imagem.AplicaWaterMarkPicture(PictureBox1, PictureBoxMarcaDagua)
            End If
        Else

            ' The worker tries a download and replaces the photo if it succeeds. Until then the
            ' placeholder set here stays.
            PictureBox1.Image = Imagem.ImagemNaoDisponivel

            ThreadAtualizaFoto.Start()

        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and does not touch controls directly. The photo is shown only
    ''' through BeginInvoke, on the UI thread.
    ''' </summary>
    Private Sub AtualizaFotoItem()

        Dim ret As CatalogoClass.ResultDownloadPicture = Cat.TryDownloadPictureCatalogoFromSQLite(m_codigoItem, 1)

        ' A window closed before the download ends has no handle left to show the photo on.
        If ret.DeuCerto AndAlso IsHandleCreated Then
            ' BeginInvoke queues MostraFotoBaixada on the UI thread with the downloaded file path
            ' and does not wait for it to finish.
            Me.BeginInvoke(New Action(Of String)(AddressOf MostraFotoBaixada), ret.PathArquivoDownload)
        End If

    End Sub

    ''' <summary>
    ''' If the downloaded file cannot be loaded, the "not available" image set by CarregaImagem
    ''' stays in place.
    ''' </summary>
    Private Sub MostraFotoBaixada(ByVal caminho As String)

        If Imagem.CarregaImagemCatalogo(caminho, PictureBox1, False, ClassImagem.ResolucaoImagem.Normal) Then
            If TemWaterMark = True Then
                PictureBox1.Image = Imagem.AplicaWaterMarkPicture(PictureBox1, PictureBoxMarcaDagua)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Same steps as photo 1 for picture index 2, but the download runs on the UI thread. A failed
    ''' download or a failed load of the downloaded file both end in the "not available" image.
    ''' </summary>
    Private Sub CarregaImagem2()

        Dim Caminho As String
        Dim Achou As Boolean = False

        If String.IsNullOrEmpty(TXT_CODIGO.Text) Then Exit Sub

        PictureBox2.Image = My.Resources.CarregandoImagem
        Application.DoEvents()

        Caminho = Imagem.GetPathImagemCatalogo(m_codigoItem, 2)

        If Imagem.CarregaImagemCatalogo(Caminho, PictureBox2, False, ClassImagem.ResolucaoImagem.Normal) Then
            If TemWaterMark = True Then
                PictureBox2.Image = Imagem.AplicaWaterMarkPicture(PictureBox2, PictureBoxMarcaDagua)
            End If
        Else
            Dim ret As CatalogoClass.ResultDownloadPicture = Cat.TryDownloadPictureCatalogoFromSQLite(m_codigoItem, 2)
            If ret.DeuCerto Then
                Caminho = ret.PathArquivoDownload
                If Imagem.CarregaImagemCatalogo(Caminho, PictureBox2, False, ClassImagem.ResolucaoImagem.Normal) Then
                    If TemWaterMark = True Then
                        PictureBox2.Image = Imagem.AplicaWaterMarkPicture(PictureBox2, PictureBoxMarcaDagua)
                    End If
                Else
                    PictureBox2.Image = Imagem.ImagemNaoDisponivel
                End If
            Else
                PictureBox2.Image = Imagem.ImagemNaoDisponivel
            End If

        End If

    End Sub

    ''' <summary>
    ''' Photo index 3 version of CarregaImagem2. It runs every time the third tab is selected.
    ''' </summary>
    Private Sub CarregaImagem3()

        Dim Caminho As String
        Dim Achou As Boolean = False

        If String.IsNullOrEmpty(TXT_CODIGO.Text) Then Exit Sub

        PictureBox3.Image = My.Resources.CarregandoImagem
        Application.DoEvents()

        Caminho = Imagem.GetPathImagemCatalogo(m_codigoItem, 3)

        If Imagem.CarregaImagemCatalogo(Caminho, PictureBox3, False, ClassImagem.ResolucaoImagem.Normal) Then
            If TemWaterMark = True Then
                PictureBox3.Image = Imagem.AplicaWaterMarkPicture(PictureBox3, PictureBoxMarcaDagua)
            End If
        Else
            Dim ret As CatalogoClass.ResultDownloadPicture = Cat.TryDownloadPictureCatalogoFromSQLite(m_codigoItem, 3)
            If ret.DeuCerto Then
                Caminho = ret.PathArquivoDownload
                If Imagem.CarregaImagemCatalogo(Caminho, PictureBox3, False, ClassImagem.ResolucaoImagem.Normal) Then
                    If TemWaterMark = True Then
                        PictureBox3.Image = Imagem.AplicaWaterMarkPicture(PictureBox3, PictureBoxMarcaDagua)
                    End If
                Else
                    PictureBox3.Image = Imagem.ImagemNaoDisponivel
                End If
            Else
                PictureBox3.Image = Imagem.ImagemNaoDisponivel
            End If

        End If

    End Sub

    ''' <summary>
    ''' Clears only one of the two shared visibility flags: Imagem2Visivel if it is set, otherwise
    ''' Imagem1Visivel.
    ''' </summary>
    Private Sub Frm_imagem_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Imagem2Visivel = True Then
            Imagem2Visivel = False
        Else
            Imagem1Visivel = False
        End If
    End Sub

    Private Sub LNK_FECHAR_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Me.Close()
    End Sub

    Private Sub LNK_DESCRICAO_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_DESCRICAO.LinkClicked

    End Sub

    ''' <summary>
    ''' Checks the quantity before writing it to the order. With a package of 6 and a quantity of
    ''' 10, 10 mod 6 is 4, so the value is reset to 6, a warning is shown, and nothing is added
    ''' here. A quantity of 0 removes the item. The item is loaded again to get its group and
    ''' RefAcesso.
    ''' </summary>
    Private Sub AddItem()

        Tr.AssumeValorDigitado(Me.TXT_QTD)
        Dim iqtd As Integer = Tr.TransformaInteger(Me.TXT_QTD.Value.ToString)

        If Me.TXT_QTD.Increment > 1 Then
            If (iqtd Mod Me.TXT_QTD.Increment) <> 0 Then
                ' Changing Value fires ValueChanged, so this reset quantity still reaches the
                ' order through Engine.
                Me.TXT_QTD.Value = Me.TXT_QTD.Increment
                FgMsgBoxVB("A QUANTIDADE SÓ ACEITA MULTIPLOS DE " & Me.TXT_QTD.Increment, "Atenção")
                Exit Sub
            End If
        End If

        Dim cod As String = m_codigoItem

        Dim Item As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(cod)

        If iqtd = 0 Then
            m_Pedido.RemoveItem(Item.Detalhes.Grupo, cod)
        Else
            m_Pedido.AddItem(Item.Detalhes.Grupo, cod, iqtd, Item.Detalhes.RefAcesso, True)
        End If

    End Sub

    ''' <summary>
    ''' Rejects any keystroke that VerificaNumerico refuses for the box's current text.
    ''' </summary>
    Private Sub TXT_QTD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_QTD.KeyPress
        If Tr.VerificaNumerico(e.KeyChar, Me.TXT_QTD.Text, False) = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Priced for the spinner's current quantity and with the promotional price. The info message,
    ''' if there is one, is appended after three spaces.
    ''' </summary>
    Private Sub CalculaTotal()

        Dim sPrecoPromo As String = ClassDados.GetPrecoPromocional(SubItem)

        LBL_TOTAL.Text = Cat.MontaPreco(SubItem.PrecoAtacado.ToString, Me.TXT_QTD.Value, m_multiplicador, sPrecoPromo, SubItem)

        If String.IsNullOrEmpty(m_MensagemInfoPreco) = False Then LBL_TOTAL.Text += "   " + m_MensagemInfoPreco

    End Sub

    ''' <summary>
    ''' F8 and F7 switch tabs. Selecting tab 1 also loads photo 2 through SelectedIndexChanged.
    ''' </summary>
    Private Sub Frm_imagem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyData = Keys.F8 Then
            Me.TabControl1.SelectedIndex = 1
        End If

        If e.KeyData = Keys.F7 Then
            Me.TabControl1.SelectedIndex = 0
        End If
    End Sub

    Private Sub Frm_imagem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hides every promo control when promotions are off, whatever CarregaItem filled in.
        If TemPromocoes = False Then
            LBL_PROMOCAO.Visible = False
            LabelPromocao.Visible = False
            LBL_INFO_PROMO.Visible = False
        End If
    End Sub

    Private Sub Frm_imagem_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.TXT_QTD.Focus()
    End Sub

    Private Sub TXT_QTD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_QTD.Leave

        Tr.AssumeValorDigitado(Me.TXT_QTD)
        ' This check runs whatever the package size. For example, package 12 and value 30 shows
        ' the message and resets the value to 12. A valid value goes on to AddItem, which checks
        ' it again.
        If Me.TXT_QTD.Value Mod Me.TXT_QTD.Increment <> 0 Then
            Tr.FgMsgBoxVB("A quantidade informada deve observar a embalagem de venda" + System.Environment.NewLine + System.Environment.NewLine + "Embalagem de venda = " & Me.TXT_QTD.Increment, "Atenção")
            Me.TXT_QTD.Value = Me.TXT_QTD.Increment
        Else
            Me.AddItem()
        End If

    End Sub

    Private Sub TXT_QTD_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_QTD.ValueChanged

        Me.AtualizaQuantidadeItemPedido()

    End Sub

    ''' <summary>
    ''' The total is always refreshed. The order update is skipped while LBL_GRUPO still holds its
    ''' literal text "LBL_GRUPO", before CarregaItem has written a group or line into it. The
    ''' label's text, group or line, is what gets passed.
    ''' </summary>
    Private Sub AtualizaQuantidadeItemPedido()

        CalculaTotal()

        If Me.LBL_GRUPO.Text = "LBL_GRUPO" Then Exit Sub
        Engine.AtuatizaItemPedido2(Tr.TransformaInteger(Me.TXT_QTD.Value.ToString), Me.LBL_GRUPO.Text, m_codigoItem)

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Tab 0 needs nothing, because CarregaItem already loaded photo 1. Tabs 1 and 2 reload
        ' their photo on every selection.
        Select Case TabControl1.SelectedIndex
            Case 0

            Case 1
                CarregaImagem2()

            Case 2
                CarregaImagem3()

        End Select

    End Sub

    Private Sub BT_AUMENTA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_AUMENTA.Click

        ' Steps only if the result stays within Maximum. With Maximum 100, value 96 and step 6,
        ' the result would be 102, so nothing changes.
        If Me.TXT_QTD.Value + TXT_QTD.Increment <= TXT_QTD.Maximum Then
            Me.TXT_QTD.Value += TXT_QTD.Increment
        End If

    End Sub

    Private Sub BT_DIMINUI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_DIMINUI.Click

        ' Clamps at zero instead of going negative. Value 4 with step 6 becomes 0.
        If Me.TXT_QTD.Value - TXT_QTD.Increment < 0 Then
            TXT_QTD.Value = 0
        Else
            TXT_QTD.Value -= TXT_QTD.Increment
        End If

    End Sub

    Private Sub TXT_QTD_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TXT_QTD.MouseWheel
        'deixa ele não responder ao MouseWheel para não gerar acidentes
        DirectCast(e, Windows.Forms.HandledMouseEventArgs).Handled = True
    End Sub

End Class
