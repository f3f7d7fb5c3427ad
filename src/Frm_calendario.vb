Friend NotInheritable Class Frm_calendario

    ''' <summary>
    ''' The caller always reads GetData after ShowDialog, so Cancel must leave the date it passed
    ''' in unchanged.
    ''' </summary>
    Private m_data As Date

    Public Sub SetDataNovidade(ByVal data As Date)
        m_data = data
        DTP_DATA.Value = data
    End Sub

    Public Function GetData() As Date
        Return m_data
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        m_data = DTP_DATA.Value.Date
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
