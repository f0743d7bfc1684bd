Partial Friend Class frm_cadastro
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents btnEstadoCivil As System.Windows.Forms.Button
    Friend WithEvents btnCliente As System.Windows.Forms.Button
    Friend WithEvents btnTipoTelefone As System.Windows.Forms.Button
    Friend WithEvents btnConsultaCheq As System.Windows.Forms.Button
    Friend WithEvents btnConverteCheque As System.Windows.Forms.Button
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_cadastro))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.btnEstadoCivil = New System.Windows.Forms.Button
        Me.btnCliente = New System.Windows.Forms.Button
        Me.btnTipoTelefone = New System.Windows.Forms.Button
        Me.btnConsultaCheq = New System.Windows.Forms.Button
        Me.btnConverteCheque = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnEstadoCivil
        '
        Me.btnEstadoCivil.Location = New System.Drawing.Point(120, 136)
        Me.btnEstadoCivil.Name = "btnEstadoCivil"
        Me.btnEstadoCivil.Size = New System.Drawing.Size(96, 24)
        Me.btnEstadoCivil.TabIndex = 0
        Me.btnEstadoCivil.Text = "Estado Civil"
        '
        'btnCliente
        '
        Me.btnCliente.Location = New System.Drawing.Point(248, 136)
        Me.btnCliente.Name = "btnCliente"
        Me.btnCliente.Size = New System.Drawing.Size(96, 24)
        Me.btnCliente.TabIndex = 1
        Me.btnCliente.Text = "Cliente"
        '
        'btnTipoTelefone
        '
        Me.btnTipoTelefone.Location = New System.Drawing.Point(120, 168)
        Me.btnTipoTelefone.Name = "btnTipoTelefone"
        Me.btnTipoTelefone.Size = New System.Drawing.Size(96, 24)
        Me.btnTipoTelefone.TabIndex = 2
        Me.btnTipoTelefone.Text = "Tipo Telefone"
        '
        'btnConsultaCheq
        '
        Me.btnConsultaCheq.Location = New System.Drawing.Point(248, 168)
        Me.btnConsultaCheq.Name = "btnConsultaCheq"
        Me.btnConsultaCheq.Size = New System.Drawing.Size(96, 24)
        Me.btnConsultaCheq.TabIndex = 3
        Me.btnConsultaCheq.Text = "Consulta Cheq"
        '
        'btnConverteCheque
        '
        Me.btnConverteCheque.Location = New System.Drawing.Point(128, 64)
        Me.btnConverteCheque.Name = "btnConverteCheque"
        Me.btnConverteCheque.Size = New System.Drawing.Size(96, 24)
        Me.btnConverteCheque.TabIndex = 4
        Me.btnConverteCheque.Text = "Converte Ch."
        Me.btnConverteCheque.Visible = False
        '
        'frm_cadastro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 285)
        Me.Controls.Add(Me.btnConverteCheque)
        Me.Controls.Add(Me.btnConsultaCheq)
        Me.Controls.Add(Me.btnTipoTelefone)
        Me.Controls.Add(Me.btnCliente)
        Me.Controls.Add(Me.btnEstadoCivil)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MinimizeBox = False
        Me.Name = "frm_cadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chamando Cadastro..."
        Me.ResumeLayout(False)

    End Sub
End Class
