' Maintains Banco records (a code and a name, from the Bancos table) through one
' CheqPostoRN.cBanco object, which holds a current record that the Localizar calls move and
' AtualTela copies to the screen. The constructor fills the grid and shows the last record. New
' and Alterar set lOpcao to 1 or 2, which hides navigation and shows OK/Cancel. cmd_ok_Click saves
' and sets lOpcao back to 0. Cancel, save and grid selection all return to the record whose code
' is kept in lCodigo.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports CheqPostoRN
Friend Class cadastro_banco
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set to 1 when the form is deactivated; the constructor loads the last record only while this
	''' is 0, and otherwise resets it to 0.
	''' </summary>
	Dim lFlagCadastro As Short
	''' <summary>
	''' 0 while browsing, 1 while inserting, 2 while changing; the Leave, grid and Escape handlers
	''' act on this mode.
	''' </summary>
	Dim lOpcao As Short
	''' <summary>
	''' Code of the record last shown or saved; cancel and save relocate to it.
	''' </summary>
	Dim lCodigo As Short
	Dim Banco As New CheqPostoRN.cBanco

	Public Sub New()
		MyBase.New()
		
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		Cursor.Current = System.Windows.Forms.Cursors.Arrow
		
		CentraForm(Me)
		AtualizaMSFlexGrid()
		If lFlagCadastro = 0 Then
			DesativaBotoes()
			' With no records at all, only New and Exit are enabled, so the user can only add or
			' leave.
			If Banco.LocalizarUltimo Then
				AtualTela()
				AtivaBotoes()
			Else
				cmd_novo.Enabled = True
				cmd_sair.Enabled = True
			End If
			cmd_novo.Focus()
		Else
			lFlagCadastro = 0
		End If
		' Attached here rather than with Handles, so every key pressed on the form goes through
		' cadastro_banco_KeyDown.
		AddHandler MyBase.KeyDown, AddressOf cadastro_banco_KeyDown
	End Sub
	
	Private Sub AtualizaMSFlexGrid()
		' Rebinds the grid to fresh data, so it is called again after every save or delete.
		' DataMember picks the Bancos table out of the returned data source.
		dgDados.DataSource = Banco.MontaDS("SELECT Codigo, Nome FROM Bancos ORDER BY Nome")
		dgDados.DataMember = "Bancos"
	End Sub
	
	Private Sub AtualTela()
		lCodigo = Banco.Codigo
		txt_codigo.Text = CStr(Banco.Codigo)
		txt_nome.Text = Banco.Nome
		' Locks the data fields, so they stay read-only until New or Alterar unlocks them.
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
		' LocalizarUltimo also moves the current record to the last one. The code box is set to
		' "0" first, so an empty table still gets a starting value.
		If Banco.LocalizarUltimo Then
			txt_codigo.Text = CStr(Banco.Codigo)
		End If
		' Proposes the last code plus one, padded to two digits: a last code of 7 gives "08", and
		' an empty table gives "01".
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
		' The code is the key used by Alterar, so it is kept read-only while changing.
		txt_codigo.Enabled = False
		txt_nome.Focus()
	End Sub
	
	Private Sub cmd_anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_anterior.Click
		If Banco.LocalizarAnterior Then
			AtualTela()
		Else
			MsgBox("Início de Arquivo.", MsgBoxStyle.Information, "Atenção!")
			cmd_proximo.Focus()
		End If
	End Sub
	
	Private Sub cmd_cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_cancelar.Click
		LimpaTela()
		lOpcao = 0
		' Returns to the record shown before the edit. If it no longer exists, the form falls back
		' to the New/Exit-only state.
		If Banco.LocalizarCodigo(lCodigo) Then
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
		' A code of 0 or a non-numeric code means no record is on screen, so nothing is deleted.
		If Val(txt_codigo.Text) > 0 Then
			If MsgBox("Deseja excluir este registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Atenção!") = MsgBoxResult.Yes Then
				If Banco.Excluir(txt_codigo.Text) Then
					LimpaTela()
					If Banco.LocalizarUltimo Then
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
					MsgBox("Não foi possivel excluir este registro!", MsgBoxStyle.Information, "Erro de Verificação!")
				End If
			End If
		End If
	End Sub
	
	Private Sub cmd_novo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_novo.Click
		LimpaTela()
		Inclui()
		frm_dados.Enabled = True
		txt_nome.Focus()
	End Sub
	
	Private Sub cmd_ok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ok.Click
		On Error GoTo TrataErro
		If ValidaCampos() Then
			' Browsing buttons come back before saving, so they return even when the save fails.
			AtivaBotoes()
			
			If lOpcao = 1 Then
				Banco.Codigo = txt_codigo.Text & ""
				Banco.Nome = txt_nome.Text & ""
				If Banco.Incluir Then
					' lCodigo moves to the new code only if the insert succeeds. After a failure,
					' the relocation below shows the previous record again.
					lCodigo = Val(txt_codigo.Text)
				Else
					MsgBox("Não foi possível incluir este registro!", MsgBoxStyle.Information, "Erro de Verificação!")
				End If
			ElseIf lOpcao = 2 Then 
				Banco.Nome = txt_nome.Text & ""
				If Not Banco.Alterar(txt_codigo.Text) Then
					MsgBox("Não foi possível alterar este registro!", MsgBoxStyle.Information, "Erro de Verificação!")
				End If
			End If
			
			' Reloads the saved record so the screen and grid show what was stored. If an error
			' jumps to TrataErro, this is skipped and lOpcao keeps its edit value.
			If Banco.LocalizarCodigo(lCodigo) Then
				AtualTela()
				AtualizaMSFlexGrid()
			End If
			lOpcao = 0
			cmd_novo.Focus()
		End If
		Exit Sub
TrataErro: 
		MsgBox(ErrorToString)
	End Sub
	
	''' <summary>
	''' Returns a Short, so True becomes -1 and False becomes 0. The caller treats any nonzero value
	''' as valid.
	''' </summary>
	Function ValidaCampos() As Short
		ValidaCampos = False
		If Not Val(txt_codigo.Text) > 0 Then
			MsgBox("Informe o código do Banco.", MsgBoxStyle.Information, "Atenção!")
			txt_codigo.Focus()
			Exit Function
		ElseIf txt_nome.Text <= "" Then 
			MsgBox("Informe o nome do Banco.", MsgBoxStyle.Information, "Atenção!")
			txt_nome.Focus()
			Exit Function
		End If
		ValidaCampos = True
	End Function

	Private Sub cmd_primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_primeiro.Click
		If Banco.LocalizarPrimeiro Then
			AtualTela()
			cmd_proximo.Focus()
		Else
			MsgBox("Não há registro.", MsgBoxStyle.Information, "Erro de Verificação!")
		End If
	End Sub
	
	Private Sub cmd_proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_proximo.Click
		' On failure the current record stays unchanged, and focus moves to the opposite
		' direction's button.
		If Banco.LocalizarProximo Then
			AtualTela()
		Else
			MsgBox("Fim de Arquivo.", MsgBoxStyle.Information, "Atenção!")
			cmd_anterior.Focus()
		End If
		
	End Sub
	
	Private Sub cmd_sair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_sair.Click
		Me.Close()
	End Sub
	
	Private Sub cmd_ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ultimo.Click
		If Banco.LocalizarUltimo Then
			AtualTela()
			cmd_anterior.Focus()
		Else
			MsgBox("Não há registro.", MsgBoxStyle.Information, "Erro de Verificação!")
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
	
	Private Sub cadastro_banco_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		lFlagCadastro = 1
	End Sub
	
	Private Sub cadastro_banco_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		Finaliza()
	End Sub
	
	Private Sub txt_codigo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_codigo.Enter
		txt_codigo.SelectionStart = 0
		txt_codigo.SelectionLength = Len(txt_codigo.Text)
	End Sub
	
	Private Sub txt_codigo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_codigo.KeyPress
		' Enter moves to the name field. A KeyAscii of 0 after ValidaInteiro marks the key as
		' handled, so the character is not inserted.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txt_nome.Focus()
		End If
		ValidaInteiro(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txt_codigo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_codigo.Leave
		' Duplicate codes are checked only while inserting. The lookup also moves the current
		' record, but lCodigo is left unchanged.
		If (lOpcao = 1) And (txt_codigo.Text <> "") Then
			If Banco.LocalizarCodigo(Val(txt_codigo.Text)) Then
				MsgBox("Já existe Banco cadastrado com este código." & Chr(10) & Chr(10) & "Mude o código informado.", MsgBoxStyle.Information, "Duplicidade de Registro!")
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
		' A duplicate name is allowed once the user confirms. Answering No only puts focus back on
		' the name.
		If (lOpcao = 1) And (txt_nome.Text <> "") Then
			If Banco.LocalizarNome(txt_nome.Text) Then
				If MsgBox("Existe outro Banco cadastrado com o mesmo nome." & Chr(10) & Chr(10) & "Deseja cadastrar assim mesmo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Duplicidade de Registro!") = MsgBoxResult.No Then
					txt_nome.Focus()
				End If
			End If
		End If
	End Sub
	
	Private Sub dgDados_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles dgDados.CurrentCellChanged
		' Grid clicks are ignored during an edit so they cannot replace the fields being typed.
		' Column 0 is Codigo, as set by the SELECT in AtualizaMSFlexGrid.
		If lOpcao = 0 Then
			lCodigo = dgDados.Item(dgDados.CurrentRowIndex, 0)
			If Banco.LocalizarCodigo(lCodigo) Then
				AtualTela()
			End If
		End If
	End Sub
	
	Private Sub cadastro_banco_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		' The second argument tells TeclaEscape whether an edit is in progress; the cancel and
		' exit handlers are passed as the two actions it can choose.
		TeclaEscape(eventArgs, lOpcao <> 0, AddressOf cmd_cancelar_Click, AddressOf cmd_sair_Click)
	End Sub

End Class
