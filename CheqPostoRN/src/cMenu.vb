'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: cMenu.vb
' Objetivo..........: Rotinas de acesso a tabela de Menu (programas no menu de cada usuario)
'==============================================================================
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' One program in one user's menu. A row is identified by Usuario, Tipo and Menu.
''' </summary>
Public Class cMenu
	''' <summary>
	''' Usuario, Tipo and Menu together form the key that ExisteProgramaUsuario and Excluir match
	''' on, while Disco and Interno are only ever written, by Incluir.
	''' </summary>
	Private mUsuario As Short
	Private mTipo As String
	Private mMenu As String
	Private mDisco As String
	Private mInterno As String

	''' <summary>
	''' The reader and command are kept as fields and replaced by each query; ExisteProgramaUsuario
	''' closes the reader once it has read.
	''' </summary>
	Private drTabela As OleDbDataReader
	Private cmd As OleDbCommand

	Public Property Usuario() As Short
		Get
			Usuario = mUsuario
		End Get
		Set(ByVal Value As Short)
			mUsuario = Value
		End Set
	End Property

	Public Property Tipo() As String
		Get
			Tipo = mTipo
		End Get
		Set(ByVal Value As String)
			mTipo = Value
		End Set
	End Property

	Public Property Menu() As String
		Get
			Menu = mMenu
		End Get
		Set(ByVal Value As String)
			mMenu = Value
		End Set
	End Property

	Public Property Disco() As String
		Get
			Disco = mDisco
		End Get
		Set(ByVal Value As String)
			mDisco = Value
		End Set
	End Property

	Public Property Interno() As String
		Get
			Interno = mInterno
		End Get
		Set(ByVal Value As String)
			mInterno = Value
		End Set
	End Property

	Public Function ExisteProgramaUsuario(ByVal pUsuario As Short, ByVal pTipo As String, ByVal pMenu As String) As Boolean
		Dim bRetorno As Boolean = False

		Try
			cmd = ComandoParametros("SELECT TOP 1 Menu FROM Menu WHERE Usuario = ? AND Tipo = ? AND Menu = ?", pUsuario, pTipo, pMenu)
			drTabela = cmd.ExecuteReader
			' Read returns True only when some row matches all three keys, so the result says
			' whether the program is in this user's menu; no column value is read.
			bRetorno = drTabela.Read
			drTabela.Close()

		Catch e As Exception
			' On any error the message is shown and the result stays False, so a failed query
			' looks the same as "not found".
			MessageBox.Show(Err.Description, "Erro: ExisteProgramaUsuario", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			cmd.Dispose()
		End Try

		ExisteProgramaUsuario = bRetorno
	End Function

	Public Function Incluir() As Boolean
		' The ? placeholders bind by position, so the order of the field arguments must match the
		' column list.
		Incluir = ExecutaComando(ComandoParametros("INSERT INTO Menu ( Usuario, Tipo, Menu, Disco, Interno ) VALUES ( ?, ?, ?, ?, ? )", _
								  mUsuario, mTipo, mMenu, mDisco, mInterno), "Incluir")
	End Function

	''' <summary>
	''' The key comes from the arguments rather than the fields, so a row can be removed without
	''' first loading it.
	''' </summary>
	Public Function Excluir(ByVal pUsuario As Short, ByVal pTipo As String, ByVal pMenu As String) As Boolean
		Excluir = ExecutaComando(ComandoParametros("DELETE FROM Menu WHERE Usuario = ? AND Tipo = ? AND Menu = ?", pUsuario, pTipo, pMenu), "Excluir")
	End Function

End Class
