''' <summary>
''' Maps one row of the PessoaFisica table to private fields, which are exposed through properties,
''' and moves that row to and from the database over the shared connection gConn. Incluir, Alterar
''' and Excluir build a statement in the shared string gSQL and run it with ExecuteNonQuery,
''' returning True only when at least one row was affected. LocalizarCodigo and LocalizarCPF build a
''' SELECT with PreparaSQL. Localizar then limits it to one row and opens a reader, and on a hit
''' AtribuiValor copies the columns into the fields. MontaDS instead fills a DataSet from SQL the
''' caller supplies, and errors everywhere are shown in a message box and reported as False or
''' Nothing.
''' </summary>
Public Class cPessoaFisica

    ' ----- variaveis do objeto -----
    Private mCodigo As Integer
    Private mDataNascimento As Date
    Private mSexo As String
    Private mCPF As String
    Private mRG As String
    Private mOrgaoEmissor As String
    Private mRendaMensal As Decimal
    Private mEstadoCivil As Short
    Private mTrabalho As String
    Private mProfissao As String
    Private mTipoResidencia As String

    ' ----- variaveis de acesso ao banco de dados -----
    Private daTabela As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Reader opened by Localizar. AtribuiValor reads its current row, so it holds usable data only
    ''' between a successful Read and the Close in Localizar's Finally block.
    ''' </summary>
    Private drTabela As OleDb.OleDbDataReader
    ''' <summary>
    ''' Replaced on every database call and disposed in each method's Finally block, so with the
    ''' default arguments no command outlives the call that created it.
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

    Public Property DataNascimento() As Date
        Get
            DataNascimento = mDataNascimento
        End Get
        Set(ByVal Value As Date)
            mDataNascimento = Value
        End Set
    End Property

    Public Property Sexo() As String
        Get
            Sexo = mSexo
        End Get
        Set(ByVal Value As String)
            mSexo = Value
        End Set
    End Property

    Public Property CPF() As String
        Get
            CPF = mCPF
        End Get
        Set(ByVal Value As String)
            mCPF = Value
        End Set
    End Property

    Public Property RG() As String
        Get
            RG = mRG
        End Get
        Set(ByVal Value As String)
            mRG = Value
        End Set
    End Property

    Public Property OrgaoEmissor() As String
        Get
            OrgaoEmissor = mOrgaoEmissor
        End Get
        Set(ByVal Value As String)
            mOrgaoEmissor = Value
        End Set
    End Property

    Public Property RendaMensal() As Decimal
        Get
            RendaMensal = mRendaMensal
        End Get
        Set(ByVal Value As Decimal)
            mRendaMensal = Value
        End Set
    End Property

    Public Property EstadoCivil() As Short
        Get
            EstadoCivil = mEstadoCivil
        End Get
        Set(ByVal Value As Short)
            mEstadoCivil = Value
        End Set
    End Property

    Public Property Trabalho() As String
        Get
            Trabalho = mTrabalho
        End Get
        Set(ByVal Value As String)
            mTrabalho = Value
        End Set
    End Property

    Public Property Profissao() As String
        Get
            Profissao = mProfissao
        End Get
        Set(ByVal Value As String)
            mProfissao = Value
        End Set
    End Property

    Public Property TipoResidencia() As String
        Get
            TipoResidencia = mTipoResidencia
        End Get
        Set(ByVal Value As String)
            mTipoResidencia = Value
        End Set
    End Property

    ' ********************
    ' ----- Alterar o registro com o codigo parametro -----
    ' ********************
    Public Function Alterar(ByVal pCodigo As Integer) As Boolean

        ' Starts as False so that a caught error and an update matching no row both report
        ' failure.
        Alterar = False

        Try

            ' atualiza a tabela
            gSQL = "UPDATE PessoaFisica SET "
            ' SET also writes Codigo from mCodigo while the WHERE uses pCodigo, so a row can be
            ' renumbered: with pCodigo 10 and mCodigo 12, row 10 becomes row 12. The helper calls
            ' run in sequence between the opening text and the WHERE clause, and each one after
            ' the first carries its own leading comma.
            sqlNumero(2, "Codigo = ", mCodigo)
            sqlData(2, ", [Data de Nascimento] = ", mDataNascimento)
            sqlNumero(2, ", Sexo = ", mSexo)
            sqlTexto(2, ", CPF = ", mCPF)
            sqlTexto(2, ", RG = ", mRG)
            sqlTexto(2, ", [Orgao Emissor] = ", mOrgaoEmissor)
            sqlValor(2, ", [Renda Mensal] = ", mRendaMensal)
            sqlTexto(2, ", [Estado Civil] = ", mEstadoCivil)
            sqlTexto(2, ", Trabalho = ", mTrabalho)
            sqlTexto(2, ", Profissao = ", mProfissao)
            sqlTexto(2, ", [Tipo de Residencia] = ", mTipoResidencia)

            ' pCodigo is an Integer, so its text form goes into the clause without quoting.
            gSQL = gSQL & " WHERE Codigo = " & pCodigo

            cmd = New OleDb.OleDbCommand(gSQL, gConn)

            ' ExecuteNonQuery returns the affected row count. Zero means no row had Codigo equal
            ' to pCodigo, which yields False without any message.
            If cmd.ExecuteNonQuery() > 0 Then
                Alterar = True
            End If

        Catch
            ' Any failure, including a syntax error in the assembled text, is shown to the user
            ' and the function returns False.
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
            gSQL = "DELETE FROM PessoaFisica"
            ' Deletes by key only. The object's own fields, mCodigo included, are neither used nor
            ' cleared.
            gSQL = gSQL & " WHERE Codigo = " & pCodigo

            cmd = New OleDb.OleDbCommand(gSQL, gConn)

            ' True only when a row was actually removed, so deleting an absent code returns False
            ' silently.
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
            gSQL = "INSERT INTO PessoaFisica ( Codigo, [Data de Nascimento], Sexo, CPF, "
            gSQL &= "RG, [Orgao Emissor], [Renda Mensal], [Estado Civil], "
            gSQL &= "Trabalho, Profissao, [Tipo de Residencia] ) VALUES ( "

            ' The value calls must stay in the same order as the column list above, with eleven
            ' columns and eleven values. The last call passes " )" instead of ", " to close the
            ' VALUES list. Codigo comes from mCodigo as set by the caller, since nothing here
            ' generates a key.
            sqlNumero(1, mCodigo, ", ")
            sqlData(1, mDataNascimento, ", ")
            sqlNumero(1, mSexo, ", ")
            sqlTexto(1, mCPF, ", ")
            sqlTexto(1, mRG, ", ")
            sqlTexto(1, mOrgaoEmissor, ", ")
            sqlValor(1, mRendaMensal, ", ")
            sqlTexto(1, mEstadoCivil, ", ")
            sqlTexto(1, mTrabalho, ", ")
            sqlTexto(1, mProfissao, ", ")
            sqlTexto(1, mTipoResidencia, " )")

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

        ' Localizar(1) rewrites gSQL to SELECT Top 1, so only the first matching row is loaded. On
        ' no match the fields keep their previous values and the result is False.
        LocalizarCodigo = Localizar(1)

    End Function

    Public Function LocalizarCPF(ByVal pCPF As String) As Boolean

        LocalizarCPF = False

        ' Monta clausula WHERE
        Dim xWhere As String = " WHERE CPF = " & preparaTexto(pCPF)

        ' Prepara o SQL
        gSQL = PreparaSQL(xWhere)

        ' CPF is a string, so it passes through preparaTexto before joining the WHERE clause,
        ' while the integer code in LocalizarCodigo is concatenated directly. As there, only the
        ' first match is loaded.
        LocalizarCPF = Localizar(1)

    End Function

    ' ********************
    ' ----- montar um dataset para preencher o datagrid -----
    ' ********************
    Public Function MontaDS(ByVal pSQL As String) As DataSet
        ' pSQL is used exactly as given, so the caller decides columns, filter and order. The rows
        ' land in a table named PessoaFisica inside this new DataSet.
        Dim xDS As New DataSet

        Try
            daTabela = New OleDb.OleDbDataAdapter(pSQL, gConn)

            daTabela.Fill(xDS, "PessoaFisica")

            ' On an exception this assignment is skipped, so the function returns Nothing after
            ' the message box.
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

        ' Must run only while drTabela sits on a row, that is, after a successful Read in
        ' Localizar. Each Item is an Object converted to the property's type on assignment.
        Codigo = drTabela.Item("Codigo")
        ' Only the birth date is checked for DBNull; a null there gets a fixed time value rather
        ' than being assigned to the Date property.
        If IsDBNull(drTabela.Item("Data de Nascimento")) Then
            DataNascimento = CDate("00:00:00")  ' hora dummy usada para ficar 12:00:00
        Else
            DataNascimento = drTabela.Item("Data de Nascimento")
        End If
        Sexo = drTabela.Item("Sexo")
        CPF = drTabela.Item("CPF")
        RG = drTabela.Item("RG")
        OrgaoEmissor = drTabela.Item("Orgao Emissor")
        RendaMensal = drTabela.Item("Renda Mensal")
        EstadoCivil = drTabela.Item("Estado Civil")
        Trabalho = drTabela.Item("Trabalho")
        Profissao = drTabela.Item("Profissao")
        TipoResidencia = drTabela.Item("Tipo de Residencia")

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

        ' Example: with gSQL "SELECT Codigo, ..." and pQtdRegistro 1, Mid(gSQL, 1, 6) is "SELECT",
        ' " Top 1" is inserted, and Mid(gSQL, 7, ...) supplies " Codigo, ...", giving "SELECT Top
        ' 1 Codigo, ...". This relies on gSQL starting with the six letters SELECT, as PreparaSQL
        ' produces.
        If pQtdRegistro > 0 Then
            gSQL = Mid(gSQL, 1, 6) & " Top " & pQtdRegistro & Mid(gSQL, 7, xLen - 6)
        End If

        Try
            cmd = New OleDb.OleDbCommand(gSQL, gConn)
            drTabela = cmd.ExecuteReader

            ' With pLeRegistro False the reader is opened but not advanced, and the result is
            ' True. With pAtribuiValor False, a found row sets True without touching the fields.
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
            ' Errors show a message and leave the result False.
            MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' With pFecha False, drTabela and cmd stay open in the fields for later reads. The
            ' default closes them here, after AtribuiValor has already copied the row.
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
        ' Example: xCondicao " WHERE Codigo = 5" with no order gives "SELECT Codigo, ... FROM
        ' PessoaFisica  WHERE Codigo = 5", and Trim drops the trailing space left by the empty
        ' xTipoOrdem. The result begins with "SELECT", which the Top insertion in Localizar
        ' depends on.
        PreparaSQL = Trim( _
            "SELECT " & _
            "Codigo, " & _
            " [Data de Nascimento], " & _
            " Sexo, " & _
            " CPF, " & _
            " RG," & _
            " [Orgao Emissor]," & _
            " [Renda Mensal]," & _
            " [Estado Civil]," & _
            " Trabalho," & _
            " Profissao," & _
            " [Tipo de Residencia]" & _
            " FROM PessoaFisica " & _
             xCondicao & " " & _
             xTipoOrdem _
             )

    End Function

End Class
