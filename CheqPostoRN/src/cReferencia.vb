'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: cReferencia.vb
' Objetivo..........: Rotinas de acesso a tabela de Referencia
' Data de Criacao...: 22/09/2007
' Última Alteração..: 06/09/2021
'==============================================================================
Imports System.Data.OleDb

''' <summary>
''' Personal references of one customer, identified by Codigo plus Ordem. Lookups load the first
''' matching row into the private fields.
''' </summary>
Public Class cReferencia

	'-- rotinas de acesso a tabela
	'-- os métodos marcados com (*) deverão aparecer nas estruturas SQL das telas

	'CAMPOS
	Private mCodigo As Integer 'N /
	Private mOrdem As Short 'N /
	Private mNome As String 'C /
	Private mTelefone As String 'C /
	Private mGrauRelacionamento As String 'C /

	Private daTabela As OleDbDataAdapter
	Private drTabela As OleDbDataReader

	Private cmd As OleDbCommand


	'(+)------------------------------------------------------------------
	' Nome.....: (+) Codigo
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property Codigo() As Integer
		Get
			Codigo = mCodigo
		End Get
		Set(ByVal Value As Integer)
			mCodigo = Value
		End Set
	End Property


	'(+)------------------------------------------------------------------
	' Nome.....: (+) Ordem
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property Ordem() As Short
		Get
			Ordem = mOrdem
		End Get
		Set(ByVal Value As Short)
			mOrdem = Value
		End Set
	End Property

	'(+)------------------------------------------------------------------
	' Nome.....: (+) Nome
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property Nome() As String
		Get
			Nome = mNome
		End Get
		Set(ByVal Value As String)
			mNome = Value
		End Set
	End Property

	'(+)------------------------------------------------------------------
	' Nome.....: (+) Telefone
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property Telefone() As String
		Get
			Telefone = mTelefone
		End Get
		Set(ByVal Value As String)
			mTelefone = Value
		End Set
	End Property

	'(+)------------------------------------------------------------------
	' Nome.....: (+) GrauRelacionamento
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property GrauRelacionamento() As String
		Get
			GrauRelacionamento = mGrauRelacionamento
		End Get
		Set(ByVal Value As String)
			mGrauRelacionamento = Value
		End Set
	End Property


	' (+)------------------------------------------------------------------
	' Nome..............: (+) Alterar
	' Objetivo..........: Altera um registro na tabela
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function Alterar(ByVal pCodigo As Integer, ByVal pOrdem As Short) As Boolean

		Dim xFAlterar As Boolean


		xFAlterar = False
		Try

			gSQL = "UPDATE Referencia SET "
			' Codigo and Ordem are written too, so a reference can be moved. The WHERE clause uses
			' the old pair passed in.
			sqlNumero(2, "Codigo = ", mCodigo)
			sqlNumero(2, ", Ordem = ", mOrdem)
			sqlTexto(2, ", Nome = ", mNome)
			sqlTexto(2, ", Telefone = ", mTelefone)
			sqlTexto(2, ", [Grau de Relacionamento] = ", mGrauRelacionamento)
			gSQL = gSQL & " WHERE Codigo = " & pCodigo
			gSQL = gSQL & " AND Ordem = " & pOrdem

			cmd = New OleDbCommand(gSQL, gConn)
			If cmd.ExecuteNonQuery > 0 Then
				xFAlterar = True
			End If
		Catch
			MessageBox.Show(Err.Description, "Erro: Alterar", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			cmd.Dispose()
		End Try

		Return xFAlterar
	End Function

	' (+)------------------------------------------------------------------
	' Nome..............: (+) Excluir
	' Objetivo..........: Excluir um registro na tabela
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function Excluir(ByVal pCodigo As Integer) As Boolean

		Dim xFExcluir As Boolean


		xFExcluir = False
		Try

			gSQL = "DELETE FROM Referencia"
			' Removes every reference of this Codigo, not a single Ordem.
			gSQL = gSQL & " WHERE Codigo = " & pCodigo

			cmd = New OleDbCommand(gSQL, gConn)
			If cmd.ExecuteNonQuery > 0 Then
				xFExcluir = True
			End If

		Catch
			MessageBox.Show(Err.Description, "Erro: Excluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			cmd.Dispose()
		End Try

		Return xFExcluir
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) Incluir
	' Objetivo..........: Inclui um novo Registro na tabela
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function Incluir() As Boolean

		Dim xFIncluir As Boolean

		xFIncluir = False
		Try

			' Any Ordem set by the caller is replaced by the one after the customer's highest below
			' 9999 (the bound of LocalizarUltimo), so with references at Ordem 1 and 3 the new one
			' gets Ordem 4.
			mOrdem = LeTotal(ComandoParametros("SELECT MAX(Ordem) AS Total FROM Referencia WHERE Codigo = ? AND Ordem < 9999", mCodigo), "Incluir") + 1

			gSQL = "INSERT INTO Referencia ( Codigo, Ordem, Nome, Telefone, "
			gSQL = gSQL & "[Grau de Relacionamento] ) "
			gSQL = gSQL & "VALUES ( "
			' VALUES is matched by position with the column list above.
			sqlNumero(1, mCodigo, ", ")
			sqlNumero(1, mOrdem, ", ")
			sqlTexto(1, mNome, ", ")
			sqlTexto(1, mTelefone, ", ")
			sqlTexto(1, mGrauRelacionamento, " )")
			cmd = New OleDbCommand(gSQL, gConn)
			If cmd.ExecuteNonQuery > 0 Then
				xFIncluir = True
			End If

		Catch
			MessageBox.Show(Err.Description, "Erro: Incluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			cmd.Dispose()
		End Try

		Return xFIncluir
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarCodigo
	' Objetivo..........: Localiza o registro : Codigo & Ordem
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarCodigo(ByVal pCodigo As Integer, ByVal pOrdem As Short) As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		xFiltro = " WHERE Codigo = " & pCodigo
		xFiltro = xFiltro & " AND Ordem = " & pOrdem

		gSQL = PreparaSQL(xFiltro, "")
		' Takes the top row, reads it, loads the fields, and closes the reader and command.
		xFLocaliza = Localizar(1, True, True, True)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarNome
	' Objetivo..........: Localiza o registro : Codigo & Nome
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarNome(ByVal pCodigo As Integer, ByVal pNome As String) As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		xFiltro = " WHERE Codigo = " & pCodigo
		xFiltro = xFiltro & " AND Nome = " & preparaTexto(pNome)

		gSQL = PreparaSQL(xFiltro, "")
		xFLocaliza = Localizar(1, True, True, True)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarUltimo
	' Objetivo..........: Localiza o último registro
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarUltimo(ByVal pCodigo As Integer) As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		xFiltro = " WHERE Codigo = " & pCodigo
		' Ordem values of 9999 and above are left out when taking the last one.
		xFiltro = xFiltro & " AND Ordem < 9999"

		gSQL = PreparaSQL(xFiltro, "ORDER BY Ordem DESC")
		xFLocaliza = Localizar(1, True, True, True)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) MontaDS
	' Objetivo..........: Retorna um DataSet de acordo com o SQL passado
	' Data..............: 21/09/2007
	' (+)------------------------------------------------------------------
	Public Function MontaDS(ByVal pSQL As String) As DataSet

		Dim xDS As New DataSet

		Try
			daTabela = New OleDbDataAdapter(pSQL, gConn)
			daTabela.Fill(xDS, "Referencia")
			Return xDS

		Catch
			MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
		End Try

	End Function

	' (+)------------------------------------------------------------------
	' Nome..............: (+) QuantidadeReferencia
	' Objetivo..........: "Executa um comando Sql para retornar a "
	' quantidade de registros 
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function QuantidadeReferencia(ByVal pCodigo As Integer) As Short

		Dim xQuantidadeRegistro As Short

		xQuantidadeRegistro = 0
		' SUM(1) gives NULL, not 0, when the customer has no rows, which is why IsDBNull is
		' checked below. Three rows give 3.
		gSQL = "SELECT SUM(1) AS Total FROM Referencia"
		gSQL = gSQL & " WHERE Codigo = " & pCodigo
		' No TOP is applied to the aggregate. The single row is read but not loaded into the
		' fields, and the reader stays open so Total can be read here.
		If Localizar(0, True, False, False) Then
			If IsDBNull(drTabela("Total")) Then
				xQuantidadeRegistro = 0
			Else
				' Total is converted to Short, so a count above 32767 does not fit.
				xQuantidadeRegistro = drTabela("Total")
			End If
		End If

		' Localizar left these open, so this method owns closing them.
		If drTabela IsNot Nothing Then drTabela.Close()
		cmd.Cancel()
		cmd.Dispose()

		Return xQuantidadeRegistro
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) AtribuiValor
	' Objetivo..........: atribui o que foi inserido via o SQL para
	' as variaveis internas do Script.
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Private Sub AtribuiValor()

		mCodigo = drTabela("Codigo")
		mOrdem = drTabela("Ordem")
		mNome = drTabela("Nome")
		mTelefone = drTabela("Telefone")
		mGrauRelacionamento = drTabela("Grau de Relacionamento")
	End Sub

	' (+)------------------------------------------------------------------
	' Nome..............: (+) Localizar
	' Objetivo..........: Utiliza o ODBC para retornar o conjunto de registros
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Private Function Localizar(ByVal pQtdRegistro As Short, ByVal pLeRegistro As Boolean, ByVal pAtribuiValor As Boolean, ByVal pFecha As Boolean) As Boolean

		Dim xFLocaliza As Boolean
		Dim xTamanho As Short

		xFLocaliza = False
		xTamanho = Len(gSQL)
		If pQtdRegistro > 0 Then
			' Inserts "Top n" after "SELECT", the same way PreparaSQL output is expected to start.
			gSQL = Mid(gSQL, 1, 6) & " Top " & CStr(pQtdRegistro) & Mid(gSQL, 7, xTamanho - 6)
		End If
		Try
			cmd = New OleDbCommand(gSQL, gConn)
			drTabela = cmd.ExecuteReader()

			If pLeRegistro Then
				If drTabela.Read Then
					If pAtribuiValor Then AtribuiValor()
					xFLocaliza = True
				End If
			Else
				' With no read requested, success only means the query ran. The reader stays
				' before the first row.
				xFLocaliza = True
			End If

		Catch
			MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			' When pFecha is False, the caller must close the reader and dispose the command.
			If pFecha Then
				If drTabela IsNot Nothing Then drTabela.Close()
				cmd.Dispose()
			End If
		End Try

		Return xFLocaliza
	End Function

	' (+)------------------------------------------------------------------
	' Nome..............: (+) PreparaSQL 
	' Objetivo..........: Prepara a variavel gSQL para atribuir via AtualizaRecordset
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String
		' The text must start with "SELECT" for the Top insertion in Localizar.
		Return Trim("SELECT Codigo, Ordem, Nome, Telefone, [Grau de Relacionamento] FROM Referencia " & xCondicao & " " & xTipoOrdem)
	End Function

End Class
