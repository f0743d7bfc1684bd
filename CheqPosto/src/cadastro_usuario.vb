Imports CheqPostoRN
Imports Microsoft.VisualBasic.Compatibility

''' <summary>
''' Keeps the form in one of three modes held in lOpcao: browsing saved users, adding one, or
''' editing one. Navigation buttons copy the cUsuario record onto the controls through AtualTela.
''' Saving goes through ValidaCampos, then AtualTabe, then the matching Usuario write call. After
''' that, the saved record is reloaded by its code.
''' </summary>
Friend Class cadastro_usuario
    Inherits System.Windows.Forms.Form
    '
    ' Module cadastro_usuario
    ' Data: 20/04/2004
    ' Descrição: Modulo responsável pelo cadastro de usuários, onde resalta-se a necessidade de login e senha
    Dim lFlagCadastro As Short
    ''' <summary>
    ''' Holds 0 while browsing, 1 while a new user is being added and 2 while the shown user is
    ''' being edited. The Leave duplicate checks run only when it is 1. The key handler receives
    ''' whether it is nonzero.
    ''' </summary>
    Dim lOpcao As Short
    ''' <summary>
    ''' Holds the code of the record last put on screen or last inserted. Cancel uses it to return
    ''' to that record, and Alterar uses it as the key, since the code box is locked during editing.
    ''' </summary>
    Dim lCodigo As Short
    ''' <summary>
    ''' A single cUsuario instance serves as the current record for every lookup, navigation step,
    ''' insert, update and delete on this form.
    ''' </summary>
    Private Usuario As New cUsuario

    Private Sub AtivaBotoes()
        ' Ativa os botões de acesso a cadastro quando o usuário cancelas uma operação de cadastro

        cmd_novo.Enabled = True
        cmd_excluir.Enabled = True
        cmd_alterar.Enabled = True
        cmd_sair.Enabled = True
        ' Hiding OK and Cancel ends any add or edit mode visually. The navigation frame and the
        ' code box come back for browsing.
        cmd_ok.Visible = False
        cmd_cancelar.Visible = False
        frm_move.Visible = True
        txt_codigo.Enabled = True
    End Sub

    Private Sub PreencheCboNivelAcesso()
        ' Preenche o combo com os diversos niveis de acesso disponiveis a origem

        cbo_nivel_acesso.Items.Clear()

        ' The item data, not the list position, is the stored access level, and the two do not
        ' follow the same order. "Digitação" sits at index 1 but carries 5, so lookups must go
        ' through GetItemData.
        cbo_nivel_acesso.Items.Add(New VB6.ListBoxItem("Desenvolvimento", 1))
        cbo_nivel_acesso.Items.Add(New VB6.ListBoxItem("Digitação      ", 5))
        cbo_nivel_acesso.Items.Add(New VB6.ListBoxItem("Diretoria      ", 2))
        cbo_nivel_acesso.Items.Add(New VB6.ListBoxItem("Gerência       ", 3))
        cbo_nivel_acesso.Items.Add(New VB6.ListBoxItem("Operação       ", 4))
    End Sub

    Private Sub AtualTabe()
        ' Atribui valores digitado ao modulo tabela

        If lOpcao = 1 Then Usuario.Codigo = CShort("" & txt_codigo.Text)
        Usuario.Nome = "" & txt_nome.Text
        ' CDate reads the masked "hh:mm" text. ValidaCampos runs first and rejects any mask still
        ' holding "_", so a half-filled time does not reach here from the OK button.
        Usuario.HoraEntrada = CDate("" & msk_hora_entrada.CtlText)
        Usuario.HoraSaida = CDate("" & msk_hora_saida.CtlText)
        If rbtAtivo.Checked = True Then
            Usuario.Situacao = "A"
        Else
            Usuario.Situacao = "I"
        End If
        'Kriptografa

        Usuario.Senha = "" & Kriptografa(CStr(txt_senha.Text))
        ' SelectedIndex must not be -1 here. ValidaCampos guarantees that before any save.
        Usuario.TipoAcesso = CShort(VB6.GetItemData(cbo_nivel_acesso, cbo_nivel_acesso.SelectedIndex))
    End Sub

    Private Sub AtualTela()
        ' Mostra os dados na tela a partir da tabela
        Dim I As Short

        ' Remembering the code here is what lets Cancel and OK find their way back to the record
        ' being viewed.
        lCodigo = Usuario.Codigo
        txt_codigo.Text = CStr(Usuario.Codigo)
        txt_nome.Text = Usuario.Nome
        msk_hora_entrada.defaultText = VB6.Format(Usuario.HoraEntrada, "hh:mm")
        msk_hora_saida.defaultText = VB6.Format(Usuario.HoraSaida, "hh:mm")
        If Usuario.Situacao = "A" Then
            rbtAtivo.Checked = True
        Else
            rbtInativo.Checked = True
        End If

        ' Selects each entry in turn and stops on the one whose item data matches. For TipoAcesso
        ' 3 the loop stops at index 3, "Gerência". If no item matches, the last entry, "Operação",
        ' stays selected.
        For I = 0 To cbo_nivel_acesso.Items.Count - 1
            cbo_nivel_acesso.SelectedIndex = I
            If VB6.GetItemData(cbo_nivel_acesso, I) = Usuario.TipoAcesso Then
                Exit For
            End If
        Next
        ' descriptografa
        txt_senha.Text = DesKriptografa(CStr(Usuario.Senha))

        ' Locks the data fields so a record being browsed cannot be edited until New or Alter
        ' unlocks the frame.
        frm_dados.Enabled = False
    End Sub

    Private Sub DesativaBotoes()
        ' Desativa todos botões de acesso a menus

        cmd_novo.Enabled = False
        cmd_excluir.Enabled = False
        cmd_alterar.Enabled = False
        cmd_sair.Enabled = False
        frm_move.Visible = False
        cmd_ok.Visible = False
        cmd_cancelar.Visible = False
    End Sub

    Private Sub Finaliza()
        ' Clears the shared flag that marks this form as open. It runs from the Closed handler.
        gFormAberto = False
    End Sub

    Private Sub Inclui()
        ' Inicia um processo de inclusão de novo Usuario

        lOpcao = 1

        DesativaBotoes()

        cmd_novo.Enabled = False
        cmd_ok.Visible = True
        cmd_cancelar.Visible = True

        ' Suggests the next free code, which is the last record's code plus one. If the last code
        ' is 7, the box gets 8. With an empty table the lookup fails and the default 1 remains.
        txt_codigo.Text = "1"
        If (Usuario.LocalizarUltimo = True) Then
            txt_codigo.Text = CStr(Usuario.Codigo + 1)
        End If
    End Sub

    Private Sub cbo_nivel_acesso_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_nivel_acesso.Enter

        ' Sends CB_SHOWDROPDOWN with a nonzero wParam, so the list opens as soon as the combo
        ' gains focus.
        SendMessageLong(cbo_nivel_acesso.Handle.ToInt32, CB_SHOWDROPDOWN, -1, 0)

    End Sub

    Private Sub cbo_nivel_acesso_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbo_nivel_acesso.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter moves focus along the form's field order instead of being typed. A zero KeyAscii
        ' is then marked Handled, so the control never receives the key.
        If KeyAscii = 13 Then
            KeyAscii = 0
            txt_senha.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmd_alterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_alterar.Click

        ' Edit mode keeps the current code fixed. Because the code box is disabled below, the
        ' record is saved back under lCodigo.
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
        'Leva o usuário ao usuário Anterior ao atual
        If (Usuario.LocalizarAnterior = True) Then
            AtualTela()
        Else
            ' Runs when there is no record before the current one. Focus moves to Next, the only
            ' direction still available.
            MsgBox("Início de Arquivo.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Atenção!")
            cmd_proximo.Focus()
        End If
    End Sub

    Private Sub cmd_cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_cancelar.Click

        ' The screen is cleared and the mode reset before the lookup, so an unsaved entry is
        ' discarded even when the previous record can no longer be found.
        LimpaTela()
        lOpcao = 0

        'Limpa o usuário atual da tela e carrega o usuário corrente
        If (Usuario.LocalizarCodigo(lCodigo) = True) Then
            AtualTela()
            AtivaBotoes()
            cmd_alterar.Focus()
        Else
            'Se não, desativa todos os botões com exceção de novo
            DesativaBotoes()

            ' Without a record to return to, only New and Exit stay usable, which is the same
            ' state the constructor sets up for an empty table.
            cmd_novo.Enabled = True
            cmd_sair.Enabled = True
            cmd_novo.Focus()
        End If
    End Sub

    Private Sub LimpaTela()
        'Limpa a tela de usuário

        txt_codigo.Text = ""
        txt_nome.Text = ""
        ' Puts the mask placeholder back. ValidaCampos treats any "_" in the digit positions as a
        ' missing time.
        msk_hora_entrada.defaultText = "__:__"
        msk_hora_saida.defaultText = "__:__"
        rbtAtivo.Checked = True
        cbo_nivel_acesso.SelectedIndex = -1
        txt_senha.Text = ""

    End Sub

    Private Sub cmd_excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_excluir.Click

        ' Pede confirmação antes de excluir
        If Val(txt_codigo.Text) > 0 Then
            If MsgBox("Deseja Realmente Excluir Este Registro?", MsgBoxStyle.ApplicationModal + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exclusão de Registro!") = MsgBoxResult.Yes Then
                If (Usuario.Excluir(CShort(txt_codigo.Text)) = (True)) Then


                    ' Limpa a tela para mostrar os dados restantes
                    LimpaTela()

                    ' After a delete, the screen moves to the last remaining record. If the table
                    ' is now empty, only New and Exit remain enabled.
                    If (Usuario.LocalizarUltimo = True) Then
                        AtualTela()
                    Else
                        DesativaBotoes()

                        cmd_novo.Enabled = True
                        cmd_sair.Enabled = True
                        cmd_novo.Focus()
                    End If
                Else
                    MsgBox("Não foi possivel excluir este registro!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Erro de Verificação!")
                End If
            End If
        End If
    End Sub

    Private Sub cmd_novo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_novo.Click
        Call LimpaTela()
        Call Inclui()
        frm_dados.Enabled = True
        txt_nome.Focus()
    End Sub

    Private Sub cmd_ok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ok.Click

        ' A runtime error anywhere below only shows its message; the form state stays as it was at
        ' that point. One example is CShort on a code above 32767.
        On Error GoTo LocalErr

        ' ValidaCampos returns -1 only when every field passes. Otherwise the function keeps its
        ' default value of 0, and nothing is saved.
        If (ValidaCampos <> 0) Then

            AtivaBotoes()

            If lOpcao = 1 Then
                AtualTabe()
                If Usuario.Incluir = True Then
                    ' lCodigo moves to the new code only after a successful insert. On failure it
                    ' keeps the previous code, so the reload below shows the record that was on
                    ' screen before.
                    lCodigo = CShort(Val(txt_codigo.Text))
                Else
                    MsgBox("Não foi possível incluir este registro!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
                End If
            ElseIf lOpcao = 2 Then
                AtualTabe()
                If (Usuario.Alterar(lCodigo) = False) Then
                    MsgBox("Não foi possível alterar este registro!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
                End If
            End If

            ' Resetting the mode before the reload puts the form back into browsing whether the
            ' write succeeded or not.
            lOpcao = 0

            If (Usuario.LocalizarCodigo(lCodigo) = True) Then
                'Mostra os dados no form.
                Call AtualTela()
            End If

            cmd_novo.Focus()
        End If
        Exit Sub
LocalErr:
        MsgBox(ErrorToString())
    End Sub

    ''' <summary>
    ''' Checks the fields in screen order and stops at the first problem, showing one message and
    ''' focusing that field.
    ''' </summary>
    Public Function ValidaCampos() As Short

        If Val(txt_codigo.Text) <= 0 Then
            MsgBox("Informe o código do usuário.", CType(MsgBoxStyle.Information + MsgBoxStyle.OKOnly, MsgBoxStyle), "Atenção!")
            txt_codigo.Focus()
        ElseIf txt_nome.Text = "" Then
            MsgBox("Informe o nome do usuário.", CType(MsgBoxStyle.Information + MsgBoxStyle.OKOnly, MsgBoxStyle), "Atenção!")
            txt_nome.Focus()
        ElseIf Mid(msk_hora_entrada.defaultText, 1, 1) = "_" Or Mid(msk_hora_entrada.defaultText, 2, 1) = "_" Or _
      Mid(msk_hora_entrada.defaultText, 4, 1) = "_" Or Mid(msk_hora_entrada.defaultText, 5, 1) = "_" Then
            MsgBox("Informe a hora de entrada corretamento." + vbLf + "Exemplo 08:00", CType(MsgBoxStyle.Information + MsgBoxStyle.OKOnly, MsgBoxStyle), "Atenção!")
            msk_hora_entrada.Focus()
        ElseIf Mid(msk_hora_saida.defaultText, 1, 1) = "_" Or Mid(msk_hora_saida.defaultText, 2, 1) = "_" Or _
      Mid(msk_hora_saida.defaultText, 4, 1) = "_" Or Mid(msk_hora_saida.defaultText, 5, 1) = "_" Then
            MsgBox("Informe a hora de saida corretamento." + vbLf + "Exemplo 18:00", CType(MsgBoxStyle.Information + MsgBoxStyle.OKOnly, MsgBoxStyle), "Atenção!")
            msk_hora_saida.Focus()
        ElseIf cbo_nivel_acesso.SelectedIndex = -1 Then
            MsgBox("Selecione o nível de acesso.", CType(MsgBoxStyle.Information + MsgBoxStyle.OKOnly, MsgBoxStyle), "Atenção!")
            cbo_nivel_acesso.Focus()
        ElseIf txt_senha.Text = "" Then
            MsgBox("Informe a senha do usuário.", CType(MsgBoxStyle.Information + MsgBoxStyle.OKOnly, MsgBoxStyle), "Atenção!")
            txt_senha.Focus()
        Else
            ValidaCampos = -1
        End If
    End Function

    Private Sub cmd_primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_primeiro.Click

        ' Jumps to the first stored record. It reports when the table is empty.
        If (Usuario.LocalizarPrimeiro = True) Then
            'Mostra o primeiro registro
            Call AtualTela()

            cmd_proximo.Focus()
        Else
            MsgBox("Não há registro.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
        End If
    End Sub

    Private Sub cmd_proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_proximo.Click

        ' Steps forward from the record Usuario currently holds. At the end, focus goes to the
        ' Previous button.
        If (Usuario.LocalizarProximo = True) Then
            Call AtualTela()
        Else
            MsgBox("Fim de Arquivo.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Atenção!")
            cmd_anterior.Focus()
        End If
    End Sub

    Private Sub cmd_sair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_sair.Click
        Me.Close()
    End Sub

    Private Sub cmd_ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ultimo.Click

        If (Usuario.LocalizarUltimo = True) Then
            Call AtualTela()
            cmd_anterior.Focus()
        Else
            MsgBox("Não há registro.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Erro de Verificação!")
        End If
    End Sub

    Private Sub cadastro_usuario_Deactivate(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate

        ' Sets the flag that the constructor reads. It is only cleared in the constructor's second
        ' branch.
        lFlagCadastro = 1
    End Sub

    Public Sub New()
        MyBase.New()
        Call InitializeComponent()
        ' The combo must be filled before the constructor's AtualTela call, because that call
        ' selects an access level from the combo's items.
        Cursor.Current = Cursors.Arrow
        CentraForm(Me)

        'Carrega o combo de Niveis
        Call PreencheCboNivelAcesso()

        If lFlagCadastro = 0 Then
            'Desabilita todos os botões, com exceção do botão de Novo
            'e carrega o último usuario
            DesativaBotoes()

            ' Opens on the last stored user with every button enabled. With an empty table, only
            ' New and Exit are usable.
            If (Usuario.LocalizarUltimo = True) Then
                Call AtualTela()
                Call AtivaBotoes()
            Else
                'Se a tabela estiver vazia
                cmd_novo.Enabled = True
                cmd_sair.Enabled = True
            End If

            cmd_novo.Focus()
        Else
            lFlagCadastro = 0
        End If
        ' The key handler is attached by AddHandler because its declaration has no Handles clause.
        AddHandler MyBase.KeyDown, AddressOf cadastro_usuario_KeyDown
    End Sub

    Private Sub cadastro_usuario_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        Call Finaliza()
    End Sub

    Private Sub msk_hora_entrada_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSMask.MaskEdBoxEvents_KeyPressEvent) Handles msk_hora_entrada.KeyPressEvent

        If eventArgs.keyAscii = 13 Then
            ' Zeroing keyAscii drops the Enter key from the mask, and focus moves on to the exit
            ' time.
            eventArgs.keyAscii = 0
            msk_hora_saida.Focus()
        End If

    End Sub

    Private Sub msk_hora_saida_KeyPressEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSMask.MaskEdBoxEvents_KeyPressEvent) Handles msk_hora_saida.KeyPressEvent

        If eventArgs.keyAscii = 13 Then
            eventArgs.keyAscii = 0
            rbtAtivo.Focus()
        End If

    End Sub

    Private Sub txt_codigo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_codigo.Enter

        txt_codigo.SelectionStart = 0

        ' Selecting the whole code on entry lets a new number replace it without deleting the old
        ' one first.
        txt_codigo.SelectionLength = Len(txt_codigo.Text) 'seleciona todo o texto digitado
    End Sub

    Private Sub txt_codigo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_codigo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            txt_nome.Focus()
        End If

        ' Runs after the Enter check. If the result leaves KeyAscii at 0, the key is discarded
        ' below.
        Call ValidaInteiro(KeyAscii)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_codigo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_codigo.Leave

        'Checa se há duplicidade no campo pelo evento

        If lOpcao = 1 And txt_codigo.Text <> "" Then
            If (Usuario.LocalizarCodigo(CShort(txt_codigo.Text)) = True) Then
                MsgBox("Já usuário cadastrado com este código." + vbLf + vbLf + "Mude o código informado.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Duplicidade de Registro!")
                txt_codigo.Focus()
            End If
        End If
    End Sub

    Private Sub txt_nome_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_nome.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            msk_hora_entrada.Focus()
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_nome_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_nome.Leave

        'Checa se há duplicidade no campo pelo evento

        If lOpcao = 1 And txt_nome.Text <> "" Then
            If (Usuario.LocalizarNome(txt_nome.Text) = True) Then
                ' A repeated name is allowed if the user answers Yes. No, the default button,
                ' sends focus back to the name.
                If MsgBox("Já existe usuário cadastrado com este nome." + vbLf + vbLf + "Deseja cadastrar assim mesmo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Duplicidade de Registro!") = MsgBoxResult.No Then
                    txt_nome.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txt_senha_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_senha.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            ' Enter on the password moves focus to OK, so the whole form can be filled from the
            ' keyboard.
            cmd_ok.Focus()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub rbtAtivo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rbtAtivo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            ' Enter on either status option moves on to the access-level combo, whose Enter
            ' handler opens its list.
            cbo_nivel_acesso.Focus()
        End If
    End Sub

    Private Sub rbtInativo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rbtInativo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            cbo_nivel_acesso.Focus()
        End If
    End Sub

    Private Sub cadastro_usuario_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        ' Passes along whether an add or edit is in progress, together with both the Cancel and
        ' Exit handlers. TeclaEscape can then choose between them for the key.
        TeclaEscape(eventArgs, lOpcao <> 0, AddressOf cmd_cancelar_Click, AddressOf cmd_sair_Click)
    End Sub

End Class
