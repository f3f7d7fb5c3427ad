' Form where the user sets an order quantity for one catalog item and adds it to the current
' order. CarregaAplicacaoAndEquivalencias must run before the form is shown, because it fills the
' labels and sets SubItem and m_RefAcesso, which CalculaTotal and AddItem later read. Typing, the
' spinner, the plus and minus buttons and leaving the box all change the quantity and refresh the
' total. Enter, Tab or the include button pass the quantity to m_Pedido and close the form.
Option Strict On

Friend NotInheritable Class Frm_incluir

    Private m_RefAcesso As String
    ''' <summary>
    ''' Catalog entry found for the internal code; CalculaTotal takes its wholesale price for every
    ''' total it shows.
    ''' </summary>
    Private SubItem As CatalogoClass.MyStructItem

    Private Sub BT_CANCELAR_Click(sender As System.Object, e As System.EventArgs) Handles BT_CANCELAR.Click
        Me.Close()
    End Sub

    Public Sub CarregaAplicacaoAndEquivalencias(ByVal myDados As ClassDados.ResultadoItem, codigoInterno As String)
        Me.Text = myDados.Detalhes.Grupo & " - " & codigoInterno
        SubItem = New CatalogoClass.MyStructItem
        ListaObjetosItem.TryGetValue(Tr.TransformaInteger(codigoInterno), SubItem)
        Dim Promocao As String

        Promocao = ClassDados.GetPrecoPromocional(SubItem)

        ' A promotion is dropped when the wholesale price is lower; for example, with wholesale
        ' 8.00 and promotion 9.50 the promotion is cleared, so only a promotion that beats the
        ' wholesale price is kept.
        Dim PrecoAtacado As String = Cat.MontaPreco(SubItem.PrecoAtacado.ToString, 1, m_multiplicador, Promocao, myDados.Detalhes)
        If Tr.TransformaCurrency(PrecoAtacado) < Tr.TransformaCurrency(Promocao) Then
            Promocao = ""
        End If

        Me.LBL_GRUPO.Text = myDados.Detalhes.Grupo
        Me.TXT_CODIGO.Text = codigoInterno
        Me.TXT_QTD.Value = m_Pedido.GetQuantidadePedido(codigoInterno)
        Me.LBL_DESCRICAO.Text = myDados.Detalhes.Nome
        Me.LBL_UNIDADE.Text = myDados.Detalhes.Unidade
        Me.LBL_PRECO.Text = Tr.FormatMoney(PrecoAtacado, False, 2, TriState.UseDefault)

        ' The spinner steps in sales-package units, and a quantity of zero starts at one package;
        ' for example, with a package of 6 a new item opens at 6.
        Me.TXT_QTD.Increment = Tr.TransformaCurrency(myDados.EmbalagemVenda)

        'SE A QTD INFORMADA FOR ZERO, ENTÃO INFORMA A EMBALAGEM DE VENDA AUTOMATICAMENTE
        If (Me.TXT_QTD.Value) = 0 Then Me.TXT_QTD.Value += Me.TXT_QTD.Increment

        m_RefAcesso = myDados.Detalhes.RefAcesso

        'VERIFICA PROMOCAO
        If TemPromocoes AndAlso Not String.IsNullOrEmpty(Promocao) AndAlso Promocao <> "0" Then
            If TemPromocoes Then Me.LabelPromocao.Visible = True
            Me.LBL_PROMOCAO.Text = Tr.FormatMoney(Promocao, False, 2, TriState.UseDefault)
        Else
            Me.LabelPromocao.Visible = False
            Me.LBL_PROMOCAO.Text = ""
        End If

        ' CalculaTotal reads the promotion from LBL_PROMOCAO, so the label must be set before this
        ' call.
        CalculaTotal()

        CarregaImagem()

    End Sub

    Private Sub CarregaImagem()
        Dim caminho As String
        Dim NaoCarregou As Boolean = False
        If String.IsNullOrEmpty(Me.TXT_CODIGO.Text) Then Exit Sub

        ' The placeholder image is shown, and DoEvents lets the form repaint it before the catalog
        ' image loads.
        Me.PictureBox1.Image = My.Resources.CarregandoImagem
        Application.DoEvents()

        caminho = Imagem.GetPathImagemCatalogo(Me.TXT_CODIGO.Text, 1)

        If Not Imagem.CarregaImagemCatalogo(caminho, Me.PictureBox1, False, ClassImagem.ResolucaoImagem.Normal) Then
            Me.PictureBox1.Image = Imagem.ImagemNaoDisponivel
        End If
    End Sub

    Private Sub CalculaTotal()
        If Not IsNumeric(Me.TXT_QTD.Text) Then
            Me.LBL_TOTAL.Text = ""
        Else
            ' The formatted label text is passed as the promotion, so a blank label means no
            ' promotion is used.
            Dim myPromocao As String = Me.LBL_PROMOCAO.Text
            Me.LBL_TOTAL.Text = Cat.MontaPreco(SubItem.PrecoAtacado.ToString, Me.TXT_QTD.Value, m_multiplicador, myPromocao, SubItem)
        End If
    End Sub

    Private Sub AddItem()
        Tr.AssumeValorDigitado(Me.TXT_QTD)
        m_Pedido.AddItem(Me.LBL_GRUPO.Text, Me.TXT_CODIGO.Text, Tr.TransformaInteger(Me.TXT_QTD.Value.ToString), m_RefAcesso, True)
        Me.Close()
    End Sub

    Private Sub BT_INCLUIR_Click(sender As System.Object, e As System.EventArgs) Handles BT_INCLUIR.Click
        AddItem()
    End Sub

    Private Sub Frm_incluir_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TXT_QTD.Focus()
    End Sub

    Private Sub TXT_QTD_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TXT_QTD.KeyDown
        ' KeyData includes modifier keys, so Shift+Tab or Ctrl+Enter do not add the item.
        If e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Tab Then
            AddItem()
        End If
    End Sub

    Private Sub TXT_QTD_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_QTD.KeyPress
        If Not Tr.VerificaNumerico(e.KeyChar, Me.TXT_QTD.Text, False) Then e.Handled = True
    End Sub

    Private Sub TXT_QTD_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TXT_QTD.KeyUp
        ' The include button is enabled only while the quantity box has text.
        If Me.TXT_QTD.Text.Length > 0 Then
            Me.BT_INCLUIR.Enabled = True
        Else
            Me.BT_INCLUIR.Enabled = False
        End If
        CalculaTotal()
    End Sub

    Private Sub TXT_QTD_ValueChanged(sender As Object, e As System.EventArgs) Handles TXT_QTD.ValueChanged
        CalculaTotal()
    End Sub

    Private Sub BT_AUMENTA_Click(sender As System.Object, e As System.EventArgs) Handles BT_AUMENTA.Click
        Me.TXT_QTD.Value += Me.TXT_QTD.Increment
    End Sub

    Private Sub BT_DIMINUI_Click(sender As System.Object, e As System.EventArgs) Handles BT_DIMINUI.Click
        ' The quantity is clamped at zero instead of going negative; for example, with a value of
        ' 4 and a package of 6 it becomes 0.
        If (Me.TXT_QTD.Value - Me.TXT_QTD.Increment) < 0 Then
            Me.TXT_QTD.Value = 0
        Else
            Me.TXT_QTD.Value -= Me.TXT_QTD.Increment
        End If
    End Sub

    Private Sub TXT_QTD_Leave(sender As Object, e As EventArgs) Handles TXT_QTD.Leave
        Tr.AssumeValorDigitado(Me.TXT_QTD)
        ' A quantity that is not a multiple of the package is reset to one package; for example,
        ' with a package of 6, 10 Mod 6 = 4, so the value becomes 6 after the warning.
        If Me.TXT_QTD.Value Mod Me.TXT_QTD.Increment <> 0 Then
            Tr.FgMsgBoxVB("A quantidade informada deve observar a embalagem de venda" & Environment.NewLine & Environment.NewLine & _
                       "Embalagem de venda = " & Me.TXT_QTD.Increment, "Atenção")
            Me.TXT_QTD.Value = Me.TXT_QTD.Increment

        End If
    End Sub

    Private Sub TXT_QTD_MouseWheel(sender As Object, e As MouseEventArgs) Handles TXT_QTD.MouseWheel
        ' The wheel event is marked handled so that scrolling over the box does not change the
        ' quantity.
        CType(e, HandledMouseEventArgs).Handled = True
    End Sub
End Class
