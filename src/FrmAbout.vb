''' <summary>
''' About dialog: on load it shows the version and the items' update date and time, while Escape or
''' OK close it and each link label hands its own text to a helper that opens it.
''' </summary>
Friend NotInheritable Class FrmAbout

    Private Sub FrmAbout_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyData = Keys.Escape Then Close()
    End Sub

    Private ReadOnly FTP As New ClassFtp
    Private Sub FrmAbout_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        LBL_INFO.Text = "Versão " & Tr.GetVersion(False)
        Try
            ' If this lookup throws, the error is swallowed and the label keeps its designer text,
            ' so the dialog still opens.
            LBL_DATA.Text = ClassDados.GetDataHoraAtualizacaoItens()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub LINK_SITE_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LINK_SITE.LinkClicked
        FTP.NavegaUrl(LINK_SITE.Text, True)
    End Sub
    Private Sub LINK_EMAIL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LINK_EMAIL.LinkClicked
        ' The mailto: prefix makes the address open as an e-mail link rather than a web page.
        FTP.NavegaUrl("mailto:" & LINK_EMAIL.Text, False)
    End Sub

    ''' <summary>
    ''' Bound to LNK_WHATS through Handles, despite its default name.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LNK_WHATS.LinkClicked
        Cat.AcionaWhats(LNK_WHATS.Text)
    End Sub
End Class
