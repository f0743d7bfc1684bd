Partial Class converteChequeBaixado
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnConverte As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnConverteChequeDevolvido As System.Windows.Forms.Button
    Friend WithEvents txtQtd As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnConverte = New System.Windows.Forms.Button
        Me.btnConverteChequeDevolvido = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtQtd = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnConverte
        '
        Me.btnConverte.Location = New System.Drawing.Point(104, 80)
        Me.btnConverte.Name = "btnConverte"
        Me.btnConverte.Size = New System.Drawing.Size(208, 32)
        Me.btnConverte.TabIndex = 0
        Me.btnConverte.Text = "&Converte Cheque Baixado"
        '
        'btnConverteChequeDevolvido
        '
        Me.btnConverteChequeDevolvido.Location = New System.Drawing.Point(104, 120)
        Me.btnConverteChequeDevolvido.Name = "btnConverteChequeDevolvido"
        Me.btnConverteChequeDevolvido.Size = New System.Drawing.Size(208, 32)
        Me.btnConverteChequeDevolvido.TabIndex = 1
        Me.btnConverteChequeDevolvido.Text = "&Converte Cheque Devolvido"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Quantidade Mínima de Cheques"
        '
        'txtQtd
        '
        Me.txtQtd.Location = New System.Drawing.Point(208, 32)
        Me.txtQtd.Name = "txtQtd"
        Me.txtQtd.Size = New System.Drawing.Size(40, 20)
        Me.txtQtd.TabIndex = 3
        Me.txtQtd.Text = ""
        '
        'converteChequeBaixado
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 266)
        Me.Controls.Add(Me.txtQtd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnConverteChequeDevolvido)
        Me.Controls.Add(Me.btnConverte)
        Me.Name = "converteChequeBaixado"
        Me.Text = "Converte Cheque_Baixado para cliente"
        Me.ResumeLayout(False)

    End Sub

End Class
