'==============================================================================
'Nome da aplicação..: CHEQUE
' Programa..........: cPrograma.vb
' Objetivo..........: Rotinas de acesso a tabela de Programa
' Data de Criacao...: 22/09/2007
' Última Alteração..: 18/02/2025
'==============================================================================
Imports System.Data.OleDb

''' <summary>
''' Data access for the Programa table. Each lookup loads the first matching row into the private
''' fields, and navigation walks the rows in [Nome no Disco] order starting from the loaded row.
''' </summary>
Public Class cPrograma

	'-- rotinas de acesso a tabela
	'-- os métodos marcados com (*) deverão aparecer nas estruturas SQL das telas

	'CAMPOS
	Private mTipo As String 'C /
	Private mNomeInterno As String 'C /
	Private mNomeparaMenu As String 'C /
	Private mNomenoDisco As String 'C /
	Private mConfiguravel As String 'C /
	Private mObservacao As String 'C /
	Private mCodigo As Short 'C /

	''' <summary>
	''' These members are reused by every call, so an instance runs one query at a time.
	''' </summary>
	Private daTabela As OleDbDataAdapter
	Private drTabela As OleDbDataReader

	Private cmd As OleDbCommand


	'(+)------------------------------------------------------------------
	' Nome.....: (+) Tipo
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property Tipo() As String
		Get
			Tipo = mTipo
		End Get
		Set(ByVal Value As String)
			mTipo = Value
		End Set
	End Property


	'(+)------------------------------------------------------------------
	' Nome.....: (+) NomeInterno
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property NomeInterno() As String
		Get
			NomeInterno = mNomeInterno
		End Get
		Set(ByVal Value As String)
			mNomeInterno = Value
		End Set
	End Property

	'(+)------------------------------------------------------------------
	' Nome.....: (+) NomeparaMenu
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property NomeparaMenu() As String
		Get
			NomeparaMenu = mNomeparaMenu
		End Get
		Set(ByVal Value As String)
			mNomeparaMenu = Value
		End Set
	End Property

	'(+)------------------------------------------------------------------
	' Nome.....: (+) NomenoDisco
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property NomenoDisco() As String
		Get
			NomenoDisco = mNomenoDisco
		End Get
		Set(ByVal Value As String)
			mNomenoDisco = Value
		End Set
	End Property

	'(+)------------------------------------------------------------------
	' Nome.....: (+) Configuravel
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property Configuravel() As String
		Get
			Configuravel = mConfiguravel
		End Get
		Set(ByVal Value As String)
			mConfiguravel = Value
		End Set
	End Property

	'(+)------------------------------------------------------------------
	' Nome.....: (+) Observacao
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property Observacao() As String
		Get
			Observacao = mObservacao
		End Get
		Set(ByVal Value As String)
			mObservacao = Value
		End Set
	End Property

	'(+)------------------------------------------------------------------
	' Nome.....: (+) Codigo
	' Objetivo.: 
	' Tipo.....: Propriedade de Leitura e Gravação
	' Data.....: 22/09/2007
	'(+)------------------------------------------------------------------
	Public Property Codigo() As Short
		Get
			Codigo = mCodigo
		End Get
		Set(ByVal Value As Short)
			mCodigo = Value
		End Set
	End Property


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarCodigo
	' Objetivo..........: Localiza o registro : Nome no Disco
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarCodigo(ByVal nNomenoDisco As String) As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		' Only the first match is loaded, because Localizar asks for TOP 1.
		xFiltro = " WHERE [Nome no Disco] = " & preparaTexto(nNomenoDisco)

		gSQL = PreparaSQL(xFiltro, "")
		xFLocaliza = Localizar(1)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarAnterior
	' Objetivo..........: Localiza o registro anterior
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarAnterior() As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		' The key comes from the loaded row, so a record must be loaded first. The strict < with
		' DESC and TOP 1 gives the nearest lower name. If none exists, the fields keep the current
		' row.
		xFiltro = " WHERE [Nome no Disco] < " & preparaTexto(mNomenoDisco)

		gSQL = PreparaSQL(xFiltro, "ORDER BY [Nome no Disco] DESC")
		xFLocaliza = Localizar(1)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarNome
	' Objetivo..........: Localiza o registro : Nome
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarNome(ByVal nNome As String) As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		' The program's name is its name for the menu, as in LocalizarTipoNome.
		xFiltro = " WHERE [Nome para Menu] = " & preparaTexto(nNome)

		gSQL = PreparaSQL(xFiltro, "")
		xFLocaliza = Localizar(1)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarPrimeiro
	' Objetivo..........: Localiza o primeiro registro
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarPrimeiro() As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		' The lower bound is a single space, so names that sort at or below a space are skipped.
		xFiltro = " WHERE [Nome no Disco] > " & preparaTexto(" ")

		gSQL = PreparaSQL(xFiltro, "ORDER BY [Nome no Disco] ASC")
		xFLocaliza = Localizar(1)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarProximo
	' Objetivo..........: Localiza o próximo registro
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarProximo() As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		' This is a strict comparison, so a second row with the same [Nome no Disco] as the loaded
		' one is never reached.
		xFiltro = " WHERE [Nome no Disco] > " & preparaTexto(mNomenoDisco)

		gSQL = PreparaSQL(xFiltro, "ORDER BY [Nome no Disco] ASC")
		xFLocaliza = Localizar(1)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarTipoNome
	' Objetivo..........: Localiza o registro : 
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarTipoNome(ByVal nTipo As String, ByVal nNomeMenu As String) As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		xFiltro = ""
		' Both conditions must hold. Only the first matching row is loaded.
		xFiltro = xFiltro & " WHERE Tipo = " & preparaTexto(nTipo)
		xFiltro = xFiltro & " AND [Nome para Menu] = " & preparaTexto(nNomeMenu)

		gSQL = PreparaSQL(xFiltro, "")
		xFLocaliza = Localizar(1)
		Return xFLocaliza
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) LocalizarUltimo
	' Objetivo..........: Localiza o último registro
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function LocalizarUltimo() As Boolean

		Dim xFLocaliza As Boolean
		Dim xFiltro As String

		xFLocaliza = False
		' Names that sort at or above this bound of twenty Z's are not reachable as the last row.
		xFiltro = " WHERE [Nome no Disco] < " & preparaTexto("ZZZZZZZZZZZZZZZZZZZZ")

		gSQL = PreparaSQL(xFiltro, "ORDER BY [Nome no Disco] DESC")
		xFLocaliza = Localizar(1)
		Return xFLocaliza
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

			' VALUES is matched by position, so the calls below must follow this column list one
			' for one.
			gSQL = "INSERT INTO Programa ( Tipo, [Nome Interno], [Nome para Menu], [Nome no Disco], Configuravel, "
			gSQL = gSQL & "Observacao, Codigo ) "
			gSQL = gSQL & "VALUES ( "
			sqlTexto(1, mTipo, ", ")
			sqlTexto(1, mNomeInterno, ", ")
			sqlTexto(1, mNomeparaMenu, ", ")
			sqlTexto(1, mNomenoDisco, ", ")
			sqlTexto(1, mConfiguravel, ", ")
			sqlTexto(1, mObservacao, ", ")
			sqlNumero(1, mCodigo, " )")
			cmd = New OleDbCommand(gSQL, gConn)
			' True only when a row was written. On any error the message is shown and False is
			' returned.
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
	' Nome..............: (+) Alterar
	' Objetivo..........: Altera um registro na tabela
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function Alterar(ByVal nNomenoDisco As String) As Boolean

		Dim xFAlterar As Boolean


		xFAlterar = False
		Try

			gSQL = "UPDATE Programa SET "
			' These calls must also run before the WHERE clause is appended, since all of them
			' extend the same gSQL text.
			sqlTexto(2, "Tipo = ", mTipo)
			sqlTexto(2, ", [Nome Interno] = ", mNomeInterno)
			sqlTexto(2, ", [Nome para Menu] = ", mNomeparaMenu)
			' The new name may differ from nNomenoDisco, so this can rename the key. The WHERE
			' clause still matches the old name.
			sqlTexto(2, ", [Nome no Disco] = ", mNomenoDisco)
			sqlTexto(2, ", Configuravel = ", mConfiguravel)
			sqlTexto(2, ", Observacao = ", mObservacao)
			sqlNumero(2, ", Codigo = ", mCodigo)
			' Every row that shares the old name is updated, not just one.
			gSQL = gSQL & " WHERE [Nome no Disco] = " & preparaTexto(nNomenoDisco)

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
	Public Function Excluir(ByVal nNomenoDisco As String) As Boolean

		Dim xFExcluir As Boolean


		xFExcluir = False
		Try

			gSQL = "DELETE FROM Programa"
			' Removes every row with this name. True when at least one row went.
			gSQL = gSQL & " WHERE [Nome no Disco] = " & preparaTexto(nNomenoDisco)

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
	' Nome..............: (+) ProximoCodigo
	' Objetivo..........: Pega o próximo código
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Public Function ProximoCodigo() As Short

		Dim xFiltro As String
		Dim xProximoCodigo As Short

		xProximoCodigo = 1
		' Codigo values of 9999 and above are ignored. If the highest code below that is 41, the
		' result is 42. An empty table gives 1.
		xFiltro = " WHERE Codigo < " & 9999
		gSQL = PreparaSQL(xFiltro, "ORDER BY Codigo DESC")
		' Localizar loads the found row into all fields, so this call replaces whatever record the
		' object held.
		If Localizar(1) Then
			xProximoCodigo = mCodigo + 1
		End If

		Return xProximoCodigo
	End Function


	' (+)------------------------------------------------------------------
	' Nome..............: (+) MontaDS
	' Objetivo..........: Retorna um DataSet de acordo com o SQL passado
	' Data..............: 21/09/2007
	' (+)------------------------------------------------------------------
	Public Function MontaDS(ByVal pSQL As String) As DataSet

		' On error the message is shown and the function returns Nothing.
		Dim xDS As New DataSet

		Try
			daTabela = New OleDbDataAdapter(pSQL, gConn)
			daTabela.Fill(xDS, "Programa")
			Return xDS

		Catch
			MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
		End Try

	End Function

	' (+)------------------------------------------------------------------
	' Nome..............: PreparaSQL(+)
	' Objetivo..........: Prepara a variavel gSQL para atribuir via AtualizaRecordset
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String
		' The text must begin with "SELECT", because AtualizaRecordset inserts TOP after the sixth
		' character. Trim drops the trailing space when no order is given.
		Return Trim("SELECT Tipo, [Nome Interno], [Nome para Menu], [Nome no Disco], Configuravel, Observacao, Codigo FROM Programa " & xCondicao & " " & xTipoOrdem)
	End Function

	' (+)------------------------------------------------------------------
	' Nome..............: AtualizaRecordset (+)
	' Objetivo..........: Utiliza o ODBC para retornar o conjunto de registros
	' na varivel DB, deve ser chamado no incio de qualquer mtodo que fizer L
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Private Function AtualizaRecordset(ByVal xQtdRegistro As Short) As Boolean

		Dim xFAtualizou As Boolean
		Dim xTamanho As Short

		xFAtualizou = False
		xTamanho = Len(gSQL)
		If xQtdRegistro > 0 Then
			' For example, "SELECT Tipo, ..." becomes "SELECT TOP 1 Tipo, ...". A count of zero or
			' less leaves the query unlimited.
			gSQL = Mid(gSQL, 1, 6) & " TOP " & CStr(xQtdRegistro) & Mid(gSQL, 7, xTamanho - 6)
		End If

		Try
			cmd = New OleDbCommand(gSQL, gConn)
			' The reader is left open and positioned on the first row. Localizar reads it and then
			' closes it.
			drTabela = cmd.ExecuteReader()
			If drTabela.Read Then
				xFAtualizou = True
			End If
		Catch
			MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

		Return xFAtualizou
	End Function

	' (+)------------------------------------------------------------------
	' Nome..............: (+) AtribuiValor
	' Objetivo..........: atribui o que foi inserido via o SQL para
	' as variaveis internas do Script.
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Private Sub AtribuiValor()

		' Each column is converted to its field's type as it is read. These columns are expected
		' to hold no NULL.
		mTipo = drTabela("Tipo")
		mNomeInterno = drTabela("Nome Interno")
		mNomeparaMenu = drTabela("Nome para Menu")
		mNomenoDisco = drTabela("Nome no Disco")
		mConfiguravel = drTabela("Configuravel")
		mObservacao = drTabela("Observacao")
		mCodigo = drTabela("Codigo")
	End Sub

	' (+)------------------------------------------------------------------
	' Nome..............: (+) Localizar
	' Objetivo..........: Utiliza o ODBC para retornar o conjunto de registros
	' Data..............: 22/09/2007
	' (+)------------------------------------------------------------------
	Private Function Localizar(ByVal xQtdRegistro As Short) As Boolean

		Dim xFLocaliza As Boolean

		xFLocaliza = False
		' The fields change only when a row is found. Otherwise they keep the previous record, so
		' navigation continues from it.
		Try
			If AtualizaRecordset(xQtdRegistro) Then
				xFLocaliza = True
				AtribuiValor()
			End If

		Finally
			' Reader and command are closed after every lookup, found or not, and also when a
			' column cannot be read into its field.
			If drTabela IsNot Nothing Then drTabela.Close()
			cmd.Dispose()
		End Try

		Return xFLocaliza
	End Function


End Class
