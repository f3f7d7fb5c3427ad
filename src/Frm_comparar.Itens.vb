' Runs the slots of a part-comparison form, numbered 1, 2, 3, 4, 6 and 7. Each slot has a code
' text box, a set of labels, a picture box, an equivalences grid and an applications text box.
' Leaving a non-empty code box fills its slot in two steps: SAI_DO_COD_ITEM gets the code, the
' slot's label texts and its m_RefAcesso and m_ImagemInformada fields, and then the matching
' Sai_Item routine loads the manufacturer code, image, applications and equivalences. Enter only
' moves focus to the next box, so the lookup happens through the Leave event that this move
' raises. F4 in a box, or leaving a box empty, resets that slot through Limpar, and the Limpar
' menu command resets every slot.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CatalogoPecas.CatalogoClass
Imports CatalogoPecas.ClassDados
Imports CatalogoPecas.Utils
Imports CatalogoPecas.Funcoes
Partial Friend NotInheritable Class Frm_comparar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column objects kept as form fields. Because they are WithEvents, Handles clauses in the
    ''' form can attach to them.
    ''' </summary>
    Private WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_GRUPO2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_GRUPO3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents EQUIV_GRUPO1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Replaces the whole text of the applications box with the string from MontaAplicacoesNew. Any
    ''' earlier content is dropped, so the box does not need clearing before a new code is loaded.
    ''' </summary>
    Private Sub CARREGA_APLIC(ByVal codigo As String, ByVal lista As RichTextBox)

        lista.Text = MontaAplicacoesNew(codigo)


    End Sub

    ''' <summary>
    ''' Hands the code and the slot's grid to MontaEquivalenciasNew, which does all the work of
    ''' filling the grid.
    ''' </summary>
    Private Sub CARREGA_EQUIV(ByVal codigo As String, ByRef dataGridView_Equiv As DataGridView)

        Const USANOVO As Boolean = True

        MontaEquivalenciasNew(codigo, dataGridView_Equiv)

    End Sub

#Region "Item 1"

    ''' <summary>
    ''' F4 resets slot 1, including its code box. Focus stays in the box, so leaving it later finds
    ''' it empty and runs Limpar(1) again, which has no further effect.
    ''' </summary>
    Private Sub TXT_COD_ITEM1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_COD_ITEM1.KeyDown

        If (e.KeyCode = Keys.F4) Then
            Limpar(1)
        End If

    End Sub

    Private Sub TXT_COD_ITEM1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_COD_ITEM1.KeyPress

        ' Enter does no lookup itself. Moving focus to box 2 raises TXT_COD_ITEM1_Leave, and that
        ' handler loads slot 1.
        If (e.KeyChar = vbCr) Then

            TXT_COD_ITEM2.Focus()

        End If

    End Sub

    Private Sub TXT_COD_ITEM1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM1.Leave

        ' An empty box resets the slot so that data from the previous code does not stay next to a
        ' blank code. Text made only of spaces is not empty and goes on to the lookup.
        If String.IsNullOrEmpty(TXT_COD_ITEM1.Text) Then
            Limpar(1)
        Else

            ' SAI_DO_COD_ITEM runs before Sai_Item1. Both read the same TXT_COD_ITEM1.Text, so the
            ' labels, image, applications and equivalences all refer to one code.
            SAI_DO_COD_ITEM(TXT_COD_ITEM1.Text, LBL_N_ITEM1.Text, LBL_GRUPO1.Text, LBL_UNID1.Text, LBL_MULTV1.Text, LBL_MVA1.Text, LBL_PBRUTO1.Text, LBL_POFERTA1.Text, m_RefAcesso1, m_ImagemInformada1)

            Sai_Item1()

        End If

    End Sub

    Private Sub LimparToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LimparToolStripMenuItem.Click
        ' Clears every slot, not only slot 1, because tudo takes priority over num in Limpar.
        ' Focus then goes back to the first code box so a new comparison can start there.
        Limpar(0, True)
        TXT_COD_ITEM1.Focus()
    End Sub

    ''' <summary>
    ''' Resets form controls by slot. When tudo is True, all six slots are cleared whatever num is.
    ''' When num is 0 and tudo is False, nothing happens. Any other num clears only that slot, and a
    ''' value with no Case, such as 5, also does nothing. For example, Limpar(3) clears
    ''' PictureBox12, DataGridView_Equiv3, ListView_Aplic3 and the slot-3 labels and code box, and
    ''' Limpar(0, True) clears all of them for every slot.
    ''' </summary>
    Private Sub Limpar(Optional ByVal num As Int32 = 0, Optional ByVal tudo As Boolean = False)
        If tudo Then
            ' The picture boxes are not numbered like the slots: 1 uses PictureBox3, 2 uses 6, 3
            ' uses 12, 4 uses 9, 6 uses 8 and 7 uses 7. Keep this mapping the same here, in the
            ' Select Case below and in each Sai_Item routine.
            PictureBox3.Image = Nothing
            PictureBox6.Image = Nothing
            PictureBox9.Image = Nothing
            PictureBox12.Image = Nothing
            PictureBox8.Image = Nothing
            PictureBox7.Image = Nothing

            ' Each slot's equivalences grid is emptied through LimpaDataSource instead of row by
            ' row.
            LimpaDataSource(DataGridView_Equiv1)
            LimpaDataSource(DataGridView_Equiv2)
            LimpaDataSource(DataGridView_Equiv3)
            LimpaDataSource(DataGridView_Equiv4)
            LimpaDataSource(DataGridView_Equiv6)
            LimpaDataSource(DataGridView_Equiv7)

            ListView_Aplic1.Text = ""
            ListView_Aplic2.Text = ""
            ListView_Aplic3.Text = ""
            ListView_Aplic4.Text = ""
            ListView_Aplic6.Text = ""
            ListView_Aplic7.Text = ""

            LBL_GRUPO1.Text = ""
            LBL_GRUPO2.Text = ""
            LBL_GRUPO3.Text = ""
            LBL_GRUPO4.Text = ""
            LBL_GRUPO6.Text = ""
            LBL_GRUPO7.Text = ""

            LBL_COD_FABRICA_1.Text = ""
            LBL_COD_FABRICA_2.Text = ""
            LBL_COD_FABRICA_3.Text = ""
            LBL_COD_FABRICA_4.Text = ""
            LBL_COD_FABRICA_6.Text = ""
            LBL_COD_FABRICA_7.Text = ""

            ' Clearing the code boxes too means a later Leave on any of them sees an empty box and
            ' only clears again, without running a lookup.
            TXT_COD_ITEM1.Text = ""
            TXT_COD_ITEM2.Text = ""
            TXT_COD_ITEM3.Text = ""
            TXT_COD_ITEM4.Text = ""
            TXT_COD_ITEM6.Text = ""
            TXT_COD_ITEM7.Text = ""

            LBL_N_ITEM1.Text = ""
            LBL_N_ITEM2.Text = ""
            LBL_N_ITEM3.Text = ""
            LBL_N_ITEM4.Text = ""
            LBL_N_ITEM6.Text = ""
            LBL_N_ITEM7.Text = ""

            LBL_UNID1.Text = ""
            LBL_UNID2.Text = ""
            LBL_UNID3.Text = ""
            LBL_UNID4.Text = ""
            LBL_UNID6.Text = ""
            LBL_UNID7.Text = ""

            LBL_LOCAL1.Text = ""
            LBL_LOCAL2.Text = ""
            LBL_LOCAL3.Text = ""
            LBL_LOCAL4.Text = ""
            LBL_LOCAL6.Text = ""
            LBL_LOCAL7.Text = ""

            LBL_MULTV1.Text = ""
            LBL_MULTV2.Text = ""
            LBL_MULTV3.Text = ""
            LBL_MULTV4.Text = ""
            LBL_MULTV6.Text = ""
            LBL_MULTV7.Text = ""

            LBL_MVA1.Text = ""
            LBL_MVA2.Text = ""
            LBL_MVA3.Text = ""
            LBL_MVA4.Text = ""
            LBL_MVA6.Text = ""
            LBL_MVA7.Text = ""

            LBL_PBRUTO1.Text = ""
            LBL_PBRUTO2.Text = ""
            LBL_PBRUTO3.Text = ""
            LBL_PBRUTO4.Text = ""
            LBL_PBRUTO6.Text = ""
            LBL_PBRUTO7.Text = ""

            LBL_POFERTA1.Text = ""
            LBL_POFERTA2.Text = ""
            LBL_POFERTA3.Text = ""
            LBL_POFERTA4.Text = ""
            LBL_POFERTA6.Text = ""
            LBL_POFERTA7.Text = ""

        ElseIf num = 0 Then
        Else

            ' Reached only when tudo is False and num is not 0. Each Case clears the same set of
            ' controls as the full reset, limited to one slot.
            Select Case num

                Case 1    'COD ITEM 1

                    PictureBox3.Image = Nothing
                    LimpaDataSource(DataGridView_Equiv1)
                    ListView_Aplic1.Text = ""

                    LBL_GRUPO1.Text = ""
                    LBL_COD_FABRICA_1.Text = ""
                    TXT_COD_ITEM1.Text = ""
                    LBL_N_ITEM1.Text = ""
                    LBL_UNID1.Text = ""
                    LBL_LOCAL1.Text = ""
                    LBL_MULTV1.Text = ""
                    LBL_MVA1.Text = ""
                    LBL_PBRUTO1.Text = ""
                    LBL_POFERTA1.Text = ""

                Case 2    'COD ITEM 2

                    PictureBox6.Image = Nothing
                    LimpaDataSource(DataGridView_Equiv2)
                    ListView_Aplic2.Text = ""

                    LBL_GRUPO2.Text = ""
                    LBL_COD_FABRICA_2.Text = ""
                    TXT_COD_ITEM2.Text = ""
                    LBL_N_ITEM2.Text = ""
                    LBL_UNID2.Text = ""
                    LBL_LOCAL2.Text = ""
                    LBL_MULTV2.Text = ""
                    LBL_MVA2.Text = ""
                    LBL_PBRUTO2.Text = ""
                    LBL_POFERTA2.Text = ""

                Case 3    'COD ITEM 3

                    ' Slot 3 shows its image in PictureBox12, the same box Sai_Item3 loads.
                    PictureBox12.Image = Nothing
                    LimpaDataSource(DataGridView_Equiv3)
                    ListView_Aplic3.Text = ""

                    LBL_GRUPO3.Text = ""
                    LBL_COD_FABRICA_3.Text = ""
                    TXT_COD_ITEM3.Text = ""
                    LBL_N_ITEM3.Text = ""
                    LBL_UNID3.Text = ""
                    LBL_LOCAL3.Text = ""
                    LBL_MULTV3.Text = ""
                    LBL_MVA3.Text = ""
                    LBL_PBRUTO3.Text = ""
                    LBL_POFERTA3.Text = ""

                Case 4    'COD ITEM 4

                    ' Slot 4 shows its image in PictureBox9, the same box Sai_Item4 loads.
                    PictureBox9.Image = Nothing
                    LimpaDataSource(DataGridView_Equiv4)
                    ListView_Aplic4.Text = ""

                    LBL_GRUPO4.Text = ""
                    LBL_COD_FABRICA_4.Text = ""
                    TXT_COD_ITEM4.Text = ""
                    LBL_N_ITEM4.Text = ""
                    LBL_UNID4.Text = ""
                    LBL_LOCAL4.Text = ""
                    LBL_MULTV4.Text = ""
                    LBL_MVA4.Text = ""
                    LBL_PBRUTO4.Text = ""
                    LBL_POFERTA4.Text = ""

                Case 6    'COD ITEM 6

                    PictureBox8.Image = Nothing
                    LimpaDataSource(DataGridView_Equiv6)
                    ListView_Aplic6.Text = ""

                    LBL_GRUPO6.Text = ""
                    LBL_COD_FABRICA_6.Text = ""
                    TXT_COD_ITEM6.Text = ""
                    LBL_N_ITEM6.Text = ""
                    LBL_UNID6.Text = ""
                    LBL_LOCAL6.Text = ""
                    LBL_MULTV6.Text = ""
                    LBL_MVA6.Text = ""
                    LBL_PBRUTO6.Text = ""
                    LBL_POFERTA6.Text = ""

                Case 7    'COD ITEM 7

                    PictureBox7.Image = Nothing
                    LimpaDataSource(DataGridView_Equiv7)
                    ListView_Aplic7.Text = ""

                    LBL_GRUPO7.Text = ""
                    LBL_COD_FABRICA_7.Text = ""
                    TXT_COD_ITEM7.Text = ""
                    LBL_N_ITEM7.Text = ""
                    LBL_UNID7.Text = ""
                    LBL_LOCAL7.Text = ""
                    LBL_MULTV7.Text = ""
                    LBL_MVA7.Text = ""
                    LBL_PBRUTO7.Text = ""
                    LBL_POFERTA7.Text = ""

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Loads an image into a box at normal resolution, passing True as the third argument because
    ''' MODO_CATALOGO is False. When CarregaImagemCatalogo returns False, the box gets the
    ''' ImagemNaoDisponivel picture instead.
    ''' </summary>
    Private Sub CARREGA_IMAGEM(ByVal pathImagem As String, ByVal picbox As PictureBox)

        Const MODO_CATALOGO As Boolean = False
        If CatalogoPecas.Imagem.CarregaImagemCatalogo(pathImagem, picbox, Not MODO_CATALOGO, ClassImagem.ResolucaoImagem.Normal) Then
            'funcionou
        Else
            'não encontrou
            picbox.Image = CatalogoPecas.Imagem.ImagemNaoDisponivel
        End If

    End Sub

    ''' <summary>
    ''' Fills the parts of slot 1 that SAI_DO_COD_ITEM does not fill. It works out the image path,
    ''' looks up the item, sets the manufacturer-code label, and then loads the image, applications
    ''' and equivalences, all from the text in TXT_COD_ITEM1.
    ''' </summary>
    Private Sub Sai_Item1()

        Dim filepath As String = ""

        ' The image path comes from the code and the fixed argument 1. It is worked out before the
        ' item lookup but used only after it.
        filepath = CatalogoPecas.Imagem.GetPathImagemCatalogo(TXT_COD_ITEM1.Text, 1)

        ' Of the whole item structure, only CodigoFabricante is used here.
        Dim ItemInfo As CatalogoClass.MyStructItem = GetStructItem(TXT_COD_ITEM1.Text)

        With ItemInfo

            LBL_COD_FABRICA_1.Text = .CodigoFabricante

        End With


        CARREGA_IMAGEM(filepath, PictureBox3)

        CARREGA_APLIC(TXT_COD_ITEM1.Text, ListView_Aplic1)

        CARREGA_EQUIV(TXT_COD_ITEM1.Text, DataGridView_Equiv1)

    End Sub

#End Region

#Region "Item 2"

    ''' <summary>
    ''' Same steps as Sai_Item1, for slot 2, using PictureBox6, ListView_Aplic2 and
    ''' DataGridView_Equiv2.
    ''' </summary>
    Private Sub Sai_Item2()

        Dim filepath As String = ""

        filepath = CatalogoPecas.Imagem.GetPathImagemCatalogo(TXT_COD_ITEM2.Text, 1)

        Dim ItemInfo As CatalogoClass.MyStructItem = GetStructItem(TXT_COD_ITEM2.Text)

        With ItemInfo

            LBL_COD_FABRICA_2.Text = .CodigoFabricante

        End With

        CARREGA_IMAGEM(filepath, PictureBox6)

        CARREGA_APLIC(TXT_COD_ITEM2.Text, ListView_Aplic2)

        CARREGA_EQUIV(TXT_COD_ITEM2.Text, DataGridView_Equiv2)


    End Sub

#End Region

#Region "Item 3"

    ''' <summary>
    ''' Same steps as Sai_Item1, for slot 3. Its image goes to PictureBox12, matching the slot-3
    ''' case in Limpar.
    ''' </summary>
    Private Sub Sai_Item3()

        Dim filepath As String = ""

        filepath = CatalogoPecas.Imagem.GetPathImagemCatalogo(TXT_COD_ITEM3.Text, 1)

        Dim ItemInfo As CatalogoClass.MyStructItem = GetStructItem(TXT_COD_ITEM3.Text)

        With ItemInfo

            LBL_COD_FABRICA_3.Text = .CodigoFabricante

        End With

        CARREGA_IMAGEM(filepath, PictureBox12)

        CARREGA_APLIC(TXT_COD_ITEM3.Text, ListView_Aplic3)

        CARREGA_EQUIV(TXT_COD_ITEM3.Text, DataGridView_Equiv3)


    End Sub

#End Region

#Region "Item 4"

    ''' <summary>
    ''' Same steps as Sai_Item1, for slot 4. Its image goes to PictureBox9, matching the slot-4 case
    ''' in Limpar.
    ''' </summary>
    Private Sub Sai_Item4()

        Dim filepath As String = ""

        filepath = CatalogoPecas.Imagem.GetPathImagemCatalogo(TXT_COD_ITEM4.Text, 1)

        Dim ItemInfo As CatalogoClass.MyStructItem = GetStructItem(TXT_COD_ITEM4.Text)

        With ItemInfo

            LBL_COD_FABRICA_4.Text = .CodigoFabricante

        End With

        CARREGA_IMAGEM(filepath, PictureBox9)

        CARREGA_APLIC(TXT_COD_ITEM4.Text, ListView_Aplic4)

        CARREGA_EQUIV(TXT_COD_ITEM4.Text, DataGridView_Equiv4)

    End Sub

#End Region

#Region "Item 6"

    ''' <summary>
    ''' Same steps as Sai_Item1, for slot 6, using PictureBox8, ListView_Aplic6 and
    ''' DataGridView_Equiv6.
    ''' </summary>
    Private Sub Sai_Item6()

        Dim filepath As String = ""

        filepath = CatalogoPecas.Imagem.GetPathImagemCatalogo(TXT_COD_ITEM6.Text, 1)

        Dim ItemInfo As CatalogoClass.MyStructItem = GetStructItem(TXT_COD_ITEM6.Text)

        With ItemInfo

            LBL_COD_FABRICA_6.Text = .CodigoFabricante

        End With

        CARREGA_IMAGEM(filepath, PictureBox8)

        CARREGA_APLIC(TXT_COD_ITEM6.Text, ListView_Aplic6)

        CARREGA_EQUIV(TXT_COD_ITEM6.Text, DataGridView_Equiv6)

    End Sub

#End Region

#Region "Item 7"

    ''' <summary>
    ''' Same steps as Sai_Item1, for slot 7, using PictureBox7, ListView_Aplic7 and
    ''' DataGridView_Equiv7.
    ''' </summary>
    Private Sub Sai_Item7()

        Dim filepath As String = ""

        filepath = CatalogoPecas.Imagem.GetPathImagemCatalogo(TXT_COD_ITEM7.Text, 1)

        Dim ItemInfo As CatalogoClass.MyStructItem = GetStructItem(TXT_COD_ITEM7.Text)

        With ItemInfo

            LBL_COD_FABRICA_7.Text = .CodigoFabricante

        End With

        CARREGA_IMAGEM(filepath, PictureBox7)

        CARREGA_APLIC(TXT_COD_ITEM7.Text, ListView_Aplic7)

        CARREGA_EQUIV(TXT_COD_ITEM7.Text, DataGridView_Equiv7)

    End Sub

#End Region

#Region "Enters"

    ''' <summary>
    ''' F4 resets slot 2 only. The other slots keep their loaded items.
    ''' </summary>
    Private Sub TXT_COD_ITEM2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_COD_ITEM2.KeyDown

        If (e.KeyCode = Keys.F4) Then
            Limpar(2)
        End If

    End Sub

    Private Sub TXT_COD_ITEM2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_COD_ITEM2.KeyPress

        ' Enter moves on to box 3. The Leave event this raises on box 2 is what loads slot 2.
        If (e.KeyChar = vbCr) Then

            TXT_COD_ITEM3.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Works like TXT_COD_ITEM1_Leave: an empty box clears slot 2, and any other text is looked up.
    ''' </summary>
    Private Sub TXT_COD_ITEM2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM2.Leave

        If String.IsNullOrEmpty(TXT_COD_ITEM2.Text) Then

            Limpar(2)

        Else

            ' Passes the slot-2 labels together with m_RefAcesso2 and m_ImagemInformada2. Each
            ' slot has its own pair of fields, so loading one slot does not touch another slot's
            ' pair.
            SAI_DO_COD_ITEM(TXT_COD_ITEM2.Text, LBL_N_ITEM2.Text, LBL_GRUPO2.Text, LBL_UNID2.Text, LBL_MULTV2.Text, LBL_MVA2.Text, LBL_PBRUTO2.Text, LBL_POFERTA2.Text, m_RefAcesso2, m_ImagemInformada2)

            Sai_Item2()

        End If

    End Sub

    ''' <summary>
    ''' F4 resets slot 3 only, including its image in PictureBox12.
    ''' </summary>
    Private Sub TXT_COD_ITEM3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_COD_ITEM3.KeyDown

        If (e.KeyCode = Keys.F4) Then
            Limpar(3)
        End If

    End Sub

    Private Sub TXT_COD_ITEM3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_COD_ITEM3.KeyPress

        ' Enter moves on to box 4, and the Leave event on box 3 then runs the slot-3 lookup.
        If (e.KeyChar = vbCr) Then

            TXT_COD_ITEM4.Focus()

        End If

    End Sub

    ''' <summary>
    ''' An empty box clears slot 3. Otherwise the labels are filled first and then Sai_Item3 loads
    ''' the rest.
    ''' </summary>
    Private Sub TXT_COD_ITEM3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM3.Leave

        If String.IsNullOrEmpty(TXT_COD_ITEM3.Text) Then

            Limpar(3)

        Else

            ' Uses slot 3's own fields m_RefAcesso3 and m_ImagemInformada3, following the same
            ' pattern as slots 1 and 2.
            SAI_DO_COD_ITEM(TXT_COD_ITEM3.Text, LBL_N_ITEM3.Text, LBL_GRUPO3.Text, LBL_UNID3.Text, LBL_MULTV3.Text, LBL_MVA3.Text, LBL_PBRUTO3.Text, LBL_POFERTA3.Text, m_RefAcesso3, m_ImagemInformada3)

            Sai_Item3()

        End If

    End Sub

    ''' <summary>
    ''' F4 resets slot 4 only, including its image in PictureBox9.
    ''' </summary>
    Private Sub TXT_COD_ITEM4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_COD_ITEM4.KeyDown

        If (e.KeyCode = Keys.F4) Then
            Limpar(4)
        End If

    End Sub

#End Region

End Class
