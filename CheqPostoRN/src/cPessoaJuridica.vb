''' <summary>
''' Maps one row of the PessoaJuridica table to private fields behind properties and reads or writes
''' it through the shared connection gConn and the shared SQL string gSQL. Incluir, Alterar and
''' Excluir assemble a statement in gSQL and run it with ExecuteNonQuery, succeeding only when a row
''' was affected. LocalizarCodigo and LocalizarCNPJ build a SELECT with PreparaSQL and pass it to
''' Localizar, which adds Top 1, reads the first row and lets AtribuiValor copy it into the fields.
''' MontaDS fills a DataSet from caller-supplied SQL. Failures are reported by message box, with
''' False or Nothing returned.
''' </summary>
Public Class cPessoaJuridica

    ' ----- variaveis do objeto -----
    Private mCodigo As Integer
    Private mCNPJ As String
    Private mInscricaoEstadual As String
    Private mRamoAtividade As String
    Private mFaturamentoAnual As Decimal
    Private mQuantidadeFuncionario As Short
    Private mProprietario As String

    ' ----- variaveis de acesso ao banco de dados -----
    Private daTabela As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds the reader opened by Localizar; AtribuiValor reads the current row from it before
    ''' Localizar closes it.
    ''' </summary>
    Private drTabela As OleDb.OleDbDataReader
    ''' <summary>
    ''' Recreated by each database method and disposed in its Finally block.
    ''' </summary>
    Private cmd As OleDb.OleDbCommand

    ' ********************
    ' ----- methodos publicos -----
    ' ********************

    Public Property Codigo() As Integer
        Get
            Codigo = mCodigo
        End Get
        Set(ByVal Value As Integer)
            mCodigo = Value
        End Set
    End Property

    Public Property CNPJ() As String
        Get
            CNPJ = mCNPJ
        End Get
        Set(ByVal Value As String)
            mCNPJ = Value
        End Set
    End Property

    Public Property InscricaoEstadual() As String
        Get
            InscricaoEstadual = mInscricaoEstadual
        End Get
        Set(ByVal Value As String)
            mInscricaoEstadual = Value
        End Set
    End Property

    Public Property RamoAtividade() As String
        Get
            RamoAtividade = mRamoAtividade
        End Get
        Set(ByVal Value As String)
            mRamoAtividade = Value
        End Set
    End Property

    Public Property FaturamentoAnual() As Decimal
        Get
            FaturamentoAnual = mFaturamentoAnual
        End Get
        Set(ByVal Value As Decimal)
            mFaturamentoAnual = Value
        End Set
    End Property

    Public Property QuantidadeFuncionario() As Short
        Get
            QuantidadeFuncionario = mQuantidadeFuncionario
        End Get
        Set(ByVal Value As Short)
            mQuantidadeFuncionario = Value
        End Set
    End Property

    Public Property Proprietario() As String
        Get
            Proprietario = mProprietario
        End Get
        Set(ByVal Value As String)
            mProprietario = Value
        End Set
    End Property

    ' ********************
    ' ----- Alterar o registro com o codigo parametro -----
    ' ********************
    Public Function Alterar(ByVal pCodigo As Integer) As Boolean

        ' Preset to False so that both an exception and a zero-row update return failure.
        Alterar = False

        Try

            ' atualiza a tabela
            gSQL = "UPDATE PessoaJuridica SET "
            ' The SET list rewrites Codigo from mCodigo while the WHERE matches pCodigo, so
            ' passing 7 with mCodigo 9 renumbers row 7 to 9. The helper calls run in order before
            ' the WHERE text is appended, and every call after the first supplies its own comma.
            sqlNumero(2, "Codigo = ", mCodigo)
            sqlTexto(2, ", CNPJ = ", mCNPJ)
            sqlTexto(2, ", [Inscricao Estadual] = ", mInscricaoEstadual)
            sqlTexto(2, ", [Ramo de Atividade] = ", mRamoAtividade)
            sqlValor(2, ", [Faturamento Anual] = ", mFaturamentoAnual)
            sqlNumero(2, ", [Quantidade de Funcionario] = ", mQuantidadeFuncionario)
            sqlTexto(2, ", Proprietario = ", mProprietario)

            gSQL = gSQL & " WHERE Codigo = " & pCodigo

            cmd = New OleDb.OleDbCommand(gSQL, gConn)

            ' Returns True only if the update touched a row; a missing pCodigo gives False with no
            ' message.
            If cmd.ExecuteNonQuery() > 0 Then
                Alterar = True
            End If

        Catch
            ' Errors are only displayed, and the caller sees False.
            MessageBox.Show(Err.Description, "Erro: Alterar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()

        End Try

    End Function

    ' ********************
    ' ----- excluir o registro com o codigo parametro -----
    ' ********************
    Public Function Excluir(ByVal pCodigo As Integer) As Boolean

        Excluir = False

        Try

            ' monta o sql de delecao
            gSQL = "DELETE FROM PessoaJuridica"
            ' Removes by key alone and leaves the object's fields untouched.
            gSQL = gSQL & " WHERE Codigo = " & pCodigo

            cmd = New OleDb.OleDbCommand(gSQL, gConn)

            ' An absent code affects zero rows and returns False silently.
            If cmd.ExecuteNonQuery() > 0 Then
                Excluir = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: Excluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try

    End Function

    ' ********************
    ' ----- incluir um novo registro com os valores das variaveis do objeto -----
    ' ********************
    Public Function Incluir() As Boolean

        Incluir = False

        Try

            ' monta o sql de insercao de registros
            gSQL = "INSERT INTO PessoaJuridica ( Codigo, CNPJ, [Inscricao Estadual], "
            gSQL &= "[Ramo de Atividade], [Faturamento Anual], "
            gSQL &= "[Quantidade de Funcionario], Proprietario ) VALUES ( "

            ' The seven value calls must follow the seven columns named above in the same order.
            ' The last call ends with " )" to close the VALUES list, and the key comes from
            ' mCodigo as set by the caller.
            sqlNumero(1, mCodigo, ", ")
            sqlTexto(1, mCNPJ, ", ")
            sqlTexto(1, mInscricaoEstadual, ", ")
            sqlTexto(1, mRamoAtividade, ", ")
            sqlValor(1, mFaturamentoAnual, ", ")
            sqlNumero(1, mQuantidadeFuncionario, ", ")
            sqlTexto(1, mProprietario, " )")

            cmd = New OleDb.OleDbCommand(gSQL, gConn)

            If cmd.ExecuteNonQuery() > 0 Then
                Incluir = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: Incluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try

    End Function

    ' ********************
    ' ----- localizar um registro pela chave primaria -----
    ' ********************
    Public Function LocalizarCodigo(ByVal pCodigo As Integer) As Boolean

        LocalizarCodigo = False

        ' Monta clausula WHERE
        Dim xWhere As String = " WHERE Codigo = " & pCodigo

        ' Prepara o SQL
        gSQL = PreparaSQL(xWhere)

        ' The Top 1 limit added by Localizar loads only the first match. Without a match the
        ' fields are left as they were and the result is False.
        LocalizarCodigo = Localizar(1)

    End Function

    Public Function LocalizarCNPJ(ByVal pCNPJ As String) As Boolean

        LocalizarCNPJ = False

        ' Monta clausula WHERE
        Dim xWhere As String = " WHERE CNPJ = " & preparaTexto(pCNPJ)

        ' Prepara o SQL
        gSQL = PreparaSQL(xWhere)

        ' The CNPJ string is passed through preparaTexto before joining the clause, unlike the
        ' integer code, which is concatenated as is.
        LocalizarCNPJ = Localizar(1)

    End Function

    ' ********************
    ' ----- montar um dataset para preencher o datagrid -----
    ' ********************
    Public Function MontaDS(ByVal pSQL As String) As DataSet
        Dim xDS As New DataSet

        Try
            ' The query text is the caller's; results go into a table named PessoaJuridica in the
            ' new DataSet, and an exception leaves the return value Nothing.
            daTabela = New OleDb.OleDbDataAdapter(pSQL, gConn)

            daTabela.Fill(xDS, "PessoaJuridica")

            MontaDS = xDS

        Catch
            MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

    End Function

    ' ********************
    ' ----- metodos privados -----
    ' ********************

    ' ********************
    ' ----- atribuir valor dos campos as variaveis da classe -----
    ' ********************
    Private Sub AtribuiValor()

        ' Valid only while drTabela is positioned on a row after Read. Each Item value is
        ' converted to the property's type on assignment, and no column is checked for DBNull
        ' here.
        Codigo = drTabela.Item("Codigo")
        CNPJ = drTabela.Item("CNPJ")
        InscricaoEstadual = drTabela.Item("Inscricao Estadual")
        RamoAtividade = drTabela.Item("Ramo de Atividade")
        FaturamentoAnual = drTabela.Item("Faturamento Anual")
        QuantidadeFuncionario = drTabela.Item("Quantidade de Funcionario")
        Proprietario = drTabela.Item("Proprietario")

    End Sub

    ' ********************
    ' ----- localizar um registro -----
    ' ********************
    Private Function Localizar(ByVal pQtdRegistro As Short, _
                               Optional ByVal pLeRegistro As Boolean = True, _
                               Optional ByVal pAtribuiValor As Boolean = True, _
                               Optional ByVal pFecha As Boolean = True) As Boolean

        Dim xLen As Short

        Localizar = False
        xLen = Len(gSQL)

        ' Example: "SELECT Codigo, CNPJ, ..." with pQtdRegistro 1 becomes "SELECT" + " Top 1" + "
        ' Codigo, CNPJ, ...". This works because PreparaSQL always starts the text with the six
        ' letters SELECT.
        If pQtdRegistro > 0 Then
            gSQL = Mid(gSQL, 1, 6) & " Top " & pQtdRegistro & Mid(gSQL, 7, xLen - 6)
        End If

        Try
            cmd = New OleDb.OleDbCommand(gSQL, gConn)
            drTabela = cmd.ExecuteReader

            ' pLeRegistro False returns True as soon as the reader opens. pAtribuiValor False
            ' reports a found row without loading it into the fields.
            If pLeRegistro = True Then
                If drTabela.Read Then
                    If pAtribuiValor Then
                        AtribuiValor()
                    End If
                    Localizar = True
                End If
            Else
                Localizar = True
            End If

        Catch
            MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' pFecha False leaves drTabela and cmd open in the fields. By default both are
            ' released here, once the row has been copied.
            If pFecha Then
                If drTabela IsNot Nothing Then drTabela.Close()
                cmd.Dispose()
            End If
        End Try

    End Function

    ' ********************
    ' ----- preparar o SQL -----
    ' ********************
    Private Function PreparaSQL(ByVal xCondicao As String, Optional ByVal xTipoOrdem As String = "") As String
        ' Example: xCondicao " WHERE CNPJ = ..." and an empty xTipoOrdem give "SELECT Codigo,
        ' CNPJ, ... FROM PessoaJuridica  WHERE CNPJ = ...", and Trim removes the trailing space
        ' left by the empty order.
        PreparaSQL = Trim( _
            "SELECT " & _
            "Codigo," & _
            " CNPJ," & _
            " [Inscricao Estadual]," & _
            " [Ramo de Atividade]," & _
            " [Faturamento Anual]," & _
            " [Quantidade de Funcionario]," & _
            " Proprietario" & _
            " FROM PessoaJuridica " & _
             xCondicao & " " & _
             xTipoOrdem _
             )

    End Function

End Class
