Imports System.IO
Imports CheqPostoRN

''' <summary>
''' The program's start: the main window connected to the database of the settings file, and the
''' launching system's request file.
''' </summary>
<Collection("Programa")>
Public Class InicioTest

    <Fact>
    Public Sub InicioConectaAoBancoDaConfiguracao()
        Telas.Inicia()
        Telas.NaTela(Sub()
                         ' After the start, both modules' Access flags are set and the company is
                         ' 1.
                         Assert.True(FuncoesDiversas.bdAccess)
                         Assert.True(sgp_variaveis_globais.bdAccess)
                         Assert.Equal(1S, sgp_variaveis_globais.g_empresa)
                         Dim xEstadoCivil As New cEstadoCivil
                         Assert.True(xEstadoCivil.LocalizarCodigo(6))
                         Assert.Equal("Dados não informados", xEstadoCivil.Nome)
                     End Sub)
        ' Starting showed no message box.
        Assert.Empty(Telas.Caixas)
    End Sub

    ''' <summary>
    ''' The request file names a program: CheqPosto opens it, deletes the request, and ends when
    ''' that program is closed (Escape, through its KeyDown handler).
    ''' </summary>
    <Fact>
    Public Sub PedidoDoSgpAbreOProgramaEFecharEncerra()
        Ambiente.Prepara()
        File.WriteAllText(Ambiente.Pedido, File.ReadAllText(Path.Combine(Ambiente.Raiz, "tests/CheqPosto.Tests/CheqPosto_cadastro.ini")))

        ' The program runs as a separate process under mono, with the Brazilian Portuguese locale
        ' in its environment.
        Dim xInicio As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CheqPosto.exe") & """") With {.UseShellExecute = False}
        xInicio.EnvironmentVariables("LANG") = "pt_BR.UTF-8"
        Using xPrograma As Process = Process.Start(xInicio)
            Try
                Dim xJanela As String = ""
                ' Polls xdotool for a window titled exactly Cadastro de Banco, up to 120 times
                ' with 500 ms between tries, about a minute.
                For i As Integer = 1 To 120
                    xJanela = Xdotool("search --name ""^Cadastro de Banco$""")
                    If xJanela <> "" Then Exit For
                    Threading.Thread.Sleep(500)
                Next
                Assert.NotEqual("", xJanela)
                ' By the time the window shows, the request file has been deleted.
                Assert.False(File.Exists(Ambiente.Pedido))

                ' The search can list several window ids, one per line; only the first gets the
                ' Escape key.
                Xdotool("key --window " & xJanela.Split(ControlChars.Lf)(0) & " Escape")
                Assert.True(xPrograma.WaitForExit(30000))
            Finally
                ' A program still running is killed so it does not outlive the test.
                If Not xPrograma.HasExited Then xPrograma.Kill()
            End Try
        End Using
    End Sub

    Private Function Xdotool(ByVal pArgumentos As String) As String
        Dim xInicio As New ProcessStartInfo("xdotool", pArgumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using xProcesso As Process = Process.Start(xInicio)
            ' Standard output is read to its end before WaitForExit, so a full pipe cannot stall
            ' the child. Trim drops the trailing newline, leaving an empty string when nothing
            ' matched.
            Dim xSaida As String = xProcesso.StandardOutput.ReadToEnd()
            xProcesso.WaitForExit()
            Return xSaida.Trim()
        End Using
    End Function

End Class
