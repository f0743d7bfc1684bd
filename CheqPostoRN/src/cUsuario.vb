Option Strict On
Option Explicit On 

Imports System.Data
Imports System.Data.OleDb

Public Class cUsuario

    'local variable(s) to hold property value(s)
    Private mCodigo As Short
    Private mNome As String
    Private mHoraEntrada As Date
    Private mHoraSaida As Date
    Private mSituacao As String
    Private mSenha As String
    Private mTipoAcesso As Short

    'local DB objects
    Private daTabela As OleDbDataAdapter
    Private drTabela As OleDbDataReader
    Private cmd As OleDbCommand

    '*************************************************************************
    'PROPRIEDADE: Codigo
    '*************************************************************************
    Public Property Codigo() As Short
        Get
            'used when retrieving value of a property, on the right side of an assignment.
            'Syntax: Debug.Print X.Codigo
            Codigo = mCodigo
        End Get
        Set(ByVal Value As Short)
            'used when assigning a value to the property, on the left side of an assignment.
            'Syntax: X.Codigo = 5
            mCodigo = Value
        End Set
    End Property

    '*************************************************************************
    'PROPRIEDADE: Nome
    '*************************************************************************
    Public Property Nome() As String
        Get
            'used when retrieving value of a property, on the right side of an assignment.
            'Syntax: Debug.Print X.Nome
            Nome = mNome
        End Get
        Set(ByVal Value As String)
            'used when assigning a value to the property, on the left side of an assignment.
            'Syntax: X.Nome = 5
            mNome = Value
        End Set
    End Property

    '*************************************************************************
    'PROPRIEDADE: HoraEntrada
    '*************************************************************************
    Public Property HoraEntrada() As Date
        Get
            'used when retrieving value of a property, on the right side of an assignment.
            'Syntax: Debug.Print X.HoraEntrada
            HoraEntrada = mHoraEntrada
        End Get
        Set(ByVal Value As Date)
            'used when assigning a value to the property, on the left side of an assignment.
            'Syntax: X.HoraEntrada = 5
            mHoraEntrada = Value
        End Set
    End Property

    '*************************************************************************
    'PROPRIEDADE: HoraSaida
    '*************************************************************************
    Public Property HoraSaida() As Date
        Get
            'used when retrieving value of a property, on the right side of an assignment.
            'Syntax: Debug.Print X.HoraSaida
            HoraSaida = mHoraSaida
        End Get
        Set(ByVal Value As Date)
            'used when assigning a value to the property, on the left side of an assignment.
            'Syntax: X.HoraSaida = 5
            mHoraSaida = Value
        End Set
    End Property

    '*************************************************************************
    'PROPRIEDADE: Situacao
    '*************************************************************************
    Public Property Situacao() As String
        Get
            'used when retrieving value of a property, on the right side of an assignment.
            'Syntax: Debug.Print X.Situacao
            Situacao = mSituacao
        End Get
        Set(ByVal Value As String)
            'used when assigning a value to the property, on the left side of an assignment.
            'Syntax: X.Situacao = 5
            mSituacao = Value
        End Set
    End Property

    '*************************************************************************
    'PROPRIEDADE: Senha
    '*************************************************************************
    Public Property Senha() As String
        Get
            'used when retrieving value of a property, on the right side of an assignment.
            'Syntax: Debug.Print X.Senha
            Senha = mSenha
        End Get
        Set(ByVal Value As String)
            'used when assigning a value to the property, on the left side of an assignment.
            'Syntax: X.Senha = 5
            mSenha = Value
        End Set
    End Property

    '*************************************************************************
    'PROPRIEDADE: TipoAcesso
    '*************************************************************************
    Public Property TipoAcesso() As Short
        Get
            'used when retrieving value of a property, on the right side of an assignment.
            'Syntax: Debug.Print X.TipoAcesso
            TipoAcesso = mTipoAcesso
        End Get
        Set(ByVal Value As Short)
            'used when assigning a value to the property, on the left side of an assignment.
            'Syntax: X.TipoAcesso = 5
            mTipoAcesso = Value
        End Set
    End Property

    '*************************************************************************
    'PROCESSO: LocalizarCodigo
    '*************************************************************************
    Public Function LocalizarCodigo(ByVal nCodigo As Short) As Boolean

        LocalizarCodigo = False
        gSQL = PreparaSQL("WHERE Codigo = " & CStr(nCodigo), "")
        LocalizarCodigo = Localizar()

    End Function

    '*************************************************************************
    'PROCESSO: LocalizarAnterior
    '*************************************************************************
    Public Function LocalizarAnterior() As Boolean

        LocalizarAnterior = False
        gSQL = PreparaSQL("WHERE Codigo < " & CStr(mCodigo), "ORDER BY Codigo DESC")
        LocalizarAnterior = Localizar()

    End Function

    '*************************************************************************
    'PROCESSO: LocalizarNome
    '*************************************************************************
    Public Function LocalizarNome(ByVal nNome As String) As Boolean

        LocalizarNome = False
        gSQL = PreparaSQL("WHERE Nome = " & preparaTexto(nNome), "")
        LocalizarNome = Localizar()

    End Function

    '*************************************************************************
    'PROCESSO: LocalizarPrimeiro
    '*************************************************************************
    Public Function LocalizarPrimeiro() As Boolean

        LocalizarPrimeiro = False
        gSQL = PreparaSQL("WHERE Codigo > 0", "ORDER BY Codigo ASC")
        LocalizarPrimeiro = Localizar()

    End Function

    '*************************************************************************
    'PROCESSO: LocalizarProximo
    '*************************************************************************
    Public Function LocalizarProximo() As Boolean

        LocalizarProximo = False
        gSQL = PreparaSQL("WHERE Codigo > " & CStr(mCodigo), "ORDER BY Codigo ASC")
        LocalizarProximo = Localizar()

    End Function

    '*************************************************************************
    'PROCESSO: LocalizarUltimo
    '*************************************************************************
    Public Function LocalizarUltimo() As Boolean

        LocalizarUltimo = False
        gSQL = PreparaSQL("WHERE Codigo < 9999", "ORDER BY Codigo DESC")
        LocalizarUltimo = Localizar()

    End Function

    '*************************************************************************
    'PROCESSO: Incluir
    '*************************************************************************
    Public Function Incluir() As Boolean

        Incluir = False

        Try
            gSQL = "INSERT INTO Usuario ( Codigo, Nome, [Hora de Entrada], [Hora de Saida], Situacao, Senha, [Tipo de Acesso] ) VALUES ( "

            Call sqlNumero(1, CStr(mCodigo), ", ")
            Call sqlTexto(1, mNome, ", ")
            Call sqlHora(1, CStr(mHoraEntrada), ", ")
            Call sqlHora(1, CStr(mHoraSaida), ", ")
            Call sqlTexto(1, mSituacao, ", ")
            Call sqlTexto(1, mSenha, ", ")
            Call sqlNumero(1, CStr(mTipoAcesso), " )")

            cmd = New OleDbCommand(gSQL, gConn)
            If (cmd.ExecuteNonQuery) > 0 Then
                Incluir = True
            End If

        Catch eExcept As Exception
            MessageBox.Show(Err.Description, "Erro: Incluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try

    End Function

    '*************************************************************************
    'PROCESSO: Alterar
    '*************************************************************************
    Public Function Alterar(ByVal nCodigo As Short) As Boolean

        Alterar = False

        Try
            gSQL = "UPDATE Usuario SET "

            Call sqlTexto(2, "Nome = ", mNome)
            Call sqlHora(2, ", [Hora de Entrada] = ", CStr(mHoraEntrada))
            Call sqlHora(2, ", [Hora de Saida] = ", CStr(mHoraSaida))
            Call sqlTexto(2, ", Situacao = ", mSituacao)
            Call sqlTexto(2, ", Senha = ", mSenha)
            Call sqlNumero(2, ", [Tipo de Acesso] = ", CStr(mTipoAcesso))
            gSQL = gSQL & " WHERE Codigo = " & CStr(nCodigo)

            cmd = New OleDbCommand(gSQL, gConn)

            If (cmd.ExecuteNonQuery) > 0 Then
                Alterar = True
            End If

        Catch eExcept As Exception
            MessageBox.Show(Err.Description, "Erro: Alterar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try

    End Function

    '*************************************************************************
    'PROCESSO: Excluir
    '*************************************************************************
    Public Function Excluir(ByVal nCodigo As Short) As Boolean

        Excluir = False

        Try
            gSQL = "DELETE FROM Usuario"
            gSQL = gSQL & " WHERE Codigo = " & CStr(nCodigo)
            cmd = New OleDbCommand(gSQL, gConn)

            If (cmd.ExecuteNonQuery) > 0 Then
                Excluir = True
            End If

        Catch eExcept As Exception
            MessageBox.Show(Err.Description, "Erro: Excluir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmd.Dispose()
        End Try

    End Function

    '*************************************************************************
    'PROCESSO: MontaDS
    '*************************************************************************
    Public Function MontaDS(ByVal pSQL As String) As DataSet

        Dim rsTemp As New DataSet

        Try
            daTabela = New OleDbDataAdapter(pSQL, gConn)
            daTabela.Fill(rsTemp, "Usuario")
            Return rsTemp
        Catch eExcept As Exception
            MessageBox.Show(Err.Description, "Erro: MontaDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

    End Function

    '*************************************************************************
    'PROCESSO: PreparaSQL
    '*************************************************************************
    Private Function PreparaSQL(ByVal xCondicao As String, ByVal xTipoOrdem As String) As String

        PreparaSQL = Trim("SELECT Codigo, Nome, [Hora de Entrada], [Hora de Saida], Situacao, Senha, [Tipo de Acesso] FROM Usuario " & xCondicao & " " & xTipoOrdem)

    End Function

    '*************************************************************************
    'PROCESSO: AtualizaRecordset
    '*************************************************************************
    Private Function AtualizaRecordset(ByVal xQtdRegistro As Short) As Boolean

        AtualizaRecordset = False

        Dim lTamanhoSQL As Short
        lTamanhoSQL = CShort(Len(gSQL))

        '--- Trata quantidade de registros a serem pesquisados
        If xQtdRegistro > 0 Then
            gSQL = Mid(gSQL, 1, 6) & " TOP " & CStr(xQtdRegistro) & Mid(gSQL, 7, lTamanhoSQL - 6)
        End If

        Try
            '--- Utiliza DataReader para receber valores
            cmd = New OleDbCommand(gSQL, gConn)
            drTabela = cmd.ExecuteReader()
            If drTabela.Read Then
                AtualizaRecordset = True
                Exit Function
            End If
        Catch eExcept As Exception
            MessageBox.Show(Err.Description, "Erro: AtualizaRecordset", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    '*************************************************************************
    'PROCESSO: AtribuiValor
    '*************************************************************************
    Private Sub AtribuiValor()

        '--- Atribui os valores do DataReader nos respectivos campos da Classe
        Codigo = CShort(drTabela("Codigo"))
        Nome = CStr(drTabela("Nome"))
        HoraEntrada = CDate(drTabela("Hora de Entrada"))
        HoraSaida = CDate(drTabela("Hora de Saida"))
        Situacao = CStr(drTabela("Situacao"))
        Senha = CStr(drTabela("Senha"))
        TipoAcesso = CShort(drTabela("Tipo de Acesso"))

    End Sub

    '*************************************************************************
    'PROCESSO: Localizar
    '*************************************************************************
    Private Function Localizar() As Boolean

        Localizar = False

        Try
            If AtualizaRecordset(1) = True Then
                Localizar = True         'Success, a record was found!
                Call AtribuiValor()
            End If

        Finally
            If drTabela IsNot Nothing Then drTabela.Close()
            cmd.Dispose()
        End Try

    End Function

End Class
