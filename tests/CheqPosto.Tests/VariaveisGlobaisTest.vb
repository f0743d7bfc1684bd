''' <summary>
''' The program's own rules in sgp_variaveis_globais: a value typed on screen, a value written into
''' the Access SQL, an amount in words.
''' </summary>
<Collection("Programa")>
Public Class VariaveisGlobaisTest

    <Fact>
    Public Sub ValorNegativoDigitadoEGravado()
        Assert.Equal(-150D, sgp_variaveis_globais.fValidaValor("-150"))
        Assert.Equal(-1234.56D, sgp_variaveis_globais.fValidaValor("-1.234,56"))
        sgp_variaveis_globais.bdAccess = True
        sgp_variaveis_globais.gSQL = ""
        sgp_variaveis_globais.sqlValor(2, ", Valor = ", "-3,25")
        Assert.Equal(", Valor = -000000003.25", sgp_variaveis_globais.gSQL)
    End Sub

    <Fact>
    Public Sub ExtensoDasCentenasDeMilhar()
        Assert.Equal("Trezentos Mil e Quinhentos Reais.", sgp_variaveis_globais.FazExtenso(300500))
    End Sub

End Class
