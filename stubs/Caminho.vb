' Stand-in: the Windows path rule, for the stand-ins of this folder that take a path (Scripting,
' System.Data.OleDb). A leading drive letter is dropped, "\" becomes "/" and each name is matched
' against the disk without regard to case, as Windows does.
Option Strict On
Option Explicit On

Imports System.IO

Namespace Global.Stubs

    Public Module Caminho

        Public Function Converte(ByVal pCaminho As String) As String
            Dim xCaminho As String = pCaminho.Replace("\"c, "/"c)
            If xCaminho.Length >= 2 AndAlso xCaminho.Chars(1) = ":"c AndAlso Char.IsLetter(xCaminho.Chars(0)) Then
                xCaminho = xCaminho.Substring(2)
            End If

            Dim xAtual As String = If(xCaminho.StartsWith("/"), "/", Directory.GetCurrentDirectory())
            Dim xPartes As String() = xCaminho.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim xEncontrado As Boolean = True
            For Each xParte As String In xPartes
                Dim xProximo As String = Path.Combine(xAtual, xParte)
                If xEncontrado AndAlso Not File.Exists(xProximo) AndAlso Not Directory.Exists(xProximo) Then
                    xEncontrado = False
                    If Directory.Exists(xAtual) Then
                        For Each xNome As String In Directory.GetFileSystemEntries(xAtual)
                            If String.Equals(Path.GetFileName(xNome), xParte, StringComparison.OrdinalIgnoreCase) Then
                                xProximo = xNome
                                xEncontrado = True
                                Exit For
                            End If
                        Next
                    End If
                End If
                xAtual = xProximo
            Next
            Return xAtual
        End Function

    End Module

End Namespace
