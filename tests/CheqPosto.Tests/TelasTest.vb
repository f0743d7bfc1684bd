Imports CheqPostoRN
Imports System.Linq

''' <summary>
''' The screens, opened as the program opens them, doing their jobs on the database.
''' </summary>
<Collection("Programa")>
Public Class TelasTest

    Public Sub New()
        Telas.Inicia()
    End Sub

    <Fact>
    Public Sub TipoDeTelefoneIncluiLocalizaEExclui()
        Telas.NaTela(Sub()
                         Telas.AoAbrir("CadastroTipoTelefone",
                             Sub(f)
                                 Dim xTela As CadastroTipoTelefone = f
                                 ' It opens on the last row, the schema's 6.
                                 Assert.Equal("6", xTela.txtCodigo.Text)
                                 xTela.btnNovo.PerformClick()
                                 Assert.Equal("7", xTela.txtCodigo.Text)
                                 xTela.txtNome.Text = "Celular"
                                 xTela.btnOk.PerformClick()

                                 xTela.btnPrimeiro.PerformClick()
                                 Assert.Equal("Dados não informados", xTela.txtNome.Text)
                                 xTela.btnProximo.PerformClick()
                                 Assert.Equal("7", xTela.txtCodigo.Text)
                                 Assert.Equal("Celular", xTela.txtNome.Text)

                                 Telas.Respostas.Enqueue(DialogResult.Yes)
                                 xTela.btnExcluir.PerformClick()
                                 Assert.Equal("6", xTela.txtCodigo.Text)
                                 xTela.Close()
                             End Sub)
                         Telas.Principal.Button3.PerformClick()
                     End Sub)
        Assert.Equal({"Exclusão de Registro!"}, Telas.Caixas)
        Assert.Equal(1L, Ambiente.Executa("SELECT COUNT(1) FROM TipoTelefone"))
    End Sub

    <Fact>
    Public Sub ConsultaDeChequesAchaOClientePeloNomeESomaSeusCheques()
        Dim xHoje As String = Today.ToString("yyyy-MM-dd")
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
                                 Telas.AoAbrir("consulta_pessoa",
                                     Sub(p)
                                         Dim xPesquisa As consulta_pessoa = p
                                         xPesquisa.txt_nome.Text = "MARIA"
                                         xPesquisa.cmd_ok.PerformClick()
                                         Telas.Tecla(xPesquisa.dgDados, ChrW(13))
                                     End Sub)
                                 xTela.btnPesquisaNome.PerformClick()
                                 Assert.Equal("111.444.777-35", xTela.txtCpfCnpj.Text)
                                 Assert.Equal("MARIA SOUZA", xTela.lblNome.Text)
                                 Assert.Equal("1.000,00", xTela.lblLimiteCredito.Text)
                                 Assert.Equal("500,00", xTela.lblChequeVencer.Text)
                                 Assert.Equal("500,00", xTela.lblCreditoRestante.Text)

                                 ' A returned cheque blocks the credit left.
                                 Ambiente.Executa("INSERT INTO Movimento_Cheque_Devolvido VALUES ('11144477735', 'MARIA', 80)")
                                 xTela.btnConsultaCpfCnpj.PerformClick()
                                 Assert.Equal("0,00", xTela.lblCreditoRestante.Text)
                                 Assert.StartsWith("Este cliente tem 1 cheque(s) devolvido(s)", xTela.lblMensagem.Text)
                                 xTela.Close()
                             End Sub)
                         Telas.Principal.Button4.PerformClick()
                     End Sub)
        Assert.Equal({"Atenção!"}, Telas.Caixas)
    End Sub

    <Fact>
    Public Sub CalendarioPassaOPeriodoMarcadoComDoisDias()
        Telas.NaTela(Sub()
                         Telas.AoAbrir("bradeza_calendario",
                             Sub(f)
                                 Dim xTela As bradeza_calendario = f
                                 Telas.Ativa(xTela)
                                 Dim xDia = Function(pDia As String) xTela.Panel1.Controls.OfType(Of Button)().First(Function(b) b.Text = pDia)
                                 xDia("10").PerformClick()
                                 xDia("20").PerformClick()
                                 Assert.Equal("10", xTela.txt_diferenca.Text)
                                 xTela.Close()
                             End Sub)
                         sgp_variaveis_globais.g_string = ""
                         Dim xCalendario As New bradeza_calendario
                         xCalendario.ShowDialog()
                     End Sub)
        Dim xInicio As New Date(Today.Year, Today.Month, 10)
        Assert.Equal(xInicio & "|@|" & xInicio.AddDays(10) & "|@|", sgp_variaveis_globais.g_string)
    End Sub

    <Fact>
    Public Sub ClienteIncluiPessoaFisicaComEnderecoTelefoneEReferencia()
        Ambiente.Executa("INSERT INTO TipoTelefone VALUES (1, 'Residencial')")
        Telas.NaTela(Sub()
                         Telas.AoAbrir("cadastroCliente",
                             Sub(f)
                                 Dim xTela As cadastroCliente = f
                                 xTela.BtnNovo.PerformClick()
                                 Assert.Equal("100001", xTela.txtCodigo.Text)
                                 xTela.txtNome.Text = "MARIA SOUZA"
                                 xTela.txtLogradouro.Text = "RUA 1"
                                 xTela.txtBairro.Text = "CENTRO"
                                 xTela.txtCidade.Text = "TRINDADE"
                                 xTela.txtUF.Text = "GO"
                                 xTela.txtCEP.Text = "75.380-000"
                                 xTela.cboTipoCliente.SelectedIndex = 0
                                 xTela.txtCondicao.Text = "B"
                                 xTela.cboAprovado.SelectedIndex = 0
                                 xTela.txtPrazo.Text = "30"
                                 xTela.txtLimiteCredito.Text = "1.500,00"
                                 xTela.txtCPF.Text = "111.444.777-35"
                                 xTela.cboSexo.SelectedIndex = 0
                                 xTela.txtRG.Text = "1234567"
                                 xTela.txtOrgaoEmissor.Text = "SSP"
                                 xTela.txtRendaMensal.Text = "2.000,00"
                                 xTela.cboEstadoCivil.SelectedIndex = 0

                                 ' The phone's type is chosen in its cell's combo, kept as its code and read
                                 ' through the grid as its name.
                                 Dim xTelefone As DataRowView = CType(xTela.dtgTelefone.DataSource, DataView).AddNew()
                                 xTelefone("Telefone") = "6233334444"
                                 xTelefone.EndEdit()
                                 xTela.tabDados.SelectedIndex = 2
                                 xTela.dtgTelefone.CurrentCell = New DataGridCell(0, 1)
                                 Dim xTipo As DataGridCombobox.DataGridComboBoxColumn = xTela.dtgTelefone.TableStyles(0).GridColumnStyles(1)
                                 xTipo.ColumnComboBox.SelectedIndex = xTipo.ColumnComboBox.FindStringExact("Residencial")
                                 xTela.dtgTelefone.CurrentCell = New DataGridCell(0, 0)
                                 Assert.Equal("Residencial", xTela.dtgTelefone.Item(0, 1))
                                 CType(xTela.dtgReferencia.DataSource, DataSet).Tables("Referencia").Rows.Add("JOSE SOUZA", "6299990000", "IRMÃO")

                                 xTela.btnOk.PerformClick()
                                 Assert.Equal("100001", xTela.txtCodigo.Text)
                                 Assert.Equal("111.444.777-35", xTela.txtCPF.Text)
                                 Assert.Equal("1.500,00", xTela.txtLimiteCredito.Text)
                                 Assert.Equal("Dados não informados", xTela.cboSexo.Text)
                                 xTela.Close()
                             End Sub)
                         Telas.Principal.Button2.PerformClick()
                     End Sub)
        Assert.Empty(Telas.Caixas)
        Assert.Equal("11144477735", Ambiente.Executa("SELECT CPF FROM PessoaFisica WHERE Codigo = 100001"))
        Assert.Equal("75380000", Ambiente.Executa("SELECT CEP FROM Endereco WHERE Codigo = 100001 AND Ordem = 1"))
        Assert.Equal(1L, Ambiente.Executa("SELECT Tipo FROM Telefone WHERE Codigo = 100001 AND Telefone = '6233334444'"))
        Assert.Equal("JOSE SOUZA", Ambiente.Executa("SELECT Nome FROM Referencia WHERE Codigo = 100001"))
    End Sub

End Class
