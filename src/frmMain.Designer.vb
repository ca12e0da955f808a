Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdComputeZakah = New System.Windows.Forms.Button
        Me.cmdLogINshow = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.cmdConfiguration = New System.Windows.Forms.Button
        Me.cmdEditCustomer = New System.Windows.Forms.Button
        Me.cmdNewCustomer = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBalance = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTrTime = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cbTr = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPropName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTrMonth = New System.Windows.Forms.TextBox
        Me.txtTrDay = New System.Windows.Forms.TextBox
        Me.txtTrYear = New System.Windows.Forms.TextBox
        Me.txtAccNumber = New System.Windows.Forms.TextBox
        Me.txtTr = New System.Windows.Forms.TextBox
        Me.grpSet = New System.Windows.Forms.GroupBox
        Me.grpProgressBar = New System.Windows.Forms.GroupBox
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.lblLogin = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.grpTr = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optPayZakah = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.optWithDate = New System.Windows.Forms.RadioButton
        Me.txtActDateyyyy = New System.Windows.Forms.TextBox
        Me.txtActDatemm = New System.Windows.Forms.TextBox
        Me.txtActDatedd = New System.Windows.Forms.TextBox
        Me.txtWithDateyyyy = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cmdWithSearch = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtWithDatemm = New System.Windows.Forms.TextBox
        Me.txtWithDatedd = New System.Windows.Forms.TextBox
        Me.optNewTr = New System.Windows.Forms.RadioButton
        Me.optActDate = New System.Windows.Forms.RadioButton
        Me.cmdSaveTr = New System.Windows.Forms.Button
        Me.chkAutoSearch = New System.Windows.Forms.CheckBox
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cmdViewZP = New System.Windows.Forms.Button
        Me.cmdViewZakah = New System.Windows.Forms.Button
        Me.cmdViewCust = New System.Windows.Forms.Button
        Me.cmdViewTr = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuLogOut = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MnuAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmdLogOut = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdLogIn = New System.Windows.Forms.Button
        Me.txtDataSource = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.LogInBox = New System.Windows.Forms.GroupBox
        Me.grpAdminPass = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.btnAdminPassOK = New System.Windows.Forms.Button
        Me.txtAdminPass = New System.Windows.Forms.TextBox
        Me.cbAccNumber = New System.Windows.Forms.ComboBox
        Me.lblDemo = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox2.SuspendLayout()
        Me.grpSet.SuspendLayout()
        Me.grpProgressBar.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTr.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.LogInBox.SuspendLayout()
        Me.grpAdminPass.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdComputeZakah
        '
        Me.cmdComputeZakah.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdComputeZakah.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdComputeZakah.ForeColor = System.Drawing.Color.White
        Me.cmdComputeZakah.Location = New System.Drawing.Point(632, 16)
        Me.cmdComputeZakah.Name = "cmdComputeZakah"
        Me.cmdComputeZakah.Size = New System.Drawing.Size(160, 40)
        Me.cmdComputeZakah.TabIndex = 1
        Me.cmdComputeZakah.Text = "Compute Zakah Now  أحسب الزكاة الآن"
        Me.ToolTip1.SetToolTip(Me.cmdComputeZakah, "Compute Zakah based on the current time.")
        '
        'cmdLogINshow
        '
        Me.cmdLogINshow.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdLogINshow.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogINshow.ForeColor = System.Drawing.Color.White
        Me.cmdLogINshow.Location = New System.Drawing.Point(216, 48)
        Me.cmdLogINshow.Name = "cmdLogINshow"
        Me.cmdLogINshow.Size = New System.Drawing.Size(88, 24)
        Me.cmdLogINshow.TabIndex = 41
        Me.cmdLogINshow.Text = "Log in"
        Me.ToolTip1.SetToolTip(Me.cmdLogINshow, "Click here to show the log-in window.")
        Me.cmdLogINshow.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(16, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(24, 24)
        Me.Button4.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.Button4, "Save Transaction")
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(56, 8)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(24, 24)
        Me.Button5.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.Button5, "Delete row from the Data Table")
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(96, 8)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(24, 24)
        Me.Button6.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.Button6, "View All Transactions")
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(136, 8)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(24, 24)
        Me.Button7.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.Button7, "View Accounts")
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(184, 8)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(24, 24)
        Me.Button8.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.Button8, "Compute Zakah")
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Control
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(224, 8)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(24, 24)
        Me.Button9.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.Button9, "View Latest Zakah")
        '
        'cmdConfiguration
        '
        Me.cmdConfiguration.BackColor = System.Drawing.Color.LightBlue
        Me.cmdConfiguration.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConfiguration.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfiguration.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfiguration.Location = New System.Drawing.Point(320, 16)
        Me.cmdConfiguration.Name = "cmdConfiguration"
        Me.cmdConfiguration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConfiguration.Size = New System.Drawing.Size(97, 40)
        Me.cmdConfiguration.TabIndex = 12
        Me.cmdConfiguration.Text = "Configuration التهيئة"
        '
        'cmdEditCustomer
        '
        Me.cmdEditCustomer.BackColor = System.Drawing.Color.LightBlue
        Me.cmdEditCustomer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEditCustomer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditCustomer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditCustomer.Location = New System.Drawing.Point(184, 16)
        Me.cmdEditCustomer.Name = "cmdEditCustomer"
        Me.cmdEditCustomer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEditCustomer.Size = New System.Drawing.Size(104, 40)
        Me.cmdEditCustomer.TabIndex = 11
        Me.cmdEditCustomer.Text = "Edit Customer تعديل عميل"
        Me.cmdEditCustomer.Visible = False
        '
        'cmdNewCustomer
        '
        Me.cmdNewCustomer.BackColor = System.Drawing.Color.LightBlue
        Me.cmdNewCustomer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewCustomer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewCustomer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewCustomer.Location = New System.Drawing.Point(56, 16)
        Me.cmdNewCustomer.Name = "cmdNewCustomer"
        Me.cmdNewCustomer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewCustomer.Size = New System.Drawing.Size(104, 40)
        Me.cmdNewCustomer.TabIndex = 10
        Me.cmdNewCustomer.Text = "New Account حساب جديد"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(224, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(56, 32)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Account الحساب"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(184, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(80, 32)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Trans. Date تاريخ العملية"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(224, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(56, 32)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Amount المبلغ"
        '
        'txtBalance
        '
        Me.txtBalance.BackColor = System.Drawing.Color.Bisque
        Me.txtBalance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalance.Location = New System.Drawing.Point(88, 248)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Size = New System.Drawing.Size(72, 22)
        Me.txtBalance.TabIndex = 22
        Me.txtBalance.Text = "12345"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightBlue
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(152, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 32)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Balance الرصيد"
        '
        'txtTrTime
        '
        Me.txtTrTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrTime.Location = New System.Drawing.Point(56, 152)
        Me.txtTrTime.Name = "txtTrTime"
        Me.txtTrTime.Size = New System.Drawing.Size(72, 22)
        Me.txtTrTime.TabIndex = 24
        Me.txtTrTime.Text = "09:34:56"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightBlue
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(152, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 32)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Trans. Time  وقت العملية "
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.cbTr)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtPropName)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtTrMonth)
        Me.GroupBox2.Controls.Add(Me.txtTrDay)
        Me.GroupBox2.Controls.Add(Me.txtTrYear)
        Me.GroupBox2.Controls.Add(Me.txtTrTime)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(32, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(256, 256)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 24)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "Optional اختياري"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 24)
        Me.Button1.TabIndex = 35
        Me.Button1.Text = "Refresh"
        '
        'cbTr
        '
        Me.cbTr.Location = New System.Drawing.Point(8, 72)
        Me.cbTr.Name = "cbTr"
        Me.cbTr.Size = New System.Drawing.Size(104, 22)
        Me.cbTr.TabIndex = 34
        Me.cbTr.Text = "Choose"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightBlue
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(152, 216)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 32)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Property Name اسم الملك"
        '
        'txtPropName
        '
        Me.txtPropName.BackColor = System.Drawing.Color.Bisque
        Me.txtPropName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropName.Location = New System.Drawing.Point(16, 216)
        Me.txtPropName.Name = "txtPropName"
        Me.txtPropName.Size = New System.Drawing.Size(112, 22)
        Me.txtPropName.TabIndex = 32
        Me.txtPropName.Text = "Khubar Building, Dhahran Street"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(40, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "dd    mm    yyyy"
        '
        'txtTrMonth
        '
        Me.txtTrMonth.BackColor = System.Drawing.SystemColors.Window
        Me.txtTrMonth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrMonth.Location = New System.Drawing.Point(64, 120)
        Me.txtTrMonth.MaxLength = 2
        Me.txtTrMonth.Name = "txtTrMonth"
        Me.txtTrMonth.Size = New System.Drawing.Size(24, 22)
        Me.txtTrMonth.TabIndex = 30
        Me.txtTrMonth.Text = "01"
        '
        'txtTrDay
        '
        Me.txtTrDay.AcceptsReturn = True
        Me.txtTrDay.AutoSize = False
        Me.txtTrDay.BackColor = System.Drawing.SystemColors.Window
        Me.txtTrDay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTrDay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrDay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTrDay.Location = New System.Drawing.Point(40, 120)
        Me.txtTrDay.MaxLength = 2
        Me.txtTrDay.Name = "txtTrDay"
        Me.txtTrDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTrDay.Size = New System.Drawing.Size(24, 22)
        Me.txtTrDay.TabIndex = 3
        Me.txtTrDay.Text = "01"
        '
        'txtTrYear
        '
        Me.txtTrYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtTrYear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrYear.Location = New System.Drawing.Point(88, 120)
        Me.txtTrYear.MaxLength = 4
        Me.txtTrYear.Name = "txtTrYear"
        Me.txtTrYear.Size = New System.Drawing.Size(40, 22)
        Me.txtTrYear.TabIndex = 31
        Me.txtTrYear.Text = "2000"
        '
        'txtAccNumber
        '
        Me.txtAccNumber.AcceptsReturn = True
        Me.txtAccNumber.AutoSize = False
        Me.txtAccNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtAccNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAccNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAccNumber.Location = New System.Drawing.Point(96, 96)
        Me.txtAccNumber.MaxLength = 0
        Me.txtAccNumber.Name = "txtAccNumber"
        Me.txtAccNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAccNumber.Size = New System.Drawing.Size(120, 25)
        Me.txtAccNumber.TabIndex = 8
        Me.txtAccNumber.Text = "654321"
        '
        'txtTr
        '
        Me.txtTr.AcceptsReturn = True
        Me.txtTr.AutoSize = False
        Me.txtTr.BackColor = System.Drawing.SystemColors.Window
        Me.txtTr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTr.Location = New System.Drawing.Point(152, 136)
        Me.txtTr.MaxLength = 0
        Me.txtTr.Name = "txtTr"
        Me.txtTr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTr.Size = New System.Drawing.Size(64, 25)
        Me.txtTr.TabIndex = 2
        Me.txtTr.Text = "20000"
        '
        'grpSet
        '
        Me.grpSet.BackColor = System.Drawing.Color.LightBlue
        Me.grpSet.Controls.Add(Me.grpProgressBar)
        Me.grpSet.Controls.Add(Me.cmdNewCustomer)
        Me.grpSet.Controls.Add(Me.cmdEditCustomer)
        Me.grpSet.Controls.Add(Me.cmdConfiguration)
        Me.grpSet.Controls.Add(Me.cmdComputeZakah)
        Me.grpSet.Location = New System.Drawing.Point(24, 616)
        Me.grpSet.Name = "grpSet"
        Me.grpSet.Size = New System.Drawing.Size(944, 80)
        Me.grpSet.TabIndex = 34
        Me.grpSet.TabStop = False
        '
        'grpProgressBar
        '
        Me.grpProgressBar.BackColor = System.Drawing.Color.RosyBrown
        Me.grpProgressBar.Controls.Add(Me.ProgressBar)
        Me.grpProgressBar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpProgressBar.Location = New System.Drawing.Point(248, 40)
        Me.grpProgressBar.Name = "grpProgressBar"
        Me.grpProgressBar.Size = New System.Drawing.Size(472, 32)
        Me.grpProgressBar.TabIndex = 53
        Me.grpProgressBar.TabStop = False
        Me.grpProgressBar.Text = "Processing. Please wait ........."
        Me.grpProgressBar.Visible = False
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(8, 24)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(456, 8)
        Me.ProgressBar.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.DataGrid1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(496, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 512)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(144, 48)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(176, 24)
        Me.Button10.TabIndex = 59
        Me.Button10.Text = "Verify Reg Key"
        Me.Button10.Visible = False
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.LightBlue
        Me.DataGrid1.CaptionText = "Data Table"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.GridLineColor = System.Drawing.Color.Gray
        Me.DataGrid1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 8)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(464, 488)
        Me.DataGrid1.TabIndex = 0
        '
        'lblLogin
        '
        Me.lblLogin.BackColor = System.Drawing.Color.Salmon
        Me.lblLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogin.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogin.ForeColor = System.Drawing.Color.White
        Me.lblLogin.Location = New System.Drawing.Point(32, 48)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(168, 24)
        Me.lblLogin.TabIndex = 40
        Me.lblLogin.Text = "NOT logged in."
        Me.lblLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLogin.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 6000
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 691)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(1030, 24)
        Me.StatusBar1.TabIndex = 42
        Me.StatusBar1.Text = "  Welcome to Zakah (TM)  ......"
        '
        'grpTr
        '
        Me.grpTr.BackColor = System.Drawing.Color.LightBlue
        Me.grpTr.Controls.Add(Me.GroupBox3)
        Me.grpTr.Controls.Add(Me.optPayZakah)
        Me.grpTr.Controls.Add(Me.Label15)
        Me.grpTr.Controls.Add(Me.optWithDate)
        Me.grpTr.Controls.Add(Me.txtActDateyyyy)
        Me.grpTr.Controls.Add(Me.txtActDatemm)
        Me.grpTr.Controls.Add(Me.txtActDatedd)
        Me.grpTr.Controls.Add(Me.txtWithDateyyyy)
        Me.grpTr.Controls.Add(Me.GroupBox7)
        Me.grpTr.Controls.Add(Me.cmdWithSearch)
        Me.grpTr.Controls.Add(Me.GroupBox6)
        Me.grpTr.Controls.Add(Me.GroupBox5)
        Me.grpTr.Controls.Add(Me.Label14)
        Me.grpTr.Controls.Add(Me.Label13)
        Me.grpTr.Controls.Add(Me.Label12)
        Me.grpTr.Controls.Add(Me.Label11)
        Me.grpTr.Controls.Add(Me.Label5)
        Me.grpTr.Controls.Add(Me.txtWithDatemm)
        Me.grpTr.Controls.Add(Me.txtWithDatedd)
        Me.grpTr.Controls.Add(Me.optNewTr)
        Me.grpTr.Controls.Add(Me.optActDate)
        Me.grpTr.Controls.Add(Me.cmdSaveTr)
        Me.grpTr.Controls.Add(Me.chkAutoSearch)
        Me.grpTr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTr.Location = New System.Drawing.Point(32, 320)
        Me.grpTr.Name = "grpTr"
        Me.grpTr.Size = New System.Drawing.Size(456, 272)
        Me.grpTr.TabIndex = 43
        Me.grpTr.TabStop = False
        Me.grpTr.Text = "Trans. Type      نوع العملية"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(0, 224)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(456, 8)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        '
        'optPayZakah
        '
        Me.optPayZakah.Location = New System.Drawing.Point(16, 200)
        Me.optPayZakah.Name = "optPayZakah"
        Me.optPayZakah.Size = New System.Drawing.Size(432, 24)
        Me.optPayZakah.TabIndex = 33
        Me.optPayZakah.Text = "Pay Zakah دفع زكاة"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(152, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 16)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "dd   mm   yyyy"
        '
        'optWithDate
        '
        Me.optWithDate.Location = New System.Drawing.Point(16, 40)
        Me.optWithDate.Name = "optWithDate"
        Me.optWithDate.Size = New System.Drawing.Size(16, 24)
        Me.optWithDate.TabIndex = 14
        '
        'txtActDateyyyy
        '
        Me.txtActDateyyyy.Enabled = False
        Me.txtActDateyyyy.Location = New System.Drawing.Point(200, 160)
        Me.txtActDateyyyy.MaxLength = 4
        Me.txtActDateyyyy.Name = "txtActDateyyyy"
        Me.txtActDateyyyy.Size = New System.Drawing.Size(40, 22)
        Me.txtActDateyyyy.TabIndex = 19
        Me.txtActDateyyyy.Text = ""
        '
        'txtActDatemm
        '
        Me.txtActDatemm.Enabled = False
        Me.txtActDatemm.Location = New System.Drawing.Point(176, 160)
        Me.txtActDatemm.MaxLength = 2
        Me.txtActDatemm.Name = "txtActDatemm"
        Me.txtActDatemm.Size = New System.Drawing.Size(24, 22)
        Me.txtActDatemm.TabIndex = 18
        Me.txtActDatemm.Text = ""
        '
        'txtActDatedd
        '
        Me.txtActDatedd.Enabled = False
        Me.txtActDatedd.Location = New System.Drawing.Point(152, 160)
        Me.txtActDatedd.MaxLength = 2
        Me.txtActDatedd.Name = "txtActDatedd"
        Me.txtActDatedd.Size = New System.Drawing.Size(24, 22)
        Me.txtActDatedd.TabIndex = 17
        Me.txtActDatedd.Text = ""
        '
        'txtWithDateyyyy
        '
        Me.txtWithDateyyyy.Enabled = False
        Me.txtWithDateyyyy.Location = New System.Drawing.Point(200, 80)
        Me.txtWithDateyyyy.MaxLength = 4
        Me.txtWithDateyyyy.Name = "txtWithDateyyyy"
        Me.txtWithDateyyyy.Size = New System.Drawing.Size(40, 22)
        Me.txtWithDateyyyy.TabIndex = 16
        Me.txtWithDateyyyy.Text = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(0, 184)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(456, 8)
        Me.GroupBox7.TabIndex = 12
        Me.GroupBox7.TabStop = False
        '
        'cmdWithSearch
        '
        Me.cmdWithSearch.Enabled = False
        Me.cmdWithSearch.Location = New System.Drawing.Point(8, 72)
        Me.cmdWithSearch.Name = "cmdWithSearch"
        Me.cmdWithSearch.Size = New System.Drawing.Size(88, 24)
        Me.cmdWithSearch.TabIndex = 11
        Me.cmdWithSearch.Text = "Search ابحث"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(0, 32)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(456, 8)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(0, 120)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(456, 8)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(304, 160)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 16)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Actual date التاريخ الفعلي"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Azure
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(88, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(352, 24)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "If amount  woned before Today في حالة امتلاك المبلغ قبل اليوم"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(272, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(176, 24)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Withdrawal Date تاريخ السحب"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Azure
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(184, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(256, 24)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "If amount is returned في حالة ارجاع مبلغ مسحوب"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(272, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "New Tr. عملية جديدة"
        '
        'txtWithDatemm
        '
        Me.txtWithDatemm.Enabled = False
        Me.txtWithDatemm.Location = New System.Drawing.Point(176, 80)
        Me.txtWithDatemm.MaxLength = 2
        Me.txtWithDatemm.Name = "txtWithDatemm"
        Me.txtWithDatemm.Size = New System.Drawing.Size(24, 22)
        Me.txtWithDatemm.TabIndex = 1
        Me.txtWithDatemm.Text = ""
        '
        'txtWithDatedd
        '
        Me.txtWithDatedd.Enabled = False
        Me.txtWithDatedd.Location = New System.Drawing.Point(152, 80)
        Me.txtWithDatedd.MaxLength = 2
        Me.txtWithDatedd.Name = "txtWithDatedd"
        Me.txtWithDatedd.Size = New System.Drawing.Size(24, 22)
        Me.txtWithDatedd.TabIndex = 0
        Me.txtWithDatedd.Text = ""
        '
        'optNewTr
        '
        Me.optNewTr.Checked = True
        Me.optNewTr.Location = New System.Drawing.Point(16, 16)
        Me.optNewTr.Name = "optNewTr"
        Me.optNewTr.Size = New System.Drawing.Size(104, 16)
        Me.optNewTr.TabIndex = 13
        Me.optNewTr.TabStop = True
        '
        'optActDate
        '
        Me.optActDate.Location = New System.Drawing.Point(16, 128)
        Me.optActDate.Name = "optActDate"
        Me.optActDate.Size = New System.Drawing.Size(16, 24)
        Me.optActDate.TabIndex = 15
        '
        'cmdSaveTr
        '
        Me.cmdSaveTr.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdSaveTr.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveTr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdSaveTr.Location = New System.Drawing.Point(144, 240)
        Me.cmdSaveTr.Name = "cmdSaveTr"
        Me.cmdSaveTr.Size = New System.Drawing.Size(184, 24)
        Me.cmdSaveTr.TabIndex = 10
        Me.cmdSaveTr.Text = "Save Trans. احفظ العملية"
        '
        'chkAutoSearch
        '
        Me.chkAutoSearch.Enabled = False
        Me.chkAutoSearch.Location = New System.Drawing.Point(8, 96)
        Me.chkAutoSearch.Name = "chkAutoSearch"
        Me.chkAutoSearch.Size = New System.Drawing.Size(160, 24)
        Me.chkAutoSearch.TabIndex = 20
        Me.chkAutoSearch.Text = "AutoSearch بحث تلقائي"
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox8.Controls.Add(Me.cmdViewZP)
        Me.GroupBox8.Controls.Add(Me.cmdViewZakah)
        Me.GroupBox8.Controls.Add(Me.cmdViewCust)
        Me.GroupBox8.Controls.Add(Me.cmdViewTr)
        Me.GroupBox8.Location = New System.Drawing.Point(304, 168)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(184, 144)
        Me.GroupBox8.TabIndex = 44
        Me.GroupBox8.TabStop = False
        '
        'cmdViewZP
        '
        Me.cmdViewZP.Location = New System.Drawing.Point(24, 104)
        Me.cmdViewZP.Name = "cmdViewZP"
        Me.cmdViewZP.Size = New System.Drawing.Size(128, 32)
        Me.cmdViewZP.TabIndex = 3
        Me.cmdViewZP.Text = "View Zakah Payments عرض مدفوعات الزكاة"
        '
        'cmdViewZakah
        '
        Me.cmdViewZakah.Location = New System.Drawing.Point(24, 72)
        Me.cmdViewZakah.Name = "cmdViewZakah"
        Me.cmdViewZakah.Size = New System.Drawing.Size(128, 32)
        Me.cmdViewZakah.TabIndex = 2
        Me.cmdViewZakah.Text = "View Latest Zakah عرض آخر حسبة للزكاة"
        '
        'cmdViewCust
        '
        Me.cmdViewCust.Location = New System.Drawing.Point(24, 40)
        Me.cmdViewCust.Name = "cmdViewCust"
        Me.cmdViewCust.Size = New System.Drawing.Size(128, 32)
        Me.cmdViewCust.TabIndex = 1
        Me.cmdViewCust.Text = "ViewZakah Accounts  عرض حسابات زكاة"
        '
        'cmdViewTr
        '
        Me.cmdViewTr.Location = New System.Drawing.Point(24, 16)
        Me.cmdViewTr.Name = "cmdViewTr"
        Me.cmdViewTr.Size = New System.Drawing.Size(128, 24)
        Me.cmdViewTr.TabIndex = 0
        Me.cmdViewTr.Text = "View Trans. عرض العمليات"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImage = CType(resources.GetObject("PictureBox7.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 8)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(1032, 24)
        Me.PictureBox7.TabIndex = 47
        Me.PictureBox7.TabStop = False
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLogOut, Me.MenuItem10, Me.MenuItem2, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuLogOut
        '
        Me.mnuLogOut.Index = 0
        Me.mnuLogOut.Text = "Log &Out"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "Save Transaction"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "Print Data Table"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 3
        Me.mnuExit.Text = "E&xit"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem13})
        Me.MenuItem8.Text = "Edit"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "New Customer"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 1
        Me.MenuItem13.Text = "Delete"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem12})
        Me.MenuItem11.Text = "Tools"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 0
        Me.MenuItem12.Text = "Compute Zakah Now"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6, Me.MenuItem7})
        Me.MenuItem4.Text = "View"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "View Transactions"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "View Zakah Groups"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "View Latest Zakah Record"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuAbout, Me.MenuItem3, Me.MenuItem14})
        Me.MenuItem1.Text = "Help"
        '
        'MnuAbout
        '
        Me.MnuAbout.Index = 0
        Me.MnuAbout.Text = "About"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Help"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 2
        Me.MenuItem14.Text = "Register"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.MenuItem8, Me.MenuItem11, Me.MenuItem4, Me.MenuItem1})
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.RoyalBlue
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(304, 48)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(184, 112)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 49
        Me.PictureBox5.TabStop = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Azure
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(504, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(472, 32)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "The enterprise solution for zakah calculation"
        '
        'cmdLogOut
        '
        Me.cmdLogOut.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdLogOut.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdLogOut.Location = New System.Drawing.Point(208, 48)
        Me.cmdLogOut.Name = "cmdLogOut"
        Me.cmdLogOut.Size = New System.Drawing.Size(88, 24)
        Me.cmdLogOut.TabIndex = 54
        Me.cmdLogOut.Text = "Log Out"
        Me.cmdLogOut.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SteelBlue
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(208, 168)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 16)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Hide"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 24)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Data Source"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(24, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 24)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Password"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(16, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "User Name"
        '
        'cmdLogIn
        '
        Me.cmdLogIn.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdLogIn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogIn.ForeColor = System.Drawing.Color.White
        Me.cmdLogIn.Location = New System.Drawing.Point(80, 144)
        Me.cmdLogIn.Name = "cmdLogIn"
        Me.cmdLogIn.Size = New System.Drawing.Size(104, 32)
        Me.cmdLogIn.TabIndex = 3
        Me.cmdLogIn.Text = "Log In"
        '
        'txtDataSource
        '
        Me.txtDataSource.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataSource.Location = New System.Drawing.Point(120, 104)
        Me.txtDataSource.Name = "txtDataSource"
        Me.txtDataSource.Size = New System.Drawing.Size(136, 26)
        Me.txtDataSource.TabIndex = 2
        Me.txtDataSource.Text = "MS Access"
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(120, 72)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(136, 26)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Text = "YOUR_PASSWORD"
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(120, 40)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(136, 26)
        Me.txtUserName.TabIndex = 0
        Me.txtUserName.Text = "admin"
        '
        'LogInBox
        '
        Me.LogInBox.BackColor = System.Drawing.Color.SteelBlue
        Me.LogInBox.Controls.Add(Me.Button2)
        Me.LogInBox.Controls.Add(Me.Label8)
        Me.LogInBox.Controls.Add(Me.Label7)
        Me.LogInBox.Controls.Add(Me.Label6)
        Me.LogInBox.Controls.Add(Me.cmdLogIn)
        Me.LogInBox.Controls.Add(Me.txtDataSource)
        Me.LogInBox.Controls.Add(Me.txtPassword)
        Me.LogInBox.Controls.Add(Me.txtUserName)
        Me.LogInBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInBox.Location = New System.Drawing.Point(424, 352)
        Me.LogInBox.Name = "LogInBox"
        Me.LogInBox.Size = New System.Drawing.Size(272, 192)
        Me.LogInBox.TabIndex = 39
        Me.LogInBox.TabStop = False
        Me.LogInBox.Text = "Dabase log-in"
        Me.LogInBox.Visible = False
        '
        'grpAdminPass
        '
        Me.grpAdminPass.BackColor = System.Drawing.Color.SteelBlue
        Me.grpAdminPass.Controls.Add(Me.Label17)
        Me.grpAdminPass.Controls.Add(Me.Button3)
        Me.grpAdminPass.Controls.Add(Me.btnAdminPassOK)
        Me.grpAdminPass.Controls.Add(Me.txtAdminPass)
        Me.grpAdminPass.ForeColor = System.Drawing.Color.White
        Me.grpAdminPass.Location = New System.Drawing.Point(88, 320)
        Me.grpAdminPass.Name = "grpAdminPass"
        Me.grpAdminPass.Size = New System.Drawing.Size(328, 184)
        Me.grpAdminPass.TabIndex = 55
        Me.grpAdminPass.TabStop = False
        Me.grpAdminPass.Text = "Admin Password"
        Me.grpAdminPass.Visible = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(24, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(288, 56)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "This option needs an admin Password. Please enter a valid password."
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(168, 128)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 32)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Cancel"
        '
        'btnAdminPassOK
        '
        Me.btnAdminPassOK.Location = New System.Drawing.Point(40, 128)
        Me.btnAdminPassOK.Name = "btnAdminPassOK"
        Me.btnAdminPassOK.Size = New System.Drawing.Size(96, 32)
        Me.btnAdminPassOK.TabIndex = 1
        Me.btnAdminPassOK.Text = "OK"
        '
        'txtAdminPass
        '
        Me.txtAdminPass.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdminPass.Location = New System.Drawing.Point(72, 88)
        Me.txtAdminPass.Name = "txtAdminPass"
        Me.txtAdminPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAdminPass.Size = New System.Drawing.Size(168, 26)
        Me.txtAdminPass.TabIndex = 0
        Me.txtAdminPass.Text = ""
        '
        'cbAccNumber
        '
        Me.cbAccNumber.Location = New System.Drawing.Point(96, 96)
        Me.cbAccNumber.Name = "cbAccNumber"
        Me.cbAccNumber.Size = New System.Drawing.Size(120, 22)
        Me.cbAccNumber.TabIndex = 35
        '
        'lblDemo
        '
        Me.lblDemo.BackColor = System.Drawing.Color.DarkRed
        Me.lblDemo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDemo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemo.ForeColor = System.Drawing.Color.White
        Me.lblDemo.Location = New System.Drawing.Point(32, 56)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(256, 24)
        Me.lblDemo.TabIndex = 56
        Me.lblDemo.Text = "This is a demo version. Max transactions = 20"
        Me.lblDemo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Controls.Add(Me.Button6)
        Me.GroupBox4.Controls.Add(Me.Button5)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(264, 40)
        Me.GroupBox4.TabIndex = 58
        Me.GroupBox4.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1030, 715)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cbAccNumber)
        Me.Controls.Add(Me.grpAdminPass)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LogInBox)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.cmdLogINshow)
        Me.Controls.Add(Me.lblLogin)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtBalance)
        Me.Controls.Add(Me.txtAccNumber)
        Me.Controls.Add(Me.txtTr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.grpTr)
        Me.Controls.Add(Me.grpSet)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.cmdLogOut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 57)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zakah (Main Window)"
        Me.ToolTip1.SetToolTip(Me, "Save Transaction")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.grpSet.ResumeLayout(False)
        Me.grpProgressBar.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTr.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.LogInBox.ResumeLayout(False)
        Me.grpAdminPass.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
