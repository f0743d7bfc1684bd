''' <summary>
''' Overrides the base initialization hook to set the cEstadoCivil table object, the entity names
''' and the letter.
''' </summary>
Public Class CadastroEstadoCivil
    Inherits CheqPosto.BaseCadastro

    Public Overrides Sub InicializaVariaveis()

        TabelaCadastro = New CheqPostoRN.cEstadoCivil
        lNomeEntidade = "EstadoCivil"
        lNomeEntidadeUsuario = "Estado Civil"
        lLetra = "o"

    End Sub

End Class
