Option Explicit On
Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Keeps one saved search setting (Campo, Operador, Condicao) per Programa in
''' Configuracao_Pesquisa. Every statement is built as text in the shared gSQL and run on the shared
''' gConn, so the SQL a method runs is whatever gSQL holds when it executes.
''' </summary>
Public Class cConfiguracaoPesquisa
    Private mPrograma As String
    Private mCampo As String
    Private mOperador As String
    Private mCondicao As String

    Private daTabela As OleDbDataAdapter
    Private drTabela As OleDbDataReader
    Private cmd As OleDbCommand

    '------------------------------------------------------------------
    Public Property Programa() As String
        Get
            Programa = mPrograma
        End Get
        Set(ByVal Value As String)
            mPrograma = Value
        End Set
    End Property
    Public Property Campo() As String
        Get
            Campo = mCampo
        End Get
        Set(ByVal Value As String)
            mCampo = Value
        End Set
    End Property
    Public Property Operador() As String
        Get
            Operador = mOperador
        End Get
        Set(ByVal Value As String)
            mOperador = Value
        End Set
    End Property
    Public Property Condicao() As String
        Get
            Condicao = mCondicao
        End Get
        Set(ByVal Value As String)
            mCondicao = Value
        End Set
    End Property
    '------------------------------------------------------------------
    Public Function LocalizarPrograma(ByVal nPrograma As String) As Boolean
        Dim vSQL As String
        LocalizarPrograma = False

        ' The program name is spliced into the SQL text through preparaTexto rather than passed as
        ' a parameter.
        vSQL = " WHERE Programa = " & preparaTexto(nPrograma)
        gSQL = PreparaSQL(vSQL, "")
        ' Localizar reads gSQL as it was just set, so nothing may change gSQL between these two
        ' lines. The properties are loaded only when a row is found.
        LocalizarPrograma = Localizar()
    End Function
    ''' <summary>
    ''' Tries an UPDATE first and falls back to an INSERT. The UPDATE finds the row by nPrograma but
    ''' writes Programa from mPrograma, so with nPrograma "A" and Programa "B" the row "A" is
    ''' renamed to "B".
    ''' </summary>
    Public Function Atualiza(ByVal nPrograma As String) As Boolean
        Atualiza = False

        Try
            gSQL = "UPDATE Configuracao_Pesquisa SET "
            Call sqlTexto(2, "Programa = ", mPrograma)
            Call sqlTexto(2, ", Campo = ", mCampo)
            Call sqlTexto(2, ", Operador = ", mOperador)
            Call sqlTexto(2, ", Condicao = ", mCondicao)
            gSQL = gSQL & " WHERE Programa = " & preparaTexto(nPrograma)

            cmd = New OleDbCommand(gSQL, gConn)

            ' ExecuteNonQuery returns the number of rows changed. Zero means no row has Programa =
            ' nPrograma, and the INSERT that follows keys its new row by mPrograma, not nPrograma.
            If cmd.ExecuteNonQuery() > 0 Then
                Atualiza = True
            Else
                'SALVO CONDICAO DA PESQUISA - INSERT
                gSQL = "INSERT INTO Configuracao_Pesquisa ( " & _
                        "Programa, " & _
                        "Campo, " & _
                        "Operador, " & _
                        "Condicao ) VALUES ( "

                ' Mode 1 calls pass the value followed by the text that comes after it, and the
                ' last one supplies the closing parenthesis. Their order must match the column
                ' list above.
                Call sqlTexto(1, mPrograma, ", ")
                Call sqlTexto(1, mCampo, ", ")
                Call sqlTexto(1, mOperador, ", ")
                Call sqlTexto(1, mCondicao, " )")
                cmd = New OleDbCommand(gSQL, gConn)
                If cmd.ExecuteNonQuery() > 0 Then
                    Atualiza = True
                End If
            End If

        Catch Ex As Exception
            MessageBox.Show(Err.Description, "Erro: Atualiza", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Disposes whichever command was assigned last: the INSERT if that branch ran,
            ' otherwise the UPDATE.
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Runs pSQL as given and names the DataTable Configuracao_Pesquisa whatever the query reads.
    ''' After an error it returns Nothing.
    ''' </summary>
    Public Function MontaDS(ByVal pSQL As String) As DataSet
        Dim ds As New DataSet

        Try
            daTabela = New OleDbDataAdapter(pSQL, gConn)
            daTabela.Fill(ds, "Configuracao_Pesquisa")
            MontaDS = ds
        Catch Ex As Exception
            MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Function

    Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String

        ' Retorna string com SQL preparada com condição desejada e tipo de ordem
        PreparaSQL = Trim("SELECT Programa, " & _
                "Campo, " & _
                "Operador, " & _
                "Condicao FROM Configuracao_Pesquisa" & " " & xCondicao & " " & xTipoOrdem)

    End Function

    ''' <summary>
    ''' Inserts TOP n after the first six characters of gSQL, so it depends on gSQL starting with
    ''' SELECT. For "SELECT Programa, ..." with n = 1, gSQL becomes "SELECT TOP 1 Programa, ...".
    ''' With n of 0 or less, gSQL is left unchanged.
    ''' </summary>
    Private Function AtualizaDataReader(ByVal xQtdRegistro As Int16) As Boolean
        Dim iLenSQL As Int16
        AtualizaDataReader = False

        'Atualiza variável com Total de caracteres da Instrução SQL
        iLenSQL = Len(gSQL)

        'Insere cláusula "TOP" se limitada a quantidade de registros
        If xQtdRegistro > 0 Then gSQL = Mid$(gSQL, 1, 6) & " TOP " & xQtdRegistro & Mid$(gSQL, 7, iLenSQL - 6)

        Try
            'Criamos um Command associando a ele o SQL e Conexão
            cmd = New OleDbCommand(gSQL, gConn)
            'Criamos um DataReader preenchendo-o com o comando SQL
            drTabela = cmd.ExecuteReader()

            ' The reader is left open on the first row for AtribuiValor, and Localizar closes it.
            If drTabela.Read() Then
                AtualizaDataReader = True
            End If

        Catch Ex As Exception
            ' After an error it returns False, and drTabela may still hold an earlier reader or
            ' none.
            MessageBox.Show(Err.Description, "Erro: AtualizaDataReader", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    Private Sub AtribuiValor()

        ' A DBNull in any of these columns fails the conversion to String, and the exception
        ' reaches Localizar's caller.
        Programa = drTabela!Programa
        Campo = drTabela!Campo
        Operador = drTabela!Operador
        Condicao = drTabela!Condicao

    End Sub
    ''' <summary>
    ''' There is no Catch here. Errors inside AtualizaDataReader are shown there, but an error in
    ''' AtribuiValor propagates after the Finally closes the reader. By then the result is already
    ''' True, yet the caller never receives it.
    ''' </summary>
    Private Function Localizar() As Boolean
        Localizar = False

        Try
            If AtualizaDataReader(1) Then
                Localizar = True
                Call AtribuiValor()
            End If
        Finally
            If drTabela IsNot Nothing Then drTabela.Close()
            cmd.Dispose()
        End Try
    End Function

End Class
