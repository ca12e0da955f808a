Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	#Region "Windows Form Designer generated code "
	''' <summary>
	''' Lazily creates the shared instance when none exists or the last one was disposed, so a
	''' closed form is replaced by a fresh one rather than returned. m_InitializingDefInstance is
	''' True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmMain
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMain()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	#End Region

	''' <summary>
	''' The parameters are Object and are converted to Integer implicitly under Option Strict Off.
	''' Minimum and Maximum are set before Value so that Value can be checked against the new range;
	''' computezakah passes (0, account count, 1, 0).
	''' </summary>
	Function UpdateProgressBar(ByVal min As Object, ByVal max As Object, ByVal stp As Object, ByVal val As Object)
		ProgressBar.Minimum = min
		ProgressBar.Maximum = max
		ProgressBar.Step = stp
		ProgressBar.Value = val
	End Function
	Private Sub cmdNewCustomer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewCustomer.Click
		Dim NewForm As New frmNewCustomer
		NewForm.ShowDialog()
	End Sub
	''' <summary>
	''' The v argument is pasted into the SQL text as the whole VALUES list, so the caller must pass
	''' the values in table column order, already quoted and comma-separated. A failure is shown in
	''' a message box and is not passed on, and the connection is closed either way.
	''' </summary>
	Public Function appendAccessTable(ByVal filename, ByVal tblname, ByVal v)
		Dim myConnection As OleDbConnection = New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & filename)
		Dim mystring As String = "INSERT INTO " & tblname & " VALUES (" & v & ")"
		Dim myCommand As OleDbCommand = New OleDbCommand(mystring, myConnection)
		Try
			myConnection.Open()
			myCommand.ExecuteNonQuery()
		Catch e As Exception
			MessageBox.Show(e.ToString())
		Finally
			myConnection.Close()
		End Try
	End Function
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Any failure in the steps below, including the database read in updateAccNumberCB, jumps
		' to errhand.
		On Error GoTo errhand

		' Overwrites all three lines that ConnectionParams.setparams reads (user, password, data
		' source) with "Log out", so every session starts with no stored login.
		FileOpen(1, "sql1.var", OpenMode.Output)
		PrintLine(1, "Log out")
		PrintLine(1, "Log out")
		PrintLine(1, "Log out")
		FileClose(1)
		Timer1.Start()
		Call updateAccNumberCB()


		cbTr.Text = "1. Deposit ايداع"
		cbTr.Items.Add("1. Deposit ايداع")
		cbTr.Items.Add("2. Withdrow سحب")

		'security layer
		If RegKeyIsValid() Then
			lblDemo.Visible = False
		Else
			Exit Sub
		End If
		'end security layer
		txtTr.Text = ""
		txtTrDay.Text = Day(Now)
		txtTrMonth.Text = Month(Now)
		txtTrYear.Text = Year(Now)
		txtTrTime.Text = Format(Now, "HH:mm:ss")

		txtBalance.Text = ""
		txtPropName.Text = ""

		Exit Sub
errhand:
		MsgBox("General Failure Error. Make sure that your data base is available and accessable. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
	End Sub
	''' <summary>
	''' The licence check of frmMain_Load and Verify Reg Key: the key stored in vb.dll.
	''' </summary>
	Private Function RegKeyIsValid() As Boolean
		' The key passes only when the decoded text has exactly v1 characters and its character
		' codes sum to v2.
		Const v2 = 1013
		Const v1 = 16
		If System.IO.File.Exists("vb.dll") Then
			'----------------------------------
			FileOpen(1, "vb.dll", OpenMode.Input)
			Dim rend As String
			Input(1, rend)
			rend = Decode(rend, "6301523")
			FileClose(1)


			Dim fchs As Integer
			fchs = 0
			Dim k As Integer
			Dim char_ As String
			' Adds the character code of each character in turn. For example, a two-character text
			' "AB" sums to 65 + 66 = 131.
			For k = 1 To Len(rend) Step 1
				char_ = Mid(rend, k, 1)
				fchs = fchs + Asc(char_)
			Next k
			Return fchs = v2 And Len(rend) = v1
		End If
		' With no vb.dll the program stays in demo mode, and lblDemo stays visible.
		Return False
	End Function
	Public Function updateAccNumberCB()
		Dim myConnection As OleDbConnection = New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " + "zakah.mdb")

		Dim myKeyTable As String 'name of key info table
		myKeyTable = "ZakahCustInfo"
		Dim SQL As String 'SQL statement

		Dim myReader As OleDbDataReader

		Dim CMD2 As OleDbCommand = New OleDbCommand("", myConnection)
		System.Console.WriteLine("Connection State::" + myConnection.State.ToString())
		CMD2.Connection = myConnection
		myConnection.Open()


		SQL = "SELECT AccNumber FROM " + myKeyTable + ""

		CMD2.CommandText = SQL
		myReader = CMD2.ExecuteReader()
		Dim limit As Integer
		cbAccNumber.Items.Clear()
		' The limit check comes before the increment, so at most 21 account numbers are listed.
		' The first one also becomes the combo box text.
		While myReader.Read = True And limit <= 20
			limit = limit + 1
			cbAccNumber.Items.Add(myReader("AccNumber"))
			If limit = 1 Then cbAccNumber.Text = myReader("AccNumber")
		End While
		myReader.Close()
		myConnection.Close()
		' With no accounts the combo box is hidden, and txtAccNumber is set to the combo box's
		' text.
		If limit = 0 Then cbAccNumber.Visible = False 'hide the window when nothing to show
		' txtAccNumber is the account that cmdSaveTr_Click reads, so it is kept in step with the
		' combo box here and on every selection change.
		txtAccNumber.Text = cbAccNumber.Text
	End Function
	Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		Dim result As Integer = MsgBox("Are you sure you want to exit Zakah?", MsgBoxStyle.YesNo)
		' Yes logs out the same way as frmMain_Load and then ends the whole process with End. No
		' cancels the close and keeps the form open.
		If result = MsgBoxResult.Yes Then
			'---------- log out -------------
			FileOpen(1, "sql1.var", OpenMode.Output)
			PrintLine(1, "Log out")
			PrintLine(1, "Log out")
			PrintLine(1, "Log out")
			FileClose(1)
			'------------ end logout ------------
			e.Cancel = False
			End
		Else
			e.Cancel = True
		End If
	End Sub

	''' <summary>
	''' Opening the Exit menu asks the same exit question as clicking it.
	''' </summary>
	Public Sub mnuExit_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Popup
		mnuExit_Click(eventSender, eventArgs)
	End Sub

	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		Dim result As Object = MsgBox("Are you sure you want to exit Zakah?", MsgBoxStyle.YesNo)
		If result = MsgBoxResult.Yes Then
			'---------- log out -------------
			FileOpen(1, "sql1.var", OpenMode.Output)
			PrintLine(1, "Log out")
			PrintLine(1, "Log out")
			PrintLine(1, "Log out")
			FileClose(1)
			'------------ end logout ------------
			End
		End If
	End Sub
	Private Sub MnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAbout.Click
		Dim NewAbout As New frmAbout
		NewAbout.ShowDialog()
	End Sub
	Private Sub Line3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub txtTr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTr.TextChanged

	End Sub

	Private Sub txtTrDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTrDay.TextChanged

	End Sub

	Private Sub txtAccNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccNumber.TextChanged

	End Sub

	Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

	End Sub

	Private Sub mnuLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogOut.Click
		cmdLogOut.PerformClick()
	End Sub

	Private Sub cmdLogINshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogINshow.Click
		' Clears the three login fields each time, so nothing from an earlier sign-in attempt is
		' shown.
		txtUserName.Text = ""
		txtPassword.Text = ""
		txtDataSource.Text = ""
		LogInBox.Visible = True

		txtUserName.Focus()
	End Sub

	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		On Error GoTo ErrHandler
		' Runs computezakah on every tick that falls in the minute 00:01 of the first day of a
		' month. How often that happens within the minute depends on Timer1's interval.
		If Day(Now) = 1 And Mid(TimeString, 1, 5) = "00:01" Then
			computezakah()
		End If
		Exit Sub

ErrHandler:
		MsgBox("General Failure Error in: Timer1 (Zakah Computation). Make sure that you are properly logged in to the system and that the information you entered are in the correct format. If the problem persists, then try to run the program again or call the Manufacturer.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
	End Sub

	Private Sub LogInBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogInBox.Enter

	End Sub

	Private Sub cmdComputeZakah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdComputeZakah.Click
		' The visible login button means nobody is signed in. This check runs before the error
		' handler is installed.
		If cmdLogINshow.Visible = True Then
			MsgBox("You are not logged in!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Exit Sub
		End If
		On Error GoTo ErrHandler
		computezakah()
		Exit Sub

' Exceptions thrown inside computezakah end up here, because that function leaves its errors to
' the caller.
ErrHandler:
		MsgBox("General Failure Error. Make sure that you are properly connected to the system, the information you entered are in the correct format, and that the data integrety is correct. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		StatusBar1.Text = ""
	End Sub

	Private Sub grpSet_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpSet.Enter

	End Sub

	Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
		Dim helpurl As String
		' The help page is looked up in the current working directory, which is not necessarily
		' the folder of the executable.
		helpurl = "file:///" & CurDir() & "/help.htm"
		System.Diagnostics.Process.Start("IExplore.exe", helpurl)
	End Sub

	Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

	End Sub

	Private Sub frmMain_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

	End Sub

	Private Sub frmMain_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

	End Sub

	Private Sub txtTrYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTrYear.TextChanged

	End Sub

	Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Call updateAccNumberCB()
	End Sub

	Private Sub cbAccNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAccNumber.SelectedIndexChanged
		txtAccNumber.Text = cbAccNumber.Text
	End Sub

	''' <summary>
	''' Opens frmConfig when the typed password is the one that frmConfig stores, encoded, in
	''' sql2.var. While there is no sql2.var the password is empty.
	''' </summary>
	Private Sub btnAdminPassOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdminPassOK.Click
		Dim sqlEncPassword As String = Encode("", "<ENCODE_KEY>")
		' Compares the encoded forms: the typed password is encoded with the same key and checked
		' against the first line of sql2.var.
		If System.IO.File.Exists("sql2.var") Then
			FileOpen(1, "sql2.var", OpenMode.Input)
			sqlEncPassword = LineInput(1)
			FileClose(1)
		End If
		If Encode(txtAdminPass.Text, "<ENCODE_KEY>") <> sqlEncPassword Then
			MsgBox("Wrong Admin Password!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Exit Sub
		End If
		grpAdminPass.Visible = False
		Dim NewConfig As New frmConfig
		NewConfig.ShowDialog()
	End Sub

	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		grpAdminPass.Visible = False
	End Sub

	Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
		Dim regkey As String = InputBox("Enter your registration key:", "Register")
		' Cancelling or entering nothing leaves any existing vb.dll untouched.
		If regkey = "" Then Exit Sub
		' Overwrites vb.dll with the encoded key and then runs the same check as Button10, which
		' reads the file back through RegKeyIsValid.
		FileOpen(1, "vb.dll", OpenMode.Output)
		PrintLine(1, Encode(regkey, "6301523"))
		FileClose(1)
		Button10_Click(sender, e)
	End Sub

	Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
		If RegKeyIsValid() Then
			' Hiding lblDemo lifts the 20-row demo limit that cmdSaveTr_Click applies while the
			' label is visible.
			lblDemo.Visible = False
			MsgBox("The registration key is valid. Thank you for registering.", MsgBoxStyle.Information)
		Else
			MsgBox("The registration key is not valid. This remains the demo version.", MsgBoxStyle.Critical)
		End If
	End Sub
End Class
