Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.IO
Imports System.Math
Imports System.Drawing.Printing
Public Class frmConfig

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		' ****************************************************************************************
		'THIS should be run ONLY ONCE FOR EACH INSTALLATION, this does the following:
		'  *Creates the CashFlow data table
		'  *Creates the Zakah amount and config tables
		'  *Creates all customer information tables
		'
		On Error GoTo Catch1
		Dim tableName, queryString As String, lMaxRows As Integer, iCashFlowIndx As Integer
		Dim Connect As New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")
		Dim sqlCommand As New OleDbCommand("", Connect)

		Console.WriteLine("Connection State::" & Connect.State.ToString())

		sqlCommand.Connection = Connect
		Connect.Open()

		'create first the CustInfo table first that holds basic customer information
		lMaxRows = CInt(txtMaxRowSize.Text) 'get the current value from the form (could be adjusted by admin using this form)
		iCashFlowIndx = 1

		tableName = "ZakahCustInfo"
		queryString = "CREATE TABLE  " & tableName & " ( AccNumber varchar(40), custname varchar(50), joindate varchar(20), jointime varchar(20), programtype varchar(10), reportingmethod varchar(20))"
		sqlCommand.CommandText = queryString
		Console.WriteLine("CREATE:" & sqlCommand.ExecuteNonQuery())'make sure that you create only once each table

		'create cashflow table
		tableName = "ZakahCashFlow" & iCashFlowIndx
		queryString = "CREATE TABLE  " & tableName & " (SN autoincrement, AccNumber varchar(40), trdate varchar(20), trtime varchar(20), amount number(20,2), balance number(20,2), withdate varchar(20), actdate varchar(20), propname varchar(50))"
		sqlCommand.CommandText = queryString
		Console.WriteLine("CREATE:" & sqlCommand.ExecuteNonQuery())'make sure that you create only once each table

		'create Zakah amount table
		tableName = "ZakahAmount"
		queryString = "CREATE TABLE  " & tableName & " ( AccNumber varchar(40), m1 number(20,2), m2 number(20,2), m3 number(20,2), m4 number(20,2), m5 number(20,2), m6 number(20,2), m7 number(20,2), m8 number(20,2), m9 number(20,2), m10 number(20,2), m11 number(20,2), m12 number(20,2), lastupdate varchar(20))"
		sqlCommand.CommandText = queryString
		Console.WriteLine("CREATE:" & sqlCommand.ExecuteNonQuery())'make sure that you create only once each table

		'create the config table
		tableName = "ZakahConfig"
		queryString = "CREATE TABLE  " & tableName & "(CashFlowMaxRowSize number(20), CashFlowTableIndx number(20), StartYear number(4))"
		sqlCommand.CommandText = queryString
		Console.WriteLine("CREATE:" & sqlCommand.ExecuteNonQuery())'make sure that you create only once each table

		queryString = "INSERT INTO " & tableName & " VALUES (" & CStr(lMaxRows) & "," & CStr(iCashFlowIndx) & ",'2000')"
		sqlCommand.CommandText = queryString
		Console.WriteLine("INSERT, Total rows affected:" & sqlCommand.ExecuteNonQuery())

		Connect.Close()
		MsgBox("Tables are created successfully.", vbOKOnly + vbInformation)
		Exit Sub
Catch1:
		MsgBox("General Failure Error in: frmNewCustomer.cmdCreate. Make sure that you are properly logged in to the system and that the Tables are not already created!.", vbOKOnly + vbCritical)
		Connect.Close()
		Exit Sub
	End Sub

	Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' ****************************************************************************************
		'  THIS SUB-ROUTINE will Initialize and Load the maximum number of rows allowed from the config table
		'   it will only show the max number of rows
		' ****************************************************************************************
		Dim lMaxRows As Integer, queryString As String
		On Error GoTo Catch1
		Dim tableName As String

		'Define the SQL connetion
		Dim Connect As New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")
		Dim sqlReader As OleDbDataReader
		Dim sqlCommand As New OleDbCommand("", Connect)
		Console.WriteLine("Connection State::" & Connect.State.ToString())
		sqlCommand.Connection = Connect
		Connect.Open()

		'read the config table
		tableName = "ZakahConfig"
		queryString = "SELECT * FROM " & tableName & ""
		sqlCommand.CommandText = queryString
		sqlReader = sqlCommand.ExecuteReader
		While sqlReader.Read
			lMaxRows = CInt(sqlReader("CashFlowMaxRowSize"))
		End While
		sqlReader.Close()
		Connect.Close()
		txtMaxRowSize.Text = CStr(lMaxRows)
		Exit Sub
Catch1:
		txtMaxRowSize.Text = "10000000"
		Exit Sub
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		' ****************************************************************************************
		'This will delete all Zakah tables. The number of cash flow tables will be
		' obtained from the Zakah config table
		'
		Dim iCashFlowIndx As Integer
		Dim queryString As String
		On Error GoTo Catch1
		Dim tableName As String
		Dim lReply As Integer
		Dim sqlReader As OleDbDataReader
		lReply = MsgBox("WARNING: Are you sure you want to delete all Zakah tables from the system (if exist)? Doing so will delete all information about ALL Zakah customers.", vbYesNo)
		If lReply = vbNo Then Exit Sub

		'Define the SQL connetion
		Dim Connect As New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")
		Dim sqlCommand As New OleDbCommand("", Connect)
		Console.WriteLine("Connection State::" & Connect.State.ToString())
		sqlCommand.Connection = Connect

		Connect.Open()

		'delete first the customer information table, together with its information
		tableName = "ZakahCustInfo"
		queryString = "DROP TABLE " & tableName & ""
		sqlCommand.CommandText = queryString
		Console.WriteLine("DROP:" & sqlCommand.ExecuteNonQuery())

		'then get the list of cashflow tables to be deleted
		tableName = "ZakahConfig"
		queryString = "SELECT * FROM " & tableName & ""
		sqlCommand.CommandText = queryString
		sqlReader = sqlCommand.ExecuteReader

		While sqlReader.Read
			iCashFlowIndx = CInt(sqlReader("CashFlowTableIndx"))
		End While
		sqlReader.Close()

		'delete all the cash flow tables
		For iCnt As Integer = 1 To iCashFlowIndx
			tableName = "ZakahCashFlow" & iCnt
			queryString = "DROP TABLE " & tableName & ""
			sqlCommand.CommandText = queryString
			Console.WriteLine("DROP:" & sqlCommand.ExecuteNonQuery())
		Next iCnt

		'delete the Zakah amount table
		tableName = "ZakahAmount"
		queryString = "DROP TABLE " & tableName & ""
		sqlCommand.CommandText = queryString
		Console.WriteLine("DROP:" & sqlCommand.ExecuteNonQuery())

		'delete the config table
		tableName = "ZakahConfig"
		queryString = "DROP TABLE " & tableName & ""
		sqlCommand.CommandText = queryString
		Console.WriteLine("DROP:" & sqlCommand.ExecuteNonQuery())

		Connect.Close()
		MsgBox("All tables have been deleted from the database!", vbOKOnly)
		Exit Sub
Catch1:
		MsgBox("General Failure Error: Make sure that all the tables you want to delete exist on the database!", vbOKOnly + vbCritical)
		Connect.Close()
		Exit Sub

	End Sub
	Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
		' ****************************************************************************************
		'This will Update the maximum number of rows parameter
		' in the Zakah config table
		'
		Dim queryString As String
		On Error GoTo Catch1
		Dim lMaxRows As Integer
		Dim displayString As String
		Dim tableName As String
		Dim lReply As Integer
		lReply = MsgBox("WARNING: Are you sure you want to change Maximum number of rows in the ZakahCashFlow table? Only Admin person who knows what this table contains is supposed to do this change.", vbYesNo)
		If lReply = vbNo Then Exit Sub

		'Define the SQL connetion
		Dim Connect As New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")
		Dim sqlCommand As New OleDbCommand("", Connect)
		Console.WriteLine("Connection State::" & Connect.State.ToString())
		sqlCommand.Connection = Connect

		Connect.Open()

		lMaxRows = CInt(txtMaxRowSize.Text)
		'update config table
		tableName = "ZakahConfig"
		queryString = "UPDATE " & tableName & " SET CashFlowMaxRowSize=" & CStr(lMaxRows)
		sqlCommand.CommandText = queryString
		sqlCommand.ExecuteNonQuery()'Execute query

		Connect.Close()
		displayString = "Cash Flow Max Row Size is updated to" & CStr(lMaxRows)
		MsgBox(displayString, vbOKOnly + vbInformation)
		Exit Sub
Catch1:
		MsgBox("General Failure Error in: Make sure that you are properly logged in to the system and that the number you entered is valid integer!.", vbOKOnly + vbCritical)
		Connect.Close()
		Exit Sub

	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
		Exit Sub
	End Sub

	Private Sub UpdatePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatePassword.Click

		' ****************************************************************************************
		'Encodes the new Admin password and saves it to the password file
		' ****************************************************************************************
		On Error GoTo Catch1
		Dim sFileSel, sqlEncPassword As String, lReply As Integer

		If txtNewPassword.Text <> txtPasswordConfirm.Text Then
			MsgBox("Error: Passwords are not matching.", MsgBoxStyle.OkOnly + vbCritical)
			Exit Sub
		End If

		lReply = MsgBox("WARNING: Are you sure you want to change the Admin Password?", vbYesNo)
		If lReply = vbNo Then Exit Sub

		If txtNewPassword.TextLength > 0 Then
			sqlEncPassword = Encode(txtNewPassword.Text, "<ENCODE_KEY>")
		Else
			MsgBox("Error in Storing the new password!", MsgBoxStyle.OkOnly + vbCritical)
			Exit Sub
		End If

		sFileSel = "sql2.var"
		FileOpen(1, sFileSel, OpenMode.Output)
		PrintLine(1, sqlEncPassword)
		FileClose(1)
		MsgBox("Password is updated successfully.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
		Exit Sub
Catch1:
		MsgBox("General Failure Error in updating the Admin Password", MsgBoxStyle.OkOnly)
		Exit Sub
	End Sub

End Class
