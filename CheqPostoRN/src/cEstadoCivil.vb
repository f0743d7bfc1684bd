' Assigns EstadoCivil as the inherited NomeTabela when variables are initialized.
Option Strict Off
Option Explicit On
Public Class cEstadoCivil : Inherits cBaseCadastro

    'Inicializa NomeTabela.
    Public Overrides Sub InicializaVariaveis()
        MyBase.NomeTabela = "EstadoCivil"
    End Sub

End Class
