''' <summary>
''' Shows a parent catalog item and the components listed in its search record, and lets the user
''' set order quantities for each component. RecebeItem must be called first: it fills the parent
''' labels and photo, then builds the component grid, which makes the first listed component current
''' and shows its details. m_codigoItem holds the current component and is shared by the grid
''' handlers, the quantity handlers that write to m_Pedido and Engine, and the component photo
''' download thread. When a photo is not available locally, a background thread downloads it and
''' hands the display back to the UI thread through BeginInvoke.
''' </summary>
Public Class Frm_componente

    Private m_codigoItem As String
    Private m_codigoInternoItemPai As String

    ' ESSA SUB EXECUTA A THREAD PARA DOWNLOAD DA IMAGENS DO ITEM PRIMARIO 
    Private ReadOnly ThreadAtualizaFotoPai As New Threading.Thread(AddressOf AtualizaFotoItemPai)

    ' ESSA SUB EXECUTA A THREAD PARA DOWNLOAD DA IMAGENS DO ITEM COMPONENTE 
    Private ThreadAtualizaFotoComponente As New Threading.Thread(AddressOf AtualizaFotoItemComponente)

    ''' <summary>
    ''' Fills the form for one parent item. The parent code is stored before anything else because
    ''' the parent photo thread reads m_codigoInternoItemPai rather than a parameter.
    ''' </summary>
    Public Sub RecebeItem(ByVal codigoInternoItemPai As String)

        m_codigoInternoItemPai = codigoInternoItemPai

        Dim retorno = ClassDados.CarregaInformacoesItem(codigoInternoItemPai)
        Dim straItemPai = ClassDados.GetStructItem(Tr.TransformaInteger(codigoInternoItemPai))

        'Mostra detalhes do item pai
        LBL_DESCRICAO.Text = retorno.Detalhes.Nome
        LBL_GRUPO_PAI.Text = retorno.Detalhes.Grupo
        TXT_CODIGO_PAI.Text = retorno.codigoItemUsuario

        ' The parent price is built from the wholesale price, the form-wide multiplier and the
        ' promotional price in a single call.
        LBL_PRECO_PAI.Text = Cat.MontaPreco(straItemPai.PrecoAtacado.ToString, 1, m_multiplicador, retorno.precoPromocao, straItemPai)

        'Mostra foto item PAI
        CarregaImagemPai(codigoInternoItemPai, 1)

        'Chama tela de componentes
        Dim streamFilhos As List(Of String) = Cat.GetListaFilhosFromRegistroPesquisa(straItemPai.Pesquisa)
        ' The component list comes from the parent's search record. Each entry is expected as
        ' "code;quantity".
        MostraComponentes(streamFilhos)

    End Sub

#Region "Propriedades Iniciais"

    Private Sub Frm_componente_KeyUp(ByVal sender As System.Object, _
                                       ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If

    End Sub
#End Region


#Region "Mostra Listbox"

    'Serve mostrar selecao de componentes na datagrid
    Private Sub MostraComponentes(ByVal streamFilhos As List(Of String))

        ' The columns are untyped string columns. CODIGO_INTERNO is the column that AcionaDatagrid
        ' later reads back to identify the selected component.
        Dim dt As New DataTable
        dt.Locale = System.Globalization.CultureInfo.GetCultureInfo("pt-BR")
        Using dt
            With dt
                .Columns.Add(New DataColumn("GRUPO"))
                .Columns.Add(New DataColumn("CODIGO_ITEM"))
                .Columns.Add(New DataColumn("NOME"))
                .Columns.Add(New DataColumn("QUANTIDADE"))
                .Columns.Add(New DataColumn("VALOR"))
                .Columns.Add(New DataColumn("UNIDADE"))
                .Columns.Add(New DataColumn("CODIGO_INTERNO"))
                ' BeginLoadData suspends notifications and index maintenance while rows are added.
                ' EndLoadData restores them before the grid is bound.
                .BeginLoadData()

                ' The current component is reset, so the first well-formed entry of this list
                ' becomes the default selection.
                m_codigoItem = ""

                For Each item In streamFilhos

                    If String.IsNullOrEmpty(item) Then Continue For

                    Dim itemFilho = Tr.Split(item, ";")

                    ' Entries with fewer than two fields are skipped. For example, "123" is
                    ' ignored, while "123;4" yields code 123 and quantity 4.
                    If itemFilho.Length < 2 Then Continue For

                    Dim codigoInterno = itemFilho(0)
                    Dim quantidade = itemFilho(1)

                    ' The default is taken before the item lookup, so it is the first entry with
                    ' two fields even if its lookup then fails.
                    If String.IsNullOrEmpty(m_codigoItem) Then m_codigoItem = codigoInterno

                    Dim resultado = ClassDados.CarregaInformacoesItem(codigoInterno)

                    ' Components whose lookup does not succeed get no grid row.
                    If Not resultado.DeuCerto Then Continue For

                    Dim straItemFilho = ClassDados.GetStructItem(Tr.TransformaInteger(codigoInterno))
                    Dim preco As String = Cat.MontaPreco(straItemFilho.PrecoAtacado.ToString, 1, m_multiplicador, resultado.precoPromocao, resultado.Detalhes)

                    Dim row = .NewRow
                    row("GRUPO") = resultado.Detalhes.Grupo
                    row("CODIGO_ITEM") = resultado.codigoItemUsuario
                    row("NOME") = resultado.Detalhes.Nome
                    row("QUANTIDADE") = quantidade
                    row("VALOR") = Tr.FormatMoney(preco, False, 2, TriState.UseDefault)
                    row("UNIDADE") = resultado.Detalhes.Unidade
                    row("CODIGO_INTERNO") = codigoInterno
                    .Rows.Add(row)
                Next
                .EndLoadData()

                DataGridViewComponentes.DataSource = dt

            End With
        End Using

        ' The details panel starts on the default component without waiting for a click.
        MostraDetalhesItem(m_codigoItem)

    End Sub
#End Region

#Region "Mostra Detalhes do Item"

    Private Sub MostraDetalhesItem(ByVal codigoItem As String)

        CarregaImagemComponente(codigoItem, 1)

        Dim resultado = ClassDados.CarregaInformacoesItem(codigoItem)

        Dim straItem = ClassDados.GetStructItem(Tr.TransformaInteger(codigoItem))
        ' The quantity shown is the one already in the order for this component, so reopening the
        ' form keeps earlier choices.
        Dim qtd As Integer = m_Pedido.GetQuantidadePedido(codigoItem)

        LBL_GRUPO.Text = resultado.Detalhes.Grupo
        TXT_CODIGO.Text = resultado.codigoItemUsuario
        LNK_DESCRICAO.Text = resultado.Detalhes.Nome
        LBL_UNIDADE.Text = resultado.Detalhes.Unidade

        Dim precoConsulte As Boolean = False

        Dim preco As String = Cat.MontaPreco(straItem.PrecoAtacado.ToString, 1, m_multiplicador, resultado.precoPromocao, resultado.Detalhes)
        If preco = "Consulte" Then
            LBL_PRECO.Text = "Consulte Preço"
            precoConsulte = True
        Else
            'Formata em padrão BRASIL
            ' EXIBE O PRECO ATACADO
            LBL_PRECO.Text = Tr.FormatMoney(preco, False, 2, TriState.UseDefault)
        End If


        TXT_QTD.Text = qtd.ToString ' indica qtd do pedido 
        Tr.AssumeValorDigitado(TXT_QTD)

        ' The spin step becomes the item's sales packaging. AddItem later uses it to enforce
        ' multiples.
        TXT_QTD.Increment = Tr.TransformaCurrency(resultado.embalagemVenda)

        ' As in the other item windows, a promotional price above the unit price is dropped.
        If String.IsNullOrEmpty(resultado.precoPromocao) OrElse resultado.precoPromocao = "0" OrElse precoConsulte _
           OrElse Tr.TransformaCurrency(preco) < Tr.TransformaCurrency(resultado.precoPromocao) Then
            ' For example, with a price of 10 and a promotion of 12, the promotion is hidden. With
            ' a promotion of 8, it is shown.
            LabelPromocao.Visible = False
            LBL_PROMOCAO.Text = ""
        Else
            ' The promotional value is still written when TemPromocoes is off, so CalculaTotal
            ' uses it even though its caption stays hidden.
            If TemPromocoes Then LabelPromocao.Visible = True
            LBL_PROMOCAO.Text = Tr.FormatMoney(resultado.precoPromocao, False, 2, TriState.UseDefault)
        End If

        ' This runs last because CalculaTotal reads the price and promotion labels set above.
        CalculaTotal()


    End Sub
    Private Sub CarregaImagemPai(ByVal codigoItem As String, ByVal numeroImagem As Integer)
        Dim PathImagem As String
        Dim Atraso As Boolean = False
        If String.IsNullOrEmpty(codigoItem) Then Exit Sub
        ' A loading placeholder is shown first. DoEvents lets it paint before the catalog image
        ' load blocks the UI thread.
        PictureBox1.Image = My.Resources.CarregandoImagem
        Application.DoEvents()
        PathImagem = Imagem.GetPathImagemCatalogo(codigoItem, numeroImagem)
        If Imagem.CarregaImagemCatalogo(PathImagem, PictureBox1, False, ClassImagem.ResolucaoImagem.Normal) Then
        Else
            Try
                ' A Thread object can be started only once. A repeated Start throws, and the Catch
                ' swallows it, so the parent download runs at most once per form.
                ThreadAtualizaFotoPai.Start()
            Catch ex As Exception
            End Try
            ' The "not available" image stays in place until the download thread replaces it.
            PictureBox1.Image = Imagem.ImagemNaoDisponivel
        End If

    End Sub

    ''' <summary>
    ''' Same flow as CarregaImagemPai, but for the component picture box.
    ''' </summary>
    Private Sub CarregaImagemComponente(ByVal codigoItem As String, ByVal numeroImagem As Integer)
        Dim PathImagem As String
        Dim Atraso As Boolean = False
        If String.IsNullOrEmpty(codigoItem) Then Exit Sub
        PictureBoxComponente.Image = My.Resources.CarregandoImagem
        Application.DoEvents()
        PathImagem = Imagem.GetPathImagemCatalogo(codigoItem, numeroImagem)
        If Imagem.CarregaImagemCatalogo(PathImagem, PictureBoxComponente, False, ClassImagem.ResolucaoImagem.Normal) Then
        Else
            Try
                ' Each missing picture starts a new download thread. The worker reads m_codigoItem
                ' when it runs and shows the result only if that component is still the current one.
                If ThreadAtualizaFotoComponente.ThreadState <> Threading.ThreadState.Unstarted Then ThreadAtualizaFotoComponente = New Threading.Thread(AddressOf AtualizaFotoItemComponente)
                ThreadAtualizaFotoComponente.Start()
            Catch ex As Exception
            End Try
            PictureBoxComponente.Image = Imagem.ImagemNaoDisponivel
        End If

    End Sub

    ' SUB CHAMADA PELO THREAD PARA DOWNLOAD DAS IMAGENS
    Private Sub AtualizaFotoItemPai()
        Dim ReturnDown As CatalogoClass.ResultDownloadPicture
        ' This runs on the worker thread. Only the BeginInvoke callback touches controls, because
        ' WinForms controls must be updated on the thread that created them.
        ReturnDown = Cat.TryDownloadPictureCatalogoFromSQLite(m_codigoInternoItemPai, 1)
        ' A window closed before the download ends has no handle left to show the photo on.
        If ReturnDown.DeuCerto AndAlso IsHandleCreated Then
            Me.BeginInvoke(New MethodInvoker(Sub()
                                                 If Imagem.CarregaImagemCatalogo(ReturnDown.PathArquivoDownload, PictureBox1, False, ClassImagem.ResolucaoImagem.Normal) Then
                                                     ' The watermark is applied only after the downloaded
                                                     ' file loaded successfully.
                                                     If TemWaterMark Then PictureBox1.Image = Imagem.AplicaWaterMarkPicture(PictureBox1, PictureBoxMarcaDagua)
                                                 End If
                                             End Sub))
        End If
    End Sub

    ' SUB CHAMADA PELO THREAD PARA DOWNLOAD DAS IMAGENS
    Private Sub AtualizaFotoItemComponente()
        Dim ReturnDown As CatalogoClass.ResultDownloadPicture
        Dim codigoItem As String = m_codigoItem
        ReturnDown = Cat.TryDownloadPictureCatalogoFromSQLite(codigoItem, 1)
        ' A window closed before the download ends has no handle left to show the photo on.
        If ReturnDown.DeuCerto AndAlso IsHandleCreated Then
            Me.BeginInvoke(New MethodInvoker(Sub()
                                                 If codigoItem <> m_codigoItem Then Exit Sub
                                                 If Imagem.CarregaImagemCatalogo(ReturnDown.PathArquivoDownload, PictureBoxComponente, False, ClassImagem.ResolucaoImagem.Normal) Then
                                                     If TemWaterMark Then PictureBoxComponente.Image = Imagem.AplicaWaterMarkPicture(PictureBoxComponente, PictureBoxMarcaDagua)
                                                 End If
                                             End Sub))
        End If
    End Sub


    Private Sub DataGridViewComponentes_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewComponentes.CellClick
        AcionaDatagrid()
    End Sub

    ''' <summary>
    ''' Reads the internal code from the selected row and makes it current before showing details.
    ''' Later photo downloads and quantity changes then target this component.
    ''' </summary>
    Private Sub AcionaDatagrid()

        If DataGridViewComponentes.RowCount = 0 Then Exit Sub
        If DataGridViewComponentes.SelectedRows.Count = 0 Then Exit Sub
        Dim index As Integer = DataGridViewComponentes.SelectedRows(0).Index
        m_codigoItem = DataGridViewComponentes.Item("CODIGO_INTERNO", index).Value.ToString
        MostraDetalhesItem(m_codigoItem)

    End Sub

#End Region

#Region "Calcula Total dos Componentes"

    Private Sub CalculaTotal()

        Dim preco As Double

        ' A non-numeric quantity clears the total instead of computing it.
        If Not IsNumeric(TXT_QTD.Value.ToString) Then
            LBL_TOTAL.Text = ""
            Exit Sub
        End If

        ' The promotion label takes precedence over the regular price whenever it has text. For
        ' example, a quantity of 3 with a promotion of "8,00" gives a total of 24.
        If Not String.IsNullOrEmpty(LBL_PROMOCAO.Text) Then
            If String.IsNullOrEmpty(LBL_PROMOCAO.Text) Then
                preco = 0
            Else
                preco = Tr.TransformaCurrency(LBL_PROMOCAO.Text)
            End If
        Else
            If String.IsNullOrEmpty(LBL_PRECO.Text) Then
                preco = 0
            Else
                preco = Tr.TransformaCurrency(LBL_PRECO.Text)
            End If
        End If

        If TXT_QTD.Text.Length > 0 Then
            LBL_TOTAL.Text = (Tr.TransformaCurrency(TXT_QTD.Value.ToString) * preco)
        Else
            LBL_TOTAL.Text = ""
        End If

    End Sub
#End Region

#Region "Clique botao Voltar"


    Private Sub LNK_FECHAR_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_FECHAR.LinkClicked
        Me.Close()
    End Sub

#End Region

#Region "txtQTDcomponente"

    Private Sub TXT_QTD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_QTD.KeyDown
        ' Enter or Tab moves focus to the close link, which raises Leave on the quantity box and
        ' so runs AddItem.
        If e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Tab Then LNK_FECHAR.Focus()
    End Sub

    Private Sub TXT_QTD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_QTD.KeyPress

        ' Characters that VerificaNumerico rejects are marked handled, so they never reach the
        ' box.
        If Not Tr.VerificaNumerico(e.KeyChar, TXT_QTD.Text, False) Then e.Handled = True

    End Sub

    Private Sub TXT_QTD_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_QTD.Leave
        AddItem()

    End Sub

    Private Sub TXT_QTD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_QTD.ValueChanged
        CalculaTotal()
        ' "LBL_GRUPO" is the designer text, so quantities are not pushed to the order until a
        ' component's details have been shown. The designer sets the quantity before that text,
        ' while no component is loaded yet.
        If String.IsNullOrEmpty(m_codigoItem) OrElse LBL_GRUPO.Text = "LBL_GRUPO" Then Exit Sub

        ' Each value change immediately updates the order line for the current component. AddItem,
        ' on Leave, then applies the multiple check and the add or remove.
        Engine.AtuatizaItemPedido2(Tr.TransformaInteger(TXT_QTD.Value.ToString), LBL_GRUPO.Text, m_codigoItem)

    End Sub

    Private Sub AddItem()
        Tr.AssumeValorDigitado(TXT_QTD)
        Dim qtd As Integer = Tr.TransformaInteger(TXT_QTD.Value.ToString)
        ' When the step is above 1, quantities must be multiples of it. For example, with a step
        ' of 6, a quantity of 10 gives 10 Mod 6 = 4, so the value resets to 6 and a warning is
        ' shown.
        If TXT_QTD.Increment > 1 Then

            If qtd Mod TXT_QTD.Increment <> 0 Then
                TXT_QTD.Value = TXT_QTD.Increment
                FgMsgBoxVB("A QUANTIDADE SÓ ACEITA MULTIPLOS DE " & CStr(TXT_QTD.Increment), "Atenção")
                Exit Sub
            End If

        End If


        Dim codigoInterno As String = m_codigoItem
        Dim resultado As ClassDados.ResultadoItem
        resultado = ClassDados.CarregaInformacoesItem(codigoInterno)

        ' A quantity of zero removes the component from the order instead of adding a zero line.
        If qtd = 0 Then
            m_Pedido.RemoveItem(resultado.Detalhes.Grupo, codigoInterno)
        Else
            m_Pedido.AddItem(resultado.Detalhes.Grupo, codigoInterno, qtd, resultado.Detalhes.RefAcesso, True)
        End If

    End Sub

    Private Sub DataGridViewComponentes_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewComponentes.KeyUp
        ' Arrow keys are handled on KeyUp, after the grid has already moved its selection, so the
        ' details follow the newly selected row.
        If e.KeyData = Keys.Up OrElse e.KeyData = Keys.Down OrElse e.KeyData = Keys.LButton Then AcionaDatagrid()
    End Sub

    Private Sub BT_AUMENTA_Click(sender As Object, e As EventArgs) Handles BT_AUMENTA.Click
        ' The quantity is clamped to Maximum instead of letting the control reject an out-of-range
        ' value.
        If TXT_QTD.Value + TXT_QTD.Increment > TXT_QTD.Maximum Then
            TXT_QTD.Value = TXT_QTD.Maximum
        Else
            TXT_QTD.Value += TXT_QTD.Increment
        End If
    End Sub

    Private Sub BT_DIMINUI_Click(sender As Object, e As EventArgs) Handles BT_DIMINUI.Click
        ' The quantity is clamped at 0. For example, a value of 4 with a step of 6 becomes 0, not
        ' -2.
        If TXT_QTD.Value - TXT_QTD.Increment < 0 Then
            TXT_QTD.Value = 0
        Else
            TXT_QTD.Value -= TXT_QTD.Increment
        End If
    End Sub

    Private Sub TXT_QTD_MouseWheel(sender As Object, e As MouseEventArgs) Handles TXT_QTD.MouseWheel
        ' Marking the wheel event handled stops the spin box from changing the quantity on scroll.
        ' Quantities change only through typing and the two buttons.
        CType(e, System.Windows.Forms.HandledMouseEventArgs).Handled = True
    End Sub

#End Region

End Class
