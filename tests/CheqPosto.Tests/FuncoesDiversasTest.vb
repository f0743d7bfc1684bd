Imports CheqPostoRN

''' <summary>
''' The rules the library's SQL rests on: the sql* helpers and preparaData/preparaTexto as the
''' Access branch writes them, and ReadINI.
''' </summary>
<Collection("Programa")>
Public Class FuncoesDiversasTest

    ''' <summary>
    ''' Sets one database flag, clears the other, empties the shared gSQL, runs the action and
    ''' returns what it appended, so each case sees only its own text.
    ''' </summary>
    Private Function Monta(ByVal pMonta As Action, Optional ByVal pSqlServer As Boolean = False) As String
        FuncoesDiversas.bdAccess = Not pSqlServer
        FuncoesDiversas.bdSqlServer = pSqlServer
        FuncoesDiversas.gSQL = ""
        pMonta()
        Return FuncoesDiversas.gSQL
    End Function

    <Fact>
    Public Sub TextoDobraAsAspasENumeroArredonda()
        ' The first argument picks the order: 1 puts the quoted value before the text, 2 after it,
        ' as "'O''Neil', " and "Nome = 'D''Ávila'" show.
        Assert.Equal("'O''Neil', ", Monta(Sub() FuncoesDiversas.sqlTexto(1, "O'Neil", ", ")))
        Assert.Equal("Nome = 'D''Ávila'", Monta(Sub() FuncoesDiversas.sqlTexto(2, "Nome = ", "D'Ávila")))
        ' The comma-decimal string 2,5 comes out as the whole number 2.
        Assert.Equal("Codigo = 2", Monta(Sub() FuncoesDiversas.sqlNumero(2, "Codigo = ", "2,5")))
        Assert.Equal("'a''b'", Monta(Sub() FuncoesDiversas.gSQL = FuncoesDiversas.preparaTexto("a'b")))
    End Sub

    <Fact>
    Public Sub DataEHoraVaoComoLiteraisDoAccessEZeroComoNull()
        ' Day-first input becomes a month-first literal between # signs, and the zero time becomes
        ' Null.
        Assert.Equal("#12/14/2026#, ", Monta(Sub() FuncoesDiversas.sqlData(1, "14/12/2026", ", ")))
        Assert.Equal(", Data = Null", Monta(Sub() FuncoesDiversas.sqlData(2, ", Data = ", "00:00:00")))
        Assert.Equal("#08:30:00#", Monta(Sub() FuncoesDiversas.sqlHora(1, "08:30:00", "")))
        Assert.Equal("Null, ", Monta(Sub() FuncoesDiversas.sqlHora(1, "00:00:00", ", ")))
        Assert.Equal("#03/05/2024#", Monta(Sub() FuncoesDiversas.gSQL = FuncoesDiversas.preparaData(New Date(2024, 3, 5))))
    End Sub

    <Fact>
    Public Sub ValorLevaPontoDecimalEBooleanoSegueOBanco()
        ' The value gets ten integer places and four decimals with a point: 12,5 gives
        ' 0000000012.5000. For -3,25 the sign takes one of the ten places, and sqlValor4 keeps
        ' eight places.
        Assert.Equal("0000000012.5000 )", Monta(Sub() FuncoesDiversas.sqlValor(1, "12,5", " )")))
        Assert.Equal(", Valor = -000000003.2500", Monta(Sub() FuncoesDiversas.sqlValor(2, ", Valor = ", "-3,25")))
        Assert.Equal("00000007.1250", Monta(Sub() FuncoesDiversas.sqlValor4(1, "7,125", "")))
        Assert.Equal(", Inativo = True", Monta(Sub() FuncoesDiversas.sqlBoolean(2, ", Inativo = ", "True")))
        ' SQL Server takes the boolean as 1 or 0, whichever string holds it.
        Assert.Equal("1, ", Monta(Sub() FuncoesDiversas.sqlBoolean(1, "True", ", "), True))
    End Sub

    <Fact>
    Public Sub ReadINILeAChaveDaSecaoEVazioQuandoFalta()
        Ambiente.Prepara()
        Assert.Equal("CheqPostoTestes.db", FuncoesDiversas.ReadINI("LOCAL", "Nome do Banco de Dados", "c:\CheqPosto.ini"))
        Assert.Equal("ACCESS", FuncoesDiversas.ReadINI("SGBD", "Gerenciador de Banco de Dados", "c:\CheqPosto.ini"))
        Assert.Equal("", FuncoesDiversas.ReadINI("LOCAL", "Inexistente", "c:\CheqPosto.ini"))
        ' An absent key and an absent file both give the empty string.
        Assert.Equal("", FuncoesDiversas.ReadINI("LOCAL", "Drive", "c:\Inexistente.ini"))
    End Sub

End Class
