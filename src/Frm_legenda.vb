''' <summary>
''' The colours are the ones the grids paint: the promotional price and short stock in the cart
''' (Frm_pedido.ColorirDatagrid, same images as its status bar legends) and the searched words in
''' the result grid (Frm_geral.AuxDestacaIndicePalavra), whose components icon is shown as well.
''' </summary>
Friend NotInheritable Class Frm_legenda

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
