Partial Class Frm_geral
    Private Sub InitializeComponent()
    End Sub
End Class
