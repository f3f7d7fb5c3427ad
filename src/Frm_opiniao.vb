''' <summary>
''' Form básica para dar a nota e fazer um comentario de um item classificado.
''' 22/09/2011
''' </summary>
Public Class Frm_opiniao
#Region "Variaveis"
    Private myCodigoItem As String 'Codigo do item que vai ser classificado.
    ''' <summary>
    ''' Stays 0 until a star is clicked or a saved vote is loaded.
    ''' </summary>
    Private myVoto As Integer 'Numero do voto dado para a peça.
#End Region
#Region "Eventos"
    Private Sub Frm_opiniao_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_opiniao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LBL_DATA.Text = Tr.Format(Date.Now, "dd/MM/yyyy")
        Engine.LoadHashVotos()
    End Sub
    ''' <summary>
    ''' Passa o codigo do item que vai ser classificado.
    ''' </summary>
    ''' <param name="codigoItem">Codigo do item a classificar.</param>
    Public Sub RecebeItem(ByVal codigoItem As String)
        'Copia codigo.
        myCodigoItem = codigoItem

        'Carrega Informações do item.
        Dim item As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(myCodigoItem)

        'Identifica item.
        LBL_ITEM.Text = item.Detalhes.Nome

        'Carrega imagem.
        Call CarregaImagem()

        'Verifica se o perfil já votou.
        Dim numVoto As Integer = Engine.GetMeuVotoItem(myCodigoItem)
        ' GetMeuVotoItem returns 0 when this profile has no vote yet. Vota enables OK, but the end
        ' of this method disables it again, so a reloaded vote can't be resent until a star is
        ' clicked.
        If numVoto = 0 Then
            'Não votou.
            LBL_CLASSIFICAR.Text = "Classificar"
        Else
            'Já votou.
            'Identifica o voto.
            Call Vota(numVoto)

            'Carrega o comentario.
            Dim comentario As String = Engine.GetMeuComentarioItem(myCodigoItem)
            ' The saved comment replaces the hint text, so GotFocus keeps it unless it equals the
            ' hint.
            TXT_OPINIAO.Text = comentario
            LBL_CLASSIFICAR.Text = "Sua Classificação"

            'Muda a apresentação para a pagina de opinioes.
            TabControl1.SelectedTab = TabPageOpinioes
        End If
        'Desabilita o botão OK.
        BT_ENVIAR.Enabled = False
    End Sub

    ''' <summary>
    ''' Mouse entra no pontinho 1
    ''' </summary>
    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        PictureBox1.Cursor = Cursors.Hand
    End Sub
    ''' <summary>
    ''' Mouse sai do pontinho 1
    ''' </summary>
    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseEnter
        PictureBox2.Cursor = Cursors.Hand
    End Sub
    Private Sub PictureBox2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseEnter
        PictureBox3.Cursor = Cursors.Hand
    End Sub
    Private Sub PictureBox3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        PictureBox3.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseEnter
        PictureBox4.Cursor = Cursors.Hand
    End Sub
    Private Sub PictureBox4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseLeave
        PictureBox4.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseEnter
        PictureBox5.Cursor = Cursors.Hand
    End Sub
    Private Sub PictureBox5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseLeave
        PictureBox5.Cursor = Cursors.Default
    End Sub


    Private Sub BT_CANCELAR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_CANCELAR.Click
        Me.Close()
    End Sub

    Private Sub Vota(ByVal nota As Integer)
        'Copia o voto para a variavel.
        myVoto = nota

        'Identifica o voto.
        Select Case nota
            ' Vota sets myVoto and enables OK for any value. A value outside 0 to 5 leaves the
            ' star pictures unchanged.
            Case 0
                PictureBox1.Image = My.Resources.star0
                PictureBox2.Image = My.Resources.star0
                PictureBox3.Image = My.Resources.star0
                PictureBox4.Image = My.Resources.star0
                PictureBox5.Image = My.Resources.star0
            Case 1
                PictureBox1.Image = My.Resources.star1
                PictureBox2.Image = My.Resources.star0
                PictureBox3.Image = My.Resources.star0
                PictureBox4.Image = My.Resources.star0
                PictureBox5.Image = My.Resources.star0
            Case 2
                PictureBox1.Image = My.Resources.star1
                PictureBox2.Image = My.Resources.star1
                PictureBox3.Image = My.Resources.star0
                PictureBox4.Image = My.Resources.star0
                PictureBox5.Image = My.Resources.star0
            Case 3
                PictureBox1.Image = My.Resources.star1
                PictureBox2.Image = My.Resources.star1
                PictureBox3.Image = My.Resources.star1
                PictureBox4.Image = My.Resources.star0
                PictureBox5.Image = My.Resources.star0
            Case 4
                PictureBox1.Image = My.Resources.star1
                PictureBox2.Image = My.Resources.star1
                PictureBox3.Image = My.Resources.star1
                PictureBox4.Image = My.Resources.star1
                PictureBox5.Image = My.Resources.star0
            Case 5
                PictureBox1.Image = My.Resources.star1
                PictureBox2.Image = My.Resources.star1
                PictureBox3.Image = My.Resources.star1
                PictureBox4.Image = My.Resources.star1
                PictureBox5.Image = My.Resources.star1
        End Select

        'Habilita o botão OK.
        BT_ENVIAR.Enabled = True
    End Sub
    ''' <summary>
    ''' Estrela da esquerda clicada - nota mínima.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Call Vota(1)
        ' Moving focus fires GotFocus, which clears the hint. OK is enabled only through a star
        ' click, so the hint is gone before OK can be pressed.
        TXT_OPINIAO.Focus()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Call Vota(2)
        TXT_OPINIAO.Focus()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Call Vota(3)
        TXT_OPINIAO.Focus()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Call Vota(4)
        TXT_OPINIAO.Focus()
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Call Vota(5)
        TXT_OPINIAO.Focus()
    End Sub

    Private Sub TXT_OPINIAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OPINIAO.GotFocus
        'Se o texto for igual ao texto padrão então apaga o texto.
        If TXT_OPINIAO.Text = "toque em uma estrela para classificar este item" Then
            ' This text must match the designer's TXT_OPINIAO.Text exactly, or the hint stays in
            ' the box and gets saved. A saved comment equal to the hint would also be cleared
            ' here.
            TXT_OPINIAO.Text = ""
        End If
    End Sub

#End Region
#Region "Funções e sub-rotinas"
    '''<summary>Carrega imagem do item.</summary>
    Private Sub CarregaImagem()

        Dim CaminhoImagem As String
        Dim ImagemCarregada As Boolean = False

        'Se não há código do item não carrega nada.
        If String.IsNullOrEmpty(myCodigoItem) Then Exit Sub

        'Apresenta Imagem de Carregando
        Picture_Foto.Image = My.Resources.CarregandoImagem
        ' This lets the loading picture paint before the load blocks. Other queued events, clicks
        ' included, can also run at this point.
        Application.DoEvents()

        'Carrega imagem.
        CaminhoImagem = Imagem.GetPathImagemCatalogo(myCodigoItem, 1)
        ' A False result shows the "not available" picture instead of leaving the loading picture
        ' in place.
        ImagemCarregada = Imagem.CarregaImagemCatalogo(CaminhoImagem, Picture_Foto, False, ClassImagem.ResolucaoImagem.Normal)

        'Apresenta mensagem de imagens não disponiveis caso não exista imagens para apresentar.
        If Not ImagemCarregada Then Picture_Foto.Image = Imagem.ImagemNaoDisponivel
    End Sub

    '''<summary>Grava classificação do usuário e fecha formulário.</summary>
    Private Sub BT_ENVIAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_ENVIAR.Click
        ' myVoto is 1 to 5 here, because OK is enabled only by a star click or a reloaded vote.
        ' The comment is capped at 100 characters by MaxLength.
        Call Engine.GravaVotoItem(myCodigoItem, myVoto, TXT_OPINIAO.Text)
        Me.Close()
    End Sub
    '''<summary>
    ''' Preenche a Datagridview de votos se existir somente.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The tab names must match the designer exactly; a renamed tab falls through both cases
        ' and does nothing. Setting SelectedTab in RecebeItem also fires this handler, after
        ' myCodigoItem is already set.
        Select Case TabControl1.SelectedTab.Name
            Case "TabPageClassificar"
                'Nada a fazer.
                Exit Sub
            Case "TabPageOpinioes" 'Mostra os votos até agora se existir algum voto.
                ' The grid is rebound on every visit to this tab, so it reflects votes saved since
                ' the last visit.
                DataGridViewOpinioes.DataSource = Engine.CreateDatasourceVotos(myCodigoItem)

                ' This test means "no opinions" only because AllowUserToAddRows is False, so the
                ' grid has no blank new-row line.
                If DataGridViewOpinioes.Rows.Count = 0 Then
                    LBL_INFO.Visible = True
                Else
                    LBL_INFO.Visible = False
                End If
        End Select
    End Sub

#End Region
End Class
