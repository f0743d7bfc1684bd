' Runs a maintenance screen for returned-cheque situations, each a numeric code and a name, over
' one CheqPostoRN.cSituacaoChequeDevolvido object that holds the current record and does every
' lookup, save and delete. The form switches between browsing and editing through lOpcao (0
' browse, 1 new, 2 change), with AtivaBotoes and DesativaBotoes swapping the navigation buttons
' for OK and Cancel. lCodigo keeps the code of the record last shown, so Cancel and OK can reload
' it through LocalizarCodigo. After each save or delete the grid is rebuilt from a fresh query,
' and picking a grid row while browsing loads that record.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class cadastro_situacao_cheque_devolvido
	Inherits System.Windows.Forms.Form
	Dim lFlagCadastro As Short
	''' <summary>
	''' The Leave checks, the grid handler and the key handler read this to tell browsing from
	''' editing.
	''' </summary>
	Dim lOpcao As Short
	Dim lCodigo As Short
	
	Private SituacaoChequeDevolvido As CheqPostoRN.cSituacaoChequeDevolvido = New CheqPostoRN.cSituacaoChequeDevolvido
	
	Private Sub AtualizaMSFlexGrid()
		' Column 0 of this query must stay Codigo, because the grid handler reads the record code
		' from it, and DataMember must name the table inside the returned dataset.
		dgDados.DataSource = SituacaoChequeDevolvido.MontaDS("SELECT Codigo, Nome FROM Situacao_Cheque_Devolvido ORDER BY Nome")
		dgDados.DataMember = "Situacao_Cheque_Devolvido"
	End Sub
	''' <summary>
	''' Copies the object's current record into the fields and lCodigo, then disables the data frame
	''' so a browsed record stays read-only until Novo or Alterar enable it.
	''' </summary>
	Private Sub AtualTela()
		lCodigo = SituacaoChequeDevolvido.Codigo
		txt_codigo.Text = CStr(SituacaoChequeDevolvido.Codigo)
		txt_nome.Text = SituacaoChequeDevolvido.Nome

		frm_dados.Enabled = False
	End Sub
	
	Private Sub Finaliza()
		gFormAberto = False
	End Sub
	
	Private Sub Inclui()
		lOpcao = 1
		DesativaBotoes()
		cmd_novo.Enabled = False
		cmd_ok.Visible = True
		cmd_cancelar.Visible = True
		txt_codigo.Text = "0"
		' On an empty table LocalizarUltimo fails and the "0" above stays.
		If SituacaoChequeDevolvido.LocalizarUltimo = True Then
			txt_codigo.Text = CStr(SituacaoChequeDevolvido.Codigo)
		End If
		' Proposes the next code as last plus one, with at least two digits: last code 7 gives
		' "08", an empty table gives "01", and 123 gives "124".
		txt_codigo.Text = VB6.Format(Val(txt_codigo.Text) + 1, "00")
	End Sub
	
	Private Sub cmd_alterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_alterar.Click
		lOpcao = 2
		DesativaBotoes()
		cmd_alterar.Visible = True
		cmd_alterar.Enabled = False
		cmd_ok.Visible = True
		cmd_cancelar.Visible = True
		frm_dados.Enabled = True
		' The code is locked while changing because Alterar uses it as the key of the record to
		' update.
		txt_codigo.Enabled = False
		txt_nome.Focus()
	End Sub
	
	Private Sub cmd_anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_anterior.Click
		If SituacaoChequeDevolvido.LocalizarAnterior = True Then
			AtualTela()
		Else
			MsgBox("Início de Arquivo.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			cmd_proximo.Focus()
		End If
	End Sub
	
	Private Sub cmd_cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_cancelar.Click
		LimpaTela()
		lOpcao = 0
		' Restores the record that was on screen before editing; if it can't be found, for example
		' on an empty table where lCodigo is still 0, only Novo and Sair stay enabled.
		If SituacaoChequeDevolvido.LocalizarCodigo(lCodigo) = True Then
			AtualTela()
			AtivaBotoes()
			cmd_alterar.Focus()
		Else
			DesativaBotoes()
			cmd_novo.Enabled = True
			cmd_sair.Enabled = True
			cmd_novo.Focus()
		End If
	End Sub
	
	Private Sub LimpaMSFlexGrid()
	End Sub
	
	Private Sub LimpaTela()
		txt_codigo.Text = ""
		txt_nome.Text = ""

	End Sub
	
	Private Sub cmd_excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_excluir.Click
		' Nothing happens without a positive code, and the confirmation defaults to No.
		If Val(txt_codigo.Text) > 0 Then
			If MsgBox("Deseja excluir este registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Atenção!") = MsgBoxResult.Yes Then
				If SituacaoChequeDevolvido.Excluir(CShort(txt_codigo.Text)) = True Then
					LimpaTela()
					' After a delete the screen moves to the last record, or falls back to the
					' empty state when none remain.
					If SituacaoChequeDevolvido.LocalizarUltimo = True Then
						AtualTela()
						AtualizaMSFlexGrid()
					Else
						AtualizaMSFlexGrid()
						DesativaBotoes()
						cmd_novo.Enabled = True
						cmd_sair.Enabled = True
						cmd_novo.Focus()
					End If
				Else
					MsgBox("Não foi possivel excluir este registro!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
				End If
			End If
		End If
	End Sub
	
	Private Sub cmd_novo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_novo.Click
		LimpaTela()
		Inclui()
		Me.frm_dados.Enabled = True
		txt_nome.Focus()
	End Sub
	
	Private Sub cmd_ok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ok.Click
		' An error skips the rest of the steps. The buttons are back in browse mode by then, so
		' lOpcao returns to 0 with them.
		On Error GoTo TrataErro
		If ValidaCampos = True Then
			' The buttons go back to browse mode before saving, so they are restored even when the
			' save fails.
			AtivaBotoes()
			If lOpcao = 1 Then 'Incluir
				SituacaoChequeDevolvido.Codigo = "" & txt_codigo.Text
				SituacaoChequeDevolvido.Nome = "" & txt_nome.Text
				If SituacaoChequeDevolvido.Incluir = True Then
					' lCodigo changes only on success, so after a failed insert the reload below
					' shows the record that was current before Novo.
					lCodigo = Val(txt_codigo.Text)
				Else
					MsgBox("Não foi possível incluir este registro!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
				End If
			ElseIf lOpcao = 2 Then 'Alterar
				
				SituacaoChequeDevolvido.Nome = "" & txt_nome.Text
				If SituacaoChequeDevolvido.Alterar(CShort(txt_codigo.Text)) = False Then
					MsgBox("Não foi possível alterar este registro!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
				End If
			End If
			' Reloads the saved record through its code so the fields show what the object now
			' holds, and refreshes the grid with the new data.
			If SituacaoChequeDevolvido.LocalizarCodigo(lCodigo) = True Then
				AtualTela()
				AtualizaMSFlexGrid()
			End If
			lOpcao = 0
			cmd_novo.Focus()
		End If
		Exit Sub
TrataErro: 
		lOpcao = 0
		MsgBox(ErrorToString)
	End Sub
	
	''' <summary>
	''' Returns 0 when a field is missing and True, stored in the Short as -1, when both are filled;
	''' cmd_ok_Click compares the result with True.
	''' </summary>
	Public Function ValidaCampos() As Short
		ValidaCampos = 0
		If Val(txt_codigo.Text) <= 0 Then
			MsgBox("Informe o código do SituacaoChequeDevolvido.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_codigo.Focus()
		ElseIf txt_nome.Text <= "" Then 
			MsgBox("Informe o nome do SituacaoChequeDevolvido.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_nome.Focus()
		Else
			ValidaCampos = True
		End If
	End Function
	
	Private Sub cmd_primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_primeiro.Click
		If SituacaoChequeDevolvido.LocalizarPrimeiro = True Then
			AtualTela()
			cmd_proximo.Focus()
		Else
			MsgBox("Não há registro.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
		End If
	End Sub
	
	Private Sub cmd_proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_proximo.Click
		If SituacaoChequeDevolvido.LocalizarProximo = True Then
			AtualTela()
		Else
			MsgBox("Fim de Arquivo.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			cmd_anterior.Focus()
		End If
	End Sub
	
	Private Sub cmd_sair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_sair.Click
		Me.Close()
	End Sub
	
	Private Sub cmd_ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ultimo.Click
		If SituacaoChequeDevolvido.LocalizarUltimo = True Then
			AtualTela()
			cmd_anterior.Focus()
		Else
			MsgBox("Não há registro.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
		End If
	End Sub
	
	Private Sub AtivaBotoes()
		cmd_novo.Enabled = True
		cmd_excluir.Enabled = True
		cmd_alterar.Enabled = True
		cmd_sair.Enabled = True
		dgDados.Enabled = True
		cmd_ok.Visible = False
		cmd_cancelar.Visible = False
		frm_move.Visible = True
		txt_codigo.Enabled = True
	End Sub
	
	Private Sub DesativaBotoes()
		cmd_novo.Enabled = False
		cmd_alterar.Enabled = False
		cmd_excluir.Enabled = False
		cmd_sair.Enabled = False
		dgDados.Enabled = False
		frm_move.Visible = False
		cmd_ok.Visible = False
		cmd_cancelar.Visible = False
	End Sub
	
	Private Sub cadastro_situacao_cheque_devolvido_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		lFlagCadastro = 1
	End Sub
	
	Private Sub cadastro_situacao_cheque_devolvido_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		Finaliza()
	End Sub
	
	Private Sub txt_codigo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_codigo.Enter
		' Selecting the whole code lets the first keystroke replace it.
		txt_codigo.SelectionStart = 0
		txt_codigo.SelectionLength = Len(txt_codigo.Text)
	End Sub
	
	Private Sub txt_codigo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_codigo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txt_nome.Focus()
		End If
		' ValidaInteiro receives the key code, and whenever KeyAscii is 0 afterwards the key is
		' marked handled and never typed; Enter is zeroed first so it only moves focus.
		ValidaInteiro(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txt_codigo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_codigo.Leave
		' Only new records are checked; on a clash focus returns to the code field, and OK still
		' refuses a code of zero or less through ValidaCampos.
		If lOpcao = 1 And txt_codigo.Text <> "" Then
			If SituacaoChequeDevolvido.LocalizarCodigo(Val(txt_codigo.Text)) = True Then
				MsgBox("Já existe SituacaoChequeDevolvido cadastrado com este código." & Chr(10) & Chr(10) & "Mude o código informado.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Duplicidade de Registro!")
				txt_codigo.Focus()
			End If
		End If
	End Sub
	
	Private Sub txt_nome_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_nome.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			cmd_ok.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txt_nome_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_nome.Leave
		If lOpcao = 1 And txt_nome.Text <> "" Then
			If SituacaoChequeDevolvido.LocalizarNome(txt_nome.Text) = True Then
				' A repeated name is allowed when the user answers Yes; No, the default, sends
				' focus back to the name.
				If MsgBox("Existe outro SituacaoChequeDevolvido cadastrado com o mesmo nome." & Chr(10) & Chr(10) & "Deseja cadastrar assim mesmo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Duplicidade de Registro!") = MsgBoxResult.No Then
					txt_nome.Focus()
				End If
			End If
		End If
	End Sub

    Private Sub dgDados_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDados.CurrentCellChanged
		' Grid clicks load records only while browsing, so an edit in progress is never
		' overwritten.
		If lOpcao = 0 Then
			' Takes the code from column 0 of the selected row, which the grid query fills with
			' Codigo.
			lCodigo = Me.dgDados.Item(dgDados.CurrentRowIndex, 0)
			If SituacaoChequeDevolvido.LocalizarCodigo(lCodigo) = True Then
				AtualTela()
			End If
		End If
    End Sub

	Private Sub cadastro_situacao_cheque_devolvido_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		' Passes TeclaEscape whether an insert or change is under way, together with the Cancel
		' and Sair handlers to call.
		TeclaEscape(eventArgs, lOpcao <> 0, AddressOf cmd_cancelar_Click, AddressOf cmd_sair_Click)
	End Sub

End Class
