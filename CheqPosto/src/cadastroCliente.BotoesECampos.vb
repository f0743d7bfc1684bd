' Handles the buttons and fields of the customer register form: saving an insert or an edit,
' moving through records, and moving between fields from the keyboard. The form-level lOpcao
' decides what Ok does and whether the duplicate checks run: 1 makes Ok call the Incluir methods,
' 2 calls the Alterar methods, and 0 means no save is pending. Pessoa is written first, then
' Endereco, then the PessoaFisica or PessoaJuridica row, then phones and references. Every record
' the form shows comes from a Pessoa.Localizar* call followed by AtualizaTela. CEP, CPF, CNPJ and
' birth date fields have their mask removed on Enter and put back on Leave, so the user types only
' the raw characters.
Imports CheqPostoRN
Imports CadastroDLL
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class cadastroCliente
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Ok runs only when ValidaCampos accepts the screen. AtivaBotoes is called before anything is
    ''' written, and the insert failure branch undoes it with DesativaBotoes. Once the Pessoa write
    ''' succeeds, a failed dependent write only shows a message. The remaining writes still run and
    ''' nothing is rolled back, so a customer can be left without an address or a type row.
    ''' </summary>
    Private Sub btnOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk.Click
        Try
            If ValidaCampos() = True Then
                AtivaBotoes()
                ' In insert mode the Pessoa row must exist before its dependent rows, so every
                ' other write is nested inside a successful Pessoa.Incluir.
                If lOpcao = 1 Then
                    AtualizaTabela()
                    ' lCodigo is read from txtCodigo only after the insert succeeds; it is the key
                    ' that Finally uses to reload the record. CInt throws on non-numeric text, and
                    ' Catch handles that.
                    If Pessoa.Incluir Then
                        'pega o codigo para pegar o endereco para incluir
                        lCodigo = CInt(txtCodigo.Text)

                        'incluir na tabela ENDERECO
                        If Not Endereco.Incluir Then
                            MessageBox.Show("Erro ao incluir o endereço.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If

                        'incluir na tabela PESSOAFISICA OU PESSOAJURIRIDICA
                        If Pessoa.Tipo = 1 Then
                            If Not PessoaFisica.Incluir Then
                                MessageBox.Show("Erro ao incluir pessoa física.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Else
                            If Not PessoaJuridica.Incluir Then
                                MessageBox.Show("Erro ao incluir pessoa juridica.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        End If

                        'incluir na tabela TELEFONE
                        GravaTelefone()

                        'incluir na tabela de referencia
                        GravaReferencia()


                    Else
                        ' When the main insert fails, nothing dependent is attempted.
                        MsgBox("Não foi possível incluir este registro!", MsgBoxStyle.Information, "Erro de Verificação!")
                        ' The insert stays open with what was typed, as after a failed validation.
                        DesativaBotoes()
                        ' Exit Sub leaves lOpcao at 1, so Finally skips the reload and the user
                        ' can correct the data and press Ok again, or cancel.
                        btnOk.Visible = True
                        btnCancelar.Visible = True
                        Exit Sub
                    End If
                ElseIf lOpcao = 2 Then
                    ' In edit mode lCodigo already holds the key of the record on screen, and it
                    ' is passed to every Alterar and Excluir that needs it.
                    AtualizaTabela()
                    If Pessoa.Alterar(lCodigo) Then
                        'alterar na tabela ENDERECO
                        If lOrdemEndereco = 0 Then
                            If Not Endereco.Incluir Then
                                MessageBox.Show("Erro ao incluir o endereço.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Else
                            If Not Endereco.Alterar(lCodigo, lOrdemEndereco) Then
                                MessageBox.Show("Erro ao alterar endereço.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        End If

                        'alterar ou incluir pessoafisica ou pessoajuridica
                        If lTipoPessoa = Pessoa.Tipo Then
                            If Pessoa.Tipo = 1 Then
                                If Not PessoaFisica.Alterar(Pessoa.Codigo) Then
                                    MessageBox.Show("Erro ao alterar pessoa física.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Else
                                If Not PessoaJuridica.Alterar(Pessoa.Codigo) Then
                                    MessageBox.Show("Erro ao alterar pessoa juridica.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            End If
                        Else 'pessoa fisica passou a ser juridica e vice-versa
                            ' Example: a record stored as 1 and saved with type 2 runs
                            ' PessoaFisica.Excluir and then PessoaJuridica.Incluir. Any earlier
                            ' value other than 1 is treated as juridical.
                            If lTipoPessoa = 1 Then 'Pessoa Anterior Fisica
                                If Not PessoaFisica.Excluir(Pessoa.Codigo) Then
                                    MessageBox.Show("Erro ao excluir pessoa física.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                                If Not PessoaJuridica.Incluir Then
                                    MessageBox.Show("Erro ao incluir pessoa juridica.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Else
                                If Not PessoaJuridica.Excluir(Pessoa.Codigo) Then
                                    MessageBox.Show("Erro ao excluir pessoa jurídica.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                                If Not PessoaFisica.Incluir Then
                                    MessageBox.Show("Erro ao incluir pessoa física.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            End If
                        End If

                        'alterar ou incluir telefone
                        GravaTelefone()

                        'alterar ou incluir referencia
                        GravaReferencia()

                    Else
                        ' A failed edit does not return early. lOpcao is still reset to 0 below,
                        ' so Finally reloads the stored record and the typed changes are lost from
                        ' the screen.
                        MessageBox.Show("Não foi possível alterar este registro!", "Erro de Verificação!", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    End If
                End If
                ' Resetting lOpcao to 0 is what lets Finally reload the saved record. If
                ' validation or the customer's insert fails, or an exception is raised first, this
                ' line is skipped, so the form stays in its insert or edit mode with the typed data
                ' still on screen.
                lOpcao = 0
            End If

        Catch ex As Exception
            ' ErrorToString with no argument gives the message of the current error. Exit Sub here
            ' still runs Finally, which reloads only if lOpcao already reached 0.
            MessageBox.Show(ErrorToString, "Erro ao Gravar Dados", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Finally also runs when ValidaCampos fails. lOpcao is still nonzero then, so the
            ' typed data stays on screen.
            If lOpcao = 0 Then
                If Pessoa.LocalizarCodigo(lCodigo) Then
                    AtualizaTela()
                    BtnNovo.Focus()
                Else
                    ' If the saved key can't be found again, the screen is cleared rather than
                    ' left showing data that no longer matches a stored record.
                    LimpaTela()
                    MessageBox.Show("Não foi possível localizar este registro!", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the person search modally and reads the chosen key back from the shared g_string. An
    ''' empty g_string means nothing was chosen and the screen is left unchanged.
    ''' </summary>
    Private Sub btnPesquisa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPesquisa.Click

        Dim Pesquisa As CheqPosto.consulta_pessoa = New CheqPosto.consulta_pessoa

        Pesquisa.ShowDialog()
        Pesquisa.Dispose()

        If Len(g_string) > 0 Then
            ' Val returns 0 for text that doesn't start with a number. lCodigo is overwritten
            ' before the lookup, so it changes even when LocalizarCodigo then fails and the old
            ' record stays displayed.
            lCodigo = Val(RetiraGString(1))

            If Pessoa.LocalizarCodigo(lCodigo) Then
                AtualizaTela()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The Localizar* calls move the Pessoa position and AtualizaTela copies it onto the screen.
    ''' Focus then goes to the button that is useful next, so repeated Enter presses keep browsing.
    ''' </summary>
    Private Sub btnPrimeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrimeiro.Click

        If Pessoa.LocalizarPrimeiro Then
            AtualizaTela()
            btnProximo.Focus()
        Else
            MsgBox("Não há registro.", MsgBoxStyle.Information, "Erro de Verificação!")
            Exit Sub
        End If

    End Sub

    Private Sub btnProximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnProximo.Click

        ' At the end of the data the screen keeps the last record shown, and focus moves to
        ' btnAnterior so browsing can go back.
        If Pessoa.LocalizarProximo Then
            AtualizaTela()
        Else
            MsgBox("Fim de Arquivo.", MsgBoxStyle.Information, "Atenção!")
            btnAnterior.Focus()
        End If

    End Sub

    Private Sub btnSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnUltimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnUltimo.Click
        ' Same flow as btnPrimeiro, starting from the other end. Focus is placed on btnAnterior
        ' because nothing follows the last record.
        If Pessoa.LocalizarUltimo Then
            AtualizaTela()
            btnAnterior.Focus()
        Else
            MsgBox("Não há registro.", MsgBoxStyle.Information, "Erro de Verificação!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every KeyPress handler follows this pattern. Enter (13) moves focus to the next control in a
    ''' fixed chain and is zeroed, and a zero code sets Handled so the key is swallowed. Other keys
    ''' pass through unless a filter has zeroed the code first. This chain runs txtCondicao,
    ''' cboAprovado, txtPrazo, txtLimiteCredito, then the CPF or CNPJ tab.
    ''' </summary>
    Private Sub cboAprovado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboAprovado.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtPrazo.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' In the physical person chain, the marital status combo leads to txtTrabalho, then
    ''' txtProfissao and txtTipoResidencia, before the phone tab.
    ''' </summary>
    Private Sub cboEstadoCivil_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboEstadoCivil.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtTrabalho.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSexo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSexo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtRG.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in the customer type combo jumps to btnOk.
    ''' </summary>
    Private Sub cboTipoCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTipoCliente.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            btnOk.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leave fires however focus departs. The selected type is passed to PosicionaGroupBoxPessoa,
    ''' and focus is then sent on to txtCondicao.
    ''' </summary>
    Private Sub cboTipoCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipoCliente.Leave
        PosicionaGroupBoxPessoa(cboTipoCliente.SelectedValue)
        txtCondicao.Focus()
    End Sub

    Private Sub txtBairro_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBairro.Enter
        ' Selecting the whole text on entry lets typing replace the previous value.
        txtBairro.SelectionLength = Len(txtBairro.Text)
    End Sub

    Private Sub txtBairro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBairro.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtCidade.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtCEP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCEP.Enter
        ' The CEP is edited unmasked and limited to 8 characters while focused. Leave raises the
        ' limit to 10 again because the masked text is longer.
        txtCEP.Text = fDesmascaraCEP(txtCEP.Text)
        txtCEP.SelectionLength = Len(txtCEP.Text)
        txtCEP.MaxLength = 8
    End Sub

    Private Sub txtCEP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCEP.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtEmail.Focus()
        End If
        ' The digit filter runs after the Enter check. The key is swallowed only if KeyAscii is 0
        ' once ValidaInteiro returns.
        ValidaInteiro(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtCEP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCEP.Leave
        txtCEP.MaxLength = 10
        ' The limit is restored before remasking so the masked value shown afterwards is not
        ' constrained to the raw length.
        txtCEP.Text = fMascaraCEP(txtCEP.Text)

    End Sub

    Private Sub txtCidade_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCidade.Enter
        txtCidade.SelectionLength = Len(txtCidade.Text)
    End Sub

    Private Sub txtCidade_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCidade.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtUF.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtCodigo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCodigo.Enter
        txtCodigo.SelectionLength = Len(txtCodigo.Text)
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            ' The address chain runs txtNome, txtLogradouro, txtBairro, txtCidade, txtUF, txtCEP,
            ' txtEmail and then cboTipoCliente.
            txtNome.Focus()
        End If
        ValidaInteiro(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtCodigo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCodigo.Leave
        ' The duplicate code check applies only in insert mode and only to a non-empty code. It
        ' returns focus but does not clear the value, so Ok can still be pressed and ValidaCampos
        ' is what has to reject it.
        If lOpcao = 1 And txtCodigo.Text <> "" Then
            If Pessoa.LocalizarCodigo(CInt(txtCodigo.Text)) Then
                MsgBox("Já existe cliente cadastrado com este código." & vbLf & vbLf & "Mude o código informado.", MsgBoxStyle.Information, "Duplicidade de Registro!")
                txtCodigo.Focus()
            End If
        End If
    End Sub

    Private Sub txtLogradouro_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLogradouro.Enter
        txtLogradouro.SelectionLength = Len(txtLogradouro.Text)
    End Sub

    Private Sub txtLogradouro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLogradouro.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtBairro.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNome_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNome.Enter
        txtNome.SelectionLength = Len(txtNome.Text)
    End Sub

    Private Sub txtNome_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNome.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtLogradouro.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNome_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNome.Leave
        ' A repeated name is only a warning. No is the default button and keeps the user on the
        ' field, while Yes lets the insert continue with the same name.
        If lOpcao = 1 And txtNome.Text <> "" Then
            If Pessoa.LocalizarNome(txtNome.Text) Then
                If MsgBox("Existe outro cliente cadastrado com o mesmo nome." & vbLf & vbLf & "Deseja cadastrar assim mesmo?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Duplicidade de Registro!") = MsgBoxResult.No Then
                    txtNome.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtUF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUF.Enter
        txtUF.SelectionLength = Len(txtUF.Text)
    End Sub

    Private Sub txtUF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtUF.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtCEP.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            cboTipoCliente.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDataNascimento_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataNascimento.Enter
        ' The date is unmasked on entry and its first 4 characters are selected, so typing
        ' overwrites that part first.
        txtDataNascimento.Text = fDesmascaraData(txtDataNascimento.Text)
        txtDataNascimento.SelectionStart = 0
        txtDataNascimento.SelectionLength = 4
    End Sub

    Private Sub txtDataNascimento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDataNascimento.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            cboSexo.Focus()
        End If

        ValidaInteiro(KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDataNascimento_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataNascimento.Leave
        ' The mask is reapplied on every exit, whatever was typed.
        txtDataNascimento.Text = fMascaraData(txtDataNascimento.Text)
    End Sub

    Private Sub txtDataCadastro_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataCadastro.GotFocus
        ' The registration date cannot keep focus. It is skipped to CPF for type 1, to CNPJ for
        ' type 2, and back to cboTipoCliente when no type is selected.
        If cboTipoCliente.SelectedValue = 1 Then  ' fisica
            txtCPF.Focus()
        ElseIf cboTipoCliente.SelectedValue = 2 Then    'juridica
            txtCNPJ.Focus()
        Else
            cboTipoCliente.Focus()
        End If

    End Sub

    Private Sub txtDataUltimaAlteracao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataUltimaAlteracao.GotFocus
        ' Same redirect as txtDataCadastro, so the last change date is also never left with focus.
        If cboTipoCliente.SelectedValue = 1 Then    'fisica
            txtCPF.Focus()
        ElseIf cboTipoCliente.SelectedValue = 2 Then    'juridica
            txtCNPJ.Focus()
        Else
            cboTipoCliente.Focus()
        End If
    End Sub

    Private Sub txtCPF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCPF.Enter
        ' The CPF is edited as raw digits with everything selected; Leave puts the mask back.
        txtCPF.Text = fDesmascaraCPF(txtCPF.Text)
        txtCPF.SelectionStart = 0
        txtCPF.SelectionLength = txtCPF.Text.Length
    End Sub

    Private Sub txtCPF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCPF.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtDataNascimento.Focus()
        End If
        ValidaInteiro(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCPF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCPF.Leave
        ' The text is remasked first, and both checks below unmask it again. In insert mode an
        ' existing CPF returns focus and skips the digit check.
        txtCPF.Text = fMascaraCPF(txtCPF.Text)
        If lOpcao = 1 And txtCPF.Text <> "" Then
            If PessoaFisica.LocalizarCPF(fDesmascaraCPF(txtCPF.Text)) Then
                MsgBox("Já existe cliente cadastrado com este CPF." & vbLf & vbLf & "Mude o CPF informado.", MsgBoxStyle.Information, "Duplicidade de Registro!")
                txtCPF.Focus()
                Exit Sub
            End If
        End If
        ' The check digits are verified only when exactly 11 digits are present, so shorter or
        ' empty values leave without this check.
        If fDesmascaraCPF(txtCPF.Text).Length = 11 Then
            If Not CalculaDigitoCPF(fDesmascaraCPF(txtCPF.Text)) Then
                txtCPF.Focus()
                Exit Sub
            End If
        End If


    End Sub

    Private Sub txtRG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRG.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtOrgaoEmissor.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtOrgaoEmissor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrgaoEmissor.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtRendaMensal.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


    Private Sub txtRendaMensal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRendaMensal.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            cboEstadoCivil.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRendaMensal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRendaMensal.Leave
        ' Comparing the text with "" is true for any non-empty text. Format applies the current
        ' culture's separators, so 1234.5 is shown as 1,234.50 where the decimal mark is a point.
        If txtRendaMensal.Text > "" Then
            txtRendaMensal.Text = VB6.Format(txtRendaMensal.Text, "###,###,##0.00")
        End If
    End Sub

    Private Sub txtCNPJ_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCNPJ.Enter
        ' The CNPJ is edited as raw digits, mirroring the CPF field.
        txtCNPJ.Text = fDesmascaraCNPJ(txtCNPJ.Text)
        txtCNPJ.SelectionStart = 0
        txtCNPJ.SelectionLength = txtCNPJ.Text.Length
    End Sub

    Private Sub txtCNPJ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCNPJ.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtInscricaoEstadual.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCNPJ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCNPJ.Leave
        ' Same order as the CPF Leave handler: remask, duplicate check in insert mode only, then
        ' check digits when exactly 14 digits are present.
        txtCNPJ.Text = fMascaraCNPJ(txtCNPJ.Text)
        If lOpcao = 1 And txtCNPJ.Text <> "" Then
            If PessoaJuridica.LocalizarCNPJ(fDesmascaraCNPJ(txtCNPJ.Text)) Then
                MsgBox("Já existe cliente cadastrado com este CNPJ." & vbLf & vbLf & "Mude o CNPJ informado.", MsgBoxStyle.Information, "Duplicidade de Registro!")
                txtCNPJ.Focus()
                Exit Sub
            End If
        End If

        If fDesmascaraCNPJ(txtCNPJ.Text).Length = 14 Then
            If Not CalculaDigitoCNPJ(fDesmascaraCNPJ(txtCNPJ.Text)) Then
                txtCNPJ.Focus()
                Exit Sub
            End If
        End If


    End Sub

    ''' <summary>
    ''' In the juridical chain, the state registration field leads to txtRamoAtividade, then
    ''' txtFaturamentoAnual, txtQtdFuncionario and txtProprietario, before the phone tab.
    ''' </summary>
    Private Sub txtInscricaoEstadual_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInscricaoEstadual.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtRamoAtividade.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRamoAtividade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRamoAtividade.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtFaturamentoAnual.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFaturamentoAnual_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaturamentoAnual.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtQtdFuncionario.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFaturamentoAnual_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFaturamentoAnual.Leave
        If txtFaturamentoAnual.Text > "" Then
            ' Unlike the income field, the text goes through fValidaValor before being formatted
            ' with two decimals.
            txtFaturamentoAnual.Text = Format(fValidaValor(txtFaturamentoAnual.Text), "###,###,##0.00")
        End If
    End Sub

    Private Sub txtQtdFuncionario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtdFuncionario.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtProprietario.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtQtdFuncionario_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQtdFuncionario.Leave
        If txtQtdFuncionario.Text > "" Then
            ' The zero-decimal pattern rounds the count to an integer, so 1234 shows as 1,234 with
            ' a comma group separator.
            txtQtdFuncionario.Text = Format(fValidaValor(txtQtdFuncionario.Text), "###,##0")
        End If
    End Sub

    Private Sub txtProprietario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProprietario.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            ' Index 2 is selected first because a control on a tab page that is not shown cannot
            ' receive focus.
            tabDados.SelectedIndex = 2
            dtgTelefone.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCondicao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicao.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            cboAprovado.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAprovado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtPrazo.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPrazo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrazo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtLimiteCredito.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtLimiteCredito_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLimiteCredito.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            ' Enter returns to tab 1 and starts the identity fields. Any type other than 1 goes to
            ' CNPJ, unlike the date GotFocus handlers, which send an unset type to cboTipoCliente.
            tabDados.SelectedIndex = 1

            If cboTipoCliente.SelectedValue = 1 Then    'fisica
                txtCPF.Focus()
            Else
                txtCNPJ.Focus()
            End If
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtTrabalho_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTrabalho.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtProfissao.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtProfissao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProfissao.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            txtTipoResidencia.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


    Private Sub txtTipoResidencia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipoResidencia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            'jogando o foco para o proximo
            KeyAscii = 0
            ' Both the physical and juridical chains end by opening tab 2 and focusing the phone
            ' grid.
            tabDados.SelectedIndex = 2
            dtgTelefone.Focus()
        End If
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


    Private Sub cadastroCliente_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' TeclaEscape receives whether an insert or edit is pending (lOpcao <> 0), together with
        ' the cancel and exit handlers to call.
        TeclaEscape(eventArgs, lOpcao <> 0, AddressOf btnCancelar_Click, AddressOf btnSair_Click)
    End Sub

End Class
