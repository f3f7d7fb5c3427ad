' Drives a comparison form whose item slots, numbered 1 to 7, each pair a code text box with
' labels, an applications list and an equivalents grid. Leaving a code box with text runs
' ClassDados.SAI_DO_COD_ITEM and then that slot's Sai_Item routine, while clearing the box calls
' Limpar for the slot. The search pictures store the slot number in RESPOSTA, hide this form and
' show Frm_geral. When this form is activated again, the Activated handler reads ClassDados.Codigo
' into the slot RESPOSTA names and runs the same lookup. RESPOSTA is therefore shared state that
' must be set before the hide and is cleared after use.
Partial Class Frm_comparar
	Inherits System.Windows.Forms.Form

	Private WithEvents EQUIV_SALDO4 As System.Windows.Forms.DataGridViewTextBoxColumn
	Private WithEvents EQUIV_SALDO2 As System.Windows.Forms.DataGridViewTextBoxColumn
	Private WithEvents EQUIV_SALDO3 As System.Windows.Forms.DataGridViewTextBoxColumn
	Private WithEvents EQUIV_SALDO1 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Variaveis"
#End Region
	Private Sub TXT_COD_ITEM4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_COD_ITEM4.KeyPress
		' Enter moves focus from slot 4 to slot 1, so the Leave handler below runs the lookup for
		' the code just typed.
		If e.KeyChar = Tr.vbCr Then TXT_COD_ITEM1.Focus()
	End Sub

	''' <summary>
	''' Leaving the box is what triggers the lookup. Typing alone never does, because TextChanged
	''' only reacts when the box becomes empty.
	''' </summary>
	Private Sub TXT_COD_ITEM4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM4.Leave
		If String.IsNullOrEmpty(TXT_COD_ITEM4.Text) Then
			Limpar(4, False)
		Else

			' The lookup fills the slot's labels before Sai_Item4 runs, so the routine for a slot
			' always comes after the shared lookup call with that slot's controls.
			ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM4.Text, LBL_N_ITEM4.Text, LBL_GRUPO4.Text, LBL_UNID4.Text, LBL_MULTV4.Text, LBL_MVA4.Text, LBL_PBRUTO4.Text, LBL_POFERTA4.Text,
					m_RefAcesso4, m_ImagemInformada4)
			Sai_Item4()
		End If
	End Sub
	''' <summary>
	''' Handles the return from the search form. RESPOSTA holds the slot chosen by a search picture;
	''' for example, PictureBox4 sets 2, so on reactivation TXT_COD_ITEM2 receives
	''' ClassDados.Codigo, the lookup fills the slot 2 labels and Sai_Item2 runs. Values outside 1
	''' to 4, 6 and 7 match no case but are still reset to zero.
	''' </summary>
	Private Sub Frm_comparar_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		If RESPOSTA > 0 Then
			' Each case repeats the Leave path for its slot, but it first writes the code into the
			' text box, because the code did not come from typing.
			Select Case RESPOSTA
				Case 1
					TXT_COD_ITEM1.Text = ClassDados.Codigo
					ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM1.Text, LBL_N_ITEM1.Text, LBL_GRUPO1.Text, LBL_UNID1.Text, LBL_MULTV1.Text, LBL_MVA1.Text, LBL_PBRUTO1.Text, LBL_POFERTA1.Text,
												m_RefAcesso1, m_ImagemInformada1)
					Sai_Item1()
				Case 2
					TXT_COD_ITEM2.Text = ClassDados.Codigo
					ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM2.Text, LBL_N_ITEM2.Text, LBL_GRUPO2.Text, LBL_UNID2.Text, LBL_MULTV2.Text, LBL_MVA2.Text, LBL_PBRUTO2.Text, LBL_POFERTA2.Text,
												m_RefAcesso2, m_ImagemInformada2)
					Sai_Item2()
				Case 3
					TXT_COD_ITEM3.Text = ClassDados.Codigo
					ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM3.Text, LBL_N_ITEM3.Text, LBL_GRUPO3.Text, LBL_UNID3.Text, LBL_MULTV3.Text, LBL_MVA3.Text, LBL_PBRUTO3.Text, LBL_POFERTA3.Text,
												m_RefAcesso3, m_ImagemInformada3)
					Sai_Item3()
				Case 4
					TXT_COD_ITEM4.Text = ClassDados.Codigo
					ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM4.Text, LBL_N_ITEM4.Text, LBL_GRUPO4.Text, LBL_UNID4.Text, LBL_MULTV4.Text, LBL_MVA4.Text, LBL_PBRUTO4.Text, LBL_POFERTA4.Text,
												m_RefAcesso4, m_ImagemInformada4)
					Sai_Item4()
				Case 6
					TXT_COD_ITEM6.Text = ClassDados.Codigo
					ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM6.Text, LBL_N_ITEM6.Text, LBL_GRUPO6.Text, LBL_UNID6.Text, LBL_MULTV6.Text, LBL_MVA6.Text, LBL_PBRUTO6.Text, LBL_POFERTA6.Text,
												m_RefAcesso6, m_ImagemInformada6)
					Sai_Item6()
				Case 7
					TXT_COD_ITEM7.Text = ClassDados.Codigo
					ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM7.Text, LBL_N_ITEM7.Text, LBL_GRUPO7.Text, LBL_UNID7.Text, LBL_MULTV7.Text, LBL_MVA7.Text, LBL_PBRUTO7.Text, LBL_POFERTA7.Text,
												m_RefAcesso7, m_ImagemInformada7)
					Sai_Item7()
			End Select
			' The result is taken once, so a later activation keeps what the user typed since.
			RESPOSTA = 0
		End If
	End Sub
	''' <summary>
	''' Escape closes the form from this KeyUp handler, whichever control sent the key to the form.
	''' </summary>
	Private Sub Frm_comparar_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		If e.KeyCode = Keys.Escape Then
			Me.Close()
		End If
	End Sub

	Private Sub Frm_comparar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		' Records this form's name in the shared Formulario variable before anything else runs at
		' load.
		Formulario = Me.Name

		' Versão do sistema
		Text = "Comparativo de Itens ( Versão " & Tr.GetVersion(False) & " )"

		' Limpar receives 0 with True only here. Everywhere else it is called with one slot number
		' and False.
		Limpar(0, True)

		' Runs after Limpar, so the saldo column visibility set here is the final state at load.
		CarregaConfiguracaoSaldo()

	End Sub

	''' <summary>
	''' Sets the saldo column in the equivalents grid of every slot that has one. When
	''' Cat.ExibirColunaSaldo() is false, all of these columns are hidden whatever the stored
	''' setting says. Otherwise the stored EXIBE_COLUNA_SALDO value decides, and it defaults to True
	''' when nothing is stored. Each column is looked up by its Name string, so renaming a column in
	''' the designer means changing the name here too.
	''' </summary>
	Private Sub CarregaConfiguracaoSaldo()
		If Cat.ExibirColunaSaldo() Then
			' One value read once is applied to every grid, so the slots can never disagree.
			Dim exibeColuna As Boolean = Cat.CarregaConfiguracaoBoolean("EXIBE_COLUNA_SALDO", True)
			DataGridView_Equiv1.Columns("EQUIV_SALDO1").Visible = exibeColuna
			DataGridView_Equiv2.Columns("EQUIV_SALDO2").Visible = exibeColuna
			DataGridView_Equiv3.Columns("EQUIV_SALDO3").Visible = exibeColuna
			DataGridView_Equiv4.Columns("EQUIV_SALDO4").Visible = exibeColuna
			DataGridView_Equiv6.Columns("EQUIV_SALDO6").Visible = exibeColuna
			DataGridView_Equiv7.Columns("EQUIV_SALDO7").Visible = exibeColuna

		Else
			DataGridView_Equiv1.Columns("EQUIV_SALDO1").Visible = False
			DataGridView_Equiv2.Columns("EQUIV_SALDO2").Visible = False
			DataGridView_Equiv3.Columns("EQUIV_SALDO3").Visible = False
			DataGridView_Equiv4.Columns("EQUIV_SALDO4").Visible = False
			DataGridView_Equiv6.Columns("EQUIV_SALDO6").Visible = False
			DataGridView_Equiv7.Columns("EQUIV_SALDO7").Visible = False
		End If

	End Sub

	''' <summary>
	''' Picks the first focused code box from the selected tab when the form first appears.
	''' </summary>
	Private Sub Frm_comparar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		If TabControl1.SelectedIndex = 0 Then
			TXT_COD_ITEM6.Focus()
		Else
			TXT_COD_ITEM1.Focus()
		End If
	End Sub

	''' <summary>
	''' F4 clears slot 6 through Limpar without needing to empty the box by hand.
	''' </summary>
	Private Sub TXT_COD_ITEM6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_COD_ITEM6.KeyDown
		If e.KeyCode = Keys.F4 Then
			Limpar(6, False)
		End If
	End Sub
	Private Sub TXT_COD_ITEM6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_COD_ITEM6.KeyPress
		' Enter in slot 6 jumps to slot 7, and Enter in slot 7 jumps back, so the two boxes cycle
		' and each Enter triggers the Leave lookup of the box being left.
		If e.KeyChar = Tr.vbCr Then TXT_COD_ITEM7.Focus()
	End Sub
	Private Sub TXT_COD_ITEM6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM6.Leave
		' An empty box at leave clears the slot instead of calling the lookup with an empty code.
		If String.IsNullOrEmpty(TXT_COD_ITEM6.Text) Then
			Limpar(6, False)
		Else

			ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM6.Text, LBL_N_ITEM6.Text, LBL_GRUPO6.Text, LBL_UNID6.Text, LBL_MULTV6.Text, LBL_MVA6.Text, LBL_PBRUTO6.Text, LBL_POFERTA6.Text,
					m_RefAcesso6, m_ImagemInformada6)
			Sai_Item6()

		End If
	End Sub

	Private Sub TXT_COD_ITEM7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_COD_ITEM7.KeyDown
		If e.KeyCode = Keys.F4 Then
			Limpar(7, False)
		End If
	End Sub
	Private Sub TXT_COD_ITEM7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_COD_ITEM7.KeyPress
		If e.KeyChar = Tr.vbCr Then TXT_COD_ITEM6.Focus()
	End Sub

	Private Sub TXT_COD_ITEM7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM7.Leave
		If String.IsNullOrEmpty(TXT_COD_ITEM7.Text) Then
			Limpar(7, False)
		Else

			ClassDados.SAI_DO_COD_ITEM(TXT_COD_ITEM7.Text, LBL_N_ITEM7.Text, LBL_GRUPO7.Text, LBL_UNID7.Text, LBL_MULTV7.Text, LBL_MVA7.Text, LBL_PBRUTO7.Text, LBL_POFERTA7.Text,
					m_RefAcesso7, m_ImagemInformada7)
			Sai_Item7()

		End If
	End Sub
	''' <summary>
	''' Moves focus to a code box of the newly chosen tab after a click on the tab strip.
	''' </summary>
	Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
		If TabControl1.SelectedIndex = 0 Then
			TXT_COD_ITEM1.Focus()
		Else
			TXT_COD_ITEM6.Focus()
		End If
	End Sub
	''' <summary>
	''' The TextChanged handlers act only when the text becomes empty, so deleting a code clears its
	''' slot at once, while a partly typed code waits for Leave.
	''' </summary>
	Private Sub TXT_COD_ITEM6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM6.TextChanged
		If String.IsNullOrEmpty(TXT_COD_ITEM6.Text) Then
			Limpar(6, False)
		End If
	End Sub
	Private Sub TXT_COD_ITEM1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM1.TextChanged
		If String.IsNullOrEmpty(TXT_COD_ITEM1.Text) Then
			Limpar(1, False)
		End If
	End Sub

	Private Sub TXT_COD_ITEM7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM7.TextChanged
		If String.IsNullOrEmpty(TXT_COD_ITEM7.Text) Then
			Limpar(7, False)
		End If
	End Sub

	Private Sub TXT_COD_ITEM4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM4.TextChanged
		If String.IsNullOrEmpty(TXT_COD_ITEM4.Text) Then
			Limpar(4, False)
		End If
	End Sub

	Private Sub TXT_COD_ITEM3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM3.TextChanged
		If String.IsNullOrEmpty(TXT_COD_ITEM3.Text) Then
			Limpar(3, False)
		End If
	End Sub

	Private Sub TXT_COD_ITEM2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_COD_ITEM2.TextChanged
		If String.IsNullOrEmpty(TXT_COD_ITEM2.Text) Then
			Limpar(2, False)
		End If
	End Sub

	''' <summary>
	''' The guard keeps SelectedIndex from dropping below zero; on the first tab the button does
	''' nothing.
	''' </summary>
	Private Sub Retorna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles retorna.Click
		If TabControl1.SelectedIndex > 0 Then TabControl1.SelectedIndex = TabControl1.SelectedIndex - 1
	End Sub
	''' <summary>
	''' The guard keeps SelectedIndex at or below TabCount - 1. With three tabs, a click while index
	''' 2 is selected changes nothing.
	''' </summary>
	Private Sub Avanca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles avanca.Click
		If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1
	End Sub
	''' <summary>
	''' Search pictures map to slots by the RESPOSTA value they set: PictureBox33 to 1, PictureBox4
	''' to 2, PictureBox1 to 3, PictureBox2 to 4, PictureBox5 to 6 and PictureBox10 to 7. The
	''' picture's name says nothing about its slot.
	''' </summary>
	Private Sub PictureBox33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox33.Click
		' EhPesquisa is raised together with RESPOSTA before Frm_geral is shown.
		EhPesquisa = True
		RESPOSTA = 1
		' This form is hidden rather than closed, so its state survives and the Activated handler
		' can read RESPOSTA when the form comes back.
		Me.Hide()
		Frm_geral.Show()
	End Sub

	Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
		EhPesquisa = True
		RESPOSTA = 3
		Me.Hide()
		Frm_geral.Show()
	End Sub

	Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
		EhPesquisa = True
		RESPOSTA = 2
		Me.Hide()
		Frm_geral.Show()
	End Sub

	Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
		EhPesquisa = True
		RESPOSTA = 4
		Me.Hide()
		Frm_geral.Show()
	End Sub

	Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
		EhPesquisa = True
		RESPOSTA = 6
		Me.Hide()
		Frm_geral.Show()
	End Sub
	Private Sub PictureBox10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
		EhPesquisa = True
		RESPOSTA = 7
		Me.Hide()
		Frm_geral.Show()
	End Sub

	''' <summary>
	''' Each slot's option pair shows either the applications list or the equivalents grid, never
	''' both, by setting the two Visible flags opposite to each other.
	''' </summary>
	Private Sub OPT_EQUIV2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_EQUIV2.Click
		ListView_Aplic2.Visible = False
		DataGridView_Equiv2.Visible = True
	End Sub
	''' <summary>
	''' This pair reacts to CheckedChanged rather than Click, so it runs whenever the checked state
	''' changes, including changes made from code.
	''' </summary>
	Private Sub OPT_APLIC2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_APLIC2.CheckedChanged
		ListView_Aplic2.Visible = True
		DataGridView_Equiv2.Visible = False
	End Sub

	Private Sub OPT_APLIC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_APLIC1.Click
		ListView_Aplic1.Visible = True
		DataGridView_Equiv1.Visible = False
	End Sub

	Private Sub OPT_EQUIV1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_EQUIV1.CheckedChanged
		ListView_Aplic1.Visible = False
		DataGridView_Equiv1.Visible = True
	End Sub
	''' <summary>
	''' Each search picture uses ErrorImage as its hover picture and InitialImage as its resting
	''' picture, and these handlers swap the two along with a hand cursor.
	''' </summary>
	Private Sub PictureBox5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseEnter
		PictureBox5.Image = PictureBox5.ErrorImage
		PictureBox5.Cursor = Cursors.Hand
	End Sub

	Private Sub PictureBox5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseLeave
		' Restores both the picture and the cursor, so each MouseEnter must be paired with a
		' MouseLeave on the same control.
		PictureBox5.Image = PictureBox5.InitialImage
		PictureBox5.Cursor = Cursors.Default
	End Sub

	Private Sub PictureBox10_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.MouseEnter
		PictureBox10.Image = PictureBox10.ErrorImage
		PictureBox10.Cursor = Cursors.Hand
	End Sub

	Private Sub PictureBox10_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.MouseLeave
		PictureBox10.Image = PictureBox10.InitialImage
		PictureBox10.Cursor = Cursors.Default
	End Sub

	Private Sub PictureBox33_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox33.MouseEnter
		PictureBox33.Image = PictureBox33.ErrorImage
		PictureBox33.Cursor = Cursors.Hand
	End Sub

	Private Sub PictureBox33_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox33.MouseLeave
		PictureBox33.Image = PictureBox33.InitialImage
		PictureBox33.Cursor = Cursors.Default
	End Sub

	Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
		PictureBox1.Image = PictureBox1.ErrorImage
		PictureBox1.Cursor = Cursors.Hand
	End Sub

	Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
		PictureBox1.Image = PictureBox1.InitialImage
		PictureBox1.Cursor = Cursors.Default
	End Sub

	Private Sub PictureBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseEnter
		PictureBox4.Image = PictureBox4.ErrorImage
		PictureBox4.Cursor = Cursors.Hand
	End Sub

	Private Sub PictureBox4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseLeave
		PictureBox4.Image = PictureBox4.InitialImage
		PictureBox4.Cursor = Cursors.Default
	End Sub

	Private Sub PictureBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseEnter
		PictureBox2.Image = PictureBox2.ErrorImage
		PictureBox2.Cursor = Cursors.Hand
	End Sub

	Private Sub PictureBox2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
		PictureBox2.Image = PictureBox2.InitialImage
		PictureBox2.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Slot 3 uses Click on both options, like slots 4, 6 and 7, so only a user click changes which
	''' view is shown.
	''' </summary>
	Private Sub OPT_APLIC3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_APLIC3.Click
		ListView_Aplic3.Visible = True
		DataGridView_Equiv3.Visible = False
	End Sub

	Private Sub OPT_EQUIV3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_EQUIV3.Click
		ListView_Aplic3.Visible = False
		DataGridView_Equiv3.Visible = True
	End Sub

	Private Sub OPT_EQUIV4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_EQUIV4.Click
		ListView_Aplic4.Visible = False
		DataGridView_Equiv4.Visible = True
	End Sub

	Private Sub OPT_APLIC4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_APLIC4.Click
		ListView_Aplic4.Visible = True
		DataGridView_Equiv4.Visible = False
	End Sub

	Private Sub OPT_APLIC6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_APLIC6.Click
		ListView_Aplic6.Visible = True
		DataGridView_Equiv6.Visible = False
	End Sub
	Private Sub OPT_EQUIV6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_EQUIV6.Click
		ListView_Aplic6.Visible = False
		DataGridView_Equiv6.Visible = True
	End Sub

	Private Sub OPT_APLIC7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_APLIC7.Click
		ListView_Aplic7.Visible = True
		DataGridView_Equiv7.Visible = False
	End Sub

	''' <summary>
	''' Showing the grid here also shows its saldo column only if CarregaConfiguracaoSaldo left that
	''' column visible at load.
	''' </summary>
	Private Sub OPT_EQUIV7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_EQUIV7.Click
		ListView_Aplic7.Visible = False
		DataGridView_Equiv7.Visible = True
	End Sub

End Class
