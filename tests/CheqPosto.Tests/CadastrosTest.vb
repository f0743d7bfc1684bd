Imports System.Linq

''' <summary>
''' The programs that the launching system opens by name, each opened as ChamaPrograma opens it,
''' and the cheque conversion, doing their jobs on the database.
''' </summary>
<Collection("Programa")>
Public Class CadastrosTest

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so Telas.Inicia runs again before
    ''' every test here.
    ''' </summary>
    Public Sub New()
        Telas.Inicia()
    End Sub

    ''' <summary>
    ''' Opens pTela as a dialog and runs pAcao on it, then closes it.
    ''' </summary>
    Private Sub Abre(Of T As Form)(ByVal pTela As Func(Of T), ByVal pAcao As Action(Of T))
        ' AoAbrir is set up before ShowDialog because ShowDialog returns only once the form is
        ' closed, and the Close after pAcao is what lets it return; the form is matched by the
        ' name of T.
        Telas.NaTela(Sub()
                         Telas.AoAbrir(GetType(T).Name,
                             Sub(f)
                                 pAcao(DirectCast(f, T))
                                 f.Close()
                             End Sub)
                         pTela().ShowDialog()
                     End Sub)
    End Sub

    <Fact>
    Public Sub BancoIncluiOPrimeiroBanco()
        ' In an empty table a new bank shows the next code padded to two digits, 01, and after OK
        ' the box holds the saved code as 1.
        Abre(Function() New cadastro_banco,
             Sub(xTela)
                 xTela.cmd_novo.PerformClick()
                 Assert.Equal("01", xTela.txt_codigo.Text)
                 xTela.txt_nome.Text = "BANCO DO BRASIL"
                 xTela.cmd_ok.PerformClick()
                 Assert.Equal("1", xTela.txt_codigo.Text)
             End Sub)
        Assert.Equal("BANCO DO BRASIL", Ambiente.Executa("SELECT Nome FROM Bancos WHERE Codigo = 1"))
        ' An empty Telas.Caixas means the whole inclusion went through without a message.
        Assert.Empty(Telas.Caixas)
    End Sub

    <Fact>
    Public Sub SituacaoDeChequeDevolvidoIncluiAPrimeiraSituacao()
        ' Situacao_Cheque_Devolvido starts empty, so the first situation saved takes code 1.
        Abre(Function() New cadastro_situacao_cheque_devolvido,
             Sub(xTela)
                 xTela.cmd_novo.PerformClick()
                 xTela.txt_nome.Text = "SEM FUNDOS"
                 xTela.cmd_ok.PerformClick()
             End Sub)
        Assert.Equal("SEM FUNDOS", Ambiente.Executa("SELECT Nome FROM Situacao_Cheque_Devolvido WHERE Codigo = 1"))
        Assert.Empty(Telas.Caixas)
    End Sub

    <Fact>
    Public Sub EmpresaIncluiUmaEmpresa()
        Abre(Function() New cadastro_empresa,
             Sub(xTela)
                 xTela.cmd_novo.PerformClick()
                 xTela.txt_nome.Text = "POSTO MODELO"
                 xTela.txt_endereco.Text = "AV. GOIAS, 100"
                 xTela.txt_bairro.Text = "CENTRO"
                 xTela.txt_cidade.Text = "TRINDADE"
                 xTela.txt_estado.Text = "GO"
                 ' CEP and CNPJ masked, as leaving their boxes leaves them.
                 xTela.txtCEP.Text = "75.380-000"
                 xTela.txtCNPJ.Text = "11.222.333/0001-81"
                 xTela.txtInscricaoEstadual.Text = "101010"
                 xTela.txt_distribuidora.Text = "BR"
                 xTela.cmd_ok.PerformClick()

                 ' Shown again from the table and altered, it keeps the whole CNPJ.
                 xTela.cmd_primeiro.PerformClick()
                 xTela.cmd_alterar.PerformClick()
                 xTela.txt_distribuidora.Text = "IPIRANGA"
                 xTela.cmd_ok.PerformClick()
             End Sub)
        ' Reading IPIRANGA proves the alteration was saved over code 1, and the Inativo = 0
        ' condition requires that row to be active.
        Assert.Equal("POSTO MODELO|75.380-000|11.222.333/0001-81|IPIRANGA",
                     Ambiente.Executa("SELECT Nome || '|' || CEP || '|' || Cgc || '|' || Distribuidora FROM Empresas WHERE Codigo = 1 AND Inativo = 0"))
        Assert.Empty(Telas.Caixas)
    End Sub

    <Fact>
    Public Sub UsuarioIncluiComHorariosESenha()
        Abre(Function() New cadastro_usuario,
             Sub(xTela)
                 xTela.cmd_novo.PerformClick()
                 xTela.txt_nome.Text = "OPERADOR"
                 ' The entry hour goes in through CtlText of the masked box, and the final query
                 ' expects [Tipo de Acesso] = 4 for the level at index 4.
                 xTela.msk_hora_entrada.CtlText = "08:00"
                 xTela.cbo_nivel_acesso.SelectedIndex = 4
                 xTela.txt_senha.Text = "ABC"
                 ' An empty exit hour is answered with the screen's own message, and nothing is saved.
                 xTela.cmd_ok.PerformClick()
                 Assert.Equal({"Atenção!"}, Telas.Caixas)
                 ' COUNT comes back from SQLite as a Long, so the expected value is written 0L.
                 Assert.Equal(0L, Ambiente.Executa("SELECT COUNT(1) FROM Usuario"))

                 xTela.msk_hora_saida.CtlText = "18:30"
                 xTela.cmd_ok.PerformClick()
                 Assert.Equal("18:30", xTela.msk_hora_saida.defaultText)
                 Assert.Equal("ABC", xTela.txt_senha.Text)
             End Sub)
        Assert.Equal("OPERADOR", Ambiente.Executa("SELECT Nome FROM Usuario WHERE Codigo = 1 AND Situacao = 'A' AND [Tipo de Acesso] = 4"))
        ' Only the one box from the refused first OK is recorded; the second OK adds none.
        Assert.Equal({"Atenção!"}, Telas.Caixas)
    End Sub

    <Fact>
    Public Sub ProgramaIncluiEAchaPelaPesquisa()
        ' This program takes code 1, so the one included through the screen must get code 2, as
        ' checked at the end.
        Ambiente.Executa("INSERT INTO Programa VALUES ('CO', 'Consulta de Cheques', 'Cheques', 'consultaCheq', 'N', '', 1)")
        ' One No answer is queued before the screen opens; at the end a single box, Aproveitamento
        ' de dados., is expected.
        Telas.Respostas.Enqueue(DialogResult.No)
        Abre(Function() New cadastro_programa,
             Sub(xTela)
                 xTela.cmd_novo.PerformClick()
                 xTela.txt_menu.Text = "Bancos"
                 xTela.txt_interno.Text = "Cadastro de Bancos"
                 xTela.txt_disco.Text = "cadastro_banco"
                 ' Index 0 of the type list is CA, as the search result read back into cbo_tipo
                 ' shows.
                 xTela.cbo_tipo.SelectedIndex = 0
                 xTela.txt_configuravel.Text = "S"
                 xTela.cmd_ok.PerformClick()

                 ' The search lists the programs whose menu name holds "A", by menu name.
                 Telas.AoAbrir("consulta_programa",
                     Sub(c)
                         Dim xConsulta As consulta_programa = c
                         ' Of the two rows only Bancos holds an A in its menu name, since Cheques
                         ' has none, so Enter on the grid takes back cadastro_banco.
                         Telas.Tecla(xConsulta.dgDados, ChrW(13))
                     End Sub)
                 xTela.cmd_pesquisa.PerformClick()
                 Assert.Equal("cadastro_banco", xTela.txt_disco.Text)
                 Assert.Equal("CA", xTela.cbo_tipo.Text)

                 ' A search that finds nothing gives nothing back.
                 Telas.AoAbrir("consulta_programa",
                     Sub(c)
                         Dim xConsulta As consulta_programa = c
                         xConsulta.txt_condicao.Text = "XYZ"
                         xConsulta.cmd_ok.PerformClick()
                         Telas.Tecla(xConsulta.dgDados, ChrW(13))
                     End Sub)
                 xTela.cmd_pesquisa.PerformClick()
                 Assert.Equal("cadastro_banco", xTela.txt_disco.Text)
             End Sub)
        Assert.Equal(2, Ambiente.Executa("SELECT Codigo FROM Programa WHERE [Nome no Disco] = 'cadastro_banco'"))
        Assert.Equal({"Aproveitamento de dados."}, Telas.Caixas)
    End Sub

    <Fact>
    Public Sub ProgramaAbreNoUltimoPeloNomeNoDisco()
        Ambiente.Executa("INSERT INTO Programa VALUES ('CA', 'Cadastro de Bancos', 'Bancos', 'cadastro_banco', 'S', '', 1);" &
                         "INSERT INTO Programa VALUES ('CO', 'Consulta de Cheques', 'Cheques', 'consultaCheq', 'N', '', 2)")
        Abre(Function() New cadastro_programa,
             Sub(xTela)
                 ' Of the two rows the screen opens on consultaCheq, which sorts after
                 ' cadastro_banco by disk name since o follows a, and is also the higher code, 2.
                 Assert.Equal("consultaCheq", xTela.txt_disco.Text)
                 Assert.True(xTela.cmd_pesquisa.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub MenuIncluiEExcluiUmProgramaDoUsuario()
        Ambiente.Executa("INSERT INTO Usuario VALUES (1, 'OPERADOR', '1899-12-30 08:00:00', '1899-12-30 18:00:00', 'A', '', 1);" &
                         "INSERT INTO Usuario VALUES (2, 'ANA', '1899-12-30 08:00:00', '1899-12-30 18:00:00', 'A', '', 1);" &
                         "INSERT INTO Programa VALUES ('CA', 'Cadastro de Bancos', 'Bancos', 'cadastro_banco', 'S', '', 1)")
        ' g_usuario is global state; setting it to 1 makes the request's user OPERADOR, though a
        ' second user is also listed.
        sgp_variaveis_globais.g_usuario = 1
        ' Two Yes answers are queued, one for each Inclusão de Registro! box the test expects.
        Telas.Respostas.Enqueue(DialogResult.Yes)
        Telas.Respostas.Enqueue(DialogResult.Yes)
        Abre(Function() New cadastro_menu,
             Sub(xTela)
                 ' The menu shown is the user's of the request, not the first in the list.
                 Assert.Equal("OPERADOR", xTela.cboUsuario.Text)
                 xTela.TreeViewPrograma.SelectedNode = xTela.TreeViewPrograma.Nodes(0).Nodes(0)
                 ' Enter on the first program of the first group adds it to the user's menu, which
                 ' both the menu tree and the Menu table then show.
                 Telas.Tecla(xTela.TreeViewPrograma, ChrW(13))
                 Assert.Equal("Bancos", xTela.TreeViewMenu.Nodes(0).Nodes(0).Text)
                 Assert.Equal("cadastro_banco", Ambiente.Executa("SELECT Disco FROM Menu WHERE Usuario = 1 AND Tipo = 'CA' AND Menu = 'Bancos'"))

                 xTela.TreeViewMenu.SelectedNode = xTela.TreeViewMenu.Nodes(0).Nodes(0)
                 ' Enter on that menu entry removes it again, so the group is left with no child
                 ' nodes and the table ends with no Menu row.
                 Telas.Tecla(xTela.TreeViewMenu, ChrW(13))
                 Assert.Empty(xTela.TreeViewMenu.Nodes(0).Nodes.Cast(Of TreeNode)())
             End Sub)
        Assert.Equal(0L, Ambiente.Executa("SELECT COUNT(1) FROM Menu"))
        Assert.Equal({"Inclusão de Registro!", "Inclusão de Registro!"}, Telas.Caixas)
    End Sub

    ''' <summary>
    ''' Without its database the menu screen shows the error of each tree and opens.
    ''' </summary>
    <Fact>
    Public Sub MenuSemOBancoMostraOErroEAbre()
        Ambiente.Executa("INSERT INTO Usuario VALUES (1, 'OPERADOR', '1899-12-30 08:00:00', '1899-12-30 18:00:00', 'A', '', 1)")
        sgp_variaveis_globais.g_usuario = 1
        Dim xConexao As String = sgp_variaveis_globais.gConnectionString
        ' Only the database file in the connection string is swapped, for one that does not exist
        ' in the data folder.
        sgp_variaveis_globais.gConnectionString = xConexao.Replace(Ambiente.Banco, Ambiente.Pasta & "Inexistente.db")
        Try
            ' Even with the failures the menu tree is filled with its five top nodes.
            Abre(Function() New cadastro_menu, Sub(xTela) Assert.Equal(5, xTela.TreeViewMenu.Nodes.Count))
        Finally
            ' Restored in Finally so that later tests, which share this global, connect to the
            ' test database again even when the assertion fails.
            sgp_variaveis_globais.gConnectionString = xConexao
        End Try
        Assert.Equal(Enumerable.Repeat("Erro: PreencheTreeViewMenu2", 10), Telas.Caixas)
    End Sub

    <Fact>
    Public Sub ConversaoCriaClientesDosChequesBaixadosENegativaOsDevolvidos()
        Ambiente.Executa("INSERT INTO Baixa_Cheque VALUES ('11144477735', 'ANA', '6233331111', 200, '2025-05-01 00:00:00');" &
                         "INSERT INTO Baixa_Cheque VALUES ('11144477735', 'ANA SILVA', '6299998888', 410, '2025-09-01 00:00:00');" &
                         "INSERT INTO Baixa_Cheque VALUES ('52998224725', 'RUI', '6230001000', 50, '2025-09-01 00:00:00');" &
                         "INSERT INTO Baixa_Cheque VALUES ('52998224725', 'RUI', '6230001000', 90, '2004-12-01 00:00:00');" &
                         "INSERT INTO Movimento_Cheque_Devolvido VALUES ('11144477735', 'ANA SILVA', 80);" &
                         "INSERT INTO Movimento_Cheque_Devolvido VALUES ('11222333000181', 'AUTO POSTO', 300)")
        Abre(Function() New converteChequeBaixado,
             Sub(xTela)
                 ' With 2 as the minimum, the issuer of the 200 and 410 cheques qualifies: 200 +
                 ' 410 = 610 and 610 / 6 = 101.6667, and the name and phone kept are those of the
                 ' later cheque, of 2025-09-01; the other issuer has two rows but only the 50
                 ' cheque is from 01/07/2005 on, so no person is made for it.
                 xTela.txtQtd.Text = "2"
                 xTela.btnConverte.PerformClick()
                 ' An issuer with two cleared cheques becomes an approved customer with a limit of
                 ' a sixth of their sum, in centavos; one with a single cheque issued from 01/07/2005
                 ' on is left out.
                 Assert.Equal("B|S|101.6667", Ambiente.Executa("SELECT Condicao || '|' || Aprovado || '|' || [Limite de Credito] FROM Pessoa WHERE Nome = 'ANA SILVA'"))
                 Assert.Equal("6299998888", Ambiente.Executa("SELECT Telefone FROM Telefone"))
                 Assert.Equal(1L, Ambiente.Executa("SELECT COUNT(1) FROM Pessoa"))

                 ' Returned cheques then set the converted customer to N, not approved, with a
                 ' zero limit, and the issuer 11222333000181, with 14 digits and no cleared
                 ' cheque, is added as a new person of Tipo 2 with a PessoaJuridica row.
                 xTela.btnConverteChequeDevolvido.PerformClick()
             End Sub)
        Assert.Equal("N|N|0", Ambiente.Executa("SELECT Condicao || '|' || Aprovado || '|' || [Limite de Credito] FROM Pessoa WHERE Nome = 'ANA SILVA'"))
        Assert.Equal("N|2", Ambiente.Executa("SELECT Condicao || '|' || Tipo FROM Pessoa WHERE Nome = 'AUTO POSTO'"))
        Assert.Equal(100002L, Ambiente.Executa("SELECT Codigo FROM PessoaJuridica WHERE CNPJ = '11222333000181'"))
        Assert.Empty(Telas.Caixas)
    End Sub

End Class
