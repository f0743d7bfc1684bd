Imports System.Threading

''' <summary>
''' The program started as it starts itself (frm_cadastro and its Load) on a UI thread of its own,
''' and the screens driven there. The message boxes that a screen shows are answered from
''' Respostas (Cancel when it is empty) and their captions kept in Caixas.
''' </summary>
Public Module Telas

    Public ReadOnly Caixas As New List(Of String)
    Public ReadOnly Respostas As New Queue(Of DialogResult)
    Public ReadOnly Falhas As New List(Of Exception)

    ' The main window is never closed: closing it ends the program, and the test run with it.
    Friend Principal As frm_cadastro
    Private ReadOnly mPronto As New ManualResetEvent(False)

    ''' <summary>
    ''' The program on a new database: started the first time, connected anew after that.
    ''' </summary>
    Public Sub Inicia()
        If Principal Is Nothing Then
            Ambiente.Prepara()
            If IO.File.Exists(Ambiente.Pedido) Then IO.File.Delete(Ambiente.Pedido)
            Dim xTela As New Thread(AddressOf Executa) With {.IsBackground = True}
            xTela.SetApartmentState(ApartmentState.STA)
            xTela.Start()
            mPronto.WaitOne()
        Else
            NaTela(Sub() Conectar.FechaConexao())
            Ambiente.Prepara()
            NaTela(Sub() Conectar.AbreConexao())
        End If
        Caixas.Clear()
        Respostas.Clear()
        Falhas.Clear()
    End Sub

    Private Sub Executa()
        AddHandler Application.ThreadException, Sub(s, e) Falhas.Add(e.Exception)
        Principal = New frm_cadastro
        AddHandler Principal.Shown, Sub() mPronto.Set()
        Dim xRelogio As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler xRelogio.Tick, AddressOf Responde
        xRelogio.Start()
        Application.Run(Principal)
    End Sub

    ''' <summary>
    ''' Runs pAcao on the program's UI thread; a failure in it, or in a window it opened, fails here.
    ''' </summary>
    Public Sub NaTela(ByVal pAcao As Action)
        Principal.Invoke(pAcao)
        If Falhas.Count > 0 Then
            Dim xFalha As Exception = Falhas(0)
            Falhas.Clear()
            Throw New Exception("Falha na tela", xFalha)
        End If
    End Sub

    ''' <summary>
    ''' When a window of type pTipo opens (call it on the UI thread, before what opens it), pAcao
    ''' runs on it once. Each call has a timer of its own, so a dialog opened inside another one's
    ''' action is reached too. A failure in pAcao closes the window and fails NaTela. Disposing
    ''' the timer returned stops the wait for a window that should not open.
    ''' </summary>
    Public Function AoAbrir(ByVal pTipo As String, ByVal pAcao As Action(Of Form)) As IDisposable
        Dim xRelogio As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler xRelogio.Tick,
            Sub()
                For Each xForm As Form In Application.OpenForms
                    If xForm.Visible AndAlso xForm.GetType().Name = pTipo Then
                        xRelogio.Dispose()
                        Try
                            pAcao(xForm)
                        Catch xErro As Exception
                            Falhas.Add(xErro)
                            xForm.Close()
                        End Try
                        Exit For
                    End If
                Next
            End Sub
        xRelogio.Start()
        Return xRelogio
    End Function

    ''' <summary>
    ''' A key typed on pControle, as the control hands it to its KeyPress handlers.
    ''' </summary>
    Public Sub Tecla(ByVal pControle As Control, ByVal pTecla As Char)
        Evento(pControle, "OnKeyPress", New KeyPressEventArgs(pTecla))
    End Sub

    ''' <summary>
    ''' A click of the left button at (pX, pY) on pControle, which takes the focus first, as under
    ''' the mouse.
    ''' </summary>
    Public Sub Clique(ByVal pControle As Control, ByVal pX As Integer, ByVal pY As Integer)
        pControle.Focus()
        Dim xBotao As New MouseEventArgs(MouseButtons.Left, 1, pX, pY, 0)
        Evento(pControle, "OnMouseDown", xBotao)
        Evento(pControle, "OnMouseUp", xBotao)
    End Sub

    ''' <summary>
    ''' The window activated, as a window manager does when it gets the focus (Xvfb has none).
    ''' </summary>
    Public Sub Ativa(ByVal pForm As Form)
        Evento(pForm, "OnActivated", EventArgs.Empty)
    End Sub

    Private Sub Evento(ByVal pControle As Control, ByVal pMetodo As String, ByVal pArgumentos As EventArgs)
        pControle.GetType().GetMethod(pMetodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(pControle, {pArgumentos})
    End Sub

    Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
        For Each xForm As Form In Application.OpenForms
            If xForm.Visible AndAlso xForm.GetType().Name = "MessageBoxForm" Then
                Caixas.Add(xForm.Text)
                xForm.DialogResult = If(Respostas.Count > 0, Respostas.Dequeue(), DialogResult.Cancel)
                Exit For
            End If
        Next
    End Sub

End Module
