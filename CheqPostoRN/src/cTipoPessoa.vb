' A cBaseCadastro subclass whose InicializaVariaveis sets NomeTabela to "TipoPessoa".
Option Strict Off
Option Explicit On

Public Class cTipoPessoa
	Inherits CheqPostoRN.cBaseCadastro

	Public Overrides Sub InicializaVariaveis()
		NomeTabela = "TipoPessoa"
	End Sub
End Class
