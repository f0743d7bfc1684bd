Public Class cPessoa

    Dim mCodigo As Integer
    Dim mNome As String
    Dim mEmail As String
    Dim mInativo As Boolean
    Dim mTipo As Short
    Dim mEmpresa As Short
    Dim mDataCadastro As Date
    Dim mDataUltimaAlteracao As Date
    Dim mObservacao As String
    Dim mCondicao As String
    Dim mAprovado As String
    Dim mPrazo As Short
    Dim mLimiteCredito As Decimal

    ' Get / Set Codigo da Pessoa

    Public Property Codigo() As Integer
        Get
            Codigo = mCodigo
        End Get
        Set(Value As Integer)
            mCodigo = Value
        End Set
    End Property


    ' Get / Set Nome da Pessoa

    Public Property Nome() As String
        Get
            Nome = mNome
        End Get
        Set(Value As String)
            mNome = Value
        End Set
    End Property


    ' Get / Set Email da Pessoa

    Public Property Email() As String
        Get
            Email = mEmail
        End Get
        Set(Value As String)
            mEmail = Value
        End Set
    End Property


    ' Get / Set Inativo

    Public Property Inativo() As Boolean
        Get
            Inativo = mInativo
        End Get
        Set(Value As Boolean)
            mInativo = Value
        End Set
    End Property

    ' Get / Set Tipo da Pessoa

    Public Property Tipo() As Short
        Get
            Tipo = mTipo
        End Get
        Set(Value As Short)
            mTipo = Value
        End Set
    End Property


    ' Get / Set Empresa da Pessoa

    Public Property Empresa() As Short
        Get
            Empresa = mEmpresa
        End Get
        Set(Value As Short)
            mEmpresa = Value
        End Set
    End Property


    ' Get / Set Data do Cadastro

    Public Property DataCadastro() As Date
        Get
            DataCadastro = mDataCadastro
        End Get
        Set(Value As Date)
            mDataCadastro = Value
        End Set
    End Property


    ' Get / Set Data da Ultima Alteracao

    Public Property DataUltimaAlteracao() As Date
        Get
            DataUltimaAlteracao = mDataUltimaAlteracao
        End Get
        Set(Value As Date)
            mDataUltimaAlteracao = Value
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


    ' Get / Set Condicao

    Public Property Condicao() As String
        Get
            Condicao = mCondicao
        End Get
        Set(Value As String)
            mCondicao = Value
        End Set
    End Property

    ' Get / Set Aprovado

    Public Property Aprovado() As String
        Get
            Aprovado = mAprovado
        End Get
        Set(Value As String)
            mAprovado = Value
        End Set
    End Property


    ' Get / Set Prazo

    Public Property Prazo() As Short
        Get
            Prazo = mPrazo
        End Get
        Set(Value As Short)
            mPrazo = Value
        End Set
    End Property


    ' Get / Set Limite de Credito

    Public Property LimiteCredito() As Decimal
        Get
            LimiteCredito = mLimiteCredito
        End Get
        Set(Value As Decimal)
            mLimiteCredito = Value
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
             ByVal pCodigo As Integer _
             ) As Boolean

        Dim pRetorno As Boolean = False

        Try
            gSQL = "UPDATE Pessoa SET "
            sqlNumero(2, "Codigo = ", mCodigo)
            sqlTexto(2, ", Nome = ", mNome)
            sqlTexto(2, ", Email = ", mEmail)
            sqlBoolean(2, ", Inativo = ", mInativo)
            sqlNumero(2, ", Tipo = ", mTipo)
            sqlNumero(2, ", Empresa = ", mEmpresa)
            sqlData(2, ", [Data do Cadastro] = ", mDataCadastro)
            sqlData(2, ", [Data da Ultima Alteracao] = ", mDataUltimaAlteracao)
            sqlTexto(2, ", Observacao = ", mObservacao)
            sqlTexto(2, ", Condicao = ", mCondicao)
            sqlTexto(2, ", Aprovado = ", mAprovado)
            sqlNumero(2, ", Prazo = ", mPrazo)
            sqlValor(2, ", [Limite de Credito] = ", mLimiteCredito)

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
            gSQL = "DELETE FROM Pessoa"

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
            gSQL = "INSERT INTO Pessoa ( Codigo, Nome, Email, Inativo, Tipo, Empresa, "
            gSQL = gSQL & "[Data do Cadastro], [Data da Ultima Alteracao], Observacao, Condicao, "
            gSQL = gSQL & "Aprovado, Prazo, [Limite de Credito] ) VALUES ( "

            sqlNumero(1, mCodigo, ", ")
            sqlTexto(1, mNome, ", ")
            sqlTexto(1, mEmail, ", ")
            sqlBoolean(1, mInativo, ", ")
            sqlNumero(1, mTipo, ", ")
            sqlNumero(1, mEmpresa, ", ")
            sqlData(1, mDataCadastro, ", ")
            sqlData(1, mDataUltimaAlteracao, ", ")
            sqlTexto(1, mObservacao, ", ")
            sqlTexto(1, mCondicao, ", ")
            sqlTexto(1, mAprovado, ", ")
            sqlNumero(1, mPrazo, ", ")
            sqlValor(1, mLimiteCredito, " )")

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
    ' LocalizarAnterior
    ' ****************************************************

    Public Function LocalizarAnterior() As Boolean

        Dim pRetorno As Boolean = False

        Dim pCondicao As String = " WHERE Codigo < " & mCodigo

        gSQL = PreparaSQL(pCondicao, "ORDER BY Codigo DESC")
        pRetorno = Localizar(1, True, True, True)

        Return (pRetorno)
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
    ' LocalizarNome
    ' ****************************************************

    Public Function LocalizarNome(ByVal pNome As String) As Boolean

        Dim pRetorno As Boolean = False

        Dim pCondicao As String = " WHERE Nome = " & preparaTexto(pNome)

        gSQL = PreparaSQL(pCondicao, "")
        pRetorno = Localizar(1, True, True, True)

        Return (pRetorno)
    End Function

    ' ****************************************************
    ' LocalizarPrimeiro
    ' ****************************************************

    Public Function LocalizarPrimeiro() As Boolean

        Dim pRetorno As Boolean = False

        Dim pCondicao As String = " WHERE Codigo > 0"

        gSQL = PreparaSQL(pCondicao, "ORDER BY Codigo ASC")
        pRetorno = Localizar(1, True, True, True)

        Return (pRetorno)
    End Function

    ' ****************************************************
    ' LocalizarProximo
    ' ****************************************************

    Public Function LocalizarProximo() As Boolean

        Dim pRetorno As Boolean = False

        Dim pCondicao As String = " WHERE Codigo > " & mCodigo

        gSQL = PreparaSQL(pCondicao, "ORDER BY Codigo ASC")
        pRetorno = Localizar(1, True, True, True)

        Return (pRetorno)
    End Function

    ' ****************************************************
    ' LocalizarUltimo
    ' ****************************************************

    Public Function LocalizarUltimo() As Boolean

        Dim pRetorno As Boolean = False

        Dim pCondicao As String = " WHERE Codigo < " & 999999999

        gSQL = PreparaSQL(pCondicao, "ORDER BY Codigo DESC")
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
            daTabela.Fill(pDS, "Pessoa")
            Return (pDS)

        Catch
            MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

    End Function

    ' ****************************************************
    ' NovoCodigo
    ' ****************************************************

    Public Function NovoCodigo(pEmpresa As Short) As Integer
        Dim xCod As Integer
        Dim pSeq As Integer

        pSeq = pEmpresa * 100000
        xCod = pSeq + 1

        gSQL = "SELECT TOP 1 Codigo FROM Pessoa"

        gSQL = gSQL & " WHERE Codigo > " & pSeq
        gSQL = gSQL & " AND Codigo < " & pSeq + 99999
        gSQL = gSQL & " ORDER BY Codigo DESC"

        If Localizar(0, True, False, False) Then
            xCod = drTabela("Codigo") + 1
        End If

        If drTabela IsNot Nothing Then drTabela.Close()
        cmd.Cancel()
        cmd.Dispose()

        NovoCodigo = xCod
    End Function

    ' ******************************************************************************************
    ' Privado
    ' ******************************************************************************************

    ' Rotina para atribuir valor as propriedades

    Private Sub AtribuiValor()
        Codigo = drTabela("Codigo")
        Nome = drTabela("Nome")
        Email = drTabela("Email")
        Inativo = drTabela("Inativo")
        Tipo = drTabela("Tipo")
        Empresa = drTabela("Empresa")
        If IsDBNull(drTabela("Data do Cadastro")) Then
            DataCadastro = "00:00:00"
        Else
            DataCadastro = drTabela("Data do Cadastro")
        End If
        If IsDBNull(drTabela("Data da Ultima Alteracao")) Then
            DataUltimaAlteracao = "00:00:00"
        Else
            DataUltimaAlteracao = drTabela("Data da Ultima Alteracao")
        End If
        Observacao = drTabela("Observacao")
        Condicao = drTabela("Condicao")
        Aprovado = drTabela("Aprovado")
        Prazo = drTabela("Prazo")
        LimiteCredito = drTabela("Limite de Credito")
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
        pSQL = Trim("SELECT Codigo, " & _
            " Nome, " & _
            " Email, " & _
            " Inativo, " & _
            " Tipo, Empresa, [Data do Cadastro], [Data da Ultima Alteracao], Observacao, Condicao, Aprovado, Prazo, [Limite de Credito] FROM Pessoa " & xCondicao & " " & xTipoOrdem)
        Return pSQL
    End Function


End Class
