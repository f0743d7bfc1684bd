' A base screen for maintaining a Codigo/Nome table through TabelaCadastro, with a list grid,
' record navigation, and new, edit and delete actions. A subclass fills TabelaCadastro,
' lNomeEntidade, lNomeEntidadeUsuario and lLetra in InicializaVariaveis, which Load calls before
' anything touches the table. lOpcao holds the mode: 0 while browsing, 1 while adding, 2 while
' editing. lCodigo holds the code of the record on screen, so Cancel and OK can return to it. The
' Localizar calls also move TabelaCadastro's own current record, and Previous/Next step from
' there.
Option Strict Off
Option Explicit On
Public Class BaseCadastro
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to 1 by Deactivate; when Load sees it non-zero, it clears it and skips the initial
    ''' positioning.
    ''' </summary>
    Dim lFlagCadastro As Short 'local de indicação  de passagem pelo form_activate
    Dim lOpcao As Short 'local Indicação de opção (inclusao,alteração,etc) BaseCadastro
    ''' <summary>
    ''' Set by AtualTela, by a grid click and by a successful insert; Cancel and OK reload this
    ''' code.
    ''' </summary>
    Dim lCodigo As Short 'guarda indice do registro mostrado
    Protected TabelaCadastro As CheqPostoRN.cBaseCadastro 'tabela de Codigo e Nome do cadastro
    Protected lNomeEntidade As String 'local para identificação do nome da tabela
    Protected lNomeEntidadeUsuario As String 'local para identificação do nome do form para o usuario
    Protected lLetra As String 'Local para identificação feminina/masculina

    ''' <summary>
    ''' Variables come first, because the grid and the first lookup both depend on the table name
    ''' the subclass sets.
    ''' </summary>
    Private Sub BaseCadastro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow
        CentraForm(Me)
        InicializaVariaveis()
        AtualizaDataGrid()
        If lFlagCadastro = 0 Then
            DesativaBotoes()
            ' When the table has a last record, the screen opens on it; an empty table leaves only
            ' New and Exit active.
            If TabelaCadastro.LocalizarUltimo() Then
                AtualTela()
                AtivaBotoes()
            Else
                btnNovo.Enabled = True
                btnSair.Enabled = True
            End If
            btnNovo.Focus()
        Else
            lFlagCadastro = 0
        End If
    End Sub

    Private Sub BaseCadastro_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        lFlagCadastro = 1
    End Sub

    Private Sub BaseCadastro_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        Finaliza()
    End Sub

    Private Sub AtivaBotoes()
        btnNovo.Enabled = True
        btnAlterar.Enabled = True
        btnExcluir.Enabled = True
        btnSair.Enabled = True
        dtgDados.Enabled = True
        btnOk.Visible = False
        btnCancelar.Visible = False
        txtCodigo.Enabled = True
        grpbMove.Visible = True
        txtCodigo.Enabled = True
    End Sub

    ''' <summary>
    ''' The table style's MappingName must equal the DataTable name; MontaDS names its table after
    ''' TabelaCadastro's NomeTabela, so lNomeEntidade must match it or the column styles are not
    ''' applied.
    ''' </summary>
    Private Sub AtualizaDataGrid()
        Dim DG As New DataGridTableStyle
        DG.MappingName = lNomeEntidade

        Dim DGColuna As New DataGridTextBoxColumn
        DGColuna.MappingName = "Codigo"
        DGColuna.HeaderText = "Código"
        DGColuna.Width = 50
        DG.GridColumnStyles.Add(DGColuna)

        DGColuna = New DataGridTextBoxColumn
        DGColuna.MappingName = "Nome"
        DGColuna.HeaderText = "Nome"
        DGColuna.Width = 200
        DG.GridColumnStyles.Add(DGColuna)

        With dtgDados
            .TableStyles.Clear()
            .TableStyles.Add(DG)
            .DataSource = TabelaCadastro.MontaDS("SELECT Codigo, Nome FROM " & lNomeEntidade & " Order By Nome").Tables(lNomeEntidade).DefaultView()
        End With
    End Sub

    ''' <summary>
    ''' The code is copied only when adding; when editing, the key is passed to Alterar separately
    ''' and the code box is locked.
    ''' </summary>
    Private Sub AtualTabe()
        Try

            If lOpcao = 1 Then
                TabelaCadastro.Codigo = Val(txtCodigo.Text)
            End If
            TabelaCadastro.Nome = "" & txtNome.Text

        Catch
            MessageBox.Show(Err.Description, "Erro AtualTabe:", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The data frame is disabled, so a shown record stays read-only until New or Edit reopens it.
    ''' </summary>
    Private Sub AtualTela()
        lCodigo = TabelaCadastro.Codigo
        txtCodigo.Text = FormatNumber(TabelaCadastro.Codigo, 0)
        txtNome.Text = TabelaCadastro.Nome
        frm_dados.Enabled = False
    End Sub

    Private Sub DesativaBotoes()
        btnNovo.Enabled = False
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnSair.Enabled = False
        dtgDados.Enabled = False
        grpbMove.Visible = False
        btnOk.Visible = False
        btnCancelar.Visible = False
    End Sub

    Private Sub Finaliza()
        gFormAberto = False
    End Sub

    ''' <summary>
    ''' Each screen sets TabelaCadastro, its table's name (lNomeEntidade), the name shown to the user
    ''' (lNomeEntidadeUsuario) and the letter of its gender (lLetra).
    ''' </summary>
    Public Overridable Sub InicializaVariaveis()
    End Sub

    ''' <summary>
    ''' The proposed code is the last code plus one, e.g. last 41 gives 42; an empty table leaves 0
    ''' and gives 1.
    ''' </summary>
    Private Sub Inclui()
        lOpcao = 1
        DesativaBotoes()
        btnNovo.Enabled = False
        btnOk.Visible = True
        btnCancelar.Visible = True
        txtCodigo.Text = 0
        ' This moves TabelaCadastro to the last record, but lCodigo is left untouched so Cancel can
        ' return to the record shown before.
        If TabelaCadastro.LocalizarUltimo() Then
            txtCodigo.Text = TabelaCadastro.Codigo
        End If
        txtCodigo.Text = FormatNumber(Val(txtCodigo.Text) + 1, 0)
    End Sub

    Private Sub LimpaTela()
        txtCodigo.Text = ""
        txtNome.Text = ""
    End Sub

    ''' <summary>
    ''' Returns -1 (True) when both fields are filled and 0 otherwise, and focuses the first field
    ''' at fault; e.g. with lLetra "a" the text reads "Informe o código da ...".
    ''' </summary>
    Function ValidaCampos() As Short
        Dim xRetorno As Short
        xRetorno = 0

        Try
            If Val(txtCodigo.Text) <= 0 Then
                MessageBox.Show("Informe o código d" & lLetra & " " & lNomeEntidadeUsuario & ".", "Atenção!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCodigo.Focus()
            ElseIf txtNome.Text = "" Then
                MessageBox.Show("Informe a descrição d" & lLetra & " " & lNomeEntidadeUsuario & ".", "Atenção!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNome.Focus()
            Else
                xRetorno = -1
            End If
        Catch
            MessageBox.Show(Err.Description, "Erro: ValidaCampos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ValidaCampos = xRetorno

    End Function

    ''' <summary>
    ''' The code box is disabled because the update is keyed on lCodigo, not on the text shown.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAlterar.Click
        lOpcao = 2
        DesativaBotoes()
        btnAlterar.Visible = True
        btnAlterar.Enabled = False
        btnOk.Visible = True
        btnCancelar.Visible = True
        frm_dados.Enabled = True
        txtCodigo.Enabled = False
        txtNome.Focus()
    End Sub

    Private Sub btnAnterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAnterior.Click
        ' Steps back from TabelaCadastro's current Codigo; on failure the current record stays and
        ' focus moves to Next.
        If TabelaCadastro.LocalizarAnterior() Then
            AtualTela()
        Else
            MessageBox.Show("Início de Arquivo.", "Atenção!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnProximo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' If lCodigo no longer exists (e.g. the table was empty when New was pressed), only New and
    ''' Exit stay enabled.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancelar.Click
        LimpaTela()
        lOpcao = 0
        If TabelaCadastro.LocalizarCodigo(lCodigo) Then
            AtualTela()
            AtivaBotoes()
            btnAlterar.Focus()
        Else
            DesativaBotoes()
            btnNovo.Enabled = True
            btnSair.Enabled = True
            btnNovo.Focus()
        End If
    End Sub

    Private Sub btnExcluir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExcluir.Click
        ' A blank or zero code means no record is shown, so nothing is asked.
        If Val(txtCodigo.Text) > 0 Then
            If MessageBox.Show("Deseja excluir este registro?", "Exclusão de Registro!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                Try
                    If TabelaCadastro.Excluir(CShort(txtCodigo.Text)) Then
                        LimpaTela()
                        ' After a delete the screen jumps to the last remaining record and reloads
                        ' the grid; when none is left, the screen drops to the empty-table state.
                        If TabelaCadastro.LocalizarUltimo() Then
                            AtualTela()
                            AtualizaDataGrid()
                        Else
                            DesativaBotoes()
                            btnNovo.Enabled = True
                            btnSair.Enabled = True
                            btnNovo.Focus()
                        End If
                    Else
                        MessageBox.Show("Não foi possivel excluir este registro!", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Catch
                    MessageBox.Show(Err.Description, "Erro: btnOk_Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub btnNovo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNovo.Click
        LimpaTela()
        Inclui()
        frm_dados.Enabled = True
        txtNome.Focus()
    End Sub

    ''' <summary>
    ''' Nothing happens until ValidaCampos passes, so the edit stays open for the user to correct
    ''' it.
    ''' </summary>
    Private Sub btnOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk.Click
        Dim xRetorno As Short
        xRetorno = ValidaCampos()
        If xRetorno Then
            Try
                ' Buttons return to browse mode before saving, whatever the outcome.
                AtivaBotoes()
                If lOpcao = 1 Then
                    AtualTabe()
                    If TabelaCadastro.Incluir() Then
                        ' Only a successful insert moves lCodigo to the new code; a failed one
                        ' leaves lCodigo on the record shown before New.
                        lCodigo = Val(txtCodigo.Text)
                    Else
                        MessageBox.Show("Não foi possível incluir este registro!", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf lOpcao = 2 Then
                    AtualTabe()
                    If Not TabelaCadastro.Alterar(lCodigo) Then
                        MessageBox.Show("Não foi possível alterar este registro!", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
                ' The Exit Sub statements in Try and Catch still run Finally, so each path below
                ' reloads lCodigo, refreshes the grid and returns to browse mode.
                Exit Sub

            Catch
                MessageBox.Show(Err.Description, "Erro: btnOk_Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            Finally
                ' Rereading from the table rather than the text boxes shows what was actually
                ' saved.
                If TabelaCadastro.LocalizarCodigo(lCodigo) Then
                    AtualTela()
                    AtualizaDataGrid()
                Else
                    MessageBox.Show("Não foi possível localizar o registro atual!", "Erro de Verificação!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                lOpcao = 0
                btnNovo.Focus()
            End Try
        End If

    End Sub

    Private Sub btnprimeiro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrimeiro.Click
        If TabelaCadastro.LocalizarPrimeiro() Then
            AtualTela()
            btnProximo.Focus()
        Else
            MessageBox.Show("Não há registro.", "Erro de Verificação!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnproximo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnProximo.Click
        ' Steps forward from TabelaCadastro's current Codigo; at the end the record stays and
        ' focus goes back to Previous.
        If TabelaCadastro.LocalizarProximo() Then
            AtualTela()
        Else
            MessageBox.Show("Fim de Arquivo.", "Atenção!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnAnterior.Focus()
        End If
    End Sub

    Private Sub btnsair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnUltimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnUltimo.Click
        If TabelaCadastro.LocalizarUltimo() Then
            AtualTela()
            btnAnterior.Focus()
        Else
            MessageBox.Show("Não há registro.", "Erro de Verificação!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The whole code is selected on entry, so typing replaces it.
    ''' </summary>
    Private Sub txtCodigo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCodigo.Enter
        txtCodigo.SelectionStart = 0
        txtCodigo.SelectionLength = Len(txtCodigo.Text)
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Enter is swallowed and moves on to the name; a KeyAscii of 0 after the checks marks the
        ' key as handled, so it is not typed.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtNome.Focus()
        End If
        ValidaInteiro(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtCodigo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCodigo.Leave
        Dim MsgTexto As String
        ' Only a new record is checked for a duplicate code; a hit keeps focus here until the code
        ' is changed. A hit also loads that record into TabelaCadastro, but AtualTabe overwrites
        ' Codigo and Nome before Incluir.
        If lOpcao = 1 And txtCodigo.Text <> "" Then
            If TabelaCadastro.LocalizarCodigo(CShort(txtCodigo.Text)) Then
                MsgTexto = "Já existe " & lNomeEntidadeUsuario & " cadastrad" & lLetra & " com este código." & vbLf & vbLf & "Mude o código informado."
                MessageBox.Show(MsgTexto, "Duplicidade de Registro!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCodigo.Focus()
            End If
        End If
    End Sub

    Private Sub txtNome_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNome.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter goes to OK instead of being typed.
        If KeyAscii = 13 Then
            KeyAscii = 0
            btnOk.Focus()
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNome_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNome.Leave
        Dim MsgTexto As String
        ' A duplicate name is only a warning: Yes lets it through, No sends the user back to the
        ' name.
        If lOpcao = 1 And txtNome.Text <> "" Then
            If TabelaCadastro.LocalizarNome(txtNome.Text) Then
                MsgTexto = "Existe outr" & lLetra & " " & lNomeEntidadeUsuario & " cadastrad" & lLetra & " com o mesmo nome." & vbLf & vbLf & "Deseja cadastrar assim mesmo?"
                If MessageBox.Show(MsgTexto, "Duplicidade de Registro!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                    txtNome.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub dtgDados_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgDados.CurrentCellChanged
        ' The grid moves the record only while browsing, so a click cannot replace the fields
        ' being edited; column 0 is Codigo in the table style.
        If lOpcao = 0 Then
            lCodigo = Val(dtgDados.Item(dtgDados.CurrentRowIndex, 0))
            If TabelaCadastro.LocalizarCodigo(lCodigo) Then
                AtualTela()
            End If
        End If
    End Sub

    Private Sub BaseCadastro_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        ' Passes whether an add or edit is open, together with the Cancel and Exit handlers, to
        ' TeclaEscape.
        TeclaEscape(eventArgs, lOpcao <> 0, AddressOf btnCancelar_Click, AddressOf btnsair_Click)
    End Sub

End Class
