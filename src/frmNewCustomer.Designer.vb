Partial Class frmNewCustomer
	Inherits System.Windows.Forms.Form

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtAccNumber As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtCustName As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtJoinDate As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtJoinTime As System.Windows.Forms.TextBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtProgramType As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtReportingMethod As System.Windows.Forms.TextBox
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtAccNumber = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtCustName = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtJoinDate = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtJoinTime = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtProgramType = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtReportingMethod = New System.Windows.Forms.TextBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(16, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(136, 20)
		Me.Label1.Text = "Account Number"
		'
		'txtAccNumber
		'
		Me.txtAccNumber.Location = New System.Drawing.Point(160, 16)
		Me.txtAccNumber.Name = "txtAccNumber"
		Me.txtAccNumber.Size = New System.Drawing.Size(152, 20)
		Me.txtAccNumber.TabIndex = 0
		Me.txtAccNumber.Text = ""
		'
		'Label2
		'
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(16, 52)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(136, 20)
		Me.Label2.Text = "Customer Name"
		'
		'txtCustName
		'
		Me.txtCustName.Location = New System.Drawing.Point(160, 48)
		Me.txtCustName.Name = "txtCustName"
		Me.txtCustName.Size = New System.Drawing.Size(152, 20)
		Me.txtCustName.TabIndex = 1
		Me.txtCustName.Text = ""
		'
		'Label3
		'
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(16, 84)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(136, 20)
		Me.Label3.Text = "Join Date (dd/mm/yyyy)"
		'
		'txtJoinDate
		'
		Me.txtJoinDate.Location = New System.Drawing.Point(160, 80)
		Me.txtJoinDate.Name = "txtJoinDate"
		Me.txtJoinDate.Size = New System.Drawing.Size(152, 20)
		Me.txtJoinDate.TabIndex = 2
		Me.txtJoinDate.Text = ""
		'
		'Label4
		'
		Me.Label4.ForeColor = System.Drawing.Color.Black
		Me.Label4.Location = New System.Drawing.Point(16, 116)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(136, 20)
		Me.Label4.Text = "Join Time (HH:mm:ss)"
		'
		'txtJoinTime
		'
		Me.txtJoinTime.Location = New System.Drawing.Point(160, 112)
		Me.txtJoinTime.Name = "txtJoinTime"
		Me.txtJoinTime.Size = New System.Drawing.Size(152, 20)
		Me.txtJoinTime.TabIndex = 3
		Me.txtJoinTime.Text = ""
		'
		'Label5
		'
		Me.Label5.ForeColor = System.Drawing.Color.Black
		Me.Label5.Location = New System.Drawing.Point(16, 148)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(136, 20)
		Me.Label5.Text = "Program Type"
		'
		'txtProgramType
		'
		Me.txtProgramType.Location = New System.Drawing.Point(160, 144)
		Me.txtProgramType.Name = "txtProgramType"
		Me.txtProgramType.Size = New System.Drawing.Size(152, 20)
		Me.txtProgramType.TabIndex = 4
		Me.txtProgramType.Text = ""
		'
		'Label6
		'
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(16, 180)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(136, 20)
		Me.Label6.Text = "Reporting Method"
		'
		'txtReportingMethod
		'
		Me.txtReportingMethod.Location = New System.Drawing.Point(160, 176)
		Me.txtReportingMethod.Name = "txtReportingMethod"
		Me.txtReportingMethod.Size = New System.Drawing.Size(152, 20)
		Me.txtReportingMethod.TabIndex = 5
		Me.txtReportingMethod.Text = ""
		'
		'cmdSave
		'
		Me.cmdSave.ForeColor = System.Drawing.Color.Black
		Me.cmdSave.Location = New System.Drawing.Point(80, 216)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(112, 32)
		Me.cmdSave.TabIndex = 6
		Me.cmdSave.Text = "Save"
		'
		'cmdCancel
		'
		Me.cmdCancel.ForeColor = System.Drawing.Color.Black
		Me.cmdCancel.Location = New System.Drawing.Point(200, 216)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(112, 32)
		Me.cmdCancel.TabIndex = 7
		Me.cmdCancel.Text = "Cancel"
		'
		'frmNewCustomer
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.LightBlue
		Me.ClientSize = New System.Drawing.Size(328, 264)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtAccNumber)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.txtCustName)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtJoinDate)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.txtJoinTime)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.txtProgramType)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.txtReportingMethod)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.MaximizeBox = False
		Me.Name = "frmNewCustomer"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "New Account"
		Me.ResumeLayout(False)

	End Sub

End Class
