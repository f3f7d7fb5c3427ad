''' <summary>
''' Fills nine fixed panels with highlight cards, one DestaqueItem per entry from
''' ClassDados.GetItensDestaque, in the order the entries come back. Load suspends layout while the
''' cards are created and docked, sets the table's height from the scroll area, then resumes and
''' lays everything out in one pass. Hovering over the close link only swaps the form's cursor.
''' </summary>
Public Class DestaqueMestre
    Private Sub DestaqueMestre_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        MyBase.SuspendLayout()

        ' The counter picks the panel by position, so the first entry goes to Panel1 and the ninth
        ' to Panel9. A tenth or later entry matches no Case and gets no card. With fewer than nine
        ' entries, the later panels stay empty.
        Dim i As Integer = 1
        For Each Item As String In ClassDados.GetItensDestaque
            ' Each entry needs at least two tokens after the split, because Tok(1) is read
            ' unconditionally. Only that second token reaches the card, through CarregaProduto.
            Dim Tok() As String = Tr.Split(Item, "<;>")
            Dim Tipo As String = Tok(0)
            Dim Conteudo As String = Tok(1)

            Select Case i
                Case 1
                    With New DestaqueItem
                        .Parent = Panel1
                        ' Fill docking makes the card take up its whole panel, so the panel alone
                        ' sets the card's size.
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)
                        .Show()
                    End With
                Case 2
                    With New DestaqueItem
                        .Parent = Panel2
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)
                        .Show()
                    End With
                Case 3
                    With New DestaqueItem
                        .Parent = Panel3
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)
                        .Show()
                    End With
                Case 4
                    With New DestaqueItem
                        .Parent = Panel4
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)
                        .Show()
                    End With
                Case 5
                    With New DestaqueItem
                        .Parent = Panel5
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)
                        .Show()
                    End With
                Case 6
                    With New DestaqueItem
                        .Parent = Panel6
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)
                        .Show()
                    End With
                Case 7
                    With New DestaqueItem
                        .Parent = Panel7
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)
                        .Show()
                    End With
                Case 8
                    With New DestaqueItem
                        .Parent = Panel8
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)
                        .Show()
                    End With
                Case 9
                    With New DestaqueItem
                        .Parent = Panel9
                        .Dock = DockStyle.Fill
                        .CarregaProduto(Conteudo)

                        .Show()
                    End With

            End Select

            ' The counter advances for every entry, even one that matched no Case, so it always
            ' equals the entry's position.
            i += 1
        Next

        ' Mono lays anchored controls out in the client area instead of the AutoScrollMinSize area,
        ' which leaves the cards too short for their labels; the grid gets the scroll area's height.
        TableLayoutPanel1.Height = Math.Max(AutoScrollMinSize.Height, ClientSize.Height) - TableLayoutPanel1.Top

        ' Passing False skips an immediate layout, so the new cards and the height set above are
        ' laid out once, by PerformLayout.
        MyBase.ResumeLayout(False)
        MyBase.PerformLayout()
    End Sub

    Private Sub LNK_FECHAR_MouseEnter(sender As System.Object, e As System.EventArgs) Handles LNK_FECHAR.MouseEnter
        ' The cursor is set on the form while over the link, and MouseLeave restores the default.
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub LNK_FECHAR_MouseLeave(sender As System.Object, e As System.EventArgs) Handles LNK_FECHAR.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

End Class
