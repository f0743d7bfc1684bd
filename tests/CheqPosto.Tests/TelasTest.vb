Imports CheqPostoRN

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

End Class
