Public Class cObservacao

    Dim mCodigo As Integer
    Dim mObservacao As String


    ' Get / Set Codigo da Observacao

    Public Property Codigo() As Integer
        Get
            Codigo = mCodigo
        End Get
        Set(Value As Integer)
            mCodigo = Value
        End Set
    End Property


    ' Get / Set Observacao

    Public Property Observacao() As String
        Get
            Observacao = mObservacao
        End Get
        Set(Value As String)
            mObservacao = Value
        End Set
    End Property

    ' Declaracao de variaveis

    Dim daTabela As OleDb.OleDbDataAdapter
    Dim drTabela As OleDb.OleDbDataReader
    Dim cmd As OleDb.OleDbCommand

    ' ****************************************************
    ' Alterar
    ' ****************************************************

    Public Function Alterar( _
             ByVal pCodigo As Integer, _
             ByVal pOrdem As Short _
             ) As Boolean

        Dim pRetorno As Boolean = False

        Try
            gSQL = "UPDATE Observacao SET "
            sqlNumero(2, "Codigo = ", mCodigo)
            sqlTexto(2, ", Observacao = ", mObservacao)

            gSQL = gSQL & " WHERE Codigo = " & pCodigo

            cmd = New OleDb.OleDbCommand(gSQL, gConn)
            If cmd.ExecuteNonQuery() > 0 Then
                pRetorno = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: Alterar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try

        Alterar = pRetorno
    End Function

    ' ****************************************************
    ' Excluir
    ' ****************************************************

    Public Function Excluir( _
             ByVal pCodigo As Integer _
             ) As Boolean

        Dim pRetorno As Boolean = False

        Try
            gSQL = "DELETE FROM Observacao"

            gSQL = gSQL & " WHERE Codigo = " & pCodigo

            cmd = New OleDb.OleDbCommand(gSQL, gConn)
            If cmd.ExecuteNonQuery() > 0 Then
                pRetorno = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: Excluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try

        Excluir = pRetorno
    End Function

    ' ****************************************************
    ' Incluir
    ' ****************************************************

    Public Function Incluir() As Boolean

        Dim pRetorno As Boolean = False

        Try
            gSQL = "INSERT INTO Observacao ( Codigo, Observacao ) VALUES ( "

            sqlNumero(1, mCodigo, ", ")
            sqlTexto(1, mObservacao, " )")

            cmd = New OleDb.OleDbCommand(gSQL, gConn)
            If cmd.ExecuteNonQuery() > 0 Then
                pRetorno = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: Incluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try

        Incluir = pRetorno
    End Function

    ' ****************************************************
    ' LocalizarCodigo
    ' ****************************************************

    Public Function LocalizarCodigo(ByVal pCodigo As Integer) As Boolean

        Dim pRetorno As Boolean = False

        Dim pCondicao As String = " WHERE Codigo = " & pCodigo

        gSQL = PreparaSQL(pCondicao, "")
        pRetorno = Localizar(1, True, True, True)

        Return (pRetorno)
    End Function

    ' ****************************************************
    ' MontaDS
    ' ****************************************************

    Public Function MontaDS(ByVal pSQL As String) As DataSet

        Dim pDS As New DataSet

        Try

            daTabela = New OleDb.OleDbDataAdapter(pSQL, gConn)
            daTabela.Fill(pDS, "Observacao")
            Return (pDS)

        Catch
            MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

    End Function

    ' ******************************************************************************************
    ' Privado
    ' ******************************************************************************************

    ' Rotina para atribuir valor as propriedades

    Private Sub AtribuiValor()
        Codigo = drTabela("Codigo")
        Observacao = drTabela("Observacao")
    End Sub

    ' ****************************************************
    ' Localizar
    ' ****************************************************

    Private Function Localizar( _
             ByVal pQtdRegistro As Short, _
             ByVal pLeRegistro As Boolean, _
             ByVal pAtribuiValor As Boolean, _
             ByVal pFecha As Boolean _
             ) As Boolean

        Dim pRetorno As Boolean = False
        Dim pNcar As Short

        pNcar = Len(gSQL)
        If pQtdRegistro > 0 Then
            gSQL = Mid(gSQL, 1, 6) & " Top " & pQtdRegistro & Mid(gSQL, 7, pNcar - 6)
        End If

        Try
            cmd = New OleDb.OleDbCommand(gSQL, gConn)
            drTabela = cmd.ExecuteReader()
            If pLeRegistro Then
                If drTabela.Read Then
                    If pAtribuiValor Then
                        AtribuiValor()
                    End If
                    pRetorno = True
                End If
            Else
                pRetorno = True
            End If
        Catch
            MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If pFecha Then
                If drTabela IsNot Nothing Then drTabela.Close()
                cmd.Dispose()
            End If
        End Try

        Localizar = pRetorno
    End Function


    ' Rotina que prepara o SQL

    Private Function PreparaSQL( _
             ByVal xCondicao As String, _
             ByVal xTipoOrdem As String _
             ) As String
        Dim pSQL As String
        pSQL = Trim("SELECT Codigo, Observacao FROM Observacao " & xCondicao & " " & xTipoOrdem)
        Return pSQL
    End Function

End Class
