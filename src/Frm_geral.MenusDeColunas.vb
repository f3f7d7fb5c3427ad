' Handles the main form's menu and control events for display options. Each option is saved
' through Cat.SalvaConfiguracao as a byte, where 255 means shown and 0 means hidden. The
' alternate-code list is driven by a single saved setting: the hide and show handlers write it,
' and the context menu reads it when it opens to decide which item to offer. The two CEST menu
' items mirror each other, but only Menu_CEST's CheckedChanged applies and saves the choice.
Imports System.ComponentModel

Partial Public NotInheritable Class Frm_geral
    Inherits System.Windows.Forms.Form

    Public Enum EnumOpcaoVisualizacao As Integer
        Destaque = 0
        Misto = 1
        Miniaturas = 2
        Grid = 3
    End Enum

    Private Sub MostrarImagensNaPesquisaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarImagensNaPesquisaToolStripMenuItem.Click
        MostrarImagensNaPesquisaToolStripMenuItem.Checked = Not MostrarImagensNaPesquisaToolStripMenuItem.Checked
        ' CByte of a Boolean gives 255 for True and 0 for False, the same bytes the alternate-code
        ' routines write explicitly.
        Cat.SalvaConfiguracao("EXIBE_IMAGENS_PESQUISA", CByte(MostrarImagensNaPesquisaToolStripMenuItem.Checked))
        CarregaConfiguracaoImagensPesquisa()

        ' The setting only takes effect on the next login, so the user is warned before the form
        ' is closed.
        FgMsgBoxVB("Para aplicar a configuração de pesquisa com ou sem imagem é necessário entrar no sistema novamente" & Environment.NewLine & Environment.NewLine & "O programa será finalizado", "Atenção")
        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes 0, so the next time the context menu opens it reads false and offers the show item;
    ''' collapsing Panel2 hides the list.
    ''' </summary>
    Private Sub MenuItem_OcultarCOD_ALT_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_OcultarCOD_ALT.Click
        Cat.SalvaConfiguracao("EXIBE_LISTA_COD_ALT", CByte(0))
        ToolStripMenuItem_OcultarCOD_ALT.Checked = True
        ToolStripMenuItem_MostrarListaCOD_ALT.Checked = False
        ToolStripMenuItem_MostrarListaCOD_ALT.Visible = True
        MenuItem_MostraCOD_ALT.Checked = False
        MenuItem_MostraCOD_ALT.Visible = True
        SplitContainer_Equiv_Originais.Panel2Collapsed = True
    End Sub

    ''' <summary>
    ''' Shared by both show items. It writes 255, which reads as true, and expands Panel2.
    ''' MenuItem_MostraCOD_ALT stays hidden while the list is visible, and the hide handler makes it
    ''' visible again.
    ''' </summary>
    Private Sub RotinaExibeListaCodAlt()
        Cat.SalvaConfiguracao("EXIBE_LISTA_COD_ALT", CByte(255))
        ToolStripMenuItem_MostrarListaCOD_ALT.Checked = True
        ToolStripMenuItem_OcultarCOD_ALT.Checked = False
        MenuItem_MostraCOD_ALT.Checked = True
        MenuItem_MostraCOD_ALT.Visible = False
        SplitContainer_Equiv_Originais.Panel2Collapsed = False
    End Sub

    Private Sub ContextMenuCOD_ALT_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuCOD_ALT.Opening
        ' Defaults to True when nothing is saved, so the hide item is offered first.
        Dim ExibeListaCodAlt = Cat.CarregaConfiguracaoBoolean("EXIBE_LISTA_COD_ALT", True)

        If ExibeListaCodAlt Then
            ToolStripMenuItem_OcultarCOD_ALT.Visible = True
            ToolStripMenuItem_MostrarListaCOD_ALT.Visible = False
        Else
            ToolStripMenuItem_OcultarCOD_ALT.Visible = False
            ToolStripMenuItem_MostrarListaCOD_ALT.Visible = True
        End If
    End Sub

    Private Sub ToolStripMenuItem_MostraCOD_ALT_Click(sender As Object, e As EventArgs) Handles MenuItem_MostraCOD_ALT.Click
        RotinaExibeListaCodAlt()
    End Sub

    Private Sub ToolStripMenuItem_MostrarListaCOD_ALT_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_MostrarListaCOD_ALT.Click
        RotinaExibeListaCodAlt()
    End Sub


    Private Sub ToolStripMenuItemSegundaViaBoleto_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemSegundaViaBoleto.Click
        Try

            ' Any exception is swallowed, so a failure here leaves the main form running.
            frm_cotit.Show()
            If frm_cotit.WindowState = FormWindowState.Minimized Then frm_cotit.WindowState = FormWindowState.Normal
            frm_cotit.Focus()
        Catch ex As Exception
            '-- Só cai aqui se falhar
        End Try
    End Sub


    Private Sub LimparToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LimparToolStripMenuItem1.Click
        Limpar()
        TXT_PESQUISA.Focus()

    End Sub

    Private Sub lbl_msg_MouseEnter(sender As Object, e As EventArgs) Handles lbl_msg.MouseEnter
        ' Timer1 is paused while the pointer is over the message label and resumed on leave.
        Timer1.Enabled = False
    End Sub

    Private Sub lbl_msg_MouseLeave(sender As Object, e As EventArgs) Handles lbl_msg.MouseLeave
        Timer1.Enabled = True
    End Sub

    Private Sub SplitContainer_BarraLateral_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer_BarraLateral.SplitterMoved
        '20150824 qcxd-61687 Atualiza SplitOpcaoMisto ao ajustar o tamanho do SplitBarraLateral somente se estiver na OPT Misto
        If Not AjustouTamanhoSplitMisto Then Exit Sub
        If OPT_MISTO.Checked Then
            ' The distance is saved only when the form is maximized, so the stored value always
            ' comes from the maximized layout.
            If Me.WindowState = FormWindowState.Maximized Then
                SalvaConfiguracaoRegistro("OPCAO_SPLIT_CATALOGO", SplitContainer_BarraLateral.SplitterDistance)
            End If
        End If
    End Sub

    Private Sub Menu_CEST_Click(sender As Object, e As EventArgs) Handles Menu_CEST.Click
        ' Both CEST items toggle themselves and copy the state to the other. Setting
        ' Menu_CEST.Checked raises its CheckedChanged only when the value actually changes.
        Menu_CEST.Checked = Not Menu_CEST.Checked
        CESTToolStripMenuItem.Checked = Menu_CEST.Checked
    End Sub


    Private Sub CESTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CESTToolStripMenuItem.Click
        CESTToolStripMenuItem.Checked = Not CESTToolStripMenuItem.Checked
        Menu_CEST.Checked = CESTToolStripMenuItem.Checked
    End Sub

    Private Sub Menu_CEST_CheckedChanged(sender As Object, e As EventArgs) Handles Menu_CEST.CheckedChanged
        ' This is the single place where the CEST column's visibility is applied and persisted.
        CEST.Visible = Menu_CEST.Checked
        Cat.SalvaConfiguracao("EXIBE_CEST", CByte(Menu_CEST.Checked))
    End Sub

    Private Sub TXT_QUANTIDADE_MouseWheel(sender As Object, e As MouseEventArgs) Handles TXT_QUANTIDADE.MouseWheel
        ' WinForms passes HandledMouseEventArgs for MouseWheel, so setting Handled stops the wheel
        ' from acting on the quantity box. Focus then moves to the grid.
        DirectCast(e, HandledMouseEventArgs).Handled = True
        DataGridView_Consulta.Focus()
    End Sub

End Class
