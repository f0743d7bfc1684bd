Option Strict Off
Option Explicit On
Imports CheqPostoRN
Friend Class cadastro_empresa
	Inherits System.Windows.Forms.Form
	'--------------------------------------------------------------------------------
	'    Component  : Cadastro de Fornecedores/Empresas
	'    Project    : CheqPosto
	'
	'    Description: Programa que cadastra as empresas cadastradas no sistema
	'--------------------------------------------------------------------------------
	
	Private lFlagCadastro As Short 'indica que o cadastro já foi chamado
	Private lOpcao As Short
	
	Private lCodigo As Short
	
	Private Empresa As New cEmpresa()
	
	
	'-------------------------------------------------------------
	'    Objetivo da Função: Validar os campos exigidos no cadastro
	'    Objetivo da Chamada: Para validar os campos exigidos no cadastro
	'    Valor de Retorno da Função: short
	'--------------------------------------------------------------
	
	Public Function ValidaCampos() As Short
		Dim iAux As Short
		iAux = 0
		If Val(txt_codigo.Text) <= 0 Then
			MsgBox("Informe o código da empresa.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_codigo.Focus()
		ElseIf txt_nome.Text = "" Then 
			MsgBox("Informe a razão social da empresa.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_nome.Focus()
		ElseIf txt_endereco.Text = "" Then 
			MsgBox("Informe o endereco.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_endereco.Focus()
		ElseIf txt_bairro.Text = "" Then 
			MsgBox("Informe o bairro.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_bairro.Focus()
		ElseIf txt_cidade.Text = "" Then 
			MsgBox("Informe a cidade.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_cidade.Focus()
		ElseIf txt_estado.Text = "" Then 
			MsgBox("Informe o estado.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_estado.Focus()
		ElseIf Val(fDesmascaraCEP(txtCEP.Text)) < 10000000 Then 
			MsgBox("Informe o cep.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txtCEP.Focus()
		ElseIf txtCNPJ.Text = "" Then 
			MsgBox("Informe o CNPJ.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txtCNPJ.Focus()
		ElseIf txtInscricaoEstadual.Text = "" Then 
			MsgBox("Informe a Inscrição Estadual.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txtInscricaoEstadual.Focus()
		ElseIf txt_distribuidora.Text = "" Then 
			MsgBox("Informe a distribuidora.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			txt_distribuidora.Focus()
		Else
			iAux = True
		End If
		
		ValidaCampos = iAux
	End Function
	
	
	Private Sub AtivaBotoes()
		
		cmd_novo.Enabled = True
		cmd_alterar.Enabled = True
		cmd_excluir.Enabled = True
		cmd_sair.Enabled = True
		
		cmd_ok.Visible = False
		cmd_cancelar.Visible = False
		
		frm_move.Visible = True
		txt_codigo.Enabled = True
		
	End Sub
	
	
	Private Sub AtualTabe()
		
		Empresa.Codigo = Val(txt_codigo.Text)
		Empresa.Nome = txt_nome.Text
		Empresa.Endereco = txt_endereco.Text
		Empresa.Bairro = txt_bairro.Text
		Empresa.Cidade = txt_cidade.Text
		Empresa.Estado = txt_estado.Text
		Empresa.CEP = txtCEP.Text
		Empresa.CGC = txtCNPJ.Text
		Empresa.InscricaoEstadual = txtInscricaoEstadual.Text
		Empresa.Distribuidora = txt_distribuidora.Text
		Empresa.Inativo = chk_inativo.CheckState
	End Sub
	
	
	Private Sub AtualTela()
		
           lCodigo = Empresa.Codigo
           txt_codigo.Text = CStr(Empresa.Codigo)
		txt_nome.Text = Empresa.Nome
		txt_endereco.Text = Empresa.Endereco
		txt_bairro.Text = Empresa.Bairro
		txt_cidade.Text = Empresa.Cidade
		txt_estado.Text = Empresa.Estado
		txtCEP.Text = Empresa.CEP
		txtCNPJ.Text = Empresa.CGC
		txtInscricaoEstadual.Text = Empresa.InscricaoEstadual
		txt_distribuidora.Text = Empresa.Distribuidora
		If Empresa.Inativo = True Then
			chk_inativo.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chk_inativo.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		frm_dados.Enabled = False
	End Sub
	
	
	Private Sub DesativaBotoes()
		
		cmd_novo.Enabled = False
		cmd_alterar.Enabled = False
		cmd_excluir.Enabled = False
		cmd_sair.Enabled = False
		
		
		frm_move.Visible = False
		cmd_ok.Visible = False
		cmd_cancelar.Visible = False
		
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
		txt_codigo.Text = 1
		
		If Empresa.LocalizarUltimo() Then txt_codigo.Text = Empresa.Codigo + 1
	End Sub
	
	
	Private Sub LimpaTela()
		
		txt_codigo.Text = ""
		txt_nome.Text = ""
		txt_endereco.Text = ""
		txt_bairro.Text = ""
		txt_cidade.Text = ""
		txt_estado.Text = ""
		txtCEP.Text = ""
		txtCNPJ.Text = ""
		txtInscricaoEstadual.Text = ""
		txt_distribuidora.Text = ""
		chk_inativo.CheckState = System.Windows.Forms.CheckState.Unchecked
		
	End Sub
	Private Sub chk_inativo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chk_inativo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			cmd_ok.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub cmd_alterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_alterar.Click
		lOpcao = 2
		
		DesativaBotoes()
		cmd_alterar.Visible = True
		cmd_alterar.Enabled = False
		cmd_ok.Visible = True
		cmd_cancelar.Visible = True
		frm_dados.Enabled = True
		txt_codigo.Enabled = False
		txt_nome.Focus()
	End Sub
	
	
	Private Sub cmd_anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_anterior.Click
		
		If Empresa.LocalizarAnterior() Then
			AtualTela()
		Else
			MsgBox("Início de Arquivo.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Atenção!")
			cmd_proximo.Focus()
		End If
	End Sub
	
	
	Private Sub cmd_cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_cancelar.Click
		
		LimpaTela()
		lOpcao = 0
		
		If Empresa.LocalizarCodigo(lCodigo) Then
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
	
	
	Private Sub cmd_excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_excluir.Click
		
		If Val(txt_codigo.Text) > 0 Then
			If MsgBox("Deseja excluir este registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Exclusão de Registro!") = MsgBoxResult.Yes Then
                   If Empresa.Excluir(CShort(Val(txt_codigo.Text))) = True Then
                       LimpaTela()

                       If Empresa.LocalizarUltimo Then
                           AtualTela()
                       Else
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
		
		txt_novo_Focus()
		
	End Sub
	
	Private Sub txt_novo_Focus()
		txt_nome.Focus()
	End Sub
	
	
	Private Sub cmd_ok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ok.Click
		On Error GoTo TrataErro
		
		If ValidaCampos() Then
			
			AtivaBotoes()
			
			If lOpcao = 1 Then
				AtualTabe()
				If Empresa.Incluir() Then
					lCodigo = CShort(txt_codigo.Text)
				Else
					MsgBox("Não foi possível incluir este registro!", MsgBoxStyle.Exclamation, "Erro de Verificação!")
				End If
			ElseIf lOpcao = 2 Then 
				AtualTabe()
				If Not Empresa.Alterar(lCodigo) Then
					MsgBox("Não foi possível alterar este registro!", MsgBoxStyle.Exclamation, "Erro de Verificação!")
				End If
			End If
			
			lOpcao = 0
			Empresa.LocalizarCodigo(lCodigo)
			cmd_novo.Focus()
		End If
		Exit Sub
TrataErro: 
		MsgBox(Err.Description)
		
	End Sub
	
	
	Private Sub cadastro_empresa_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		lFlagCadastro = 1
	End Sub
	
	Private Sub cadastro_empresa_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		Finaliza()
	End Sub
	
	Private Sub cadastro_empresa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow
		
		CentraForm(Me)
		
		If lFlagCadastro = 0 Then
			
			DesativaBotoes()
			If Empresa.LocalizarUltimo() Then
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
		
		
	End Sub
	
	
	Private Sub cmd_primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_primeiro.Click
		
		If Empresa.LocalizarPrimeiro() Then
			AtualTela()
			cmd_proximo.Focus()
		Else
			MsgBox("Não há registro.", MsgBoxStyle.Information, "Erro de Verificação!")
		End If
		
	End Sub
	
	
	Private Sub cmd_proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_proximo.Click
		
		If Empresa.LocalizarProximo() Then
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
		
		If Empresa.LocalizarUltimo() Then
			AtualTela()
			cmd_anterior.Focus()
		Else
			MsgBox("Não há registro.", MsgBoxStyle.Information, "Erro de Verificação!")
		End If
		
	End Sub
	Private Sub txt_bairro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_bairro.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txt_cidade.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_cidade_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_cidade.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txt_estado.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_codigo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_codigo.KeyPress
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
		If lOpcao = 1 And txt_codigo.Text <> "" Then
			If Empresa.LocalizarCodigo(CShort(Val(txt_codigo.Text))) Then
				MsgBox("Já existe empresa cadastrada com este código." & Chr(10) & Chr(10) & "Mude o código informado.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Duplicidade de Registro!")
				txt_codigo.Focus()
			End If
		End If
	End Sub
	Private Sub txt_distribuidora_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_distribuidora.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			chk_inativo.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_endereco_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_endereco.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txt_bairro.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_estado_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_estado.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtCEP.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_inscricao_estadual_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInscricaoEstadual.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txt_distribuidora.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_nome_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_nome.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txt_endereco.Focus()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txt_nome_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_nome.Leave
		If lOpcao = 1 And txt_nome.Text <> "" Then
			If Empresa.LocalizarNome((txt_nome.Text)) Then
				If MsgBox("Já existe empresa cadastrada com este nome." & Chr(10) & Chr(10) & "Deseja cadastrar assim mesmo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Duplicidade de Registro!") = MsgBoxResult.No Then
					txt_nome.Focus()
					Exit Sub
				End If
			End If
		End If
	End Sub
       '--------------------------------------------------------------------------------
       '    Component  : txtCEP_Enter
       '    Parameters : (sender As System.Object, _
       '                  e -   System.EventArgs)
       '    Purpose    : Formata o valor do txtCEP
       '--------------------------------------------------------------------------------
	Private Sub txtCEP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCEP.Enter
		txtCEP.Text = fDesmascaraCEP(txtCEP.Text)
		txtCEP.SelectionLength = Len(txtCEP.Text)
		txtCEP.MaxLength = 8
	End Sub
       '--------------------------------------------------------------------------------
       '    Component  : txtCEP_KeyPress
       '    Parameters : (sender As System.Object, _
       '                  e As -   System.Windows.Forms.KeyPressEventArgs)
       '    Purpose    : Aceita apenas digitação de números
       '--------------------------------------------------------------------------------
	Private Sub txtCEP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCEP.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtCNPJ.Focus()
		End If
		ValidaInteiro(KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
       '--------------------------------------------------------------------------------
       '    Component  : txtCEP_Leave
       '    Parameters : (sender As System.Object, _
       '                  e As -   System.EventArgs)
       '    Purpose    : Quando o campo perder o foco, colocar a mascara
       '--------------------------------------------------------------------------------
	Private Sub txtCEP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCEP.Leave
		txtCEP.MaxLength = 10
		txtCEP.Text = fMascaraCEP(txtCEP.Text)
	End Sub
       '--------------------------------------------------------------------------------
       '    Component  : txtCNPJ_Enter
       '    Parameters : (sender As System.Object, _
       '                  e As -   System.EventArgs)
       '    Purpose    : Quando o foco vir para o campo, tirar a mascara
       '                 e selecionar o texto
       '--------------------------------------------------------------------------------
	Private Sub txtCNPJ_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCNPJ.Enter
		txtCNPJ.Text = fDesmascaraCNPJ(txtCNPJ.Text)
		txtCNPJ.SelectionStart = 0
		txtCNPJ.SelectionLength = txtCNPJ.Text.Length
	End Sub
       
       '--------------------------------------------------------------------------------
       '    Component  : txtCNPJ_KeyPress
       '    Parameters : (sender As System.Object, _
       '                  e As -   System.Windows.Forms.KeyPressEventArgs)
       '    Purpose    : Aceita apenas digitação de números
       '--------------------------------------------------------------------------------
	Private Sub txtCNPJ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCNPJ.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtInscricaoEstadual.Focus()
		End If
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
       '--------------------------------------------------------------------------------
       '    Component  : txtCNPJ_Leave
       '    Parameters : (sender As System.Object, _
       '                  e As -   System.EventArgs)
       '    Purpose    : Quando o campo perder o foco, colocar a mascara e chamar
       '                 a funçao para validar CNPJ
       '--------------------------------------------------------------------------------
	Private Sub txtCNPJ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCNPJ.Leave
		Dim CNPJ As String
		txtCNPJ.Text = fMascaraCNPJ(txtCNPJ.Text)
		CNPJ = fDesmascaraCNPJ(txtCNPJ.Text)
		
		If CNPJ.Length = 14 Then
			If Not CalculaDigitoCNPJ(fDesmascaraCNPJ(txtCNPJ.Text)) Then
				txtCNPJ.Focus()
			End If
		End If
	End Sub

	Private Sub cadastro_empresa_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		TeclaEscape(eventArgs, lOpcao <> 0, AddressOf cmd_cancelar_Click, AddressOf cmd_sair_Click)
	End Sub

End Class
