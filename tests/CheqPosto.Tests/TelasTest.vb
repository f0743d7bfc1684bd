Imports CheqPostoRN
Imports System.Linq

''' <summary>
''' The screens, opened as the program opens them, doing their jobs on the database.
''' </summary>
<Collection("Programa")>
Public Class TelasTest

    ''' <summary>
    ''' Every test starts with the program connected to a new database and with Caixas, Respostas
    ''' and Falhas empty.
    ''' </summary>
    Public Sub New()
        Telas.Inicia()
    End Sub

    <Fact>
    Public Sub TipoDeTelefoneIncluiLocalizaEExclui()
        Telas.NaTela(Sub()
                         ' The handler is registered before the click that opens the screen, so
                         ' the action runs on the screen from its timer once it is visible. The
                         ' Caixas check after NaTela relies on the click returning only after the
                         ' screen is closed.
                         Telas.AoAbrir("CadastroTipoTelefone",
                             Sub(f)
                                 Dim xTela As CadastroTipoTelefone = f
                                 ' It opens on the last row, the schema's 6.
                                 Assert.Equal("6", xTela.txtCodigo.Text)
                                 ' Novo proposes one above the last code, 6 + 1 = 7.
                                 xTela.btnNovo.PerformClick()
                                 Assert.Equal("7", xTela.txtCodigo.Text)
                                 xTela.txtNome.Text = "Celular"
                                 xTela.btnOk.PerformClick()

                                 xTela.btnPrimeiro.PerformClick()
                                 ' The first row is the schema's 6 with its name; the next one is
                                 ' the row just saved.
                                 Assert.Equal("Dados não informados", xTela.txtNome.Text)
                                 xTela.btnProximo.PerformClick()
                                 Assert.Equal("7", xTela.txtCodigo.Text)
                                 Assert.Equal("Celular", xTela.txtNome.Text)

                                 ' Yes answers the deletion's confirmation box; a box with no
                                 ' queued answer gets Cancel.
                                 Telas.Respostas.Enqueue(DialogResult.Yes)
                                 xTela.btnExcluir.PerformClick()
                                 ' After 7 is deleted, the screen falls back to 6, the only row
                                 ' left.
                                 Assert.Equal("6", xTela.txtCodigo.Text)
                                 xTela.Close()
                             End Sub)
                         Telas.Principal.btnTipoTelefone.PerformClick()
                     End Sub)
        Assert.Equal({"Exclusão de Registro!"}, Telas.Caixas)
        ' Only the schema's row remains, so the deletion reached the database.
        Assert.Equal(1L, Ambiente.Executa("SELECT COUNT(1) FROM TipoTelefone"))
    End Sub

    <Fact>
    Public Sub ConsultaDeChequesAchaOClientePeloNomeESomaSeusCheques()
        Dim xHoje As String = Today.ToString("yyyy-MM-dd")
        ' Only the first customer has a PessoaFisica row with the CPF. The cheques due today and
        ' in ten days add 300 + 200 = 500, the 500 due ten days ago is left out, and the limit is
        ' 1000.
        Ambiente.Executa("INSERT INTO Pessoa VALUES (100001, 'MARIA SOUZA', '', 0, 1, 1, '2026-01-05 00:00:00', NULL, '', 'B', 'S', 30, 1000);" &
                         "INSERT INTO Pessoa VALUES (100002, 'JOSE LIMA', '', 0, 1, 1, '2026-01-05 00:00:00', NULL, '', 'B', 'S', 30, 1000);" &
                         "INSERT INTO PessoaFisica VALUES (100001, NULL, 3, '11144477735', '', '', 0, 6, '', '', '');" &
                         "INSERT INTO Movimento_Cheque VALUES (1, '11144477735', 'MARIA', 300, '2026-01-01', '" & xHoje & " 00:00:00');" &
                         "INSERT INTO Movimento_Cheque VALUES (1, '11144477735', 'MARIA', 200, '2026-01-01', '" & Today.AddDays(10).ToString("yyyy-MM-dd") & " 00:00:00');" &
                         "INSERT INTO Movimento_Cheque VALUES (1, '11144477735', 'MARIA', 500, '2026-01-01', '" & Today.AddDays(-10).ToString("yyyy-MM-dd") & " 00:00:00');")
        Telas.NaTela(Sub()
                         Telas.AoAbrir("consultaCheq",
                             Sub(f)
                                 Dim xTela As consultaCheq = f
                                 ' Registered inside the first action, before the button that
                                 ' opens the search. Its own timer reaches the search window while
                                 ' the first action is still running.
                                 Telas.AoAbrir("consulta_pessoa",
                                     Sub(p)
                                         Dim xPesquisa As consulta_pessoa = p
                                         xPesquisa.txt_nome.Text = "MARIA"
                                         ' Ok runs the search by name. Enter, handed as character
                                         ' 13 to the grid's KeyPress handlers, picks the row
                                         ' found.
                                         xPesquisa.cmd_ok.PerformClick()
                                         Telas.Tecla(xPesquisa.dgDados, ChrW(13))
                                     End Sub)
                                 xTela.btnPesquisaNome.PerformClick()
                                 ' The CPF comes back with its dots and dash. Values use the
                                 ' Brazilian format, with a thousands dot and a decimal comma.
                                 Assert.Equal("111.444.777-35", xTela.txtCpfCnpj.Text)
                                 Assert.Equal("MARIA SOUZA", xTela.lblNome.Text)
                                 Assert.Equal("1.000,00", xTela.lblLimiteCredito.Text)
                                 Assert.Equal("500,00", xTela.lblChequeVencer.Text)
                                 ' The credit left is 1000 less the 500 still to fall due.
                                 Assert.Equal("500,00", xTela.lblCreditoRestante.Text)

                                 ' A returned cheque blocks the credit left.
                                 Ambiente.Executa("INSERT INTO Movimento_Cheque_Devolvido VALUES ('11144477735', 'MARIA', 80)")
                                 ' The row is inserted while the screen is open, so only a new
                                 ' lookup by CPF sees it.
                                 xTela.btnConsultaCpfCnpj.PerformClick()
                                 ' With a returned cheque, the credit left shows 0,00 instead of
                                 ' 500,00.
                                 Assert.Equal("0,00", xTela.lblCreditoRestante.Text)
                                 Assert.StartsWith("Este cliente tem 1 cheque(s) devolvido(s)", xTela.lblMensagem.Text)

                                 ' A CPF of no customer leaves no one to show in full.
                                 xTela.txtCpfCnpj.Text = "390.533.447-05"
                                 xTela.btnConsultaCpfCnpj.PerformClick()
                                 Dim xMostrado As String = Nothing
                                 ' Using disposes the timer when the click returns, so a
                                 ' cadastroCliente window that never opened is not waited for by
                                 ' later steps.
                                 Using Telas.AoAbrir("cadastroCliente",
                                     Sub(c)
                                         xMostrado = CType(c, cadastroCliente).txtNome.Text
                                         c.Close()
                                     End Sub)
                                     xTela.btnDetalhes.PerformClick()
                                 End Using
                                 ' The value is still Nothing, so the details window did not open.
                                 Assert.Null(xMostrado)
                                 xTela.Close()
                             End Sub)
                         Telas.Principal.btnConsultaCheq.PerformClick()
                     End Sub)
        ' These are all the boxes of the test, in order, each answered Cancel because none was
        ' queued.
        Assert.Equal({"Atenção!", "Cliente não Cadastrado!"}, Telas.Caixas)
    End Sub

    <Fact>
    Public Sub CalendarioPassaOPeriodoMarcadoComDoisDias()
        Telas.NaTela(Sub()
                         Telas.AoAbrir("bradeza_calendario",
                             Sub(f)
                                 Dim xTela As bradeza_calendario = f
                                 ' Activated is raised before any day is clicked, standing in for
                                 ' the activation a window manager would give.
                                 Telas.Ativa(xTela)
                                 ' Day buttons are found by their text among Panel1's buttons;
                                 ' First throws if the day is not shown.
                                 Dim xDia = Function(pDia As String) xTela.Panel1.Controls.OfType(Of Button)().First(Function(b) b.Text = pDia)
                                 xDia("10").PerformClick()
                                 xDia("20").PerformClick()
                                 ' Clicking the 10th and then the 20th marks a period of 20 - 10 =
                                 ' 10 days.
                                 Assert.Equal("10", xTela.txt_diferenca.Text)
                                 xTela.Close()
                             End Sub)
                         ' Cleared so the value checked afterwards can only come from this dialog.
                         sgp_variaveis_globais.g_string = ""
                         Dim xCalendario As New bradeza_calendario
                         ' ShowDialog returns once the action closes the calendar.
                         xCalendario.ShowDialog()
                     End Sub)
        Dim xInicio As New Date(Today.Year, Today.Month, 10)
        ' The dialog leaves the start and end dates of the current month, each followed by |@| and
        ' written with the default Date to String conversion.
        Assert.Equal(xInicio & "|@|" & xInicio.AddDays(10) & "|@|", sgp_variaveis_globais.g_string)
    End Sub

    <Fact>
    Public Sub ClienteIncluiPessoaFisicaComEnderecoTelefonesEReferencia()
        ' Another customer, the one the screen opens on.
        Ambiente.Executa("INSERT INTO TipoTelefone VALUES (1, 'Residencial'); INSERT INTO TipoTelefone VALUES (2, 'Celular');" &
                         "INSERT INTO Pessoa VALUES (100001, 'JOSE LIMA', '', 0, 1, 1, '2026-01-05 00:00:00', NULL, '', 'B', 'S', 30, 1000);" &
                         "INSERT INTO PessoaFisica VALUES (100001, NULL, 1, '52998224725', '7654321', 'SSP', 1000, 6, '', '', '');" &
                         "INSERT INTO Endereco VALUES (100001, 1, 'RUA 2', 'CENTRO', 'TRINDADE', 'GO', '75380000', 1)")
        Telas.NaTela(Sub()
                         Telas.AoAbrir("cadastroCliente",
                             Sub(f)
                                 Dim xTela As cadastroCliente = f
                                 xTela.BtnNovo.PerformClick()
                                 ' The new code is one above the existing 100001.
                                 Assert.Equal("100002", xTela.txtCodigo.Text)
                                 Dados(xTela, "MARIA SOUZA", "111.444.777-35")

                                 ' Phones and a reference typed cell by cell, each phone's type chosen in its
                                 ' cell's combo, the next row reached with a click.
                                 xTela.tabDados.SelectedIndex = 2
                                 ' These fill rows 0 and 1 of the phone grid; each Telefone call
                                 ' leaves the following row clicked.
                                 Telefone(xTela, 0, "6233334444", "Residencial")
                                 Telefone(xTela, 1, "62999998888", "Celular")
                                 xTela.tabDados.SelectedIndex = 3
                                 Celula(xTela.dtgReferencia, 0, 0, "JOSE SOUZA")
                                 Celula(xTela.dtgReferencia, 0, 1, "6299990000")
                                 Celula(xTela.dtgReferencia, 0, 2, "IRMÃO")

                                 ' Ok takes the focus from the grid, as a click on it does.
                                 xTela.btnOk.Focus()
                                 ' Ok saves, and the screen then shows the saved record formatted
                                 ' again: the limit as 1.500,00 and the first sex item as
                                 ' Masculino.
                                 xTela.btnOk.PerformClick()
                                 Assert.Equal("100002", xTela.txtCodigo.Text)
                                 Assert.Equal("111.444.777-35", xTela.txtCPF.Text)
                                 Assert.Equal("1.500,00", xTela.txtLimiteCredito.Text)
                                 Assert.Equal("Masculino", xTela.cboSexo.Text)

                                 ' The next one added gets what is typed for it, through no box left from
                                 ' the cells edited before.
                                 xTela.BtnNovo.PerformClick()
                                 Dados(xTela, "PEDRO ALVES", "390.533.447-05")
                                 xTela.tabDados.SelectedIndex = 2
                                 Telefone(xTela, 0, "6240041234", "Residencial")
                                 xTela.tabDados.SelectedIndex = 3
                                 Celula(xTela.dtgReferencia, 0, 0, "ANA LIMA")
                                 Celula(xTela.dtgReferencia, 0, 1, "6232221111")
                                 Celula(xTela.dtgReferencia, 0, 2, "MAE")
                                 xTela.btnOk.Focus()
                                 xTela.btnOk.PerformClick()

                                 ' Typed and cancelled, it is shown over no record.
                                 xTela.BtnNovo.PerformClick()
                                 xTela.tabDados.SelectedIndex = 2
                                 Celula(xTela.dtgTelefone, 0, 0, "6299998888")
                                 xTela.tabDados.SelectedIndex = 3
                                 Celula(xTela.dtgReferencia, 0, 0, "PAULO")
                                 xTela.btnCancelar.PerformClick()
                                 xTela.tabDados.SelectedIndex = 2
                                 SoOsDoRegistro(xTela.dtgTelefone)
                                 xTela.tabDados.SelectedIndex = 3
                                 SoOsDoRegistro(xTela.dtgReferencia)

                                 ' The customer shown before gets a phone too.
                                 xTela.btnPrimeiro.PerformClick()
                                 xTela.btnAlterar.PerformClick()
                                 xTela.tabDados.SelectedIndex = 2
                                 Telefone(xTela, 0, "6230001000", "Celular")
                                 xTela.btnOk.Focus()
                                 xTela.btnOk.PerformClick()
                                 xTela.Close()
                             End Sub)
                         Telas.Principal.btnCliente.PerformClick()
                     End Sub)
        ' The whole flow showed no message box.
        Assert.Empty(Telas.Caixas)
        ' CPF and CEP are stored as digits only, without the mask typed.
        Assert.Equal("11144477735", Ambiente.Executa("SELECT CPF FROM PessoaFisica WHERE Codigo = 100002"))
        Assert.Equal("75380000", Ambiente.Executa("SELECT CEP FROM Endereco WHERE Codigo = 100002 AND Ordem = 1"))
        ' The phones keep the typing order as Ordem 1 and 2, with the types 1 and 2 picked in the
        ' combos.
        Assert.Equal("1 6233334444 1|2 62999998888 2", Ambiente.Executa("SELECT group_concat(Ordem || ' ' || Telefone || ' ' || Tipo, '|') FROM Telefone WHERE Codigo = 100002"))
        Assert.Equal("JOSE SOUZA", Ambiente.Executa("SELECT Nome FROM Referencia WHERE Codigo = 100002"))
        ' The second customer's rows hold only what was typed for it, none of the first
        ' customer's.
        Assert.Equal("6240041234 1", Ambiente.Executa("SELECT group_concat(Telefone || ' ' || Tipo, '|') FROM Telefone WHERE Codigo = 100003"))
        Assert.Equal("ANA LIMA 6232221111 MAE", Ambiente.Executa("SELECT group_concat(Nome || ' ' || Telefone || ' ' || [Grau de Relacionamento], '|') FROM Referencia WHERE Codigo = 100003"))
        ' The earlier customer gets exactly one phone, typed as Celular, which is type 2.
        Assert.Equal("6230001000 2", Ambiente.Executa("SELECT Telefone || ' ' || Tipo FROM Telefone WHERE Codigo = 100001"))
    End Sub

    ''' <summary>
    ''' A customer whose code another station took first stays on screen to be saved again.
    ''' </summary>
    <Fact>
    Public Sub ClienteNaoIncluidoFicaNaInclusao()
        Telas.NaTela(Sub()
                         Telas.AoAbrir("cadastroCliente",
                             Sub(f)
                                 Dim xTela As cadastroCliente = f
                                 xTela.BtnNovo.PerformClick()
                                 Dados(xTela, "MARIA SOUZA", "111.444.777-35")
                                 ' The code proposed on screen is taken by a row written through
                                 ' another connection before Ok is clicked.
                                 Ambiente.Executa("INSERT INTO Pessoa (Codigo, Nome) VALUES (" & xTela.txtCodigo.Text & ", 'JOSE LIMA')")
                                 xTela.btnOk.PerformClick()
                                 ' The typed name and a visible Ok show the screen is still in
                                 ' insertion after the failure.
                                 Assert.Equal("MARIA SOUZA", xTela.txtNome.Text)
                                 Assert.True(xTela.btnOk.Visible)
                                 xTela.Close()
                             End Sub)
                         Telas.Principal.btnCliente.PerformClick()
                     End Sub)
        ' The insert's error box comes first, then the screen's own.
        Assert.Equal({"Erro: Incluir", "Erro de Verificação!"}, Telas.Caixas)
    End Sub

    ''' <summary>
    ''' Fills the fields of an individual customer in the masked Brazilian formats a user types, and
    ''' picks the first item of each combo.
    ''' </summary>
    Private Sub Dados(ByVal pTela As cadastroCliente, ByVal pNome As String, ByVal pCPF As String)
        pTela.txtNome.Text = pNome
        pTela.txtLogradouro.Text = "RUA 1"
        pTela.txtBairro.Text = "CENTRO"
        pTela.txtCidade.Text = "TRINDADE"
        pTela.txtUF.Text = "GO"
        pTela.txtCEP.Text = "75.380-000"
        pTela.cboTipoCliente.SelectedIndex = 0
        pTela.txtCondicao.Text = "B"
        pTela.cboAprovado.SelectedIndex = 0
        pTela.txtPrazo.Text = "30"
        pTela.txtLimiteCredito.Text = "1.500,00"
        pTela.txtCPF.Text = pCPF
        pTela.cboSexo.SelectedIndex = 0
        pTela.txtRG.Text = "1234567"
        pTela.txtOrgaoEmissor.Text = "SSP"
        pTela.txtRendaMensal.Text = "2.000,00"
        pTela.cboEstadoCivil.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' No edit box shown over pGrade holds a text that none of its cells holds.
    ''' </summary>
    Private Sub SoOsDoRegistro(ByVal pGrade As DataGrid)
        ' The empty string is allowed, so an empty box always passes.
        Dim xTextos As New List(Of String) From {""}
        ' The row count comes from the grid's binding manager for its DataSource and DataMember.
        For xLinha As Integer = 0 To pGrade.BindingContext(pGrade.DataSource, pGrade.DataMember).Count - 1
            For xColuna As Integer = 0 To pGrade.TableStyles(0).GridColumnStyles.Count - 1
                ' The grid indexer gives the cell value, and Convert.ToString turns a DBNull into
                ' an empty string.
                xTextos.Add(Convert.ToString(pGrade(xLinha, xColuna)))
            Next
        Next
        ' Only visible TextBox children of the grid are checked; hidden ones are skipped.
        Assert.All(pGrade.Controls.OfType(Of TextBox)().Where(Function(c) c.Visible), Sub(c) Assert.Contains(c.Text, xTextos))
    End Sub

    Private Sub Telefone(ByVal pTela As cadastroCliente, ByVal pLinha As Integer, ByVal pTelefone As String, ByVal pTipo As String)
        Celula(pTela.dtgTelefone, pLinha, 0, pTelefone)
        ' A click on the type cell with no text begins its edit, so the combo selection below goes
        ' to this row.
        Celula(pTela.dtgTelefone, pLinha, 1)
        ' The second column style is the combo column, and its ComboBox item is chosen by exact
        ' text.
        Dim xTipo As DataGridCombobox.DataGridComboBoxColumn = pTela.dtgTelefone.TableStyles(0).GridColumnStyles(1)
        xTipo.ColumnComboBox.SelectedIndex = xTipo.ColumnComboBox.FindStringExact(pTipo)
        ' Leaving the edited row takes its phone and type before the next row is typed.
        Celula(pTela.dtgTelefone, pLinha + 1, 0)
    End Sub

    ''' <summary>
    ''' A click on a cell of pGrade, taken by what stands under its centre as under the mouse, and,
    ''' when pTexto is given, pTexto typed into the edit box that then has the focus.
    ''' </summary>
    Private Sub Celula(ByVal pGrade As DataGrid, ByVal pLinha As Integer, ByVal pColuna As Integer, Optional ByVal pTexto As String = Nothing)
        Dim xCelula As Drawing.Rectangle = pGrade.GetCellBounds(pLinha, pColuna)
        ' Integer halves of the cell size give its centre: a cell at X 40 with width 75 gives 40 +
        ' 37 = 77.
        Dim xCentro As New Drawing.Point(xCelula.X + xCelula.Width \ 2, xCelula.Y + xCelula.Height \ 2)
        ' An edit control already shown over the cell is hit instead of the grid, as a real click
        ' would be; hidden children are skipped.
        Dim xAlvo As Control = If(pGrade.GetChildAtPoint(xCentro, GetChildAtPointSkip.Invisible), pGrade)
        ' The centre passes through screen coordinates into those of the control that was hit.
        Dim xPonto As Drawing.Point = xAlvo.PointToClient(pGrade.PointToScreen(xCentro))
        Telas.Clique(xAlvo, xPonto.X, xPonto.Y)
        If pTexto Is Nothing Then Return
        ' The control that the click focused is taken as the edit box to type into.
        Dim xCaixa As TextBox = pGrade.FindForm().ActiveControl
        For Each xLetra As Char In pTexto
            ' KeyPress is raised first so the handlers see each character. The character is then
            ' put in with SelectedText, which replaces the selection at the caret.
            Telas.Tecla(xCaixa, xLetra)
            xCaixa.SelectedText = xLetra
        Next
    End Sub

End Class
