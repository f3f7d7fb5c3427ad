''' <summary>
''' Shows an about box with the company's name, phone, email and site, plus the last price and image
''' update times, all read from ClassDados when the form loads. The email and site links open
''' through a ClassFtp instance, and the form closes on OK or Escape.
''' </summary>
Friend Class FrmAbout_cliente

    ''' <summary>
    ''' One instance lives as long as the form and is used only by the two link handlers.
    ''' </summary>
    Private ReadOnly FTP As New ClassFtp

#Region "Eventos"

    Private Sub FrmAbout_cliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CarregaID_CLI()
        ' These reads sit outside CarregaID_CLI's Try, so an exception here escapes the Load
        ' handler.
        LBL_ATUALIZACAO_PRECOS.Text = ClassDados.GetDataHoraAtualizacaoItens
        LBL_ATUALIZACAO_IMAGENS.Text = ClassDados.GetDataHoraAtualizacaoImagens

    End Sub

    Private Sub BT_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_OK.Click
        Me.Close()
    End Sub

#End Region

#Region "Funções"

   
    Private Sub CarregaID_CLI()

        ' Any exception is swallowed, so fields assigned before the failure keep their values and
        ' later ones keep their designer text.
        Try

            LBL_EMPRESA.Text = ClassDados.NomeEmpresa
            TXT_TELEFONE.Text = ClassDados.Telefone
            LNK_EMAIL.Text = Tr.FgToLower(ClassDados.Email)
            LNK_SITE.Text = Tr.FgToLower(ClassDados.Homepage)

        Catch ex As Exception


        End Try

    End Sub

#End Region

#Region "Links"

    Private Sub LNK_EMAIL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_EMAIL.LinkClicked
        ' The link shows the email with no scheme, so "mailto:" is added here. This call passes
        ' False, while the site handler passes True.
        FTP.NavegaUrl("mailto:" + LNK_EMAIL.Text, False)
    End Sub

    Private Sub LNK_SITE_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LNK_SITE.LinkClicked
        FTP.NavegaUrl(LNK_SITE.Text, True)
    End Sub

#End Region

    '=============================================================================================================================================

    Private Sub FrmAbout_cliente_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' KeyData includes modifier flags, so Shift+Escape or Ctrl+Escape does not match and the
        ' form stays open.
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

  
End Class
