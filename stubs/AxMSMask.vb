' Stand-in for AxMSMask.AxMaskEdBox, the ActiveX masked edit box (MSMASK32.OCX) that Windows gave
' the program: a WinForms masked text box with the members the program calls. CtlText and
' defaultText are the text shown, prompt characters and literals included ("__:__" when empty),
' read from the mask itself (Mono's Mask resets TextMaskFormat);
' KeyPressEvent hands the key as keyAscii, and a keyAscii set to 0 drops the key.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Namespace Global.AxMSMask

    Public Class MaskEdBoxEvents_KeyPressEvent
        Public keyAscii As Short

        Public Sub New(ByVal pKeyAscii As Short)
            keyAscii = pKeyAscii
        End Sub
    End Class

    Public Delegate Sub MaskEdBoxEvents_KeyPressEventHandler(ByVal sender As Object, ByVal e As MaskEdBoxEvents_KeyPressEvent)

    Public Class AxMaskEdBox
        Inherits MaskedTextBox

        Public Event KeyPressEvent As MaskEdBoxEvents_KeyPressEventHandler

        Public Sub New()
            PromptChar = "_"c
            TextMaskFormat = MaskFormat.IncludePromptAndLiterals
        End Sub

        Public Property CtlText() As String
            Get
                Return MaskedTextProvider.ToString(True, True)
            End Get
            Set(ByVal Value As String)
                Text = Value
            End Set
        End Property

        Public Property defaultText() As String
            Get
                Return MaskedTextProvider.ToString(True, True)
            End Get
            Set(ByVal Value As String)
                Text = Value
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim xEvento As New MaskEdBoxEvents_KeyPressEvent(CShort(AscW(e.KeyChar)))
            RaiseEvent KeyPressEvent(Me, xEvento)
            If xEvento.keyAscii = 0 Then
                e.Handled = True
                Return
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class

End Namespace
