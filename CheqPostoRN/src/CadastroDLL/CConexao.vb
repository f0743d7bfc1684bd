'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: CadastroDLL/CConexao.vb
' Objetivo..........: Conexao das classes de CadastroDLL (as do SGP)
'==============================================================================
Option Strict Off
Option Explicit On

Namespace Global.CadastroDLL

	''' <summary>
	''' The classes of CadastroDLL live in this assembly and share gConn, so their connection is
	''' CheqPostoRN's under this name.
	''' </summary>
	Public Class CConexao
		Inherits CheqPostoRN.CConexao
	End Class

End Namespace
