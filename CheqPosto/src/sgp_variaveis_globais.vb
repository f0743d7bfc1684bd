' Holds the process-wide state and shared helpers for the CheqPosto screens. Win32 declarations
' back the INI readers and writers. Globals hold the session (user, company, dates, database kind
' and connection). The sql* helpers build a query piece by piece in gSQL, choosing a syntax from
' bdAccess or bdSqlServer. BuscaConfiguracaoConsulta packs a saved search into g_string and
' RetiraGString unpacks it by position. BioCriaImprime, BioImprime and BioFechaImprime must run in
' that order on the shared gArquivoTMP/gArquivoTMV streams. ChamaDrive sets the current directory,
' where relative names such as the print spool and ECF log files end up.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports Scripting

Module sgp_variaveis_globais

    ''' <summary>
    ''' All five declarations bind the ANSI ("A") or plain entry points, so String arguments are
    ''' marshalled as ANSI text.
    ''' </summary>
    Public Declare Function SystemParametersInfo Lib "User32" Alias "SystemParametersInfoA" (ByVal uAction As Integer, ByVal uParam As Integer, ByRef lpvParam As String, ByVal fuWinIni As Integer) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' The API copies the value into the caller's preallocated lpReturnedString buffer and returns
    ''' the number of characters copied, not counting the terminating null; ReadINI relies on that
    ''' count.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function GetLogicalDrives Lib "kernel32" () As Integer
    Public Declare Function SendMessageLong Lib "User32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' ConectarSGP is created when the module is first used, while Conectar stays Nothing until
    ''' some code assigns it.
    ''' </summary>
    Public ConectarSGP As New CadastroDLL.CConexao   'Objeto de conexao DLLCadastro
    Public Conectar As CheqPostoRN.CConexao          'Objeto de conexao DLLCheqPosto
    Public connSGP As System.Data.OleDb.OleDbConnection

    Public g_nivel_acesso As Short
    Public g_lmc As Short
    Public g_usuario As Short
    Public g_empresa As Short
    Public g_nome_empresa As String
    Public g_caixa_unificado As Boolean
    Public g_cidade_empresa As String
    Public g_nome_conta As String
    Public g_historico As Integer
    Public g_banco As Short
    Public g_tipodoc As Short
    Public g_tamanho_impressora As Short
    Public g_conta_bancaria As String
    ''' <summary>
    ''' Starts as "" so Len works before any search configuration is loaded;
    ''' BuscaConfiguracaoConsulta fills it with fields each ended by "|@|", and RetiraGString reads
    ''' them back.
    ''' </summary>
    Public g_string As String = ""
    Public g_data As Date
    Public g_data_def As Date
    Public g_valor As Decimal
    Public g_nome_tabela As String
    Public g_nome_usuario As Object

    ''' <summary>
    ''' gDrive, gIP, gDiretorioData and gNomeBancoDados are filled by ChamaDrive from the LOCAL
    ''' section of c:\CheqPosto.ini.
    ''' </summary>
    Public gDrive As String
    Public gIP As String
    Public gDiretorioData As String
    Public gNomeBancoDados As String
    Public g_impressora_matricial As Boolean

    Public Const CB_SHOWDROPDOWN As Short = 335

    Public gTefString As String
    Public gTefResposta As Boolean

    ''' <summary>
    ''' One As clause applies to all three names, so gArquivoTXT, gArquivoTMP and gArquivoTMV are
    ''' all TextStream; gArquivoTMP is assigned both by BioCriaImprime and by EnviaEmail.
    ''' </summary>
    Public gArquivoTXT, gArquivoTMP, gArquivoTMV As TextStream
    Public gArquivoHTML As TextStream

    'VARIÁVEL QUE VERIFICA SE O SISTEMA FOI INICIADO NO MODO AUTOMAÇÃO ou SE É DEMONSTRAÇÃO (SGPIniC.Exe)
    Public g_automacao As Boolean

    'VARIAVEIS AUXILIARES PARA VERSAO DEMONSTRACAO
    Public gQtdPeriodo As Short
    Public gDataDemonstracao As Date
    Public gDataLimiteUso As Date
    Public gFormAberto As Boolean

    Public gSgpIni As String

    Public lChamadaAutomatica As Boolean

    ''' <summary>
    ''' The sql* helpers only ever append to this text; nothing in this module clears it, so each
    ''' query must start from a value set by the caller.
    ''' </summary>
    Public gSQL As String
    ''' <summary>
    ''' This single FileSystemObject creates, opens and deletes every file handled in this module.
    ''' </summary>
    Public gArqTxt As New Scripting.FileSystemObject
    'VARIÁVEIS AUXILIARES PARA CONTROLE TIPO BANCO DE DADOS
    Public bdAccess As Boolean
    Public bdMySql As Boolean
    Public bdSqlServer As Boolean
    Public bdOracle As Boolean
    Public gConnectionString As String
    '*****************************************************************
    'Variaveis Auxiliares para controle de configurações do usuario
    '*****************************************************************
    Public g_cfg_data_i As Date
    Public g_cfg_data_f As Date
    Public g_cfg_empresa_i As Short
    Public g_cfg_empresa_f As Short
    Public g_cfg_periodo_i As String
    Public g_cfg_periodo_f As String
    '*************************************************************
    'Declarações de constante para ASCII
    '*************************************************************
    Public Const ASC_AA As Short = 65 ' Letra maiúscula A
    Public Const ASC_ZZ As Short = 90 ' Letra maiúscula Z

    Public Const ASC_a As Short = 97 ' Letra minúscula a
    Public Const ASC_z As Short = 122 ' Letra minúscula z

    Public Const ASC_0 As Short = 48 ' Número zero
    Public Const ASC_9 As Short = 57 ' Número nove

    ''' <summary>
    ''' Escape on a screen: cancels the record being edited (pEditando) and otherwise leaves the
    ''' screen, through the screen's own Cancelar and Sair handlers.
    ''' </summary>
    Public Sub TeclaEscape(ByVal pTecla As System.Windows.Forms.KeyEventArgs, ByVal pEditando As Boolean, ByVal pCancelar As EventHandler, ByVal pSair As EventHandler)
        ' The handlers receive Nothing as sender and EventArgs.Empty, so they must not depend on
        ' either.
        If pTecla.KeyCode = System.Windows.Forms.Keys.Escape Then
            If pEditando Then
                pCancelar(Nothing, EventArgs.Empty)
            Else
                pSair(Nothing, EventArgs.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills a 255-character buffer of nulls, lets the API write into it, then keeps only the Sz
    ''' characters reported. A missing section, key or file yields the "" default and Sz = 0, so the
    ''' result is "". Values longer than the buffer come back cut short.
    ''' </summary>
    Public Function ReadINI(ByRef Section As String, ByRef Key As String, ByRef FileName As String) As String
        Dim Result As String
        Dim Sz As Integer

        Result = New String(Chr(0), 255)
        Sz = GetPrivateProfileString(Section, Key, "", Result, Len(Result), FileName)
        Result = Left(Result, Sz)
        ReadINI = Result
    End Function

    ''' <summary>
    ''' The API's return value is discarded, so a failed write goes unnoticed by the caller.
    ''' </summary>
    Public Sub WriteINI(ByRef Section As String, ByRef Key As String, ByRef Text As String, ByRef FileName As String)
        Call WritePrivateProfileString(Section, Key, Text, FileName)

    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a '...' SQL literal. For example,
    ''' D'Agua becomes D''Agua. The counter is a Short, which bounds the usable length at 32767
    ''' characters.
    ''' </summary>
    Private Function verificaCaracterEspecial(ByVal xString As String) As String
        Dim y As Short 'contador
        Dim mConta As String = "" 'Variável que irá retornar o valor verificado

        For y = 1 To Len(xString)
            mConta += Mid(xString, y, 1)
            If Mid(xString, y, 1) = "'" Then
                mConta += "'"
            End If
        Next y
        verificaCaracterEspecial = mConta
    End Function

    ''' <summary>
    ''' Filters a key code passed by reference: digits and backspace (8) pass, and any other code is
    ''' set to 0 so the caller can discard the key.
    ''' </summary>
    Public Sub ValidaInteiro(ByRef tecla As Short)
        Dim tipo As String
        tipo = Chr(tecla)
        If tipo < "0" Or tipo > "9" Then
            If tecla = 8 Then
            Else
                tecla = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns the key into its uppercase code before testing, so a lowercase letter passes as
    ''' uppercase. Backspace survives because UCase leaves Chr(8) unchanged, and everything else
    ''' becomes 0.
    ''' </summary>
    Public Sub ValidaLetraMaiuscula(ByRef tecla As Short)
        Dim tipo As String
        tipo = UCase(Chr(tecla))
        tecla = Asc(tipo)
        If tipo < "A" Or tipo > "Z" Then
            If tecla = 8 Then
            Else
                tecla = 0
            End If
        End If
    End Sub
    Public Sub ValidaValor(ByRef nTecla As Short)
        ' Codes 3, 22 and 24 leave without being tested, so they reach the control unchanged.
        If nTecla = 3 Or nTecla = 22 Or nTecla = 24 Then
            Exit Sub
        End If
        ' Both period and comma pass, so either decimal separator can be typed; fValidaValor
        ' accepts either one when reading the value.
        If Chr(nTecla) = "." Or Chr(nTecla) = "," Then
        Else
            If Chr(nTecla) < "0" Or Chr(nTecla) > "9" Then
                If nTecla = 8 Then
                Else
                    nTecla = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the serial number of drive C through Drive_Serial.DriveSerial and compares its text
    ''' with the fixed lists below. Each Select only ever sets True and nothing resets it, so a
    ''' match in any one block is enough and the order of the blocks does not matter. With no match
    ''' the result stays False.
    ''' </summary>
    Public Function VerificaHD() As Boolean
        VerificaHD = False
        Dim wSerial As String = CStr(Drive_Serial.DriveSerial(Left("C:", 1)))
        Select Case wSerial
            Case "-122079569", "863639016", "945754871"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "761599448", "1029372315", "111111111"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "224533471", "224533471", "224533471"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "224533471", "84805636", "139464973", "-1942610848"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "708255205", "997201396", "171579397"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "360190167", "120788224", "55907547", "824186125", "979638274"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "889788127", "-1815979963"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "407573996", "693704412"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "556602853"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "271062998", "571020000"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "610210271", "628364762", "846530529", "124197106"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "292034005", "442307058", "441848834"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "792201185", "1025579474"
                VerificaHD = True
        End Select
        Select Case wSerial
            Case "-1973366755", "-1965278184", "-1973382836"
                VerificaHD = True
        End Select
    End Function

    ''' <summary>
    ''' With xDelimitador = 1, xString1 is the date and xString2 is literal SQL appended after it.
    ''' With 2, xString1 is literal SQL and xString2 is the date. Access dates go between # and SQL
    ''' Server dates between quotes, both as mm/dd/yyyy. With any other delimiter value nothing is
    ''' appended.
    ''' </summary>
    Public Sub sqlData(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        If bdAccess = True Then
            'Tratativa de Datas para o Access
            If xDelimitador = 1 Then
                gSQL = gSQL & "#" & VB6.Format(xString1, "mm/dd/yyyy") & "#" & xString2
            ElseIf xDelimitador = 2 Then
                gSQL = gSQL & xString1 & "#" & VB6.Format(xString2, "mm/dd/yyyy") & "#"
            End If
        ElseIf bdSqlServer = True Then
            'Tratativa de Datas para o Sql Server e Oracle
            If xDelimitador = 1 Then
                ' A value whose text is exactly "00:00:00" is written as the SQL keyword Null
                ' instead of a quoted date.
                If xString1 = "00:00:00" Then
                    gSQL = gSQL & "Null" & xString2
                Else
                    gSQL = gSQL & "'" & VB6.Format(xString1, "mm/dd/yyyy") & "'" & xString2
                End If
            ElseIf xDelimitador = 2 Then
                If xString2 = "00:00:00" Then
                    gSQL = gSQL & xString1 & "Null"
                Else
                    gSQL = gSQL & xString1 & "'" & VB6.Format(xString2, "mm/dd/yyyy") & "'"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same 1/2 delimiter convention as sqlData, but only the Access branch exists, so
    ''' under SQL Server nothing is appended.
    ''' </summary>
    Public Sub sqlHora(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        'Tratativa de Hora para o Access
        If bdAccess = True Then
            If xDelimitador = 1 Then
                gSQL = gSQL & "#" & VB6.Format(xString1, "hh:mm:ss") & "#" & xString2
            ElseIf xDelimitador = 2 Then
                gSQL = gSQL & xString1 & "#" & VB6.Format(xString2, "hh:mm:ss") & "#"
            End If
        End If
    End Sub
    ''' <summary>
    ''' CInt converts the number text using the current culture and rounds half to even, so "2,5"
    ''' under a comma culture gives 2. Non-numeric text or values outside the Integer range raise an
    ''' error before gSQL is touched.
    ''' </summary>
    Public Sub sqlNumero(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        If bdAccess = True Then
            'Tratativa de numeros para o Access
            If xDelimitador = 1 Then
                gSQL = gSQL & CStr(CInt(xString1)) & xString2
            ElseIf xDelimitador = 2 Then
                gSQL = gSQL & xString1 & CStr(CInt(xString2))
            End If
        ElseIf bdSqlServer = True Then
            'Tratativa de numeros para o Sql Server e Oracle
            If xDelimitador = 1 Then
                gSQL = gSQL & CStr(CInt(xString1)) & xString2
            ElseIf xDelimitador = 2 Then
                gSQL = gSQL & xString1 & CStr(CInt(xString2))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both branches are identical: the text value is put in single quotes after
    ''' verificaCaracterEspecial doubles any quotes inside it.
    ''' </summary>
    Public Sub sqlTexto(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        If bdAccess = True Then
            'CARACTERES ASPAS SIMPLES INTERFEREM NO SQL(CERTIFICAR QUE NÃO OCORRE)
            If xDelimitador = 1 Then
                gSQL = gSQL & "'" & verificaCaracterEspecial(xString1) & "'" & xString2
            ElseIf xDelimitador = 2 Then
                gSQL = gSQL & xString1 & "'" & verificaCaracterEspecial(xString2) & "'"
            End If
        ElseIf bdSqlServer = True Then
            'CARACTERES ASPAS SIMPLES INTERFEREM NO SQL(CERTIFICAR QUE NÃO OCORRE)
            If xDelimitador = 1 Then
                gSQL = gSQL & "'" & verificaCaracterEspecial(xString1) & "'" & xString2
            ElseIf xDelimitador = 2 Then
                gSQL = gSQL & xString1 & "'" & verificaCaracterEspecial(xString2) & "'"
            End If
        End If
    End Sub
    Public Sub sqlValor(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        If bdAccess = True Then
            'Tratativa de Valor para o Access
            If xDelimitador = 1 Then
                ' The format gives 10 integer digits, so position 11 is the decimal separator of
                ' the current culture; Mid overwrites it with "." so the SQL never gets a comma.
                ' Example: 1234,5 -> "0000001234,50" -> "0000001234.50". The negative section has
                ' one integer digit fewer, so the "-" keeps the separator at 11: -3,25 ->
                ' "-000000003.25".
                xString1 = VB6.Format(CDec(xString1), "0000000000.00;-000000000.00")
                Mid(xString1, 11, 1) = "."
            ElseIf xDelimitador = 2 Then
                xString2 = VB6.Format(CDec(xString2), "0000000000.00;-000000000.00")
                Mid(xString2, 11, 1) = "."
            End If
            ' Both strings are appended whatever the delimiter is, so the non-value one is copied
            ' as literal SQL; with a delimiter other than 1 or 2 both are appended unformatted.
            gSQL = gSQL & xString1 & xString2
        ElseIf bdSqlServer = True Then
            'Tratativa de Valor para o Sql Server e Oracle
            If xDelimitador = 1 Then
                ' Same scheme with four decimals: 10 integer digits still put the separator at
                ' position 11. For example, 12,3456 becomes "0000000012.3456".
                xString1 = VB6.Format(CDec(xString1), "0000000000.0000;-000000000.0000")
                Mid(xString1, 11, 1) = "."
            ElseIf xDelimitador = 2 Then
                xString2 = VB6.Format(CDec(xString2), "0000000000.0000;-000000000.0000")
                Mid(xString2, 11, 1) = "."
            End If
            gSQL = gSQL & xString1 & xString2
        End If
    End Sub
    ''' <summary>
    ''' Access only: 8 integer digits put the separator at position 9 for non-negative values. For
    ''' example, 7,25 becomes "00000007,2500" and then "00000007.2500". Under SQL Server nothing is
    ''' appended.
    ''' </summary>
    Public Sub sqlValor4(ByVal xDelimitador As Short, ByVal xString1 As String, ByVal xString2 As String)
        If bdAccess = True Then
            'Tratativa de Valor para o Access
            If xDelimitador = 1 Then
                xString1 = VB6.Format(CDec(xString1), "00000000.0000")
                Mid(xString1, 9, 1) = "."
            ElseIf xDelimitador = 2 Then
                xString2 = VB6.Format(CDec(xString2), "00000000.0000")
                Mid(xString2, 9, 1) = "."
            End If
            gSQL = gSQL & xString1 & xString2
        End If
    End Sub

    Public Function BioCriaImprime() As String
        Dim nome As String

        ' The name is the two-digit day plus hhmmss plus the extension, always 12 characters. For
        ' day 7 at 14:05:09 it is "07140509.TMV", so positions 10-12 hold the extension.
        nome = VB6.Format(Day(Today), "00") & VB6.Format(TimeOfDay, "hhmmss") & ".TMV"
        ' Both files are created with overwrite on and ASCII encoding in the current directory; a
        ' second call in the same second replaces the files of the first.
        gArquivoTMV = gArqTxt.CreateTextFile(nome, True, False)
        Mid(nome, 10, 3) = "TMP"
        gArquivoTMP = gArqTxt.CreateTextFile(nome, True, False)

        ' The name is returned after being changed to the TMP extension.
        BioCriaImprime = nome

    End Function

    ''' <summary>
    ''' Requires BioCriaImprime to have opened both streams. Every line goes to the TMP file as
    ''' given, while the TMV file gets a readable copy.
    ''' </summary>
    Public Sub BioImprime(ByVal pString As String)

        gArquivoTMP.WriteLine(pString)

        ' A page break or a return to the top of the page becomes a blank line in TMV, and every
        ' other "@@" command line is left out of TMV.
        If pString = "@@Printer.NewPage" Or pString = "@@Printer.CurrentY = 0" Then
            gArquivoTMV.WriteLine(" ")
        ElseIf Mid(pString, 1, 2) <> "@@" Then
            ' Ordinary lines lose their first 15 characters in TMV, so they are expected to be at
            ' least 15 characters long; Mid raises an error for a negative length.
            gArquivoTMV.WriteLine(Mid(pString, 16, Len(pString) - 15))
        End If

    End Sub

    ''' <summary>
    ''' Closes and releases both spool streams; it must follow BioCriaImprime, since calling it with
    ''' the streams already Nothing raises a null-reference error.
    ''' </summary>
    Public Sub BioFechaImprime()

        gArquivoTMV.Close()
        gArquivoTMP.Close()
        gArquivoTMV = Nothing
        gArquivoTMP = Nothing
    End Sub

    ''' <summary>
    ''' On success g_string becomes "Campo|@|Operador|@|Condicao|@|", so RetiraGString(1) to (3)
    ''' return the three parts. When no configuration is found, g_string keeps its earlier content
    ''' and the result is False.
    ''' </summary>
    Public Function BuscaConfiguracaoConsulta(ByVal x_programa As String) As Boolean
        'Verificando se já existe esse programa com configuração
        Dim x_obj As New CheqPostoRN.cConfiguracaoPesquisa
        BuscaConfiguracaoConsulta = False
        If x_obj.LocalizarPrograma(x_programa) Then
            BuscaConfiguracaoConsulta = True
            g_string = x_obj.Campo & "|@|"
            g_string = g_string & x_obj.Operador & "|@|"
            g_string = g_string & x_obj.Condicao & "|@|"

        End If

    End Function

    Public Function CalculaDigito5(ByVal x_codigo As Integer) As Short
        Dim str As String
        Dim gSoma As Short
        Dim gCont As Short
        Dim gValor As String

        ' The code is zero-padded to five digits, and the digits are weighted 6, 5, 4, 3 and 2
        ' from left to right.
        str = VB6.Format(x_codigo, "00000")
        'monta soma para calculo do digito verificador do codigo
        gSoma = CDbl(Mid(str, 1, 1)) * 6
        gSoma = gSoma + CDbl(Mid(str, 2, 1)) * 5
        gSoma = gSoma + CDbl(Mid(str, 3, 1)) * 4
        gSoma = gSoma + CDbl(Mid(str, 4, 1)) * 3
        gSoma = gSoma + CDbl(Mid(str, 5, 1)) * 2
        'calcula digito verificador - M11
        gCont = 0
        ' Finds the first multiple of 11 strictly greater than the sum, so the difference is
        ' between 1 and 11. For example, code 123 gives "00123", sum 0+0+4+6+6 = 16, next multiple
        ' 22, and check digit 6.
        Do While gSoma >= gCont
            gCont = CShort(gCont + 11)
        Loop
        gValor = CStr(CShort(gCont - gSoma))
        If CDbl(gValor) = 0 Then
            gValor = "1"
        End If
        'fim do calculo
        gValor = VB6.Format(gValor, "00000")
        ' Padding to five digits and taking the last character keeps only the units digit, so a
        ' difference of 10 gives 0 and 11 gives 1.
        CalculaDigito5 = Val(Mid(gValor, 5, 1))

    End Function

    ''' <summary>
    ''' Expects 14 unmasked digits. The first check digit weights positions 1-4 by 5..2 and
    ''' positions 5-12 by 9..2; the second weights positions 1-5 by 6..2, positions 6-12 by 9..3,
    ''' and the first digit by 2. On a mismatch it shows the masked CNPJ and the expected digits and
    ''' returns False.
    ''' </summary>
    Public Function CalculaDigitoCNPJ(ByVal pCNPJ As String) As Boolean
        Dim i As Short
        Dim wSoma As Decimal
        Dim digito1 As Short
        Dim digito2 As Short

        wSoma = 0

        For i = 1 To 4
            wSoma += Val(Mid(pCNPJ, i, 1)) * (6 - i)
        Next i

        For i = 5 To 12
            wSoma += Val(Mid(pCNPJ, i, 1)) * (14 - i)
        Next i

        ' Val reads the text of the quotient only up to the first character it cannot parse. When
        ' CStr writes a comma decimal separator, this keeps the whole part, and the line leaves
        ' the remainder of the sum modulo 11.
        wSoma = wSoma - (Val(CStr(wSoma / 11)) * 11)

        ' A remainder of 0 or 1 gives digit 0; otherwise the digit is 11 minus the remainder.
        If wSoma = 1 Or wSoma = 0 Then
            digito1 = 0
        Else
            digito1 = 11 - wSoma
        End If

        wSoma = 0

        For i = 1 To 5
            wSoma += Val(Mid(pCNPJ, i, 1)) * (7 - i)
        Next i

        For i = 6 To 12
            wSoma += Val(Mid(pCNPJ, i, 1)) * (15 - i)
        Next i

        wSoma += digito1 * 2
        wSoma = wSoma - (Val(CStr(wSoma / 11)) * 11)

        If wSoma = 1 Or wSoma = 0 Then
            digito2 = 0
        Else
            digito2 = 11 - wSoma
        End If

        ' CDbl raises an error when position 13 or 14 is missing or is not a digit, so a short or
        ' masked CNPJ fails here rather than returning False.
        If CDbl(Mid(pCNPJ, 13, 1)) = digito1 And CDbl(Mid(pCNPJ, 14, 1)) = digito2 Then
            CalculaDigitoCNPJ = True
        Else
            CalculaDigitoCNPJ = False
            MsgBox("O CNPJ: " & Mid(pCNPJ, 1, 2) & "." & Mid(pCNPJ, 3, 3) & "." & Mid(pCNPJ, 6, 3) _
                           & "/" & Mid(pCNPJ, 9, 4) & "-" & Mid(pCNPJ, 13, 2) & " está com o dígito errado!" _
                           & vbLf & "O dígito correto é: " & Chr(34) & digito1 & digito2 & Chr(34), MsgBoxStyle.Information, "Dígito de CNPJ Inválido!")
        End If

    End Function

    ''' <summary>
    ''' Works the same way with 11 digits: weights 10..2 on the first nine digits for the first
    ''' check digit, then 11..3 plus the first digit times 2. For example, 111444777: the sum 162
    ''' leaves remainder 8, giving 3; the second sum 198 + 6 = 204 leaves remainder 6, giving 5, so
    ''' the digits are 35.
    ''' </summary>
    Public Function CalculaDigitoCPF(ByVal pCPF As String) As Boolean
        Dim i As Short
        Dim wSoma As Decimal
        Dim digito1 As Short
        Dim digito2 As Short

        wSoma = 0

        For i = 1 To 9
            wSoma += Val(Mid(pCPF, i, 1)) * (11 - i)
        Next i

        wSoma = wSoma - (Val(CStr(wSoma / 11)) * 11)

        If wSoma = 1 Or wSoma = 0 Then
            digito1 = 0
        Else
            digito1 = 11 - wSoma
        End If

        wSoma = 0

        For i = 1 To 9
            wSoma += Val(Mid(pCPF, i, 1)) * (12 - i)
        Next i

        wSoma += digito1 * 2
        wSoma = wSoma - (Val(CStr(wSoma / 11)) * 11)

        If wSoma = 1 Or wSoma = 0 Then
            digito2 = 0
        Else
            digito2 = 11 - wSoma
        End If

        If CDbl(Mid(pCPF, 10, 1)) = digito1 And CDbl(Mid(pCPF, 11, 1)) = digito2 Then
            CalculaDigitoCPF = True
        Else
            CalculaDigitoCPF = False
            MsgBox("O CPF: " & Mid(pCPF, 1, 3) & "." & Mid(pCPF, 4, 3) & "." & Mid(pCPF, 7, 3) _
                           & "-" & Mid(pCPF, 10, 2) & " está com o dígito errado!" _
                           & vbLf & "O dígito correto é: " & Chr(34) & digito1 & digito2 & Chr(34), MsgBoxStyle.Information, "Dígito de CPF Inválido!")
        End If

    End Function

    ''' <summary>
    ''' Only the unaccented ASCII letters A-Z and a-z count, so accented letters and digits return
    ''' False. Empty text returns False at once.
    ''' </summary>
    Public Function fContemLetra(ByVal x_string As String) As Boolean
        Dim nCont As Short
        fContemLetra = False

        If Len(x_string) = 0 Then
            Exit Function
        End If

        For nCont = 1 To Len(x_string)
            If Mid(x_string, nCont, 1) >= "A" And Mid(x_string, nCont, 1) <= "Z" _
            Or Mid(x_string, nCont, 1) >= "a" And Mid(x_string, nCont, 1) <= "z" Then
                fContemLetra = True
                Exit Function
            End If
        Next nCont

    End Function

    ''' <summary>
    ''' The properties are set before Atualiza is called, and the result is True only when Atualiza
    ''' reports success; BuscaConfiguracaoConsulta reads the same record back.
    ''' </summary>
    Public Function GravaConfiguracaoConsulta(ByVal x_programa As String, ByVal x_campo As String, ByVal x_operador As String, ByVal x_condicao As String) As Boolean
        'Função para gravar a configuração de pesquisa definida no método GET NOVO do programa

        Dim x_obj As New CheqPostoRN.cConfiguracaoPesquisa

        GravaConfiguracaoConsulta = False

        With x_obj
            .Programa = x_programa
            .Campo = x_campo
            .Operador = x_operador
            .Condicao = x_condicao

            If .Atualiza(x_programa) Then
                GravaConfiguracaoConsulta = True
            End If

        End With

    End Function

    Public Sub Imprime(ByVal f_coluna As Decimal, _
                      ByVal f_linha As Decimal, _
                      ByVal f_string As String, _
                      ByVal f_local As Short)

        If f_local = 0 Then 'video

        End If

    End Sub

    ''' <summary>
    ''' Centers only a form in Normal state, using the full primary screen bounds. Sizes pass
    ''' through twips and back, so the result matches half the free space in pixels.
    ''' </summary>
    Public Sub centerform(ByRef AnyForm As System.Windows.Forms.Form)

        If AnyForm.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            AnyForm.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(AnyForm.Height)) / 2)
            AnyForm.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(AnyForm.Width)) / 2)
        End If

    End Sub

    Public Function ImprimeCentralizadoB(ByVal f_string As String, _
                              ByVal f_coluna_i As Decimal, _
                              ByVal f_coluna_f As Decimal, _
                              ByVal f_linha As Decimal, _
                              ByVal f_local As Short) As String

        Dim m_string As String

        m_string = f_string

        ' Val reads the leading number of the text, so "0", "0,00", "" and text that does not
        ' start with a number all come back blank.
        If Val(m_string) = 0 Then
            m_string = ""
        End If

        ImprimeCentralizadoB = m_string
        Imprime(f_coluna_i, f_linha, ImprimeCentralizadoB, f_local)

    End Function

    Public Function ImprimeString(ByVal f_string As String, _
                                   ByVal f_coluna As Decimal, _
                                   ByVal f_linha As Decimal, _
                                   ByVal f_local As Short) As String

        Dim m_string As String

        m_string = f_string
        ImprimeString = m_string
        Imprime(f_coluna, f_linha, ImprimeString, f_local)

    End Function

    ''' <summary>
    ''' Moves one month forward for "+" and one month back for anything else; December wraps to
    ''' January of the next year, and January wraps back to December.
    ''' </summary>
    Public Function fMudaMes(ByVal mData As String, ByRef mOperacao As String, ByRef mQuantidade As Short) As Date

        Dim mDia As Short
        Dim mMes As Short
        Dim mAno As Short
        Dim mNovaData As String

        mDia = CShort(DateAndTime.Day(CDate(mData)))
        mMes = CShort(DateAndTime.Month(CDate(mData)))
        mAno = CShort(DateAndTime.Year(CDate(mData)))

        If mOperacao = "+" Then
            If mMes = 12 Then
                mMes = 0
                mAno = CShort(mAno + 1)
            End If
            mMes = CShort(mMes + 1)
        Else
            If mMes = 1 Then
                mMes = 13
                mAno = CShort(mAno - 1)
            End If
            mMes = CShort(mMes - 1)
        End If

        ' The new date is built as dd/MM/yyyy text, and parsing it depends on a culture that reads
        ' day first.
        mNovaData = VB6.Format(mDia, "00") & "/" & VB6.Format(mMes, "00") & "/" & VB6.Format(mAno, "0000")

        ' While the day does not exist in the target month, the day is lowered, so day 31 moved
        ' into a 30-day month becomes day 30.
        Do While Not IsDate(mNovaData)
            mDia = CShort(mDia - 1)
            Mid(mNovaData, 1, 2) = VB6.Format(mDia, "00")
        Loop

        fMudaMes = CDate(mNovaData)

    End Function

    ''' <summary>
    ''' A 4-character code is padded to 5. "g" takes the first two digits and "c" the last three, so
    ''' "12345" gives 12 or 345 and "2345" gives 2 or 345. Shorter codes and any other type give 0.
    ''' </summary>
    Public Function fTiraCodigoProduto5(ByVal f_codigo As String, ByVal f_tipo As String) As Integer
        fTiraCodigoProduto5 = 0
        If Len(f_codigo) >= 4 Then
            If Len(f_codigo) = 4 Then
                f_codigo = "0" & f_codigo
            End If
            If f_tipo = "g" Then
                fTiraCodigoProduto5 = CInt(Val(Mid(f_codigo, 1, 2)))
            ElseIf f_tipo = "c" Then
                fTiraCodigoProduto5 = CInt(Val(Mid(f_codigo, 3, 3)))
            End If
        End If
    End Function

    ''' <summary>
    ''' The text is returned unchanged and passed to Imprime at the starting column.
    ''' </summary>
    Public Function ImprimeCentralizado(ByVal f_string As String, _
                                    ByVal f_coluna_i As Decimal, _
                                    ByVal f_coluna_f As Decimal, _
                                    ByVal f_linha As Decimal, _
                                    ByVal f_local As Short) As String

        Dim m_string As String

        m_string = f_string

        If f_local = 1 Then
        End If

        ImprimeCentralizado = m_string
        Imprime(f_coluna_i, f_linha, ImprimeCentralizado, f_local)

    End Function

    Public Function ImprimeValorB(ByVal f_valor As String, _
                                  ByVal f_coluna_i As Decimal, _
                                  ByVal f_coluna_f As Decimal, _
                                  ByVal f_linha As Decimal, _
                                  ByVal f_local As Short) As String

        Dim m_valor As String

        m_valor = f_valor

        If Val(m_valor) = 0 Then
            m_valor = ""
        End If

        ImprimeValorB = m_valor
        Imprime(f_coluna_i, f_linha, ImprimeValorB, f_local)

    End Function

    ''' <summary>
    ''' Scans right to left: the first non-digit becomes the decimal point and every earlier
    ''' non-digit is removed, so "1.234,56" and "1,234.56" both give 1234.56. A lone thousands mark
    ''' is read as a decimal point, so "1.234" gives 1.234. Empty text gives 0.
    ''' </summary>
    Public Function fValidaValor(ByVal pValor As String) As Decimal
        Dim wPonto As Boolean = False
        Dim i As Short
        Dim wOposto As Boolean = False

        If pValor <> "" Then
            If Mid(pValor, 1, 1) = "-" Then
                wOposto = True
                ' The sign is put back at the end, so it is not taken for the decimal point.
                pValor = Mid(pValor, 2)
            End If
            For i = Len(pValor) To 1 Step -1
                If Not IsNumeric(Mid(pValor, i, 1)) Then
                    If wPonto = False Then
                        Mid(pValor, i, 1) = "."
                        wPonto = True
                    Else
                        ' The removal shifts the string left and adds a leading space, so
                        ' positions below i keep their places; Trim drops the added spaces before
                        ' Val.
                        pValor = " " & Mid(pValor, 1, i - 1) & Mid(pValor, i + 1, Len(pValor) - i)
                    End If
                End If
            Next
        End If

        fValidaValor = CDec(Val(Trim(pValor)))

        If wOposto = True Then
            fValidaValor = -fValidaValor
        End If

    End Function

    ''' <summary>
    ''' Fixed layout with one decimal place: the second-to-last character becomes ".". For trimmed
    ''' lengths 7, 8 and 9, a thousands mark at position 2, 3 or 4 is dropped by shifting the
    ''' leading digits right. For example, "12.345,6" becomes "12.345.6", then " 12345.6", giving
    ''' 12345.6. Leading spaces would misplace these positions.
    ''' </summary>
    Public Function fValidaValor1(ByVal valor_x As String) As Decimal
        If valor_x <> "" Then
            Mid(valor_x, Len(Trim(valor_x)) - 1, 1) = "."
        End If
        If Len(Trim(valor_x)) = 7 Then
            Mid(valor_x, 1, 2) = " " & Mid(valor_x, 1, 1)
        ElseIf Len(Trim(valor_x)) = 8 Then
            Mid(valor_x, 1, 3) = " " & Mid(valor_x, 1, 2)
        ElseIf Len(Trim(valor_x)) = 9 Then
            Mid(valor_x, 1, 4) = " " & Mid(valor_x, 1, 3)
        End If
        fValidaValor1 = CDec(Val(Trim(valor_x)))
    End Function

    ''' <summary>
    ''' Same scheme with two decimals: the separator is third from the end, and thousands marks are
    ''' dropped for lengths 8-10. For example, "1.234,56" gives 1234.56.
    ''' </summary>
    Public Function fValidaValor2(ByVal valor_x As String) As Decimal
        If valor_x <> "" Then
            Mid(valor_x, Len(Trim(valor_x)) - 2, 1) = "."
        End If
        If Len(Trim(valor_x)) = 8 Then
            Mid(valor_x, 1, 2) = " " & Mid(valor_x, 1, 1)
        ElseIf Len(Trim(valor_x)) = 9 Then
            Mid(valor_x, 1, 3) = " " & Mid(valor_x, 1, 2)
        ElseIf Len(Trim(valor_x)) = 10 Then
            Mid(valor_x, 1, 4) = " " & Mid(valor_x, 1, 3)
        End If
        fValidaValor2 = CDec(Val(Trim(valor_x)))
    End Function

    ''' <summary>
    ''' Same scheme with four decimals: the separator is fifth from the end, and thousands marks are
    ''' dropped for lengths 10-12. For example, "1.234,5678" gives 1234.5678.
    ''' </summary>
    Public Function fValidaValor4(ByVal valor_x As String) As Decimal
        If valor_x <> "" Then
            Mid(valor_x, Len(Trim(valor_x)) - 4, 1) = "."
        End If
        If Len(Trim(valor_x)) = 10 Then
            Mid(valor_x, 1, 2) = " " & Mid(valor_x, 1, 1)
        ElseIf Len(Trim(valor_x)) = 11 Then
            Mid(valor_x, 1, 3) = " " & Mid(valor_x, 1, 2)
        ElseIf Len(Trim(valor_x)) = 12 Then
            Mid(valor_x, 1, 4) = " " & Mid(valor_x, 1, 3)
        End If
        fValidaValor4 = CDec(Val(Trim(valor_x)))
    End Function


    ''' <summary>
    ''' Only 8-character input is masked, as NN.NNN-NNN; any other length is returned as given, and
    ''' the ByRef argument is not changed.
    ''' </summary>
    Public Function fMascaraCEP(ByRef pCEP As String) As String

        If Len(Trim(pCEP)) = 8 Then
            fMascaraCEP = Mid(pCEP, 1, 2) & "." & Mid(pCEP, 3, 3) & "-" & Mid(pCEP, 6, 3)
        Else
            fMascaraCEP = pCEP
        End If

    End Function

    ''' <summary>
    ''' Only 14-character input is masked, as NN.NNN.NNN/NNNN-NN; any other length is returned
    ''' unchanged.
    ''' </summary>
    Public Function fMascaraCNPJ(ByRef pCNPJ As String) As String

        If Len(Trim(pCNPJ)) = 14 Then
            fMascaraCNPJ = Mid(pCNPJ, 1, 2) & "." & Mid(pCNPJ, 3, 3) & "." & Mid(pCNPJ, 6, 3) _
                           & "/" & Mid(pCNPJ, 9, 4) & "-" & Mid(pCNPJ, 13, 2)
        Else
            fMascaraCNPJ = pCNPJ
        End If

    End Function

    ''' <summary>
    ''' Only 11-character input is masked, as NNN.NNN.NNN-NN; any other length is returned
    ''' unchanged.
    ''' </summary>
    Public Function fMascaraCPF(ByRef pCPF As String) As String

        If Len(Trim(pCPF)) = 11 Then
            fMascaraCPF = Mid(pCPF, 1, 3) & "." & Mid(pCPF, 4, 3) & "." & Mid(pCPF, 7, 3) _
                           & "-" & Mid(pCPF, 10, 2)
        Else
            fMascaraCPF = pCPF
        End If

    End Function

    Public Function fMascaraContaContabil(ByVal nConta As String) As String
        If Len(Trim(nConta)) = 1 Then 'sintetica N1
            fMascaraContaContabil = Mid(nConta, 1, 1)
        ElseIf Len(Trim(nConta)) = 2 Then  'sintetica N2
            fMascaraContaContabil = Mid(nConta, 1, 1) & "." & Mid(nConta, 2, 1)
        ElseIf Len(Trim(nConta)) = 4 Then  'sintetica N3
            fMascaraContaContabil = Mid(nConta, 1, 1) & "." & Mid(nConta, 2, 1) & "." & Mid(nConta, 3, 2)
        ElseIf Len(Trim(nConta)) = 6 Then 'sintetica N4
            fMascaraContaContabil = Mid(nConta, 1, 1) & "." & Mid(nConta, 2, 1) & "." & Mid(nConta, 3, 2) & "." & Mid(nConta, 5, 2)
        ElseIf Len(Trim(nConta)) = 9 Then 'sintetica N5
            fMascaraContaContabil = Mid(nConta, 1, 1) & "." & Mid(nConta, 2, 1) & "." & Mid(nConta, 3, 2) & "." & Mid(nConta, 5, 2) & "." & Mid(nConta, 7, 3)
        Else
            fMascaraContaContabil = nConta
        End If
    End Function

    ''' <summary>
    ''' 7 and 8 digits get only a hyphen; 10 and 11 digits also get a 3-digit prefix in parentheses.
    ''' For example, "1133334444" gives "(113) 333-4444".
    ''' </summary>
    Public Function fMascaraTelefone(ByVal pTelefone As String) As String

        If Len(Trim(pTelefone)) = 7 Then
            fMascaraTelefone = Mid(pTelefone, 1, 3) & "-" & Mid(pTelefone, 4, 4)
        ElseIf Len(Trim(pTelefone)) = 8 Then
            fMascaraTelefone = Mid(pTelefone, 1, 4) & "-" & Mid(pTelefone, 5, 4)
        ElseIf Len(Trim(pTelefone)) = 10 Then
            fMascaraTelefone = "(" & Mid(pTelefone, 1, 3) & ") " & Mid(pTelefone, 4, 3) & "-" & Mid(pTelefone, 7, 4)
        ElseIf Len(Trim(pTelefone)) = 11 Then
            fMascaraTelefone = "(" & Mid(pTelefone, 1, 3) & ") " & Mid(pTelefone, 4, 4) & "-" & Mid(pTelefone, 8, 4)
        Else
            fMascaraTelefone = pTelefone
        End If

    End Function

    Public Function fMascaraData(ByVal pData As String) As String
        Dim i As Integer
        For i = 1 To Len(pData)
            ' Text that already contains "/" is parsed with CDate in the current culture and
            ' reformatted as dd/MM/yyyy.
            If Mid(pData, i, 1) = "/" Then
                fMascaraData = Format(CDate(pData), "dd/MM/yyyy")
                Exit Function
            End If
        Next i

        i = Len(pData)

        ' Digit-only input is read by length: 8 as ddMMyyyy and 7 as dMMyyyy with a 0 added; 6 as
        ' ddMMyy and 5 as dMMyy, with "20" put before the year. Other lengths are returned as
        ' given.
        If i = 8 Then
            fMascaraData = Mid(pData, 1, 2) & "/" & Mid(pData, 3, 2) & "/" & Mid(pData, 5, 4)
        ElseIf i = 7 Then
            fMascaraData = "0" & Mid(pData, 1, 1) & "/" & Mid(pData, 2, 2) & "/" & Mid(pData, 4, 4)
        ElseIf i = 6 Then
            fMascaraData = Mid(pData, 1, 2) & "/" & Mid(pData, 3, 2) & "/" & "20" & Mid(pData, 5, 4)
        ElseIf i = 5 Then
            fMascaraData = "0" & Mid(pData, 1, 1) & "/" & Mid(pData, 2, 2) & "/" & "20" & Mid(pData, 4, 4)
        Else
            fMascaraData = pData
        End If
    End Function

    ''' <summary>
    ''' Reverses fMascaraCEP: a 10-character masked CEP loses the characters at positions 3 and 7.
    ''' </summary>
    Public Function fDesmascaraCEP(ByRef pCEP As String) As String

        If Len(Trim(pCEP)) = 10 Then
            fDesmascaraCEP = Mid(pCEP, 1, 2) & Mid(pCEP, 4, 3) & Mid(pCEP, 8, 3)
        Else
            fDesmascaraCEP = pCEP
        End If

    End Function

    ''' <summary>
    ''' Reverses fMascaraCNPJ by taking the digit groups at their fixed positions in an 18-character
    ''' mask.
    ''' </summary>
    Public Function fDesmascaraCNPJ(ByRef pCNPJ As String) As String

        If Len(Trim(pCNPJ)) = 18 Then
            fDesmascaraCNPJ = Mid(pCNPJ, 1, 2) & Mid(pCNPJ, 4, 3) & Mid(pCNPJ, 8, 3) _
                           & Mid(pCNPJ, 12, 4) & Mid(pCNPJ, 17, 2)
        Else
            fDesmascaraCNPJ = pCNPJ
        End If

    End Function

    ''' <summary>
    ''' Reverses fMascaraCPF by taking the groups at fixed positions in a 14-character mask.
    ''' </summary>
    Public Function fDesmascaraCPF(ByRef pCPF As String) As String

        If Len(Trim(pCPF)) = 14 Then
            fDesmascaraCPF = Mid(pCPF, 1, 3) & Mid(pCPF, 5, 3) & Mid(pCPF, 9, 3) _
                           & Mid(pCPF, 13, 2)
        Else
            fDesmascaraCPF = pCPF
        End If

    End Function

    ''' <summary>
    ''' Reverses fMascaraContaContabil: masked lengths 1, 3, 6, 9 and 13 match the levels, and the
    ''' dots are skipped by position.
    ''' </summary>
    Public Function fDesmascaraContaContabil(ByVal nConta As String) As String
        If Len(Trim(nConta)) = 1 Then
            fDesmascaraContaContabil = Mid(nConta, 1, 1)
        ElseIf Len(Trim(nConta)) = 3 Then 'sintetica N2
            fDesmascaraContaContabil = Mid(nConta, 1, 1) & Mid(nConta, 3, 1)
        ElseIf Len(Trim(nConta)) = 6 Then  'Sintetica N3
            fDesmascaraContaContabil = Mid(nConta, 1, 1) & Mid(nConta, 3, 1) & Mid(nConta, 5, 2)
        ElseIf Len(Trim(nConta)) = 9 Then 'sintetica N4
            fDesmascaraContaContabil = Mid(nConta, 1, 1) & Mid(nConta, 3, 1) & Mid(nConta, 5, 2) & Mid(nConta, 8, 2)
        ElseIf Len(Trim(nConta)) = 13 Then 'sintetica N5
            fDesmascaraContaContabil = Mid(nConta, 1, 1) & Mid(nConta, 3, 1) & Mid(nConta, 5, 2) & Mid(nConta, 8, 2) & Mid(nConta, 11, 3)
        Else
            fDesmascaraContaContabil = nConta
        End If
    End Function

    Public Function fDesmascaraTelefone(ByVal pTelefone As String) As String
        Dim i As Short
        Dim wCaractere As Boolean = False

        ' Text made only of digits, including empty text, is returned as given; otherwise the
        ' masked length picks which positions hold digits.
        For i = 1 To pTelefone.Length
            If Not IsNumeric(Mid(pTelefone, i, 1)) Then
                wCaractere = True
                Exit For
            End If
        Next i

        If Not wCaractere Then
            fDesmascaraTelefone = pTelefone
        ElseIf Len(Trim(pTelefone)) = 8 Then
            fDesmascaraTelefone = Mid(pTelefone, 1, 3) & Mid(pTelefone, 5, 4)
        ElseIf Len(Trim(pTelefone)) = 9 Then
            fDesmascaraTelefone = Mid(pTelefone, 1, 4) & Mid(pTelefone, 6, 4)
        ElseIf Len(Trim(pTelefone)) = 14 Then
            fDesmascaraTelefone = Mid(pTelefone, 2, 3) & Mid(pTelefone, 7, 3) & Mid(pTelefone, 11, 4)
        ElseIf Len(Trim(pTelefone)) = 15 Then
            fDesmascaraTelefone = Mid(pTelefone, 2, 3) & Mid(pTelefone, 7, 4) & Mid(pTelefone, 12, 4)
        Else
            fDesmascaraTelefone = pTelefone
        End If

    End Function

    ''' <summary>
    ''' Any 10-character text loses its 3rd and 6th characters, whatever separator they hold.
    ''' </summary>
    Public Function fDesmascaraData(ByVal pData As String) As String

        If Len(pData) = 10 Then
            fDesmascaraData = Mid(pData, 1, 2) & Mid(pData, 4, 2) & Mid(pData, 7, 4)
        Else
            fDesmascaraData = pData
        End If

    End Function

    ''' <summary>
    ''' True only when the ECF key in c:\sgp.ini holds exactly "SIM", in uppercase. A missing file
    ''' or key and any error all lead to False.
    ''' </summary>
    Public Function fEcfInstalada() As Boolean

        Dim rEcfInstalada As String
        Dim rInifile As String
        Dim rInisection As String
        Dim rInikey As String

        fEcfInstalada = False

        On Error GoTo ERRO

        rInisection = "CUPOM FISCAL"
        rInikey = "ECF Instalada"
        rInifile = "c:\sgp.ini"
        rEcfInstalada = ReadINI(rInisection, rInikey, rInifile)
        If rEcfInstalada = "SIM" Then
            fEcfInstalada = True
            Exit Function
        End If
        Exit Function

ERRO:

    End Function

    ''' <summary>
    ''' The value text is returned unchanged and passed to Imprime at the starting column.
    ''' </summary>
    Public Function ImprimeValor(ByVal f_valor As String, _
                          ByVal f_coluna_i As Decimal, _
                          ByVal f_coluna_f As Decimal, _
                          ByVal f_linha As Decimal, _
                          ByVal f_local As Short) As String

        Dim m_valor As String

        m_valor = f_valor
        ImprimeValor = m_valor
        Imprime(f_coluna_i, f_linha, ImprimeValor, f_local)

    End Function

    Public Function ImprimeTexto(ByVal f_string As String, _
                                 ByVal f_coluna_i As Decimal, _
                                 ByVal f_coluna_f As Decimal, _
                                 ByVal f_linha As Decimal, _
                                 ByVal f_local As Short) As String

        Dim i As Short
        Dim w_string As String

        w_string = ""
        ' The columns are narrowed by 0.08 on each side, but only the starting column reaches
        ' Imprime.
        f_coluna_i = CDec(f_coluna_i + 0.08)
        f_coluna_f = CDec(f_coluna_f - 0.08)

        ' The prefix grows one character at a time until it equals the whole string, so non-blank
        ' text comes back complete; text that is empty or only spaces gives "".
        Do While True
            If Trim(f_string) = "" Then
                Exit Do
            End If
            i = CShort(i + 1)
            w_string = Mid(f_string, 1, i)
            If Len(f_string) = i Then
                Exit Do
            End If
        Loop

        Imprime(f_coluna_i, f_linha, w_string, f_local)

        ImprimeTexto = w_string

    End Function


    ''' <summary>
    ''' Writes the message into a [DADOS DO EMAIL] INI file, runs the sender program and waits for
    ''' it to exit, then deletes the file. Each value becomes one key=value line, so multi-line text
    ''' would not read back as one value. The result is True whenever no error is raised; the
    ''' program's outcome is not checked.
    ''' </summary>
    Public Function EnviaEmail(ByVal pRemetente As String, ByVal pDestinatario As String, _
               ByVal pTitulo As String, ByVal pMensagem As String, ByVal pArquivoAnexo As String) As Boolean

        EnviaEmail = False

        Dim xArquivo As String = "C:\EnviaEmail.Ini"

        If gArqTxt.FileExists(xArquivo) Then
            gArqTxt.DeleteFile(xArquivo, True)
        End If
        ' This reuses the gArquivoTMP field that BioCriaImprime also assigns.
        gArquivoTMP = gArqTxt.CreateTextFile(xArquivo, True, False)

        gArquivoTMP.WriteLine("[DADOS DO EMAIL]")
        gArquivoTMP.WriteLine("Remetente=" & pRemetente)
        gArquivoTMP.WriteLine("Destinatario=" & pDestinatario)
        gArquivoTMP.WriteLine("Titulo=" & pTitulo)
        gArquivoTMP.WriteLine("Mensagem=" & pMensagem)
        gArquivoTMP.WriteLine("Arquivo Anexo=" & pArquivoAnexo)

        gArquivoTMP.Close()

        ' Wait = True blocks the calling thread until the external program ends.
        Shell("C:\VB5\cEmail\cEmail.exe", AppWinStyle.NormalFocus, True)

        gArqTxt.DeleteFile(xArquivo, True)

        EnviaEmail = True

    End Function


    ''' <summary>
    ''' Unlike centerform, this centers the form whatever its window state, setting Left before Top.
    ''' </summary>
    Public Sub CentraForm(ByRef unForm As System.Windows.Forms.Form)

        unForm.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(unForm.Width)) / 2)
        unForm.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(unForm.Height)) / 2)

    End Sub

    ''' <summary>
    ''' Reads four keys from c:\CheqPosto.ini into the gDrive, gIP, gDiretorioData and
    ''' gNomeBancoDados globals, then makes gDrive and gDiretorioData the current drive and
    ''' directory. Relative file names used later, such as the spool files and the ECF log, resolve
    ''' there. Any failure is shown in a message box.
    ''' </summary>
    Public Function ChamaDrive() As String

        Dim rSecao As String
        Dim rChave As String
        Dim rArqIni As String

        Try
            rSecao = "LOCAL"
            rChave = "Drive"
            rArqIni = "c:\CheqPosto.ini"

            gDrive = ReadINI(rSecao, rChave, rArqIni)

            rSecao = "LOCAL"
            rChave = "IP do BD"
            rArqIni = "c:\CheqPosto.ini"

            gIP = ReadINI(rSecao, rChave, rArqIni)

            rSecao = "LOCAL"
            rChave = "Diretorio BD"
            rArqIni = "c:\CheqPosto.ini"

            gDiretorioData = ReadINI(rSecao, rChave, rArqIni)

            rSecao = "LOCAL"
            rChave = "Nome do Banco de Dados"
            rArqIni = "c:\CheqPosto.ini"

            gNomeBancoDados = ReadINI(rSecao, rChave, rArqIni)

            ChDrive(gDrive)
            ChDir(gDiretorioData)
        Catch ex As Exception
            ' VB fills the Err object when an exception is caught, so Err.Description carries the
            ' caught exception's message.
            System.Windows.Forms.MessageBox.Show(Err.Description, "Erro: ChamaDrive", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Spells a value in Portuguese words in units of reais and centavos. Option Strict Off lets
    ''' the Mid results be compared with numbers and used directly as array indexes.
    ''' </summary>
    Public Function FazExtenso(ByVal valor_x As Decimal) As String

        Dim unidade(9), dezAteDezenove(9), dezena(9), centena(9) As String
        Dim extenso As String
        Dim valor_c As String

        extenso = ""
        unidade(1) = "Um "
        unidade(2) = "Dois "
        unidade(3) = "Três "
        unidade(4) = "Quatro "
        unidade(5) = "Cinco "
        unidade(6) = "Seis "
        unidade(7) = "Sete "
        unidade(8) = "Oito "
        unidade(9) = "Nove "
        ' dezAteDezenove is indexed by the units digit of 10-19, dezena by the tens digit 2-9 and
        ' centena by the hundreds digit.
        dezAteDezenove(0) = "Dez "
        dezAteDezenove(1) = "Onze "
        dezAteDezenove(2) = "Doze "
        dezAteDezenove(3) = "Treze "
        dezAteDezenove(4) = "Quatrorze "
        dezAteDezenove(5) = "Quinze "
        dezAteDezenove(6) = "Dezesseis "
        dezAteDezenove(7) = "Dezesete "
        dezAteDezenove(8) = "Dezoito "
        dezAteDezenove(9) = "Dezenove "
        dezena(2) = "Vinte "
        dezena(3) = "Trinta "
        dezena(4) = "Quarenta "
        dezena(5) = "Cinquenta "
        dezena(6) = "Sessenta "
        dezena(7) = "Setenta "
        dezena(8) = "Oitenta "
        dezena(9) = "Noventa "
        centena(1) = "Cento "
        centena(2) = "Duzentos "
        centena(3) = "Trezentos "
        centena(4) = "Quatrocentos "
        centena(5) = "Quinhentos "
        centena(6) = "Seiscentos "
        centena(7) = "Setecentos "
        centena(8) = "Oitocentos "
        centena(9) = "Novecentos "

        valor_c = ""
        ' The value becomes 13 characters: positions 5-7 are the thousands group, 8-10 the units
        ' group, 11 the separator and 12-13 the cents. Digits in positions 1-4 are not spelled,
        ' but they still count in the Real/Reais test.
        valor_c = VB6.Format(valor_x, "0000000000.00")

        If Mid(valor_c, 5, 1) > 0 Then
            ' Exactly 100 thousand is spelled "Cem Mil"; otherwise the hundreds word is followed
            ' by "e " or, when the tens and units are zero, by "Mil ".
            If Mid(valor_c, 5, 3) = 100 Then
                extenso = extenso & "Cem Mil "
            Else
                extenso = extenso & centena(Mid(valor_c, 5, 1))
                If Mid(valor_c, 6, 2) > 0 Then
                    extenso = extenso & "e "
                Else
                    extenso = extenso & "Mil "
                End If
            End If
        End If
        If Mid(valor_c, 6, 1) = 1 Then
            extenso = extenso & dezAteDezenove(Mid(valor_c, 7, 1)) & "Mil "
        End If
        If Mid(valor_c, 6, 1) > 1 Then
            extenso = extenso & dezena(Mid(valor_c, 6, 1))
            If Mid(valor_c, 7, 1) > 0 Then
                extenso = extenso & "e "
            Else
                extenso = extenso & "Mil "
            End If
        End If
        If Mid(valor_c, 7, 1) > 0 And Mid(valor_c, 6, 1) <> 1 Then
            extenso = extenso & unidade(Mid(valor_c, 7, 1)) & "Mil "
        End If
        ' The "e " between the thousands and units groups appears only when both groups are
        ' non-zero.
        If Mid(valor_c, 5, 3) > 0 And Mid(valor_c, 8, 3) > 0 Then
            extenso = extenso & "e "
        End If
        If Mid(valor_c, 8, 1) > 0 Then
            If Mid(valor_c, 8, 3) = 100 Then
                extenso = extenso & "Cem "
            Else
                extenso = extenso & centena(Mid(valor_c, 8, 1))
                If Mid(valor_c, 9, 2) > 0 Then
                    extenso = extenso & "e "
                End If
            End If
        End If
        If Mid(valor_c, 9, 1) = 1 Then
            extenso = extenso & dezAteDezenove(Mid(valor_c, 10, 1))
        End If

        If Mid(valor_c, 9, 1) > 1 Then
            extenso = extenso & dezena(Mid(valor_c, 9, 1))
            If Mid(valor_c, 10, 1) > 0 Then
                extenso = extenso & "e "
            End If
        End If
        If Mid(valor_c, 10, 1) > 0 And Mid(valor_c, 9, 1) <> 1 Then
            extenso = extenso & unidade(Mid(valor_c, 10, 1))
        End If

        ' Singular "Real" applies only when the whole integer part equals 1.
        If Mid(valor_c, 1, 10) = 1 Then
            extenso = extenso & "Real "
        ElseIf Mid(valor_c, 1, 10) > 1 Then
            extenso = extenso & "Reais "
        End If
        If Mid(valor_c, 12, 2) > 0 Then
            extenso = extenso & "e "
        End If
        If Mid(valor_c, 12, 1) = 1 Then
            extenso = extenso & dezAteDezenove(Mid(valor_c, 13, 1))
        End If
        If Mid(valor_c, 12, 1) > 1 Then
            extenso = extenso & dezena(Mid(valor_c, 12, 1))
            If Mid(valor_c, 13, 1) > 0 Then
                extenso = extenso & "e "
            End If
        End If
        If Mid(valor_c, 13, 1) > 0 And Mid(valor_c, 12, 1) <> 1 Then
            extenso = extenso & unidade(Mid(valor_c, 13, 1))
        End If

        If Mid(valor_c, 12, 2) = 1 Then
            extenso = extenso & "Centavo "
        ElseIf Mid(valor_c, 12, 2) > 1 Then
            extenso = extenso & "Centavos "
        End If
        ' Every word carries a trailing space, so the character after the trimmed length is that
        ' space, and it becomes the final period. For example, 1234,56 gives "Um Mil e Duzentos e
        ' Trinta e Quatro Reais e Cinquenta e Seis Centavos."
        Mid(extenso, Len(Trim(extenso)) + 1, 1) = "."

        FazExtenso = extenso
    End Function

    ''' <summary>
    ''' Month names are padded with spaces to nine characters, the length of "Fevereiro", so they
    ''' fill a fixed-width field. CDate parses the text in the current culture.
    ''' </summary>
    Public Sub FazExtensoMes(ByVal data_x As String, ByRef mes_x As String)
        Select Case DateAndTime.Month(CDate(data_x))
            Case 1
                mes_x = "Janeiro  "
            Case 2
                mes_x = "Fevereiro"
            Case 3
                mes_x = "Março    "
            Case 4
                mes_x = "Abril    "
            Case 5
                mes_x = "Maio     "
            Case 6
                mes_x = "Junho    "
            Case 7
                mes_x = "Julho    "
            Case 8
                mes_x = "Agosto   "
            Case 9
                mes_x = "Setembro "
            Case 10
                mes_x = "Outubro  "
            Case 11
                mes_x = "Novembro "
            Case 12
                mes_x = "Dezembro "
        End Select
    End Sub

    ''' <summary>
    ''' Returns the same delimited mm/dd/yyyy literal that sqlData appends, but as a value. When
    ''' neither database flag is set the result is "".
    ''' </summary>
    Public Function preparaData(ByVal xData As Date) As String
        Dim retorno As String = ""
        'Tratativa de datas para Access
        If bdAccess Then
            retorno = "#" & VB6.Format(xData, "mm/dd/yyyy") & "#"
            'Tratativa de datas para SqlServer e Oracle
        ElseIf bdSqlServer Then
            retorno = "'" & VB6.Format(xData, "mm/dd/yyyy") & "'"
        End If
        'Retorno da função
        preparaData = retorno

    End Function

    ''' <summary>
    ''' Returns the pNumero-th field (counting from 1) of g_string, ending at its "|@|". For
    ''' "NOME|@|=|@|ABC|@|", asking for 2 finds the first separator at 5, starts the next field at 8
    ''' and returns "=". A missing field or text after the last separator gives "".
    ''' </summary>
    Public Function RetiraGString(ByVal pNumero As Short) As String
        Dim mInicio, mFim, mNumero As Short
        Dim mString As String = ""

        mInicio = 1
        mNumero = 1
        If Len(g_string) > 0 Then
            While mFim <= Len(g_string)
                mFim = CShort(mFim + 1)
                If Mid(g_string, mFim, 3) = "|@|" Then
                    If mNumero = pNumero Then
                        mString = Mid(g_string, mInicio, CShort(mFim - mInicio))
                        Exit While
                    Else
                        ' Steps past the remaining two characters of the separator so the next
                        ' field starts right after it.
                        mFim = CShort(mFim + 2)
                        mNumero = CShort(mNumero + 1)
                        mInicio = CShort(mFim + 1)
                    End If
                End If
            End While
        End If
        RetiraGString = mString

    End Function

    ''' <summary>
    ''' True for a single character or when the second character is "." — exactly the shape
    ''' fMascaraContaContabil gives every level. Empty text gives False.
    ''' </summary>
    Public Function ContaMascarada(ByVal mConta As String) As Boolean
        ContaMascarada = False
        If Len(mConta) = 1 Then
            ContaMascarada = True
        ElseIf Len(mConta) > 1 Then
            If Mid(mConta, 2, 1) = "." Then
                ContaMascarada = True
            End If
        End If
    End Function

    Public Sub CriaLogCupom(ByRef xTipoLog As String)
        Dim xArquivoLog As String
        Dim xArquivoTxt As TextStream

        On Error GoTo ERRO

        ' One log file per day, named ECF_dd_mm_yyyy.LOG in the current directory, where VB6
        ' Format reads a standalone "mm" as the month.
        xArquivoLog = "ECF_" & VB6.Format(Today, "dd") & "_" & VB6.Format(Today, "mm") & "_" & VB6.Format(Today, "yyyy") & ".LOG"
        ' An existing file is opened for appending, so each call adds one line to that day's log.
        If gArqTxt.FileExists(xArquivoLog) Then
            xArquivoTxt = gArqTxt.OpenTextFile(xArquivoLog, Scripting.IOMode.ForAppending)
        Else
            xArquivoTxt = gArqTxt.CreateTextFile(xArquivoLog, True)
        End If
        xArquivoTxt.WriteLine(xTipoLog)
        xArquivoTxt.Close()
        xArquivoTxt = Nothing
        Exit Sub
' On any error, two message boxes appear: the error text, then the entry that could not be
' written.
ERRO:
        MsgBox(ErrorToString())
        MsgBox("Erro ao criar LOG ECF: " & xTipoLog, vbCritical, "Erro: CriaLogCupom")
    End Sub

    Public Sub DisableCtrlAltDel(ByRef bdisabled As Boolean)

        ' CInt turns True into -1 and False into 0, and that is the uParam value passed; the API's
        ' return value is discarded.
        SystemParametersInfo(97, CInt(bdisabled), "1", 0)

    End Sub

End Module
