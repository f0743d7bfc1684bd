' Validates the client registration form and drives its buttons between browsing, editing and
' inserting a record. ValidaCampos is the entry point: it checks the general-tab fields in a fixed
' order, then hands off to the person-type check and to ValidaTelefone and ValidaReferencia for
' the two grids. Every check that fails switches to the tab holding the field, shows a message,
' focuses the control and returns False, so only the first problem is reported per attempt. The
' handlers share the class fields lOpcao, lCodigo and lTipoPessoa with the rest of the form and
' use the Pessoa lookup methods to choose which record is shown.
Imports CheqPostoRN
Partial Friend Class cadastroCliente
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Returns True only when every general field passes and the checks for the chosen client type,
	''' phones and references also pass; the ElseIf chain stops at the first empty or invalid field,
	''' so fields later in the chain are not looked at until earlier ones are fixed.
	''' </summary>
	Public Function ValidaCampos() As Boolean
        'Verifica se foi informado um código
        Dim vRetorno As Boolean = False
        If CInt(txtCodigo.Text) <= 0 Then
            ' Tab 0 holds all the general fields, so each branch here selects it before focusing
            ' the control, because a control on a hidden tab page cannot be shown to the user.
            tabDados.SelectedIndex = 0
            MessageBox.Show("Informe o código do cliente.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCodigo.Focus()
            'Verifica se o nome foi informado
        ElseIf Trim(txtNome.Text) = "" Then
            tabDados.SelectedIndex = 0
            MessageBox.Show("Informe o nome do cliente.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNome.Focus()
            'Verifica se foi informado o Endereço
        ElseIf Trim(txtLogradouro.Text) = "" Then
            tabDados.SelectedIndex = 0
            MessageBox.Show("Informe o Endereco.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtLogradouro.Focus()
            'Verifica se foi informado o Bairro
        ElseIf Trim(txtBairro.Text) = "" Then
            tabDados.SelectedIndex = 0
            MessageBox.Show("Informe o Bairro.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtBairro.Focus()
            'Verifica se foi informado a cidade
        ElseIf Trim(txtCidade.Text) = "" Then
            tabDados.SelectedIndex = 0
            MessageBox.Show("Informe a Cidade.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCidade.Focus()
            'Verifica se foi informado a UF
        ElseIf Trim(txtUF.Text) = "" Then
            tabDados.SelectedIndex = 0
            MessageBox.Show("Informe a Sigla do Estado.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtUF.Focus()
            'Verifica se foi informado o CEP
        ElseIf txtCEP.Text.Length <> 10 Then
            ' Reached when the CEP text length is anything other than exactly 10 characters,
            ' including an empty field; only the length is tested, not the characters.
            tabDados.SelectedIndex = 0
            MessageBox.Show("Informe o CEP.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCEP.Focus()
            'Verifica se marcou o tipo
        ElseIf cboTipoCliente.Text = "" Then
            Me.tabDados.SelectedIndex = 0
            MessageBox.Show("Selecione um tipo de cliente.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cboTipoCliente.Focus()
            'Verifica se foi informado a condição de pagamento
        ElseIf Trim(txtCondicao.Text) = "" Then
            Me.tabDados.SelectedIndex = 0
            MessageBox.Show("Informe a condição.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtCondicao.Focus()
            'Verifica se marcou se foi aprovado
        ElseIf cboAprovado.Text = "" Then
            Me.tabDados.SelectedIndex = 0
            MessageBox.Show("Selecione se o crédito foi aprovado ou não.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cboAprovado.Focus()
            'Verifica se foi informado o prazo
        ElseIf Trim(txtPrazo.Text) = "" Then
            Me.tabDados.SelectedIndex = 0
            MessageBox.Show("Informe o prazo de pagamento.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtPrazo.Focus()
            'Verifica se foi informado o limite de credito
        ElseIf Trim(txtLimiteCredito.Text) = "" Then
            Me.tabDados.SelectedIndex = 0
            MessageBox.Show("Informe o limite de crédito.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtLimiteCredito.Focus()
            'Verifica se informou uma data válida no campo data
        ElseIf Not IsDate(Me.txtDataCadastro.Text) Then
            Me.tabDados.SelectedIndex = 0
            MessageBox.Show("Informe a data do cadastro.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtDataCadastro.Focus()
        Else
            'Valida Pessoa fisica ou juridica
            If Me.cboTipoCliente.SelectedValue = 1 Then
                'Pessoa Física
                If Not ValidaPessoaFisica() Then
                    ' Exit Function returns the function's implicit result, which is False because
                    ' it is never assigned, so a failing sub-check ends validation here; the
                    ' sub-check has already shown its own message and selected its tab.
                    Exit Function
                End If
                If Not ValidaTelefone() Then
                    Exit Function
                End If
                If Not ValidaReferencia() Then
                    Exit Function
                End If
            Else
                'Pessoa Jurídica
                If Not ValidaPessoaJuridica() Then
                    ' Any client type whose SelectedValue is not 1 is validated as a legal entity,
                    ' and for that type only the CNPJ is checked before the same phone and
                    ' reference grid checks.
                    Exit Function
                End If
                If Not ValidaTelefone() Then
                    Exit Function
                End If
                If Not ValidaReferencia() Then
                    Exit Function
                End If
            End If
            ' Reached only when every check in the chain and every sub-validation for the selected
            ' type has returned True.
            vRetorno = True
        End If
        Return vRetorno
    End Function
	''' <summary>
	''' Checks the individual-person fields on tab 1 in order: CPF, optional birth date, sex, RG,
	''' issuing body, monthly income and marital status, stopping at the first failure.
	''' </summary>
	Public Function ValidaPessoaFisica() As Boolean
        Dim sCPF As String
		Dim vRetorno As Boolean = False
		'Verifica se informou o CPF
		If txtCPF.Text = "" Then
			Me.tabDados.SelectedIndex = 1
			MessageBox.Show("Informe o número do CPF.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Me.txtCPF.Focus()
		Else
			' The CPF is unmasked before its length is checked, so the test counts the characters
			' fDesmascaraCPF returns rather than the masked text typed in.
			sCPF = fDesmascaraCPF(Me.txtCPF.Text)
			' Exactly 11 characters are required; a result of 10 or 12 characters fails with the
			' same message.
			If sCPF.Length <> 11 Then
				MessageBox.Show("Informe o número do CPF corretamente.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Me.tabDados.SelectedIndex = 1
				Me.txtCPF.Focus()
                'Verifica se o tamanho da data de nascimento é diferente de vazio e 10
            ElseIf Me.txtDataNascimento.Text.Length > 0 And Me.txtDataNascimento.Text.Length <> 10 Then
                ' The birth date is optional: an empty field passes both date branches, while a
                ' non-empty value must be exactly 10 characters long and, at that length, must
                ' also pass IsDate.
                Me.tabDados.SelectedIndex = 1
                MessageBox.Show("Informe a data de nascimento.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtDataNascimento.Focus()
                'Verifica a inserção da data de nascimento no IsDate
            ElseIf Me.txtDataNascimento.Text.Length = 10 And Not IsDate(Me.txtDataNascimento.Text) Then
                ' A 10-character value that IsDate rejects lands here, so correct length alone is
                ' not enough.
                Me.tabDados.SelectedIndex = 1
                MessageBox.Show("Informe a data de nascimento.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtDataNascimento.Focus()
            ElseIf Me.cboSexo.Text = "" Then
                'Verifica o sexo inserido
                Me.tabDados.SelectedIndex = 1
                MessageBox.Show("Selecione o sexo do cliente.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.cboSexo.Focus()
            ElseIf Me.txtRG.Text = "" Then
                Me.tabDados.SelectedIndex = 1
                MessageBox.Show("Informe o número do RG (identidade).", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtRG.Focus()
            ElseIf Me.txtOrgaoEmissor.Text = "" Then
                Me.tabDados.SelectedIndex = 1
                MessageBox.Show("Informe o órgão emissor.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtOrgaoEmissor.Focus()
            ElseIf fValidaValor(Me.txtRendaMensal.Text) <= 0 Then
                ' Reached when fValidaValor returns zero or a negative number for the income text,
                ' so a zero income is rejected as well as a missing one.
                Me.tabDados.SelectedIndex = 1
                MessageBox.Show("Informe o valor da renda mensal.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtRendaMensal.Focus()
            ElseIf Me.cboEstadoCivil.Text = "" Then
                Me.tabDados.SelectedIndex = 1
                MessageBox.Show("Selecione um estado civil.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.cboEstadoCivil.Focus()
            Else
                ' Only set after every field in the ElseIf chain has passed.
                vRetorno = True
            End If
        End If
        Return vRetorno
    End Function
	''' <summary>
	''' Checks only the CNPJ for a legal-entity client, using tab 1 like the individual-person
	''' check.
	''' </summary>
	Public Function ValidaPessoaJuridica() As Boolean
        Dim sCNPJ As String
		Dim vRetorno As Boolean = False
		'Verifica se informou o CNPJ
		If Me.txtCNPJ.Text = "" Then
			MessageBox.Show("Informe o número do CNPJ.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Me.tabDados.SelectedIndex = 1
			Me.txtCNPJ.Focus()
		Else
			' Unmasked first, so the length test counts the characters fDesmascaraCNPJ returns;
			' exactly 14 are required.
			sCNPJ = fDesmascaraCNPJ(Me.txtCNPJ.Text)
			If sCNPJ.Length <> 14 Then
				MessageBox.Show("Informe o número do CNPJ corretamente.", "Dados incompleto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Me.tabDados.SelectedIndex = 1
				Me.txtCNPJ.Focus()
			Else
				vRetorno = True
			End If
		End If
        Return vRetorno
    End Function
    ''' <summary>
    ''' Walks every row of the reference grid and requires a name in column 0, a phone in column 1
    ''' and a relationship type in column 2; an empty grid passes.
    ''' </summary>
    Public Function ValidaReferencia() As Boolean

        Dim lQtdReferencia As Short
        Dim lLinha As Short
        Dim stelefone As String
        Dim vRetorno As Boolean = False
        ' The row count comes from the binding manager for the grid's DataSource and DataMember,
        ' which counts the bound list rather than the grid's visible rows, and is narrowed to
        ' Short for the loop index.
        lQtdReferencia = CType(Me.dtgReferencia.BindingContext(Me.dtgReferencia.DataSource, Me.dtgReferencia.DataMember).Count, Short)
        If lQtdReferencia = 0 Then
            'Não Possui Referencia
            vRetorno = True
        Else
            ' Rows are checked from the first, and the first row with a problem is selected in the
            ' grid and reported, ending the whole validation.
            For lLinha = 0 To (lQtdReferencia - 1)
                'Verificar o nome 
                If Not (IsDBNull(dtgReferencia.Item(lLinha, 1))) Then
                    ' The phone is unmasked up front, but name errors in column 0 are still
                    ' reported before phone errors because of the order of the checks below.
                    stelefone = fDesmascaraTelefone(Trim(dtgReferencia.Item(lLinha, 1)))
                Else
                    stelefone = ""
                End If
                ' Null and blank names are tested separately because Trim is applied to the cell
                ' value, so the null case is handled first.
                If IsDBNull(dtgReferencia.Item(lLinha, 0)) Then
                    Me.tabDados.SelectedIndex = 3
                    ' Selecting the offending row before showing the message leaves the grid
                    ' positioned on it once the message is closed.
                    Me.dtgReferencia.CurrentRowIndex = lLinha
                    Me.dtgReferencia.Focus()
                    MessageBox.Show("Informe o nome da referência.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Function
                End If
                If Trim(dtgReferencia.Item(lLinha, 0)) = "" Then
                    Me.tabDados.SelectedIndex = 3
                    Me.dtgReferencia.CurrentRowIndex = lLinha
                    Me.dtgReferencia.Focus()
                    MessageBox.Show("Informe o nome da referência.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Function
                End If
                ' Unlike the phone grid, a reference must have a phone: a null cell was mapped to
                ' an empty string above and is rejected here.
                If stelefone = "" Then
                    Me.tabDados.SelectedIndex = 3
                    Me.dtgReferencia.CurrentRowIndex = lLinha
                    Me.dtgReferencia.Focus()
                    MessageBox.Show("Informe o telefone da referencia.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Function
                End If
                ' The limit is on the unmasked length, so a result of 11 characters passes and 12
                ' fails; the message shows the unmasked value.
                If stelefone.Length > 11 Then
                    Me.tabDados.SelectedIndex = 3
                    Me.dtgReferencia.CurrentRowIndex = lLinha
                    Me.dtgReferencia.Focus()
                    MessageBox.Show("O telefone " & stelefone & " está passando de 11 números.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Function
                End If
                ' The relationship type in column 2 gets the same null-then-blank pair of checks
                ' as the name.
                If IsDBNull(dtgReferencia.Item(lLinha, 2)) Then
                    Me.tabDados.SelectedIndex = 3
                    Me.dtgReferencia.CurrentRowIndex = lLinha
                    Me.dtgReferencia.Focus()
                    MessageBox.Show("Informe o tipo de relacionamento.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Function
                End If
                If Trim(dtgReferencia.Item(lLinha, 2)) = "" Then
                    Me.tabDados.SelectedIndex = 3
                    Me.dtgReferencia.CurrentRowIndex = lLinha
                    Me.dtgReferencia.Focus()
                    MessageBox.Show("Informe o tipo de relacionamento.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Function
                End If
            Next lLinha
            ' Only reached when the loop finishes without leaving the function, meaning every row
            ' passed.
            vRetorno = True
        End If
        Return vRetorno
    End Function
	''' <summary>
	''' Walks the phone grid on tab 2 and, for each row that has a value in column 0, requires a
	''' non-blank number of at most 11 unmasked characters and a type in column 1; an empty grid
	''' passes.
	''' </summary>
	Public Function ValidaTelefone() As Boolean

        Dim lQtdTelefone As Short
        Dim lLinha As Short
        Dim stelefone As String
        Dim vRetorno As Boolean = False
        'Valida Telefones
        lQtdTelefone = CType(Me.dtgTelefone.BindingContext(Me.dtgTelefone.DataSource, Me.dtgTelefone.DataMember).Count, Short)
        If lQtdTelefone = 0 Then
            'Não Possui Telefone
            vRetorno = True
        Else
            ' Rows whose phone cell is null are skipped entirely, so their type column is not
            ' checked either.
            For lLinha = 0 To (lQtdTelefone - 1)
                'Verificar o Telefone 
                If Not (IsDBNull(dtgTelefone.Item(lLinha, 0))) Then
                    ' The trimmed text is kept in its masked form: it is tested for being blank,
                    ' unmasked only for the length test and shown as typed in the error message.
                    stelefone = Trim(dtgTelefone.Item(lLinha, 0))
                    'Verificar se foi informado
                    If stelefone = "" Then
                        tabDados.SelectedIndex = 2
                        dtgTelefone.CurrentRowIndex = lLinha
                        dtgTelefone.Focus()
                        MessageBox.Show("Informe o número do telefone!", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Function
                    End If
                    'Verificar o Tamanho do Telefone
                    If fDesmascaraTelefone(stelefone).Length > 11 Then
                        ' Triggered when fDesmascaraTelefone returns more than 11 characters; 11
                        ' passes.
                        Me.tabDados.SelectedIndex = 2
                        Me.dtgTelefone.CurrentRowIndex = lLinha
                        Me.dtgTelefone.Focus()
                        MessageBox.Show("O telefone " & stelefone & " está passando de 11 números.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Function
                    End If
                    'Verificar o Tipo
                    If IsDBNull(dtgTelefone.Item(lLinha, 1)) Then
                        ' The phone type is checked for null first and then for blank, since Trim
                        ' is applied to the cell value in the next test.
                        Me.tabDados.SelectedIndex = 2
                        Me.dtgTelefone.CurrentRowIndex = lLinha
                        Me.dtgTelefone.Focus()
                        MessageBox.Show("Selecione o tipo do telefone.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Function
                    End If
                    If Trim(dtgTelefone.Item(lLinha, 1)) = "" Then
                        Me.tabDados.SelectedIndex = 2
                        Me.dtgTelefone.CurrentRowIndex = lLinha
                        Me.dtgTelefone.Focus()
                        MessageBox.Show("Selecione o tipo do telefone.", "Dados Inconsistente!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Function
                    End If
                End If
            Next lLinha
            ' Every row with a phone has passed once the loop completes.
            vRetorno = True
        End If
        Return vRetorno
    End Function
    ''' <summary>
    ''' Puts the form into edit mode for the record on screen, setting lOpcao to 2 and opening the
    ''' data groups while keeping the code field locked.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAlterar.Click
        'Prepara a tela para Alteração de Dados
        'Seta a variavel de Opção para alteração
        lOpcao = 2
        ' All buttons are turned off first and only those that edit mode needs are turned back on
        ' below; Alterar stays visible but disabled so it cannot be pressed again.
        DesativaBotoes()
        'Ativa o botao de cancelar
        btnAlterar.Visible = True
        btnAlterar.Enabled = False
        btnOk.Visible = True
        btnCancelar.Visible = True
        grpDados1.Enabled = True
        grpDados2.Enabled = True
        ' The code identifies the record being changed, so it stays read-only during an edit.
        txtCodigo.Enabled = False
        ' The last-change date is stamped with today's date as soon as editing starts, before
        ' anything is saved.
        txtDataUltimaAlteracao.Text = Today.ToShortDateString
        'Posiciona no nome
        txtNome.Focus()
    End Sub
    ''' <summary>
    ''' Steps to the previous client; when LocalizarAnterior returns False the form stays on the
    ''' current record.
    ''' </summary>
    Private Sub btnAnterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAnterior.Click
        'Localiza o Registro Anterior
        If Pessoa.LocalizarAnterior Then
            'Atualiza Dados conforme ID Retornado
            AtualizaTela()
        Else
            ' Focus goes to the next-record button because moving further back is not possible.
            MsgBox("Início de Arquivo.", MsgBoxStyle.Information, "Atenção!")
            btnProximo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Abandons an edit or insert by clearing the form, resetting lOpcao to 0 and reloading the
    ''' client whose code is held in lCodigo.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancelar.Click
        ' The screen is cleared before the reload so no typed values remain if the lookup finds
        ' nothing.
        LimpaTela()
        'Seta a variavel de Opção
        lOpcao = 0
        'Localiza os Dados do Ultimo registro Acessado
        If Pessoa.LocalizarCodigo(lCodigo) Then
            'Apresenta os dados do Registro
            AtualizaTela()
            'Ativa os botões de Acesso/Operação
            AtivaBotoes()
            'Posiciona o Focus no Botão Alterar
            btnAlterar.Focus()
        Else
            'Cliente Informado Não Existe
            DesativaBotoes()
            ' With no record to show, only Novo and Sair are turned back on after DesativaBotoes,
            ' leaving inserting a client or leaving as the only choices.
            BtnNovo.Enabled = True
            btnSair.Enabled = True
            'Posiciona em Novo
            BtnNovo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Deletes the client shown after a confirmation whose default button is No, removing the
    ''' person first and then its type record, address, phones and references.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExcluir.Click
        'Verifica se Há Dados
        If Me.txtCodigo.Text <> "" Then
            'Solicita Confirmação
            If MsgBox("Deseja Realmente Excluir Este Registro?", vbQuestion + vbYesNo + vbDefaultButton2, "Exclusão de Registro!") = vbYes Then
                'Excluir a pessoa
                If Pessoa.Excluir(CInt(txtCodigo.Text)) Then
                    'Tipo da pessoa
                    If lTipoPessoa = 1 Then
                        'Excluir Pessoa Física
                        If Not PessoaFisica.Excluir(CInt(txtCodigo.Text)) Then
                            ' The type record is chosen by lTipoPessoa, 1 for an individual and
                            ' any other value for a legal entity. A failure in this or any later
                            ' step only shows a message: the remaining deletions still run and the
                            ' person already removed is not put back.
                            MessageBox.Show("Erro ao excluir pessoa física.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        'Excluir Pessoa Jurídica
                        If Not PessoaJuridica.Excluir(CInt(txtCodigo.Text)) Then
                            MessageBox.Show("Erro ao excluir pessoa jurídica.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                    'Excluir o endereco
                    If Not Endereco.Excluir(CInt(txtCodigo.Text)) Then
                        MessageBox.Show("Erro ao excluir o endereço.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    ' Phones and references are deleted only when their counts are above zero, so
                    ' a client without them does not go through those Excluir calls.
                    If Telefone.QuantidadeTelefone(CInt(txtCodigo.Text)) > 0 Then
                        'Excluir telefone
                        If Not Telefone.Excluir(CInt(txtCodigo.Text)) Then
                            MessageBox.Show("Erro ao excluir telefone.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                    If Referencia.QuantidadeReferencia(CInt(txtCodigo.Text)) > 0 Then
                        'Excluindo a referencia.
                        If Not Referencia.Excluir(CInt(txtCodigo.Text)) Then
                            MessageBox.Show("Erro ao excluir referência.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                    LimpaTela()
                    ' After a deletion the form moves to the last client; if none remains, only
                    ' Novo and Sair are enabled.
                    If Pessoa.LocalizarUltimo Then
                        AtualizaTela()
                    Else
                        DesativaBotoes()
                        BtnNovo.Enabled = True
                        btnSair.Enabled = True
                        BtnNovo.Focus()
                    End If
                Else
                    MsgBox("Não foi possivel excluir este registro!", MsgBoxStyle.Information, "Erro de Verificação!")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prepares the form for a new client: clears the screen, calls Inclui, opens the data groups
    ''' and rebinds the phone and reference grids.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnNovo.Click
        'Prepara a Tela para uma Inclusão
        LimpaTela()
        'Seta a variavel de Opção para incluir
        Inclui()
        ' The grids are loaded using the number in txtCodigo, which CInt converts, so that field
        ' must hold a numeric value once LimpaTela and Inclui have run.
        grpDados1.Enabled = True
        grpDados2.Enabled = True
        'Mostra o grid de telefone e referência
        Call AtualizaDataGridTelefone(CInt(Me.txtCodigo.Text))
        Call AtualizaDataGridReferencia(CInt(Me.txtCodigo.Text))
        'Posiciona o Focus no Nome
        txtNome.Focus()
    End Sub
End Class
