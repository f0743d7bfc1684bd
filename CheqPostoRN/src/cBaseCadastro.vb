'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: cBaseCadastro.vb
' Objetivo..........: Rotinas de acesso as tabelas de Codigo e Nome
'                     (EstadoCivil, Sexo, TipoPessoa, TipoTelefone)
'==============================================================================
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Holds one row (Codigo, Nome) of the table named in NomeTabela, which each subclass sets in
''' InicializaVariaveis. Each Localizar method copies the row it finds into the properties.
''' </summary>
Public MustInherit Class cBaseCadastro
	Private mCodigo As Short
	Private mNome As String
	Private mNomeTabela As String

	Private daTabela As OleDbDataAdapter
	Private drTabela As OleDbDataReader
	Private cmd As OleDbCommand

	Public Sub New()
		InicializaVariaveis()
	End Sub

	'Inicializa NomeTabela.
	Public MustOverride Sub InicializaVariaveis()

	Protected Property NomeTabela() As String
		Get
			NomeTabela = mNomeTabela
		End Get
		Set(ByVal Value As String)
			mNomeTabela = Value
		End Set
	End Property

	Public Property Codigo() As Short
		Get
			Codigo = mCodigo
		End Get
		Set(ByVal Value As Short)
			mCodigo = Value
		End Set
	End Property

	Public Property Nome() As String
		Get
			Nome = mNome
		End Get
		Set(ByVal Value As String)
			mNome = Value
		End Set
	End Property

	Public Function LocalizarCodigo(ByVal nCodigo As Short) As Boolean
		LocalizarCodigo = Localizar(PreparaSQL("WHERE Codigo = ?", ""), nCodigo)
	End Function

	Public Function LocalizarAnterior() As Boolean
		' Navigation is relative to the code loaded last.
		LocalizarAnterior = Localizar(PreparaSQL("WHERE Codigo < ?", "ORDER BY Codigo DESC"), mCodigo)
	End Function

	Public Function LocalizarNome(ByVal nNome As String) As Boolean
		LocalizarNome = Localizar(PreparaSQL("WHERE Nome = ?", ""), nNome)
	End Function

	Public Function LocalizarPrimeiro() As Boolean
		LocalizarPrimeiro = Localizar(PreparaSQL("WHERE Codigo > ?", "ORDER BY Codigo ASC"), 0)
	End Function

	Public Function LocalizarProximo() As Boolean
		LocalizarProximo = Localizar(PreparaSQL("WHERE Codigo > ?", "ORDER BY Codigo ASC"), mCodigo)
	End Function

	Public Function LocalizarUltimo() As Boolean
		LocalizarUltimo = Localizar(PreparaSQL("WHERE Codigo < ?", "ORDER BY Codigo DESC"), 9999)
	End Function

	Public Function Incluir() As Boolean
		Incluir = ExecutaComando(ComandoParametros("INSERT INTO " & mNomeTabela & " ( Codigo, Nome ) VALUES ( ?, ? )", mCodigo, mNome), "Incluir")
	End Function

	''' <summary>
	''' Only Nome is changed. The row is chosen by nCodigo, not by the Codigo property.
	''' </summary>
	Public Function Alterar(ByVal nCodigo As Short) As Boolean
		Alterar = ExecutaComando(ComandoParametros("UPDATE " & mNomeTabela & " SET Nome = ? WHERE Codigo = ?", mNome, nCodigo), "Alterar")
	End Function

	Public Function Excluir(ByVal nCodigo As Short) As Boolean
		Excluir = ExecutaComando(ComandoParametros("DELETE FROM " & mNomeTabela & " WHERE Codigo = ?", nCodigo), "Excluir")
	End Function

	'Monta um dataset a partir de uma instrução SQL
	Public Function MontaDS(ByVal pSQL As String) As DataSet
		Dim dst As New DataSet()

		Try
			daTabela = New OleDbDataAdapter(pSQL, gConn)
			daTabela.Fill(dst, mNomeTabela)

			MontaDS = dst

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Function

	Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String
		PreparaSQL = Trim("SELECT TOP 1 Codigo, Nome FROM " & mNomeTabela & " " & xCondicao & " " & xTipoOrdem)
	End Function

	Private Sub AtribuiValor()
		Codigo = drTabela.Item("Codigo")
		Nome = drTabela.Item("Nome")
	End Sub

	''' <summary>
	''' The properties change only when a row is found.
	''' </summary>
	Private Function Localizar(ByVal pSQL As String, ByVal pValor As Object) As Boolean
		Dim bRetorno As Boolean = False

		Try
			cmd = ComandoParametros(pSQL, pValor)
			drTabela = cmd.ExecuteReader
			If drTabela.Read Then
				AtribuiValor()
				bRetorno = True
			End If

		Catch e As Exception
			MessageBox.Show(Err.Description, "Erro: Localizar", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If drTabela IsNot Nothing Then drTabela.Close()
			cmd.Dispose()
		End Try

		Localizar = bRetorno
	End Function
End Class
