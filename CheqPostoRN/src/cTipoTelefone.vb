' A cBaseCadastro subclass whose InicializaVariaveis sets NomeTabela to "TipoTelefone".
Option Strict Off
Option Explicit On

Public Class cTipoTelefone
	Inherits CheqPostoRN.cBaseCadastro

	Public Overrides Sub InicializaVariaveis()
		NomeTabela = "TipoTelefone"
	End Sub
End Class
