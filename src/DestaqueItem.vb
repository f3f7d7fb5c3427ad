' Fills a product highlight card with the price, name, group and photo of one item code, and turns
' clicks on it into actions on that item. CarregaProduto must run first, because it stores the
' code that the image load, the background download and every click handler read. The photo comes
' from the local catalogue. When that load fails, a worker thread downloads it and hands the
' display back to the UI thread. When TemWaterMark is set, a watermark is laid over each photo
' that is shown.
Imports System.Threading
Imports System.Drawing.Drawing2D

Imports System.Windows.Forms

Public Class DestaqueItem
    Private m_CodigoItem As String
    ''' <summary>
    ''' Runs AtualizaFotoItem, and is started only by CarregaImagem when the local photo cannot be
    ''' loaded.
    ''' </summary>
    Public ThreadAtualizaFoto As Thread = New Thread(AddressOf AtualizaFotoItem)

    Function CarregaProduto(codigoInterno As String) As Boolean
        m_CodigoItem = codigoInterno
        Dim info = ClassDados.CarregaInformacoesItem(codigoInterno)

        Dim dadosItem = ClassDados.GetStructItem(Tr.TransformaInteger(codigoInterno))

        Dim precoMarkup As String = Cat.MontaPreco(dadosItem.PrecoAtacado.ToString, 1, m_multiplicador, "", info.Detalhes)

        ' A "Consulte" result still fills the name, group and photo and returns True.
        If precoMarkup = "Consulte" Then
            Me.LBL_PRECO.Text = "Consulte Preço"
        Else
            ' A zero price stops here, so the card returns False with no name, group or photo set.
            If Tr.TransformaCurrency(precoMarkup) = 0 Then
                Me.LBL_PRECO.Text = "Consulte Preço"
                Return False
            Else
                Dim precoFormatado As String
                ' The De/Por pair appears only when a positive promotion price is below the
                ' marked-up price: 120.00 against 99.90 gives both, while 99.90 against 120.00
                ' shows only the marked-up price.
                If (Tr.TransformaCurrency(info.precoPromocao) > 0) AndAlso (Tr.TransformaCurrency(precoMarkup) > Tr.TransformaCurrency(info.precoPromocao)) Then
                    precoFormatado = "De: R$" & Tr.FormatMoney(precoMarkup)
                    precoFormatado &= " Por: R$" & Tr.FormatMoney(info.precoPromocao)
                Else
                    precoFormatado = "R$" & Tr.FormatMoney(precoMarkup)
                End If
                Me.LBL_PRECO.Text = precoFormatado
            End If

        End If


        Me.LBL_NOME.Text = info.Detalhes.Nome

        Dim NomeGrupo As String = ClassDados.GetGrupoDescricao(info.Detalhes.Grupo)

        Me.LBL_GRUPO.Text = NomeGrupo

        ' Making the button a child of the picture box draws it over the photo and keeps it
        ' positioned relative to it.
        Me.BT_ADD.Parent = Me.PictureBox1
        CarregaImagem(1)
        Return True
    End Function

    Private Sub CarregaImagem(numeroImagem As Integer)
        Dim paintObject As Boolean = False
        If String.IsNullOrEmpty(Me.m_CodigoItem) Then Return
        ' DoEvents lets the loading image paint before the catalogue load, which may be slow.
        Me.PictureBox1.Image = My.Resources.CarregandoImagem
        Application.DoEvents()
        Dim pathArquivoExibe As String = Imagem.GetPathImagemCatalogo(Me.m_CodigoItem, numeroImagem)

        ' On failure the not-available image stays up while the worker thread tries a download.
        If Not Imagem.CarregaImagemCatalogo(pathArquivoExibe, Me.PictureBox1, False, ClassImagem.ResolucaoImagem.Baixa165) Then
            Me.PictureBox1.Image = Imagem.ImagemNaoDisponivel
            ThreadAtualizaFoto.Start()
        Else
            If TemWaterMark Then
                PictureBox1.Image = Imagem.AplicaWaterMarkPicture(Me.PictureBox1, PictureBoxMarcaDagua)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so the controls are touched only inside Invoke, which runs the
    ''' delegate on the thread that owns the card.
    ''' </summary>
    Private Sub AtualizaFotoItem()
        Dim resultadoDownload = Cat.TryDownloadPictureCatalogoFromSQLite(Me.m_CodigoItem, 1)

        ' A card that is not shown, or no longer, has no handle to show the photo on.
        If resultadoDownload.DeuCerto AndAlso IsHandleCreated Then
            Me.Invoke(New MethodInvoker(Sub()
                ' The downloaded file goes through the same low-resolution load and watermark step
                ' as CarregaImagem.
                If Imagem.CarregaImagemCatalogo(resultadoDownload.PathArquivoDownload, Me.PictureBox1, False, ClassImagem.ResolucaoImagem.Baixa165) Then
                    If TemWaterMark Then Me.PictureBox1.Image = Imagem.AplicaWaterMarkPicture(Me.PictureBox1, PictureBoxMarcaDagua)
                End If
            End Sub))
        End If

    End Sub

    ''' <summary>
    ''' The hand cursor marks the group label and the photo as clickable, and both open
    ''' Engine.MostraAplicacao for this item.
    ''' </summary>
    Private Sub LBL_GRUPO_MouseEnter(sender As Object, e As EventArgs) Handles LBL_GRUPO.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub LBL_GRUPO_MouseLeave(sender As Object, e As EventArgs) Handles LBL_GRUPO.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Engine.MostraAplicacao(Me.m_CodigoItem)
    End Sub

    Private Sub LBL_GRUPO_Click(sender As Object, e As EventArgs) Handles LBL_GRUPO.Click
        Engine.MostraAplicacao(Me.m_CodigoItem)
    End Sub

    Private Sub BT_ADD_Click(sender As Object, e As EventArgs) Handles BT_ADD.Click
        Engine.IncluirItemPedido(Me.m_CodigoItem)
    End Sub
End Class
