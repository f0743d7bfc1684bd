' Runs a client registration form that loads one record at a time into shared business objects
' (Pessoa, Endereco, PessoaFisica, PessoaJuridica, Telefone, Referencia) and copies it to the
' screen, or copies the screen back into those objects. AtualizaTela goes from objects to controls
' and expects a Localizar call to have filled Pessoa first. AtualizaTabela goes from controls to
' objects and saves nothing itself. The phone and reference grids are rebuilt for each record and
' written back row by row by GravaTelefone and GravaReferencia. Form-level state (lCodigo,
' lFlagCadastro, lOpcao, lOrdemEndereco) and the globals g_string and g_empresa are shared across
' these routines.
Imports Microsoft.VisualBasic.Compatibility

Imports CheqPostoRN
Partial Friend Class cadastroCliente
	Inherits System.Windows.Forms.Form

    Private Sub cadastroCliente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The lookup combos below bind DefaultViews, so each ValueMember is the table's Codigo
        ' column and SelectedValue returns that code rather than the shown name.
        CentraForm(Me)

        'Carrega o combo de tipo de cliente
        cboTipoCliente.DataSource = TipoPessoa.MontaDS("SELECT Codigo, Nome FROM TipoPessoa Order By Codigo").Tables("TipoPessoa").DefaultView
        cboTipoCliente.DisplayMember = "Nome"
        cboTipoCliente.ValueMember = "Codigo"

        'Carrega o combo de estado civil
        cboEstadoCivil.DataSource = EstadoCivil.MontaDS("SELECT Codigo, Nome FROM EstadoCivil Order By Codigo").Tables("EstadoCivil").DefaultView
        cboEstadoCivil.DisplayMember = "Nome"
        cboEstadoCivil.ValueMember = "Codigo"

        'Carrega o combo de sexo
        cboSexo.DataSource = Sexo.MontaDS("SELECT Codigo, Nome FROM Sexo Order By Codigo").Tables("Sexo").DefaultView
        cboSexo.DisplayMember = "Nome"
        cboSexo.ValueMember = "Codigo"

        'Preenche combo crédito aprovado
        PreencheCboCreditoAprovado()

		' Selects the third tab and then the second, so both pages have been shown before any
		' record is written into their controls, and ends on the first tab.
		tabDados.SelectedIndex = 2
		tabDados.SelectedIndex = 1
		tabDados.SelectedIndex = 0

        ' A value of 0 means a normal load that shows the last record. A value of 1, set by
        ' Deactivate, makes the load skip all of this and only reset the flag.
        If lFlagCadastro = 0 Then
            DesativaBotoes()
            ' When the table has no record, only New and Exit stay enabled, because there is
            ' nothing to edit, search or delete.
            If Pessoa.LocalizarUltimo() Then
                AtualizaTela()
                AtivaBotoes()
            Else
                BtnNovo.Enabled = True
                btnSair.Enabled = True
            End If
            BtnNovo.Focus()

            ' g_string carries a request from another form. When its first field is CONSULTA, its
            ' second field is the client code to show read-only. The string is cleared so the
            ' request is not run a second time.
            If g_string.Length > 0 Then
                If RetiraGString(1) = "CONSULTA" Then
                    lCodigo = CLng(RetiraGString(2))
                    g_string = ""

                    Pessoa.LocalizarCodigo(lCodigo)
                    AtualizaTela()
                    ' DesativaBotoes also disables Exit, so Exit is turned back on after the
                    ' editing buttons are hidden. This leaves Exit as the only way out of the
                    ' read-only view.
                    DesativaBotoes()
                    BtnNovo.Visible = False
                    btnAlterar.Visible = False
                    btnPesquisa.Visible = False
                    btnExcluir.Visible = False
                    btnSair.Enabled = True
                End If
            End If
        Else
            lFlagCadastro = 0
        End If

	End Sub

    Private Sub cadastroCliente_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        lFlagCadastro = 1 'Para que não dê o refresh do Form
    End Sub

	Private Sub cadastroCliente_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		Finaliza()
	End Sub
	''' <summary>
	''' Browse mode, the reverse of DesativaBotoes: every action button and the navigation frame are
	''' usable, and the OK and Cancel pair is hidden.
	''' </summary>
	Private Sub AtivaBotoes()

		BtnNovo.Enabled = True
		btnAlterar.Enabled = True
        btnPesquisa.Enabled = True
		btnExcluir.Enabled = True
		btnSair.Enabled = True
		btnOk.Visible = False
		btnCancelar.Visible = False
		frm_move.Visible = True
		txtCodigo.Enabled = True

	End Sub
    ''' <summary>
    ''' Lists the references of client pCodigo in Ordem order. It then rewrites the phone column of
    ''' each bound row with its mask, so GravaReferencia must strip the mask again before saving.
    ''' </summary>
    Private Sub AtualizaDataGridReferencia(ByVal pCodigo As Integer)

        'Cria dataGridReferencia
        EscondeCaixasDaGrade(dtgReferencia)
        ' Source and member are set in one call: set one after the other, Mono's DataGrid drops the
        ' columns of the designer's table style when the grid is bound a second time.
        dtgReferencia.SetDataBinding(Referencia.MontaDS("SELECT Nome, Telefone, [Grau de Relacionamento] FROM Referencia WHERE Codigo = " & CStr(pCodigo) & " ORDER BY Ordem"), "Referencia")

        'Monta Máscara Telefone
        Dim lLinha As Short
        ' The row count comes from the currency manager of the bound table. CShort throws if there
        ' are more than 32767 rows.
        Dim lQtdLinhas As Short = CShort(dtgReferencia.BindingContext(dtgReferencia.DataSource, dtgReferencia.DataMember).Count)
        If lQtdLinhas > 0 Then
            For lLinha = 0 To lQtdLinhas - 1
                dtgReferencia.Item(lLinha, 1) = sgp_variaveis_globais.fMascaraTelefone(CStr(dtgReferencia.Item(lLinha, 1)))
            Next
        End If

    End Sub
    ''' <summary>
    ''' Builds a fresh table style on every call: a text column for the number and a combo column
    ''' whose cells hold a TipoTelefone code but show its name. It then binds the client's phones in
    ''' Ordem order and masks each number in place.
    ''' </summary>
    Private Sub AtualizaDataGridTelefone(ByVal pCodigo As Integer)

        'Cria dataGridTelefone
        EscondeCaixasDaGrade(dtgTelefone)
        Dim lLinha As Short
        Dim DataGridTableStyle1 As New DataGridTableStyle

        Dim comboBoxTipoTelefone As New DataGridCombobox.DataGridComboBoxColumn

        ' The style applies only because this MappingName equals the name of the table behind the
        ' DataView bound at the With block below.
        DataGridTableStyle1.MappingName = "Telefone"

        '---Data grid column style for the base grid uses DataGridTextBoxColumn---
        Dim telefoneColumn As New DataGridTextBoxColumn()

        With telefoneColumn
            .MappingName = "Telefone"
            .HeaderText = "Telefone"
            .Width = 110
            .NullText = ""
        End With
        DataGridTableStyle1.GridColumnStyles.Add(telefoneColumn)

        With comboBoxTipoTelefone
            ' Matches the alias in the query below, where the Tipo column is renamed TipoFone.
            .MappingName = "TipoFone"
            .HeaderText = "Tipo de Telefone"
            .Width = 100
            .NullText = ""
            .ColumnComboBox.DataSource = TipoTelefone.MontaDS("SELECT Codigo, Nome FROM TipoTelefone Order By Nome").Tables("TipoTelefone").DefaultView
            .ColumnComboBox.DisplayMember = "Nome"
            .ColumnComboBox.ValueMember = "Codigo"

            ' Row height follows the combo's height, so the combo fits inside a row when a cell is
            ' being edited.
            DataGridTableStyle1.PreferredRowHeight = .ColumnComboBox.Height
        End With
        DataGridTableStyle1.GridColumnStyles.Add(comboBoxTipoTelefone)

        With dtgTelefone
            ' A table-style collection rejects two styles with the same MappingName, so the old
            ' style has to be cleared before the new one is added.
            .TableStyles.Clear()
            .TableStyles.Add(DataGridTableStyle1)
            .DataSource = Telefone.MontaDS("SELECT Telefone, Tipo as TipoFone FROM Telefone WHERE Codigo = " & CStr(pCodigo) & " Order By Ordem").Tables("Telefone").DefaultView
        End With

        'Monta Máscara Telefone
        Dim lQtdLinhas As Short = CShort(dtgTelefone.BindingContext(dtgTelefone.DataSource, dtgTelefone.DataMember).Count)
        If lQtdLinhas > 0 Then
            For lLinha = 0 To lQtdLinhas - 1
                dtgTelefone.Item(lLinha, 0) = sgp_variaveis_globais.fMascaraTelefone(CStr(dtgTelefone.Item(lLinha, 0)))
            Next
        End If

    End Sub
    Private Sub dtgTelefoneReferencia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgTelefone.Enter, dtgReferencia.Enter
        ' Mono's grid, when entered, edits its current cell without beginning the new row of an empty
        ' grid, and drops what is typed there; the cell set again begins it.
        CType(sender, DataGrid).CurrentCell = CType(sender, DataGrid).CurrentCell
    End Sub
    Private Sub EscondeCaixasDaGrade(ByVal pGrade As DataGrid)
        ' Mono's grid leaves the edit box of the cell last edited shown when it is bound again or its
        ' styles are replaced, and cannot hide it while its tab is hidden: the box would stand, with
        ' the old text, over the next record's cells and take their clicks and keys.
        For Each xCaixa As Control In pGrade.Controls
            ' Only edit boxes are hidden; any other child control of the grid keeps its
            ' visibility.
            If TypeOf xCaixa Is TextBox Or TypeOf xCaixa Is ComboBox Then xCaixa.Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Copies the screen into Pessoa, Endereco and, depending on the type, PessoaFisica or
    ''' PessoaJuridica. A failed conversion (for example, an empty txtPrazo given to CShort) jumps
    ''' to the message and leaves the later fields unchanged.
    ''' </summary>
    Private Sub AtualizaTabela()

        Try

            lCodigo = CInt(txtCodigo.Text)
            Pessoa.Empresa = g_empresa
            Pessoa.Codigo = CInt(txtCodigo.Text)
            Pessoa.Nome = txtNome.Text
            Pessoa.Email = txtEmail.Text
            Pessoa.Inativo = chkbInativo.Checked
            ' With no type selected, SelectedValue is Nothing and CShort gives 0. Any type other
            ' than 1 then goes to the company branch below.
            Pessoa.Tipo = CShort(cboTipoCliente.SelectedValue)

            If IsDate(txtDataCadastro.Text) Then
                Pessoa.DataCadastro = CDate(txtDataCadastro.Text)
            Else
                ' A time-only value with no date part marks an empty date. AtualizaTela compares
                ' against the same value to show an empty box.
                Pessoa.DataCadastro = CDate("00:00:00")
            End If

            If IsDate(txtDataUltimaAlteracao.Text) Then
                Pessoa.DataUltimaAlteracao = CDate(txtDataUltimaAlteracao.Text)
            Else
                Pessoa.DataUltimaAlteracao = CDate("00:00:00")
            End If

            Pessoa.Observacao = "" & txtObservacao.Text
            Pessoa.Condicao = txtCondicao.Text
            ' The check is on the displayed text. "Não" or no selection both store N.
            If cboAprovado.Text = "Sim" Then
                Pessoa.Aprovado = "S"
            Else
                Pessoa.Aprovado = "N"
            End If

            Pessoa.Prazo = CShort(txtPrazo.Text)
            Pessoa.LimiteCredito = fValidaValor(txtLimiteCredito.Text)

            Endereco.Empresa = g_empresa
            Endereco.Codigo = CInt(txtCodigo.Text)
            Endereco.Logradouro = txtLogradouro.Text
            Endereco.Bairro = txtBairro.Text
            Endereco.Cidade = txtCidade.Text
            Endereco.UF = txtUF.Text
            ' CEP, CPF and CNPJ are stored without masks, and AtualizaTela applies the masks again
            ' when the record is shown.
            Endereco.CEP = fDesmascaraCEP(txtCEP.Text)

            ' Type 1 fills the individual object. Every other value fills the company object, and
            ' the unused object is left as it was.
            If Pessoa.Tipo = 1 Then
                PessoaFisica.Codigo = Pessoa.Codigo
                PessoaFisica.CPF = fDesmascaraCPF(txtCPF.Text)
                If IsDate(txtDataNascimento.Text) Then
                    PessoaFisica.DataNascimento = CDate(txtDataNascimento.Text)
                Else
                    PessoaFisica.DataNascimento = CDate("00:00:00")
                End If
                PessoaFisica.Sexo = CStr(cboSexo.SelectedValue)
                PessoaFisica.RG = txtRG.Text
                PessoaFisica.OrgaoEmissor = txtOrgaoEmissor.Text
                PessoaFisica.RendaMensal = fValidaValor(txtRendaMensal.Text)
                PessoaFisica.EstadoCivil = CShort(cboEstadoCivil.SelectedValue)
                PessoaFisica.Trabalho = txtTrabalho.Text
                PessoaFisica.Profissao = txtProfissao.Text
                PessoaFisica.TipoResidencia = txtTipoResidencia.Text
            Else
                PessoaJuridica.Codigo = Pessoa.Codigo
                PessoaJuridica.CNPJ = fDesmascaraCNPJ(txtCNPJ.Text)
                PessoaJuridica.InscricaoEstadual = txtInscricaoEstadual.Text
                PessoaJuridica.RamoAtividade = txtRamoAtividade.Text
                PessoaJuridica.FaturamentoAnual = fValidaValor(txtFaturamentoAnual.Text)
                ' Val is used instead of CShort, so non-numeric text becomes 0 instead of raising
                ' the error that ends the copy.
                PessoaJuridica.QuantidadeFuncionario = CShort(Val(txtQtdFuncionario.Text))
                PessoaJuridica.Proprietario = txtProprietario.Text
            End If

        Catch ex As Exception
            MessageBox.Show(ErrorToString, "Erro na Rotina: AtualizaTabela", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Shows the record already loaded in Pessoa. It also looks up the client's last address and
    ''' the individual or company data by the same code, reloads both grids, and locks the two data
    ''' groups until editing is started.
    ''' </summary>
    Private Sub AtualizaTela()

        tabDados.SelectedIndex = 0

        lCodigo = Pessoa.Codigo
        lTipoPessoa = Pessoa.Tipo

        txtCodigo.Text = CStr(Pessoa.Codigo)
        txtNome.Text = Pessoa.Nome
        txtEmail.Text = Pessoa.Email
        chkbInativo.Checked = Pessoa.Inativo
        cboTipoCliente.SelectedValue = Pessoa.Tipo
        ' An empty date (the time-only sentinel) shows as an empty box instead of a formatted
        ' date.
        If Pessoa.DataCadastro <> CDate("00:00:00") Then
            txtDataCadastro.Text = fMascaraData(CStr(Pessoa.DataCadastro))
        Else
            txtDataCadastro.Text = ""
        End If
        If Pessoa.DataUltimaAlteracao <> CDate("00:00:00") Then
            txtDataUltimaAlteracao.Text = fMascaraData(CStr(Pessoa.DataUltimaAlteracao))
        Else
            txtDataUltimaAlteracao.Text = ""
        End If
        txtObservacao.Text = Pessoa.Observacao
        txtCondicao.Text = Pessoa.Condicao
        ' Index 0 is Sim and index 1 is Não, following the order PreencheCboCreditoAprovado adds
        ' them. Any value other than S selects Não.
        If Pessoa.Aprovado = "S" Then
            cboAprovado.SelectedIndex = 0
        Else
            cboAprovado.SelectedIndex = 1
        End If
        txtPrazo.Text = CStr(Pessoa.Prazo)
        ' The format puts group separators in and always two decimals. For example, 1234.5 shows
        ' as 1,234.50 under the current culture's separators.
        txtLimiteCredito.Text = Format(Pessoa.LimiteCredito, "###,###,##0.00")

        ' Holds the Ordem of the address on screen, or 0 when the client has no address.
        lOrdemEndereco = 0
        If Endereco.LocalizarUltimo(Pessoa.Codigo) Then
            lOrdemEndereco = Endereco.Ordem
            txtLogradouro.Text = Endereco.Logradouro
            txtBairro.Text = Endereco.Bairro
            txtCidade.Text = Endereco.Cidade
            txtUF.Text = Endereco.UF
            txtCEP.Text = fMascaraCEP(Endereco.CEP)
        Else
            LimpaTelaEndereco()
            lOrdemEndereco = 0
        End If

        ' The matching group box is shown before its fields are filled. If no individual or
        ' company row exists, that group is cleared.
        PosicionaGroupBoxPessoa(Pessoa.Tipo)

        If Pessoa.Tipo = 1 Then
            If PessoaFisica.LocalizarCodigo(Pessoa.Codigo) Then
                Pessoa.Codigo = PessoaFisica.Codigo
                txtCPF.Text = fMascaraCPF(PessoaFisica.CPF)
                If PessoaFisica.DataNascimento <> CDate("00:00:00") Then
                    txtDataNascimento.Text = fMascaraData(CStr(PessoaFisica.DataNascimento))
                Else
                    txtDataNascimento.Text = ""
                End If
                ' Mono's combo matches SelectedValue without converting it, so the code goes in as the
                ' Short that the Sexo table holds.
                cboSexo.SelectedValue = CShort(PessoaFisica.Sexo)
                txtRG.Text = PessoaFisica.RG
                txtOrgaoEmissor.Text = PessoaFisica.OrgaoEmissor
                txtRendaMensal.Text = Format(PessoaFisica.RendaMensal, "###,###,##0.00")
                cboEstadoCivil.SelectedValue = PessoaFisica.EstadoCivil
                txtTrabalho.Text = PessoaFisica.Trabalho
                txtProfissao.Text = PessoaFisica.Profissao
                txtTipoResidencia.Text = PessoaFisica.TipoResidencia
            Else
                LimpaTelaPessoaFisica()
            End If
        Else
            If PessoaJuridica.LocalizarCodigo(Pessoa.Codigo) Then
                Pessoa.Codigo = PessoaJuridica.Codigo
                txtCNPJ.Text = fMascaraCNPJ(PessoaJuridica.CNPJ)
                txtInscricaoEstadual.Text = PessoaJuridica.InscricaoEstadual
                txtRamoAtividade.Text = PessoaJuridica.RamoAtividade
                txtFaturamentoAnual.Text = Format(PessoaJuridica.FaturamentoAnual, "###,###,##0.00")
                txtQtdFuncionario.Text = Format(PessoaJuridica.QuantidadeFuncionario, "##,##0")
                txtProprietario.Text = PessoaJuridica.Proprietario
            Else
                LimpaTelaPessoaJuridica()
            End If
        End If

		' Both grids are reloaded for this code even when the record has no phones or references,
		' so the previous client's rows are replaced.
		AtualizaDataGridTelefone(Pessoa.Codigo)
		AtualizaDataGridReferencia(Pessoa.Codigo)

        grpDados1.Enabled = False
        grpDados2.Enabled = False

	End Sub

    ''' <summary>
    ''' Turns every action off, including OK and Cancel. Callers re-enable only the controls their
    ''' mode needs.
    ''' </summary>
    Private Sub DesativaBotoes()

        BtnNovo.Enabled = False
        btnAlterar.Enabled = False
        btnPesquisa.Enabled = False
        btnExcluir.Enabled = False
        btnSair.Enabled = False
        frm_move.Visible = False
        btnOk.Visible = False
        btnCancelar.Visible = False

    End Sub
	''' <summary>
	''' Always clears gFormAberto. When the form was started by lChamadaAutomatica, it closes every
	''' connection and End stops the whole application instead of returning to a caller.
	''' </summary>
	Private Sub Finaliza()

        gFormAberto = False
        If lChamadaAutomatica Then
            Conectar.FechaConexao()
            ConectarSGP.FechaConexao()
            connSGP.Close()
            connSGP.Dispose()
            End
        End If

    End Sub
    ''' <summary>
    ''' Saves each grid row whose name is filled in. The lookup key is client code plus name, so an
    ''' existing name is altered at Referencia.Ordem and an unknown name is inserted. Renaming a
    ''' reference in the grid therefore adds a new row rather than changing the old one.
    ''' </summary>
    Private Sub GravaReferencia()

        Dim lOrdem As Short
        Dim bExiste As Boolean

        'A quantidade de linhas eh a mesma qtd. de elementos
        Dim lQtdLinhas As Short = CShort(dtgReferencia.BindingContext(dtgReferencia.DataSource, dtgReferencia.DataMember).Count)

        Try
            If lQtdLinhas > 0 Then

                For lOrdem = 0 To lQtdLinhas - 1
                    ' Rows with a DBNull name, such as an empty new row, are skipped.
                    If Not IsDBNull(dtgReferencia.Item(lOrdem, 0)) Then
                        bExiste = Referencia.LocalizarNome(Pessoa.Codigo, CStr(dtgReferencia.Item(lOrdem, 0)))
                        ' The fields are assigned after the lookup, so the grid's values replace
                        ' whatever the lookup loaded before Alterar or Incluir runs.
                        Referencia.Codigo = Pessoa.Codigo
                        Referencia.Nome = CStr(dtgReferencia.Item(lOrdem, 0))
                        Referencia.Telefone = fDesmascaraTelefone(CStr(dtgReferencia.Item(lOrdem, 1)))
                        Referencia.GrauRelacionamento = CStr(dtgReferencia.Item(lOrdem, 2))
                        If bExiste Then
                            ' A failed save shows a message and the loop goes on to the next row.
                            ' Only an exception stops the remaining rows.
                            If Referencia.Alterar(Pessoa.Codigo, Referencia.Ordem) = False Then
                                MessageBox.Show("Erro ao alterar referencia.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        Else
                            If Referencia.Incluir() = False Then
                                MessageBox.Show("Erro ao incluir referencia.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If
                    End If
                Next

            End If

        Catch ex As Exception
            MessageBox.Show(ErrorToString, "Erro na Rotina: GravaReferencia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Same per-row logic as GravaReferencia, but keyed on the unmasked number. Editing a number
    ''' inserts a new phone instead of altering the old one.
    ''' </summary>
    Private Sub GravaTelefone()

        Dim lOrdem As Short
        Dim bExiste As Boolean

        'A quantidade de linhas eh a mesma qtd. de elementos
        Dim lQtdLinhas As Short = CShort(dtgTelefone.BindingContext(dtgTelefone.DataSource, dtgTelefone.DataMember).Count)

        Try
            If lQtdLinhas > 0 Then

                For lOrdem = 0 To lQtdLinhas - 1
                    If Not IsDBNull(dtgTelefone.Item(lOrdem, 0)) Then
                        bExiste = Telefone.LocalizarTelefone(Pessoa.Codigo, fDesmascaraTelefone(CStr(dtgTelefone.Item(lOrdem, 0))))
                        Telefone.Codigo = Pessoa.Codigo
                        Telefone.Fone = fDesmascaraTelefone(CStr(dtgTelefone.Item(lOrdem, 0)))
                        ' Tipo starts at 6 and is replaced only when TipoTelefone.LocalizarNome
                        ' finds the cell's text.
                        Telefone.Tipo = 6
                        If TipoTelefone.LocalizarNome(CStr(dtgTelefone.Item(lOrdem, 1))) Then
                            Telefone.Tipo = TipoTelefone.Codigo
                        End If
                        Telefone.Empresa = g_empresa

                        If bExiste Then
                            If Telefone.Alterar(Pessoa.Codigo, Telefone.Ordem) = False Then
                                MessageBox.Show("Erro ao alterar telefone.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Else
                            If Telefone.Incluir() = False Then
                                MessageBox.Show("Erro ao incluir telefone.", "Erro de Integridade!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        End If
                    End If
                Next

            End If

        Catch ex As Exception
            MessageBox.Show(ErrorToString, "Erro na Rotina: GravaTelefone", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sets lOpcao to 1 for an insertion, leaves only OK and Cancel usable, and proposes the next
    ''' code that Pessoa.NovoCodigo returns for the current company.
    ''' </summary>
    Private Sub Inclui()

        lOpcao = 1

        'Desativa Botões
        DesativaBotoes()

        'Ativa botões necessários
        BtnNovo.Enabled = False
        btnOk.Visible = True
        btnCancelar.Visible = True

        'Calcula novo código
        txtCodigo.Text = CStr(Pessoa.NovoCodigo(g_empresa))

    End Sub
    ''' <summary>
    ''' Blanks the whole record for a new entry, except the registration date, which defaults to
    ''' today in short date form. Both group boxes are hidden until a type is shown.
    ''' </summary>
    Private Sub LimpaTela()

        'Zera as variáveis
        txtCodigo.Text = ""
        chkbInativo.Checked = False
        txtNome.Text = ""
        txtEmail.Text = ""
        cboTipoCliente.SelectedIndex = -1
		' Today is given in the culture's short date form, which IsDate in AtualizaTabela can read
		' back.
		txtDataCadastro.Text = Today.ToShortDateString()
        txtDataUltimaAlteracao.Text = ""
        txtObservacao.Text = ""
        txtCondicao.Text = ""
        cboAprovado.SelectedIndex = -1
        txtPrazo.Text = ""
        txtLimiteCredito.Text = ""

        LimpaTelaEndereco()
        LimpaTelaPessoaFisica()
        LimpaTelaPessoaJuridica()

        grpbPessoaFisica.Visible = False
        grpbPessoaJuridica.Visible = False

    End Sub
    Private Sub LimpaTelaEndereco()

        txtLogradouro.Text = ""
        txtBairro.Text = ""
        txtCidade.Text = ""
        txtCEP.Text = ""
        txtUF.Text = ""

    End Sub
    Private Sub LimpaTelaPessoaFisica()

        txtCPF.Text = ""
        txtDataNascimento.Text = ""
        cboSexo.SelectedIndex = -1
        txtRG.Text = ""
        txtOrgaoEmissor.Text = ""
        txtRendaMensal.Text = ""
        cboEstadoCivil.SelectedIndex = -1
        txtTrabalho.Text = ""
        txtProfissao.Text = ""
        txtTipoResidencia.Text = ""

    End Sub
    Private Sub LimpaTelaPessoaJuridica()

        txtCNPJ.Text = ""
        txtInscricaoEstadual.Text = ""
        txtRamoAtividade.Text = ""
        txtFaturamentoAnual.Text = ""
        txtQtdFuncionario.Text = ""
        txtProprietario.Text = ""

    End Sub
    ''' <summary>
    ''' Puts whichever group box is needed at the same spot, with only one visible, and moves the
    ''' focus to its document number field. Type 1 is an individual; any other value is a company.
    ''' </summary>
    Private Sub PosicionaGroupBoxPessoa(ByVal pTipo As Integer)

        If pTipo = 1 Then
            grpbPessoaJuridica.Visible = False
            grpbPessoaFisica.Location = New Point(4, 4)
            grpbPessoaFisica.Visible = True
            txtCPF.Focus()
        Else
            grpbPessoaFisica.Visible = False
            grpbPessoaJuridica.Location = New Point(4, 4)
            grpbPessoaJuridica.Visible = True
            txtCNPJ.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Adds Sim and then Não, so their indexes are 0 and 1. AtualizaTela depends on these indexes,
    ''' and AtualizaTabela depends on the text Sim.
    ''' </summary>
    Private Sub PreencheCboCreditoAprovado()

        cboAprovado.Items.Clear()

        cboAprovado.Items.Add(New VB6.ListBoxItem("Sim", 1))
        cboAprovado.Items.Add(New VB6.ListBoxItem("Não", 2))

    End Sub

End Class
