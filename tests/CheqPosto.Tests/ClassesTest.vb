Imports CheqPostoRN
Imports CadastroDLL

''' <summary>
''' The library's classes on a database made from the schema, as their callers use them.
''' </summary>
<Collection("Programa")>
Public Class ClassesTest

    ''' <summary>
    ''' xUnit builds a new instance for every Fact, so Ambiente.Conecta runs before each test in
    ''' this class.
    ''' </summary>
    Public Sub New()
        Ambiente.Conecta()
    End Sub

    <Fact>
    Public Sub PessoaIncluiLocalizaAlteraExclui()
        ' The apostrophe and accents in the name must survive the insert and the lookup by name
        ' below. The zero time given for DataUltimaAlteracao is expected back unchanged.
        Dim xPessoa As New cPessoa With {.Codigo = 100001, .Nome = "JOÃO D'ÁVILA", .Email = "", .Tipo = 1,
            .Empresa = 1, .DataCadastro = New Date(2026, 12, 14), .DataUltimaAlteracao = CDate("00:00:00"),
            .Observacao = "", .Condicao = "B", .Aprovado = "S", .Prazo = 30, .LimiteCredito = 150.5D}
        Assert.True(xPessoa.Incluir())

        Dim xLida As New cPessoa
        Assert.True(xLida.LocalizarNome("JOÃO D'ÁVILA"))
        Assert.Equal(100001, xLida.Codigo)
        Assert.Equal(New Date(2026, 12, 14), xLida.DataCadastro)
        Assert.Equal(CDate("00:00:00"), xLida.DataUltimaAlteracao)
        Assert.Equal(150.5D, xLida.LimiteCredito)
        ' With 100001 stored, NovoCodigo(1) is expected to give the code one above it, 100002.
        Assert.Equal(100002, xLida.NovoCodigo(1))

        xLida.LimiteCredito = -3.25D
        ' Alterar writes the fields held by xLida to the row whose code is passed. xPessoa never
        ' had the negative limit set, so reading the last row into it proves the value came from
        ' the database.
        Assert.True(xLida.Alterar(100001))
        Assert.True(xPessoa.LocalizarUltimo())
        Assert.Equal(-3.25D, xPessoa.LimiteCredito)

        Assert.True(xPessoa.Excluir(100001))
        Assert.False(xPessoa.LocalizarCodigo(100001))
    End Sub

    <Fact>
    Public Sub TabelaDeCodigoENomeNavegaIncluiAlteraExclui()
        Dim xTipo As New cTipoTelefone With {.Codigo = 1, .Nome = "Residencial"}
        Assert.True(xTipo.Incluir())
        xTipo.Codigo = 2
        xTipo.Nome = "Celular"
        ' The same object is reused: changing Codigo and Nome and calling Incluir again adds a
        ' second row rather than updating the first.
        Assert.True(xTipo.Incluir())

        ' 1, 2 and the schema's 6, in code order.
        Assert.True(xTipo.LocalizarPrimeiro())
        Assert.Equal(1S, xTipo.Codigo)
        Assert.True(xTipo.LocalizarProximo())
        Assert.True(xTipo.LocalizarProximo())
        Assert.Equal(6S, xTipo.Codigo)
        ' Moving past the last row returns False and leaves the object on that row.
        Assert.False(xTipo.LocalizarProximo())
        Assert.Equal(6S, xTipo.Codigo)
        Assert.True(xTipo.LocalizarAnterior())
        Assert.Equal("Celular", xTipo.Nome)
        Assert.True(xTipo.LocalizarUltimo())
        Assert.Equal(6S, xTipo.Codigo)
        Assert.True(xTipo.LocalizarNome("Residencial"))
        Assert.Equal(1S, xTipo.Codigo)

        xTipo.Nome = "Comercial"
        ' The object holds code 1 from the name lookup, but Alterar takes the key to change as its
        ' argument. The lookup of code 2 afterwards shows that row took the new name and kept its
        ' code.
        Assert.True(xTipo.Alterar(2))
        Assert.True(xTipo.LocalizarCodigo(2))
        Assert.Equal("Comercial", xTipo.Nome)
        Assert.True(xTipo.Excluir(2))
        Assert.False(xTipo.LocalizarCodigo(2))
        ' A second Excluir of the same code returns False, so the result tells whether a row was
        ' removed.
        Assert.False(xTipo.Excluir(2))
        ' MontaDS names its DataSet table after the queried table. Rows 1 and 6 remain, giving 2.
        Assert.Equal(2, xTipo.MontaDS("SELECT Codigo, Nome FROM TipoTelefone").Tables("TipoTelefone").Rows.Count)
    End Sub

    <Fact>
    Public Sub MenuDoUsuarioIncluiEExclui()
        Dim xMenu As New cMenu With {.Usuario = 1, .Tipo = "CA", .Menu = "Bancos", .Disco = "cadastro_banco", .Interno = "Cadastro de Bancos"}
        Assert.False(xMenu.ExisteProgramaUsuario(1, "CA", "Bancos"))
        Assert.True(xMenu.Incluir())
        Assert.True(xMenu.ExisteProgramaUsuario(1, "CA", "Bancos"))
        ' The entry is matched on user, type and menu together, so user 2 does not see user 1's
        ' entry.
        Assert.False(xMenu.ExisteProgramaUsuario(2, "CA", "Bancos"))
        Assert.True(xMenu.Excluir(1, "CA", "Bancos"))
        Assert.False(xMenu.ExisteProgramaUsuario(1, "CA", "Bancos"))
    End Sub

    ''' <summary>
    ''' A new phone or reference follows the customer's highest Ordem, where one was left out.
    ''' </summary>
    <Fact>
    Public Sub TelefoneEReferenciaNovosSeguemAMaiorOrdem()
        ' These classes run inside NaTela on the started program's UI thread. A message box they
        ' show is answered and recorded by Telas, and an exception fails the test.
        Telas.Inicia()
        ' The phones take Ordem 1 and 3, leaving a gap at 2, and the one reference takes 2.
        ' Counting rows and taking the highest Ordem therefore give different next numbers.
        Ambiente.Executa("INSERT INTO Telefone VALUES (100001, 1, 6, '6233331111', 1); INSERT INTO Telefone VALUES (100001, 3, 6, '6233333333', 1);" &
                         "INSERT INTO Referencia VALUES (100001, 2, 'ANA', '6232221111', 'MAE')")
        Telas.NaTela(Sub()
                         Assert.True(New cTelefone With {.Codigo = 100001, .Tipo = 6, .Fone = "6299998888", .Empresa = 1}.Incluir())
                         Assert.True(New cReferencia With {.Codigo = 100001, .Nome = "RUI", .Telefone = "6230001000", .GrauRelacionamento = "IRMAO"}.Incluir())
                     End Sub)
        ' The new phone gets 4, one above the highest Ordem 3, not the 3 that counting two rows
        ' would give. The reference likewise gets 3 after its single row with Ordem 2.
        Assert.Equal(4L, Ambiente.Executa("SELECT Ordem FROM Telefone WHERE Telefone = '6299998888'"))
        Assert.Equal(3L, Ambiente.Executa("SELECT Ordem FROM Referencia WHERE Nome = 'RUI'"))
    End Sub

    <Fact>
    Public Sub ProgramaLocalizaPeloNomeParaMenu()
        Telas.Inicia()
        Ambiente.Executa("INSERT INTO Programa VALUES ('CA', 'Cadastro de Bancos', 'Bancos', 'cadastro_banco', 'S', '', 1)")
        Telas.NaTela(Sub()
                         Dim xPrograma As New cPrograma
                         ' The lookup matches the third column's value and loads the fourth into
                         ' NomenoDisco.
                         Assert.True(xPrograma.LocalizarNome("Bancos"))
                         Assert.Equal("cadastro_banco", xPrograma.NomenoDisco)
                     End Sub)
        Assert.Empty(Telas.Caixas)
    End Sub

    ''' <summary>
    ''' A lookup whose query fails, the first of its object too, shows the error and finds nothing.
    ''' A row with a Null column is not found, and one that cannot be read leaves no reader open.
    ''' </summary>
    <Fact>
    Public Sub LocalizarQueFalhaNaoAchaNada()
        Telas.Inicia()
        ' Closing the program's connection makes every query below fail.
        Telas.NaTela(Sub() Conectar.FechaConexao())
        Try
            Telas.NaTela(Sub()
                             Assert.False(New cPessoa().LocalizarCodigo(100001))
                             Assert.False(New cPessoaFisica().LocalizarCodigo(100001))
                             Assert.False(New cPessoaJuridica().LocalizarCodigo(100001))
                             Assert.False(New cTelefone().LocalizarCodigo(100001, 1))
                             Assert.False(New cReferencia().LocalizarCodigo(100001, 1))
                             Assert.False(New cUsuario().LocalizarCodigo(1))
                             Assert.False(New cPrograma().LocalizarUltimo())
                             Assert.False(New cSituacaoChequeDevolvido().LocalizarUltimo())
                         End Sub)
        Finally
            ' The connection is reopened in Finally, so a failed assertion still leaves it open
            ' for the rest of this test and the next ones.
            Telas.NaTela(Sub() Conectar.AbreConexao())
        End Try
        ' Eight failing lookups give eight boxes: each shows exactly one and returns False.
        Assert.Equal(8, Telas.Caixas.Count)

        Telas.Caixas.Clear()
        ' Each row holds Null in a column its class reads: the second and fifth of PessoaFisica,
        ' the third of PessoaJuridica and the sixth of Programa.
        Ambiente.Executa("INSERT INTO PessoaFisica VALUES (100001, NULL, 3, '11144477735', NULL, '', 0, 6, '', '', '');" &
                         "INSERT INTO PessoaJuridica VALUES (100002, '11222333000181', NULL, '', 0, 0, '');" &
                         "INSERT INTO Programa VALUES ('CA', 'Cadastro de Bancos', 'Bancos', 'cadastro_banco', 'S', NULL, 1)")
        Telas.NaTela(Sub()
                         Assert.False(New cPessoaFisica().LocalizarCodigo(100001))
                         Assert.False(New cPessoaJuridica().LocalizarCodigo(100002))
                         ' The Programa read throws InvalidCastException out of LocalizarUltimo
                         ' instead of returning False. Assert.Throws catches it inside the action.
                         Assert.Throws(Of InvalidCastException)(Function() New cPrograma().LocalizarUltimo())
                     End Sub)
        Assert.Equal({"Erro: AtualizaRecordset", "Erro: AtualizaRecordset"}, Telas.Caixas)
        ' Another station still writes the table.
        Ambiente.Executa("DELETE FROM Programa")
        ' A count of zero shows the DELETE, made on another connection, was not held back by a
        ' reader left from the failed Programa read.
        Assert.Equal(0L, Ambiente.Executa("SELECT COUNT(1) FROM Programa"))
    End Sub

    <Fact>
    Public Sub ChequesEmAbertoSomamOsQueVencemDaDataEmDiante()
        Dim xHoje As String = Today.ToString("yyyy-MM-dd")
        ' Under first column 1, this CPF has 100 due today, 25.5 due in three days and 50 due ten
        ' days ago. The row under 2 has another CPF.
        Ambiente.Executa("INSERT INTO Movimento_Cheque VALUES (1, '11144477735', 'ANA', 100, '2026-01-02 00:00:00', '" & xHoje & " 00:00:00');" &
                         "INSERT INTO Movimento_Cheque VALUES (1, '11144477735', 'ANA SILVA', 25.5, '2026-02-03 00:00:00', '" & Today.AddDays(3).ToString("yyyy-MM-dd") & " 00:00:00');" &
                         "INSERT INTO Movimento_Cheque VALUES (1, '11144477735', 'ANA', 50, '2026-01-01 00:00:00', '" & Today.AddDays(-10).ToString("yyyy-MM-dd") & " 00:00:00');" &
                         "INSERT INTO Movimento_Cheque VALUES (2, '99999999999', 'OUTRO', 999, '2026-03-01 00:00:00', '" & xHoje & " 00:00:00');")
        Dim xCheque As New cMovimentoCheque
        ' From five days ago: 100 + 25.5 = 125.5, leaving out the 50 due earlier and the other
        ' CPF's 999. From tomorrow only 25.5 remains.
        Assert.Equal(125.5D, xCheque.TotalAbertoCpf("11144477735", Today.AddDays(-5)))
        Assert.Equal(25.5D, xCheque.TotalAbertoCpf("11144477735", Today.AddDays(1)))
        Assert.Equal(0D, xCheque.TotalAbertoCpf("00000000000", Today))
        ' The row found is the second one inserted, whose two dates are both the latest, not the
        ' last row inserted.
        Assert.True(xCheque.LocalizarUltimoCpfCnpj(1, "11144477735"))
        Assert.Equal("ANA SILVA", xCheque.Emitente)
        ' With 2 as first argument nothing is found although the CPF has rows, so that argument
        ' filters on the first column.
        Assert.False(xCheque.LocalizarUltimoCpfCnpj(2, "11144477735"))
    End Sub

    <Fact>
    Public Sub ChequesDevolvidosContamESomamPorCpfCnpj()
        Ambiente.Executa("INSERT INTO Movimento_Cheque_Devolvido VALUES ('11144477735', 'ANA', 40.1);" &
                         "INSERT INTO Movimento_Cheque_Devolvido VALUES ('11144477735', 'ANA', 9.9);" &
                         "INSERT INTO Movimento_Cheque_Devolvido VALUES ('11222333000181', 'POSTO', 5);")
        Dim xDevolvido As New cMovimentoChequeDevolvido
        ' Two rows of this CPF give a count of 2 as Short and 40.1 + 9.9 = 50 as Decimal.
        Assert.Equal(2S, xDevolvido.TotalQtdCpfCnpj("11144477735"))
        Assert.Equal(50D, xDevolvido.TotalValorCpfCnpj("11144477735"))
        Assert.True(xDevolvido.LocalizarCpfCnpj("11222333000181"))
        Assert.Equal("POSTO", xDevolvido.Emitente)
        ' An unknown CPF gives a count and value of 0, not Null, and no row to load.
        Assert.Equal(0S, xDevolvido.TotalQtdCpfCnpj("00000000000"))
        Assert.Equal(0D, xDevolvido.TotalValorCpfCnpj("00000000000"))
        Assert.False(xDevolvido.LocalizarCpfCnpj("00000000000"))
    End Sub

    <Fact>
    Public Sub ChequeBaixadoDaOEmitenteEOTelefoneDoMaisRecente()
        Ambiente.Executa("INSERT INTO Baixa_Cheque VALUES ('11144477735', 'ANA', '6233331111', 10, '2025-05-01 00:00:00');" &
                         "INSERT INTO Baixa_Cheque VALUES ('11144477735', 'ANA SILVA', '6299998888', 20, '2025-09-01 00:00:00');")
        Dim xBaixa As New cMovimentoBaixaCheque
        ' The row chosen carries the later date of the two, here also the last inserted, and both
        ' name and phone come from it.
        Assert.True(xBaixa.LocalizarCpfCnpj(1, "11144477735"))
        Assert.Equal("ANA SILVA", xBaixa.Emitente)
        Assert.Equal("6299998888", xBaixa.Telefone)
        Assert.False(xBaixa.LocalizarCpfCnpj(1, "00000000000"))
        ' The column name holds a space and is bracketed; the DataSet table takes the query's
        ' table name.
        Assert.Equal(2, xBaixa.MontaDS("SELECT [CPF CNPJ] FROM Baixa_Cheque").Tables("Baixa_Cheque").Rows.Count)
    End Sub

End Class
