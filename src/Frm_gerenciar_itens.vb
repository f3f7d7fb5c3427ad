' Lets the user choose which items are hidden. A query fills a grid that includes hidden items,
' and any row whose internal code is in the shared HashItensOcultos set is shown unchecked in
' CHK_MOSTRA_ITEM. OK then turns each unchecked row into an addition to that set and each checked,
' currently hidden row into a removal, and rewrites the whole set to a compressed file. The set is
' read and changed in place, so it must exist before any query or save.
Imports System.IO

Public Class Frm_gerenciar_itens


    Private Sub Frm_gerenciar_itens_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = "Mostrar/Ocultar Itens ( Versão " & Tr.GetVersion(False) & " )"
        Cat.CarregaLogotipoCliente(Picture_Cliente, False)

        CB_GRUPO.DataSource = ClassDados.CreateDataSource_Grupos
        ' The combo starts with empty text rather than showing the first bound group.
        CB_GRUPO.Text = ""

    End Sub

    Private Sub Frm_gerenciar_itens_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' F4 resets the search box, group and grid; Escape closes the form.
        Select Case e.KeyCode
            Case Keys.F4
                Limpar()
            Case Is = Keys.Escape
                Close()
        End Select
    End Sub

    Private Sub Limpar()
        TXT_PESQUISA.Text = ""
        CB_GRUPO.SelectedValue = ""
        LimpaDataSource(DataGridView_Consulta)
        TXT_PESQUISA.Focus()
    End Sub

    Private Sub BT_CONSULTAR_Click(sender As Object, e As EventArgs) Handles BT_CONSULTAR.Click
        RotinaConsulta()
    End Sub

    Private Sub RotinaConsulta()

        Me.Cursor = Cursors.WaitCursor

        Interromper = False
        BT_CONSULTAR.Enabled = False
        StatusLabel1.Text = "Pesquisando. Aguarde..."

        ' The global MostrarItensOcultos flag is saved, set to True while the grid is filled and
        ' marked, and then put back.
        Dim MostrarItensOcultos As Boolean = Module1.MostrarItensOcultos
        Module1.MostrarItensOcultos = True

        Dim iCampos As New ClassDados.CamposPesquisa

        iCampos.grupo = CB_GRUPO.SelectedValue.ToString
        iCampos.descricao = TXT_PESQUISA.Text
        iCampos.multiplicador = m_multiplicador
        iCampos.filtroPromocao = False
        iCampos.filtroNovidades = False
        iCampos.dataNovidade = DateTime.Now
        iCampos.naoConter = ""
        iCampos.codigoItem = ""

        ' Image 3 of ImageList2 is passed for items without a photo and image 2 for blocked items.
        Dim ImagemSemFoto As Image = ImageList2.Images(3)
        Dim ImagemProibida As Image = ImageList2.Images(2)

        DataGridView_Consulta.DataSource = ClassDados.CreateDataSource_Itens(iCampos, ImagemSemFoto, ImagemProibida)

        ' This must run after the data source is bound, because it overwrites the checkbox values
        ' the query returned.
        AtualizaGridOcultos()

        Module1.MostrarItensOcultos = MostrarItensOcultos

        StatusLabel1.Text = "Itens Encontrados: " & DataGridView_Consulta.RowCount
        BT_CONSULTAR.Enabled = True
        TXT_PESQUISA.Focus()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Unchecks every row whose COD_INTERNO is in HashItensOcultos. For example, if code "123" is
    ''' in the set, its row appears unchecked. Rows not in the set keep the value from the data
    ''' source.
    ''' </summary>
    Private Sub AtualizaGridOcultos()

        For i As Integer = 0 To DataGridView_Consulta.RowCount - 1
            Dim value_chk_mostra_item As String = DataGridView_Consulta.Item("CHK_MOSTRA_ITEM", i).Value.ToString
            Dim cod_interno As String = DataGridView_Consulta.Item("COD_INTERNO", i).Value.ToString
            Dim bool_item_oculto As Boolean = Tr.TransformaBoolean(value_chk_mostra_item, False)
            If HashItensOcultos.Contains(cod_interno) Then
                DataGridView_Consulta.Item("CHK_MOSTRA_ITEM", i).Value = False
            End If
        Next

    End Sub

    Private Sub CB_GRUPO_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_GRUPO.SelectionChangeCommitted
        RotinaConsulta()
    End Sub

    Private Sub Frm_gerenciar_itens_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        ' Wheel movement anywhere on the form moves focus to the grid, so the wheel scrolls the
        ' grid.
        If DataGridView_Consulta.Focused = False Then
            DataGridView_Consulta.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Compares each row's checkbox with the hidden set. For three rows, one checked and hidden,
    ''' one checked and not hidden, and one unchecked, the first is removed, the second is ignored
    ''' and the third is added, so two changes are counted. Every unchecked row is counted, whether
    ''' or not it was already hidden.
    ''' </summary>
    Private Sub BT_OK_Click(sender As Object, e As EventArgs) Handles BT_OK.Click

        Me.Cursor = Cursors.WaitCursor
        fg.FgDoevents

        Dim listaRemover As New List(Of String)
        Dim listAdicionar As New List(Of String)
        Dim contador_alteracoes As Integer = 0

        ' The progress bar maximum is the row count, and the bar advances one step per row.
        FgProgress(ToolStripProgressBar1, DataGridView_Consulta.RowCount)

        For i As Integer = 0 To DataGridView_Consulta.RowCount - 1
            ProgressbarIncrement(ToolStripProgressBar1, 1)
            Dim value_chk_mostra_item As String = DataGridView_Consulta.Item("CHK_MOSTRA_ITEM", i).Value.ToString
            Dim cod_interno As String = DataGridView_Consulta.Item("COD_INTERNO", i).Value.ToString
            Dim bool_item_oculto As Boolean = Tr.TransformaBoolean(value_chk_mostra_item, False)
            If bool_item_oculto Then
                If HashItensOcultos.Contains(cod_interno) Then
                    listaRemover.Add(cod_interno)
                    contador_alteracoes += 1
                End If
            Else
                listAdicionar.Add(cod_interno)
                contador_alteracoes += 1
            End If

        Next

        GravaItensOcultos(listaRemover, listAdicionar)

        ' The bar is set back to zero once the file has been written.
        ProgressbarAtribuiValor(ToolStripProgressBar1, 0)

        Me.Cursor = Cursors.Default

        ' The message depends on how many changes were counted: none, one, or the number itself.
        If contador_alteracoes = 0 Then
            FgMsgBoxVB("NENHUM ITEM FOI ATUALIZADO", "Atenção")
            Exit Sub
        End If
        If contador_alteracoes = 1 Then
            FgMsgBoxVB("UM ITEM FOI ATUALIZADO COM SUCESSO", "Atenção")
            Exit Sub
        Else
            FgMsgBoxVB(contador_alteracoes & " ITENS FORAM ATUALIZADOS COM SUCESSO", "Atenção")
        End If

    End Sub

    ''' <summary>
    ''' Applies removals first and additions second to the shared set, checking membership so the
    ''' set gains no duplicates. It then saves the entire set, not only the changes.
    ''' </summary>
    Private Sub GravaItensOcultos(listaRemover As List(Of String), listaAdicionar As List(Of String))
        For Each codInterno As String In listaRemover
            If HashItensOcultos.Contains(codInterno) Then
                HashItensOcultos.Remove(codInterno)
            End If
        Next
        For Each codInterno As String In listaAdicionar
            If HashItensOcultos.Contains(codInterno) = False Then
                HashItensOcultos.Add(codInterno)
            End If
        Next
        ' Codes are joined with a trailing separator, so codes A and B become "A;B;".
        Dim sb As New System.Text.StringBuilder
        For Each codInterno As String In HashItensOcultos
            sb.Append(codInterno & ";")
        Next
        Dim caminho As String = Cat.GetCaminhoArquivoItensOcultos
        ' With an empty set, an existing file is deleted and nothing is written. If no file
        ' exists, the code falls through and writes the compressed empty text.
        If HashItensOcultos.Count = 0 Then
            If File.Exists(caminho) Then
                File.Delete(caminho)
                Exit Sub
            End If
        End If
        ' Tr.Zip turns the text into bytes, and WriteAllBytes replaces any earlier file at that
        ' path.
        Dim byteArrayvar As Byte() = Tr.Zip(sb.ToString)
        File.WriteAllBytes(caminho, byteArrayvar)
    End Sub

    ''' <summary>
    ''' Checking every row marks all listed items as shown. Nothing is saved until OK is pressed.
    ''' </summary>
    Private Sub LNK_SELECIONAR_TUDO_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LNK_SELECIONAR_TUDO.LinkClicked
        For i As Integer = 0 To DataGridView_Consulta.RowCount - 1
            DataGridView_Consulta.Item("CHK_MOSTRA_ITEM", i).Value = True
        Next
    End Sub

    Private Sub MenuItemMarcarTudo_Click(sender As Object, e As EventArgs) Handles MenuItemMarcarTudo.Click
        For i As Integer = 0 To DataGridView_Consulta.RowCount - 1
            DataGridView_Consulta.Item("CHK_MOSTRA_ITEM", i).Value = True
        Next
    End Sub

    Private Sub MenuItemDesmarcarTudo_Click(sender As Object, e As EventArgs) Handles MenuItemDesmarcarTudo.Click
        For i As Integer = 0 To DataGridView_Consulta.RowCount - 1
            DataGridView_Consulta.Item("CHK_MOSTRA_ITEM", i).Value = False
        Next
    End Sub

    Private Sub MarcarItensToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarcarItensToolStripMenuItem.Click
        If DataGridView_Consulta.SelectedRows.Count = 0 Then Exit Sub
        ' Only the selected rows change; all other rows keep their checkbox values.
        For i As Integer = DataGridView_Consulta.SelectedRows.Count - 1 To 0 Step -1
            Dim idx As Integer = DataGridView_Consulta.SelectedRows(i).Index
            DataGridView_Consulta.Item("CHK_MOSTRA_ITEM", idx).Value = True
        Next
    End Sub

    Private Sub DesmarcarItensToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesmarcarItensToolStripMenuItem.Click
        If DataGridView_Consulta.SelectedRows.Count = 0 Then Exit Sub
        For i As Integer = DataGridView_Consulta.SelectedRows.Count - 1 To 0 Step -1
            Dim idx As Integer = DataGridView_Consulta.SelectedRows(i).Index
            DataGridView_Consulta.Item("CHK_MOSTRA_ITEM", idx).Value = False
        Next
    End Sub

    Private Sub TXT_PESQUISA_KeyDown(sender As Object, e As KeyEventArgs) Handles TXT_PESQUISA.KeyDown
        ' Enter in the search box runs the same query as the Consultar button.
        If e.KeyData = Keys.Enter Then
            RotinaConsulta()
        End If
    End Sub

End Class
