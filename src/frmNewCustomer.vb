Imports System.Data.OleDb
Public Class frmNewCustomer

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		' Fills the join date and time in the formats that cmdSave_Click expects, so an untouched
		' form passes the date check.
		txtJoinDate.Text = Format(Now, "dd/MM/yyyy")
		txtJoinTime.Text = Format(Now, "HH:mm:ss")
	End Sub

	''' <summary>
	''' The checks run in order, account number first, and each refusal exits before the database is
	''' touched. Any later runtime error jumps to Catch1, which shows one general message and leaves
	''' the form open.
	''' </summary>
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		' ****************************************************************************************
		'Adds the customer to ZakahCustInfo and refreshes the account box of the main window
		' ****************************************************************************************
		On Error GoTo Catch1
		If txtAccNumber.Text = "" Then
			MsgBox("Error: Please enter an account number.", MsgBoxStyle.OkOnly + vbCritical)
			Exit Sub
		End If
		If ValidateDate(txtJoinDate.Text) = 0 Then
			MsgBox("Error: The join date must be entered as dd/mm/yyyy.", MsgBoxStyle.OkOnly + vbCritical)
			Exit Sub
		End If

		Dim Connect As New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")
		Dim sqlCommand As New OleDbCommand("INSERT INTO ZakahCustInfo (AccNumber,custname,joindate,jointime,programtype,reportingmethod) VALUES (?,?,?,?,?,?)", Connect)
		' The "?" placeholders bind by position, so this array must keep the order of the column
		' list. The "?" name passed to AddWithValue plays no part.
		For Each value As String In New String() {txtAccNumber.Text, txtCustName.Text, txtJoinDate.Text, txtJoinTime.Text, txtProgramType.Text, txtReportingMethod.Text}
			sqlCommand.Parameters.AddWithValue("?", value)
		Next
		Connect.Open()
		sqlCommand.ExecuteNonQuery()
		Connect.Close()

		' Refreshing before Close makes the main window's account box list the new account.
		frmMain.DefInstance.updateAccNumberCB()
		MsgBox("The account is added successfully.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
		Me.Close()
		Exit Sub
Catch1:
		MsgBox("General Failure Error in adding the account. Make sure that the data base is available.", MsgBoxStyle.OkOnly + vbCritical)
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

End Class
