Partial Class frmConfig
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
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmdUpdate As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents txtMaxRowSize As System.Windows.Forms.TextBox
	Friend WithEvents UpdatePassword As System.Windows.Forms.Button
	Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents txtPasswordConfirm As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.txtMaxRowSize = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmdUpdate = New System.Windows.Forms.Button
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.UpdatePassword = New System.Windows.Forms.Button
		Me.txtNewPassword = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtPasswordConfirm = New System.Windows.Forms.TextBox
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'Button1
		'
		Me.Button1.Enabled = False
		Me.Button1.ForeColor = System.Drawing.Color.Black
		Me.Button1.Location = New System.Drawing.Point(208, 104)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(96, 32)
		Me.Button1.TabIndex = 0
		Me.Button1.Text = "Create All Data Tables"
		'
		'Button2
		'
		Me.Button2.Enabled = False
		Me.Button2.ForeColor = System.Drawing.Color.Black
		Me.Button2.Location = New System.Drawing.Point(208, 144)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(96, 48)
		Me.Button2.TabIndex = 1
		Me.Button2.Text = "Delete ALL tables from the Data Base"
		'
		'txtMaxRowSize
		'
		Me.txtMaxRowSize.Location = New System.Drawing.Point(32, 48)
		Me.txtMaxRowSize.Name = "txtMaxRowSize"
		Me.txtMaxRowSize.Size = New System.Drawing.Size(96, 20)
		Me.txtMaxRowSize.TabIndex = 2
		Me.txtMaxRowSize.Text = "10000000"
		'
		'Label1
		'
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(24, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(280, 24)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "Maximum Number of Rows for ZakahCashFlow Tables"
		'
		'cmdUpdate
		'
		Me.cmdUpdate.ForeColor = System.Drawing.Color.Black
		Me.cmdUpdate.Location = New System.Drawing.Point(144, 48)
		Me.cmdUpdate.Name = "cmdUpdate"
		Me.cmdUpdate.Size = New System.Drawing.Size(120, 24)
		Me.cmdUpdate.TabIndex = 4
		Me.cmdUpdate.Text = "Update"
		'
		'GroupBox1
		'
		Me.GroupBox1.ForeColor = System.Drawing.Color.Black
		Me.GroupBox1.Location = New System.Drawing.Point(16, 16)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(296, 80)
		Me.GroupBox1.TabIndex = 5
		Me.GroupBox1.TabStop = False
		'
		'cmdCancel
		'
		Me.cmdCancel.ForeColor = System.Drawing.Color.Black
		Me.cmdCancel.Location = New System.Drawing.Point(200, 280)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(112, 32)
		Me.cmdCancel.TabIndex = 6
		Me.cmdCancel.Text = "Cancel"
		'
		'UpdatePassword
		'
		Me.UpdatePassword.Location = New System.Drawing.Point(8, 112)
		Me.UpdatePassword.Name = "UpdatePassword"
		Me.UpdatePassword.Size = New System.Drawing.Size(136, 24)
		Me.UpdatePassword.TabIndex = 7
		Me.UpdatePassword.Text = "Save Password"
		'
		'txtNewPassword
		'
		Me.txtNewPassword.Location = New System.Drawing.Point(8, 32)
		Me.txtNewPassword.Name = "txtNewPassword"
		Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtNewPassword.Size = New System.Drawing.Size(136, 20)
		Me.txtNewPassword.TabIndex = 8
		Me.txtNewPassword.Text = ""
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(152, 16)
		Me.Label2.TabIndex = 9
		Me.Label2.Text = "Set/Change Admin Password"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.txtPasswordConfirm)
		Me.GroupBox2.Controls.Add(Me.Label2)
		Me.GroupBox2.Controls.Add(Me.txtNewPassword)
		Me.GroupBox2.Controls.Add(Me.UpdatePassword)
		Me.GroupBox2.Location = New System.Drawing.Point(8, 112)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(168, 144)
		Me.GroupBox2.TabIndex = 10
		Me.GroupBox2.TabStop = False
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(3, 64)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(141, 16)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = "Retype the password here"
		'
		'txtPasswordConfirm
		'
		Me.txtPasswordConfirm.Location = New System.Drawing.Point(8, 80)
		Me.txtPasswordConfirm.Name = "txtPasswordConfirm"
		Me.txtPasswordConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPasswordConfirm.Size = New System.Drawing.Size(136, 20)
		Me.txtPasswordConfirm.TabIndex = 10
		Me.txtPasswordConfirm.Text = ""
		'
		'frmConfig
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.LightBlue
		Me.ClientSize = New System.Drawing.Size(328, 324)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdUpdate)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtMaxRowSize)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.GroupBox2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.MaximizeBox = False
		Me.Name = "frmConfig"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Configuration"
		Me.GroupBox2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
