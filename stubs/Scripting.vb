' Stand-in for the Scripting runtime (scrrun.dll) that Windows gave the program: FileSystemObject and
' TextStream, with only the members the program calls, over System.IO. Paths follow the Windows
' path rule of Caminho.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Text

Namespace Global.Scripting

    Public Enum IOMode
        ForWriting = 2
        ForAppending = 8
    End Enum

    Public Class FileSystemObject

        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return File.Exists(Stubs.Caminho.Converte(FileSpec))
        End Function

        ''' <summary>
        ''' Only the one named file is deleted; the Scripting runtime's DeleteFile also takes
        ''' wildcards in the last path part.
        ''' </summary>
        Public Sub DeleteFile(ByVal FileSpec As String, Optional ByVal Force As Boolean = False)
            Dim xArquivo As String = Stubs.Caminho.Converte(FileSpec)
            If Not File.Exists(xArquivo) Then
                Throw New FileNotFoundException("Arquivo não encontrado.", FileSpec)
            End If
            If Force Then File.SetAttributes(xArquivo, FileAttributes.Normal)
            File.Delete(xArquivo)
        End Sub

        Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True, Optional ByVal Unicode As Boolean = False) As TextStream
            Dim xArquivo As String = Stubs.Caminho.Converte(FileName)
            If Not Overwrite AndAlso File.Exists(xArquivo) Then
                Throw New IOException("O arquivo já existe: " & FileName)
            End If
            Return New TextStream(New StreamWriter(xArquivo, False, Codificacao(Unicode)))
        End Function

        Public Function OpenTextFile(ByVal FileName As String, ByVal IOMode As IOMode) As TextStream
            Dim xArquivo As String = Stubs.Caminho.Converte(FileName)
            If Not File.Exists(xArquivo) Then
                Throw New FileNotFoundException("Arquivo não encontrado.", FileName)
            End If
            Return New TextStream(New StreamWriter(xArquivo, IOMode = IOMode.ForAppending, Codificacao(False)))
        End Function

        ''' <summary>
        ''' Non-Unicode text is always code page 1252 here; the Scripting runtime uses the system
        ''' ANSI code page.
        ''' </summary>
        Private Shared Function Codificacao(ByVal pUnicode As Boolean) As Encoding
            If pUnicode Then Return New UnicodeEncoding()
            Return Encoding.GetEncoding(1252)
        End Function

    End Class

    Public Class FileSystemObjectClass
        Inherits FileSystemObject
    End Class

    Public Class TextStream
        Private ReadOnly mEscrita As TextWriter

        Friend Sub New(ByVal pEscrita As TextWriter)
            mEscrita = pEscrita
        End Sub

        Public Sub WriteLine(Optional ByVal Text As String = "")
            mEscrita.Write(Text & vbCrLf)
        End Sub

        Public Sub Close()
            mEscrita.Close()
        End Sub
    End Class

End Namespace
