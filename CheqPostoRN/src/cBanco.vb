Option Strict Off
Option Explicit On

Public Class cBanco
	Inherits CheqPostoRN.cBaseCadastro

	Public Overrides Sub InicializaVariaveis()
		' Bancos is a Codigo/Nome table; everything else comes from cBaseCadastro.
		NomeTabela = "Bancos"
	End Sub
End Class
