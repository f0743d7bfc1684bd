Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Namespace DataGridCombobox
Public Class NoKeyUpCombo
    Inherits ComboBox
    Private Const WM_KEYUP As Integer = &H101
    Private _AutoComplete As Boolean = True

    ''' <summary>
    ''' Every WM_KEYUP message is dropped here, so the base ComboBox never handles key-up; all other
    ''' messages pass through.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef theMessage As Message)
        If theMessage.Msg = WM_KEYUP Then
        Else
            MyBase.WndProc(theMessage)
        End If
    End Sub
    ''' <summary>
    ''' Delete and Backspace switch auto-completion off for the next text change, so erased
    ''' characters are not completed back; any other key switches it on again.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        _AutoComplete = Not (e.KeyCode = Keys.Delete) And _
                        Not (e.KeyCode = Keys.Back)
        MyBase.OnKeyDown(e)
    End Sub
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        If _AutoComplete Then
            Dim tmpText As String = Me.Text
            Dim index As Integer = Me.FindString(tmpText)
            If index >= 0 Then
                ' The flag is cleared while SelectedIndex changes, because that change raises
                ' OnTextChanged again and would re-enter this completion.
                _AutoComplete = False
                Me.SelectedIndex = index
                _AutoComplete = True
                ' Selects from the end of the typed text onward, so typing "ab" against item
                ' "abcd" leaves "cd" highlighted.
                Me.Select(tmpText.Length, Me.Text.Length)
            End If
        End If
        MyBase.OnTextChanged(e)
    End Sub
End Class
End Namespace
