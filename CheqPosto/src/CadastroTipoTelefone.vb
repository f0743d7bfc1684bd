''' <summary>
''' Configures the inherited registration form for telephone types: window title, name length limit,
''' business table and entity labels.
''' </summary>
Public Class CadastroTipoTelefone
    Inherits CheqPosto.BaseCadastro

    Public Overrides Sub InicializaVariaveis()

        Me.Text = "Cadastro de Tipo de Telefone "
        ' The name box rejects typed input beyond 20 characters.
        Me.txtNome.MaxLength = 20

        TabelaCadastro = New CheqPostoRN.cTipoTelefone
        lNomeEntidade = "TipoTelefone"
        lNomeEntidadeUsuario = "Tipo de Telefone"
        lLetra = "o"

    End Sub

End Class
