'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: cSexo.vb    (herança de cBaseCadastro)
' Objetivo..........: 
' Data de Criacao...: 18/02/2025
' Última Alteração..: 18/02/2025
'==============================================================================
Public Class cSexo
	Inherits cBaseCadastro

	Public Overrides Sub InicializaVariaveis()
		' Only the table name is set here; everything else is inherited.
		NomeTabela = "Sexo"

	End Sub

End Class
