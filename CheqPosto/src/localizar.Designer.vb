Partial Friend Class localizar
	Inherits System.Windows.Forms.Form
	
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmd_cancelar As System.Windows.Forms.Button
	Public WithEvents chk_diferenciar As System.Windows.Forms.CheckBox
	Public WithEvents txt_localizar As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	'Do not modify the procedure below.  Code may be modified using the Windows Form Designer.
	'Do not modify it with the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(localizar))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_cancelar = New System.Windows.Forms.Button
        Me.chk_diferenciar = New System.Windows.Forms.CheckBox
        Me.txt_localizar = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmd_cancelar
        '
        Me.cmd_cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_cancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_cancelar.Location = New System.Drawing.Point(256, 20)
        Me.cmd_cancelar.Name = "cmd_cancelar"
        Me.cmd_cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_cancelar.Size = New System.Drawing.Size(89, 25)
        Me.cmd_cancelar.TabIndex = 3
        Me.cmd_cancelar.Text = "&Cancelar"
        '
        'chk_diferenciar
        '
        Me.chk_diferenciar.BackColor = System.Drawing.SystemColors.Control
        Me.chk_diferenciar.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_diferenciar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_diferenciar.Location = New System.Drawing.Point(8, 56)
        Me.chk_diferenciar.Name = "chk_diferenciar"
        Me.chk_diferenciar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_diferenciar.Size = New System.Drawing.Size(197, 13)
        Me.chk_diferenciar.TabIndex = 2
        Me.chk_diferenciar.Text = "&Diferenciar Maiúsculo/Minúsculo"
        '
        'txt_localizar
        '
        Me.txt_localizar.AcceptsReturn = True
        Me.txt_localizar.AutoSize = False
        Me.txt_localizar.BackColor = System.Drawing.SystemColors.Window
        Me.txt_localizar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_localizar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_localizar.Location = New System.Drawing.Point(8, 24)
        Me.txt_localizar.MaxLength = 0
        Me.txt_localizar.Name = "txt_localizar"
        Me.txt_localizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_localizar.Size = New System.Drawing.Size(241, 19)
        Me.txt_localizar.TabIndex = 1
        Me.txt_localizar.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Localizar por:"
        '
        'localizar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmd_cancelar
        Me.ClientSize = New System.Drawing.Size(352, 75)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmd_cancelar, Me.chk_diferenciar, Me.txt_localizar, Me.Label1})
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "localizar"
        Me.Text = "Localizar"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
