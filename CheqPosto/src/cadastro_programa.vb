' Maintains the Programas records through a cPrograma business object, with a browse state (lOpcao
' 0), an insert state (1) and an edit state (2) chosen by the toolbar buttons. AtualTela copies
' the object's current record onto the screen and remembers its disk name and code, while
' AtualTabe copies the screen back onto the object just before Incluir or Alterar. Records are
' found again by the disk name held in lNomeDisco, so cancel, save and search end with
' LocalizarCodigo and then AtualTela. AtivaBotoes and DesativaBotoes switch the buttons between
' the browse layout and the editing layout.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class cadastro_programa
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 by the Deactivate handler; the constructor reads it while it still holds its
    ''' default of 0.
    ''' </summary>
    Private lFlagCadastro As Short
    ''' <summary>
    ''' Current mode: 0 browsing, 1 inserting (set by Inclui), 2 editing (set by cmd_alterar_Click);
    ''' AtualTabe, txt_configuravel_Enter and the form's KeyDown handler depend on it.
    ''' </summary>
    Private lOpcao As Short
    ''' <summary>
    ''' Disk name of the record last shown or saved; it is the key passed to LocalizarCodigo and
    ''' Alterar, and an empty value blocks deletion.
    ''' </summary>
    Private lNomeDisco As String
    ''' <summary>
    ''' Code of the shown record, or the value from ProximoCodigo during an insert; AtualTabe writes
    ''' it to the object only when inserting.
    ''' </summary>
    Private lCodigo As Short
    Dim Programa As New CheqPostoRN.cPrograma

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow

        Dim Form As System.Windows.Forms.Form
        Form = Me
        CentraForm(Form)


        PreencheCboTipo()

        ' On construction the flag is still 0, so this branch runs: the last record is shown if
        ' one exists, otherwise only Novo and Sair are left usable so the user can start with an
        ' insert.
        If lFlagCadastro = 0 Then

            DesativaBotoes()
            If Programa.LocalizarUltimo Then
                ' trata como consultor
                AtualTela()
                AtivaBotoes()
            Else
                ' trata como incluir.
                cmd_novo.Enabled = True
                cmd_sair.Enabled = True
            End If
            cmd_novo.Focus()
        Else
            lFlagCadastro = 0

        End If

        ' The form-level key handler is attached here with AddHandler rather than with a Handles
        ' clause.
        AddHandler MyBase.KeyDown, AddressOf cadastro_programa_KeyDown
    End Sub

    ''' <summary>
    ''' Browse layout: all record buttons enabled, the navigation frame shown and OK/Cancel hidden.
    ''' </summary>
    Private Sub AtivaBotoes()
        cmd_novo.Enabled = True
        cmd_alterar.Enabled = True
        cmd_pesquisa.Enabled = True
        cmd_excluir.Enabled = True
        cmd_sair.Enabled = True
        cmd_ok.Visible = False
        cmd_cancelar.Visible = False
        frm_move.Visible = True

    End Sub

    Private Sub AtualTabe()
        ' *******************************************************
        ' * Modulo de atualização da tabela [ Programas ]
        ' *******************************************************
        If lOpcao = 1 Then
            ' Only a new record takes the code reserved by Inclui; on edit the object keeps the
            ' code of the record it loaded.
            Programa.Codigo = lCodigo
        End If
        Programa.NomeparaMenu = txt_menu.Text
        Programa.NomeInterno = txt_interno.Text
        Programa.NomenoDisco = txt_disco.Text
        Programa.Observacao = txt_observacao.Text
        Programa.Tipo = cbo_tipo.Text
        Programa.Configuravel = txt_configuravel.Text

    End Sub

    Private Sub AtualTela()
        ' *******************************************************
        ' * Modulo de atualização dos quadros do cadastro
        ' *******************************************************
        Dim lLoop As Short

        ' These two values are what later saves, cancels and deletes rely on, so each path that
        ' shows a record goes through here.
        lNomeDisco = Programa.NomenoDisco
        lCodigo = Programa.Codigo

        txt_menu.Text = Programa.NomeparaMenu
        txt_interno.Text = Programa.NomeInterno
        txt_disco.Text = Programa.NomenoDisco
        txt_observacao.Text = Programa.Observacao
        ' Selects each item in turn until its text equals the stored type; for Tipo "GR" the loop
        ' stops at index 3.
        For lLoop = 0 To cbo_tipo.Items.Count - 1 Step 1
            cbo_tipo.SelectedIndex = lLoop
            If (cbo_tipo.Text = Programa.Tipo) Then
                Exit For
            End If
        Next
        ' When no item matched, the loop ends with the last item ("RE") selected, so the selection
        ' is cleared instead of showing a wrong type; ValidaCampos will then demand a type before
        ' the next save.
        If cbo_tipo.Text <> Programa.Tipo Then
            cbo_tipo.SelectedIndex = -1
        End If
        txt_configuravel.Text = Programa.Configuravel
        ' Browsing leaves the data frame disabled; cmd_novo_Click and cmd_alterar_Click enable it
        ' again.
        frm_dados.Enabled = False

    End Sub

    ''' <summary>
    ''' Editing layout: disables the buttons and hides the navigation frame and OK/Cancel; callers
    ''' then re-enable just what the new state needs.
    ''' </summary>
    Private Sub DesativaBotoes()
        ' *******************************************************
        ' * Modulo de destavação dos botões do modulo Tabela
        ' *******************************************************
        cmd_novo.Enabled = False
        cmd_alterar.Enabled = False
        cmd_pesquisa.Enabled = False
        cmd_excluir.Enabled = False
        cmd_sair.Enabled = False
        frm_move.Visible = False
        cmd_ok.Visible = False
        cmd_cancelar.Visible = False

    End Sub

    ''' <summary>
    ''' Runs from the Closed handler and clears the global open-form flag.
    ''' </summary>
    Private Sub Finaliza()
        ' *******************************************************
        ' * Modulo de finalização de variaveis de sessão
        ' *******************************************************
        gFormAberto = False
    End Sub

    Private Sub Inclui()
        ' *******************************************************
        ' * Modulo de inclusão do Cadastro tabela
        ' *******************************************************
        lOpcao = 1
        ' The code is fetched here, before the user types, and held in lCodigo until AtualTabe
        ' uses it on OK.
        DesativaBotoes()
        cmd_novo.Enabled = False
        cmd_ok.Visible = True
        cmd_cancelar.Visible = True
        lCodigo = Programa.ProximoCodigo

    End Sub

    Private Sub cbo_tipo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_tipo.Enter

        ' Sends CB_SHOWDROPDOWN with a non-zero wParam so the list opens as soon as the combo gets
        ' focus.
        SendMessageLong(cbo_tipo.Handle.ToInt32, CB_SHOWDROPDOWN, -1, 0)
    End Sub

    Private Sub cbo_tipo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbo_tipo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter (13) moves focus to the next field; zeroing the local copy only flags that the
        ' keystroke is marked handled below, while other keys pass through unchanged.
        If KeyAscii = 13 Then
            KeyAscii = 0
            txt_configuravel.Focus()
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmd_alterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_alterar.Click
        ' Editing keeps lNomeDisco at the old disk name, so Alterar finds the record even if the
        ' user changes txt_disco.
        lOpcao = 2
        DesativaBotoes()
        cmd_alterar.Visible = True
        cmd_alterar.Enabled = False
        cmd_ok.Visible = True
        cmd_cancelar.Visible = True
        frm_dados.Enabled = True
        txt_menu.Focus()

    End Sub

    Private Sub cmd_anterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_anterior.Click

        ' *******************************************************
        ' * Modulo de buscar o registro anterior em relação ao codigo interno. [ Programas ]
        ' *******************************************************
        If Programa.LocalizarAnterior Then
            AtualTela()
        Else
            ' With no earlier record the screen keeps the record already shown and focus moves to
            ' the Next button.
            MsgBox("Início de Arquivo.", MsgBoxStyle.Information, "Atenção!")
            cmd_proximo.Focus()
        End If

    End Sub

    Private Sub cmd_cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_cancelar.Click

        ' Cancelling an insert or an edit discards the typed data and reloads the record shown
        ' before, found by its stored disk name.
        LimpaTela()
        lOpcao = 0
        If Programa.LocalizarCodigo(lNomeDisco) Then
            AtualTela()
            AtivaBotoes()
            cmd_alterar.Focus()
        Else
            ' If that record cannot be found, for example when the table was empty, the form falls
            ' back to the insert-only layout.
            DesativaBotoes()
            cmd_novo.Enabled = True
            cmd_sair.Enabled = True
            cmd_novo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empties every field and clears the combo selection; used before deleting, cancelling or
    ''' starting an insert without reused data.
    ''' </summary>
    Private Sub LimpaTela()
        ' *******************************************************
        ' * Modulo de limpar os dados do quadros do cadastro
        ' *******************************************************

        txt_menu.Text = ""
        txt_interno.Text = ""
        txt_disco.Text = ""
        txt_observacao.Text = ""
        cbo_tipo.SelectedIndex = -1
        txt_configuravel.Text = ""

    End Sub

    Private Sub cmd_excluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_excluir.Click
        ' *******************************************************
        ' * Modulo de exclusao de registro da Tabela [ Programas ]
        ' *******************************************************
        Dim lResp As Short
        ' Nothing is deleted until a record has been shown, saved or picked, because only
        ' AtualTela, cmd_ok_Click and the search set lNomeDisco.
        If Not lNomeDisco = "" Then
            lResp = MsgBox("Deseja Realmente Excluir Este Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Exclusão de Registro!")
            If lResp = MsgBoxResult.Yes Then
                ' Deletes by the disk name in the text box, which AtualTela filled from the shown
                ' record.
                If Programa.Excluir(txt_disco.Text) Then
                    LimpaTela()
                    ' After a delete the last record is shown; if the table is now empty only Novo
                    ' and Sair stay enabled.
                    If Programa.LocalizarUltimo Then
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
        ' *******************************************************
        ' * Modulo de inclusão de registro da Tabela [ Programas ]
        ' *******************************************************

        If MessageBox.Show("Deseja aproveitar os dados?", "Aproveitamento de dados.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            ' Answering No starts from blank fields; Yes keeps the shown record's values as a
            ' template for the new one, and Inclui reserves a fresh code either way.
            LimpaTela()
        End If
        Inclui()

        frm_dados.Enabled = True
        txt_menu.Focus()

    End Sub
    Private Sub cmd_ok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ok.Click

        ' Any runtime error in validation or saving jumps to trataErro, which only shows the error
        ' text; mode and buttons stay as they were at the failing step.
        On Error GoTo trataErro

        ' ValidaCampos returns 0 on failure and True (stored as -1 in a Short) on success, so a
        ' nonzero result passes this test.
        If ValidaCampos() Then
            ' Buttons go back to the browse layout before the save, so they are restored whether
            ' or not the save succeeds.
            AtivaBotoes()

            If lOpcao = 1 Then
                AtualTabe()
                If Programa.Incluir Then
                    ' Only a successful insert makes the new disk name the current key; after a
                    ' failed insert the lookup below brings back the record shown before.
                    lNomeDisco = txt_disco.Text
                Else
                    ' inclui erro não autorizado
                    MsgBox("Não foi possível incluir este registro!", MsgBoxStyle.Information, "Erro de Verificação!")
                End If
            ElseIf lOpcao = 2 Then
                AtualTabe()
                If Programa.Alterar(lNomeDisco) Then
                Else
                    ' altera erro não autorizado
                    MsgBox("Não foi possível alterar este registro!", MsgBoxStyle.Information, "Erro de Verificação!")
                End If
            End If
            lOpcao = 0
            ' Reloads by disk name so the screen reflects what the object holds after the save.
            Programa.LocalizarCodigo(lNomeDisco)
            AtualTela()
            cmd_novo.Focus()

        End If

        Exit Sub

trataErro:
        ' ErrorToString with no argument returns the message of the current error.
        MsgBox(ErrorToString())

    End Sub

    ''' <summary>
    ''' Checks the fields in screen order and stops at the first empty or invalid one, showing a
    ''' message and moving focus there.
    ''' </summary>
    Function ValidaCampos() As Short
        ValidaCampos = 0
        If txt_menu.Text = "" Then
            MsgBox("Informe o nome p/ menu.", MsgBoxStyle.Information, "Atenção!")
            txt_menu.Focus()
            Exit Function
        ElseIf txt_interno.Text = "" Then
            MsgBox("Informe o nome interno.", MsgBoxStyle.Information, "Atenção!")
            txt_interno.Focus()
            Exit Function
        ElseIf txt_disco.Text = "" Then
            MsgBox("Informe o nome em disco.", MsgBoxStyle.Information, "Atenção!")
            txt_disco.Focus()
            Exit Function
        ElseIf cbo_tipo.SelectedIndex = -1 Then
            MsgBox("Informe o tipo do programa.", MsgBoxStyle.Information, "Atenção!")
            cbo_tipo.Focus()
            Exit Function
        ElseIf txt_configuravel.Text <> "S" And txt_configuravel.Text <> "N" Then
            ' Only the exact uppercase letters S and N are accepted; a lowercase "s" fails.
            MsgBox("Informe no quadro configurável 'Sim' ou 'não'.", MsgBoxStyle.Information, "Atenção!")
            txt_configuravel.Focus()
            Exit Function
        End If
        ValidaCampos = True
    End Function

    Private Sub cmd_pesquisa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_pesquisa.Click

        ' The search dialog is modal; its choice comes back through the global g_string, an empty
        ' value meaning nothing was chosen.
        Dim frm_con As New consulta_programa

        frm_con.ShowDialog()
        frm_con.Dispose()
        If Len(g_string) > 0 Then
            ' registro selecionado .
            lNomeDisco = RetiraGString(1)

            If Programa.LocalizarCodigo(lNomeDisco) Then
                AtualTela()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Jumps to the first record and moves focus to Next so the user can step forward; an empty
    ''' table only shows a message.
    ''' </summary>
    Private Sub cmd_primeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_primeiro.Click

        ' *******************************************************
        ' * Modulo de buscar o primeiro registro da Tabela.
        ' *******************************************************

        If Programa.LocalizarPrimeiro Then
            AtualTela()
            cmd_proximo.Focus()
        Else
            MsgBox("Não há registro.", MsgBoxStyle.Information, "Erro de Verificação!")
        End If

    End Sub

    ''' <summary>
    ''' Steps forward from the current record; at the end a message is shown and focus moves to
    ''' Previous.
    ''' </summary>
    Private Sub cmd_proximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_proximo.Click


        ' *******************************************************
        ' * Modulo de buscar o registro proximo em relação ao codigo interno. [ Programas ]
        ' *******************************************************
        If Programa.LocalizarProximo Then
            AtualTela()
        Else
            MsgBox("Fim de Arquivo.", MsgBoxStyle.Information, "Atenção!")
            cmd_anterior.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Closing raises the Closed event, whose handler calls Finaliza.
    ''' </summary>
    Private Sub cmd_sair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_sair.Click

        ' *******************************************************
        ' * Modulo de encerramento do form de cadastro de programas
        ' *******************************************************

        Me.Close()

    End Sub

    ''' <summary>
    ''' Jumps to the last record and moves focus to Previous; an empty table only shows a message.
    ''' </summary>
    Private Sub cmd_ultimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ultimo.Click


        ' *******************************************************
        ' * Modulo de buscar o ultimo registro da tabela [ Programas ]
        ' *******************************************************
        If Programa.LocalizarUltimo Then
            AtualTela()
            cmd_anterior.Focus()
        Else
            MsgBox("Não há registro.", MsgBoxStyle.Information, "Erro de Verificação!")
        End If

    End Sub

    Private Sub cadastro_programa_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' Marks that the form has lost activation; the constructor is the only reader of this flag
        ' here.
        lFlagCadastro = 1
    End Sub

    Private Sub cadastro_programa_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        Finaliza()

    End Sub

    ''' <summary>
    ''' Loads the six fixed type codes; AtualTela matches stored types against these texts and
    ''' ValidaCampos requires one to be selected.
    ''' </summary>
    Private Sub PreencheCboTipo()
        ' *******************************************************
        ' * Modulo de preenchimento do cbo
        ' *******************************************************
        cbo_tipo.Items.Clear()
        cbo_tipo.Items.Add("CA")
        cbo_tipo.Items.Add("CO")
        cbo_tipo.Items.Add("ES")
        cbo_tipo.Items.Add("GR")
        cbo_tipo.Items.Add("MO")
        cbo_tipo.Items.Add("RE")

    End Sub

    Private Sub txt_configuravel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_configuravel.Enter

        ' Only on insert does an empty Configurável field default to "S" when entered; edits keep
        ' the stored value.
        If lOpcao = 1 And txt_configuravel.Text = "" Then
            txt_configuravel.Text = "S"
        End If

    End Sub

    Private Sub txt_configuravel_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_configuravel.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter here goes straight to OK, ending the Enter chain menu name, internal name, disk
        ' name, observation, type, configurable.
        If KeyAscii = 13 Then
            KeyAscii = 0
            cmd_ok.Focus()
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_disco_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_disco.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            txt_observacao.Focus()
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_interno_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_interno.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            txt_disco.Focus()
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_menu_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_menu.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            txt_interno.Focus()
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txt_observacao_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_observacao.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            cbo_tipo.Focus()
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cadastro_programa_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        ' Hands TeclaEscape the key event, a flag that is true while inserting or editing, and the
        ' cancel and exit click handlers.
        TeclaEscape(eventArgs, lOpcao <> 0, AddressOf cmd_cancelar_Click, AddressOf cmd_sair_Click)
    End Sub

End Class
