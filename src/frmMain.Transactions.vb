' Saves a transaction typed on this form into the Jet database file zakah.mdb, manages the date
' option buttons, and looks up car details by phone number. cmdSaveTr_Click pads the date boxes
' and then takes one of two paths. The pay-Zakah path inserts one row into ZakahPayments. The
' other path reads ZakahConfig for the current cash-flow table index, the row cap and the start
' year, and appends one to three rows to that ZakahCashFlowN table, moving to a new table when the
' current one is full. Every insert binds its values through SetCommandParameters in column order,
' and the CheckedChanged handlers decide which date boxes are editable.
Option Strict Off
Option Explicit On 
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The login check runs before On Error is armed, so only the later steps can reach err1. After
    ''' that point, any runtime failure (a non-numeric amount, a missing table, a failed insert)
    ''' jumps to err1 and shows a single generic message.
    ''' </summary>
    Private Sub cmdSaveTr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveTr.Click
        If cmdLogINshow.Visible = True Then
            MsgBox("You are not logged in!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        On Error GoTo err1
        Dim cash As Single

        ' Normalises the transaction date in place, so the form shows what gets stored. Day "5"
        ' becomes "05" and year "24" becomes "2024". An empty day or month becomes "01", while an
        ' empty year aborts the save. The length-1 padding runs before the empty-box default, and
        ' neither touches a two-character day or month.
        If Len(txtTrDay.Text) = 1 Then
            txtTrDay.Text = "0" + txtTrDay.Text
        End If
        If Len(txtTrMonth.Text) = 1 Then
            txtTrMonth.Text = "0" + txtTrMonth.Text
        End If

        If Len(txtTrYear.Text) = 2 Then
            txtTrYear.Text = "20" + txtTrYear.Text
        End If

        If Len(txtTrDay.Text) = 0 Then
            txtTrDay.Text = "01" + txtTrDay.Text
        End If
        If Len(txtTrMonth.Text) = 0 Then
            txtTrMonth.Text = "01" + txtTrMonth.Text
        End If

        If Len(txtTrYear.Text) = 0 Then
            MsgBox("Year must be entered in the correct format (eg. 2004)", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Only the date group whose option is selected is normalised, using the same rules as the
        ' transaction date. The other group's boxes are left untouched.
        If optWithDate.Checked = True Then
            If Len(txtWithDatedd.Text) = 1 Then
                txtWithDatedd.Text = "0" + txtWithDatedd.Text
            End If
            If Len(txtWithDatemm.Text) = 1 Then
                txtWithDatemm.Text = "0" + txtWithDatemm.Text
            End If
            If Len(txtWithDateyyyy.Text) = 2 Then
                txtWithDateyyyy.Text = "20" + txtWithDateyyyy.Text
            End If
            If Len(txtWithDatedd.Text) = 0 Then
                txtWithDatedd.Text = "01"
            End If
            If Len(txtWithDatemm.Text) = 0 Then
                txtWithDatemm.Text = "01"
            End If
            If Len(txtWithDateyyyy.Text) = 0 Then
                MsgBox("Year must be entered in the correct format (eg. 2004)", MsgBoxStyle.Critical)
                Exit Sub
            End If
        ElseIf optActDate.Checked = True Then
            If Len(txtActDatedd.Text) = 1 Then
                txtActDatedd.Text = "0" + txtActDatedd.Text
            End If
            If Len(txtActDatemm.Text) = 1 Then
                txtActDatemm.Text = "0" + txtActDatemm.Text
            End If
            If Len(txtActDateyyyy.Text) = 2 Then
                txtActDateyyyy.Text = "20" + txtActDateyyyy.Text
            End If
            If Len(txtActDatedd.Text) = 0 Then
                txtActDatedd.Text = "01"
            End If
            If Len(txtActDatemm.Text) = 0 Then
                txtActDatemm.Text = "01"
            End If
            If Len(txtActDateyyyy.Text) = 0 Then
                MsgBox("Year must be entered in the correct format (eg. 2004)", MsgBoxStyle.Critical)

                Exit Sub
            End If
        End If


        Dim tabname, sql, accnum As String
        Dim amount, accbal As Single
        Dim sqlcmd As OleDb.OleDbCommand
        Dim drpt As OleDb.OleDbDataReader

        ' "N" is the stored value for whichever of withdrawal date or actual date was not chosen.
        Dim withdate As String = "N"
        Dim actdate As String = "N"
        Dim trdate, trans, trtime, propname As String

        accnum = txtAccNumber.Text
        ' With Option Strict Off, the text is converted to Single implicitly. Text that is not a
        ' number raises an error here, which lands in err1 before any database work is done.
        amount = txtTr.Text
        trans = cbTr.Text
        ' Stored as dd/mm/yyyy text. For example, day 5, month 3 and year 24 give "05/03/2024".
        trdate = txtTrDay.Text + "/" + txtTrMonth.Text + "/" + txtTrYear.Text
        trtime = txtTrTime.Text

        ' An empty balance box is stored as 0, and an empty property name as "NA".
        If txtBalance.Text = "" Then
            accbal = "0"
        Else
            accbal = txtBalance.Text
        End If

        If txtPropName.Text = "" Then
            propname = "NA"
        Else
            propname = txtPropName.Text
        End If


        If optActDate.Checked = True Then
            If txtActDateyyyy.Text <> "" Then
                actdate = txtActDatedd.Text + "/" + txtActDatemm.Text + "/" + txtActDateyyyy.Text
            Else
                MsgBox("Please enter a valid Actual Date. Transaction was not added!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        If optWithDate.Checked = True Then
            If txtWithDateyyyy.Text <> "" Then
                withdate = txtWithDatedd.Text + "/" + txtWithDatemm.Text + "/" + txtWithDateyyyy.Text
            Else
                MsgBox("Please enter a valid Withdrawal Date. Transaction was not added!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If


        'Declare  OleDb.OleDbConnection object 
        Dim conn As New OleDb.OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")

        sqlcmd = New OleDb.OleDbCommand("", conn)
        Console.WriteLine("Connection State::" + conn.State.ToString)

        sqlcmd.Connection = conn

        'Open connection
        conn.Open()
        ' The pay-Zakah path writes only account, date, time and the amount as typed. It skips the
        ' config lookup, the year checks and the row cap entirely.
        If optPayZakah.Checked = True Then
            tabname = "ZakahPayments"
            sql = "INSERT INTO " & tabname & " (AccNumber,trdate,trtime,amount) VALUES (?,?,?,?)"
            sqlcmd.CommandText = sql
            SetCommandParameters(sqlcmd, accnum, trdate, trtime, amount)
            Console.WriteLine("INSERT, Total rows affected:" + CStr(sqlcmd.ExecuteNonQuery()))
        Else
            Dim newcashflowindx, cashflowmaxrowsize, indexlength, startyear As Integer
            tabname = "ZakahConfig"
            sql = "SELECT * FROM " & tabname & ""
            sqlcmd.CommandText = sql
            drpt = sqlcmd.ExecuteReader
            ' If ZakahConfig has several rows, the values from the last row read win. If it has
            ' none, the index, cap and start year all stay 0.
            While drpt.Read

                newcashflowindx = drpt.Item("CashFlowTableIndx")
                cashflowmaxrowsize = drpt.Item("CashFlowMaxRowSize")
                startyear = drpt.Item("StartYear")

            End While
            drpt.Close()

            ' The check uses <, so a year equal to StartYear is accepted. The withdrawal or actual
            ' date year is checked the same way, but only for the option that is selected.
            If CInt(txtTrYear.Text) < startyear Then
                MsgBox("Error: The year entered must be more than " + CStr(startyear), MsgBoxStyle.Critical)
                Exit Sub
            End If

            If optWithDate.Checked = True Then

                If CInt(txtWithDateyyyy.Text) < startyear Then
                    MsgBox("Error: The year entered must be more than " + CStr(startyear), MsgBoxStyle.Critical)
                    Exit Sub
                End If
            ElseIf optActDate.Checked = True Then

                If CInt(txtActDateyyyy.Text) < startyear Then
                    MsgBox("Error: The year entered must be more than " + CStr(startyear), MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            ' Current rows in the active cash-flow table decide both the demo cap and whether to
            ' roll over to a new table.
            tabname = "ZakahCashFlow" + CStr(newcashflowindx)
            sql = "select count(*) from " & tabname
            sqlcmd.CommandText = sql
            drpt = sqlcmd.ExecuteReader
            While drpt.Read
                indexlength = drpt.Item(0)
            End While
            drpt.Close()

            ' While lblDemo is visible, saving stops once the active table holds 20 or more rows.
            If indexlength >= 20 And lblDemo.Visible = True Then
                MsgBox("Sorry, your Demo version does not allow you to add more transactions. You can buy the registered version to get un-limited transactions عفوا ان نسختك التجريبية هذه لا تسمح لك باضافة مزيد من العمليات. يمكنك شراء النسخة الأصلية لكي تتمكن من اضافة أي عدد من العمليات", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Rollover example: with index 3, a cap of 500 and 500 rows, the index becomes 4. The
            ' UPDATE (no WHERE clause, so every config row) is run first, then ZakahCashFlow4 is
            ' created, and the rows below go into it.
            If indexlength >= cashflowmaxrowsize Then

                newcashflowindx = newcashflowindx + 1
                tabname = "ZakahConfig"
                sql = "UPDATE " & tabname & " SET CashFlowTableIndx=" + CStr(newcashflowindx)
                sqlcmd.CommandText = sql
                sqlcmd.ExecuteNonQuery()


                'Create new tables zakah+index
                tabname = "ZakahCashFlow" + CStr(newcashflowindx)

                ' The column list here must match the nine columns every insert below names. SN is
                ' filled by the database.
                sql = "CREATE TABLE  " + tabname + " (SN autoincrement, AccNumber varchar(40), trdate varchar(20), trtime varchar(20), amount number(20,2), balance number(20,2), withdate varchar(20), actdate varchar(20), propname varchar(50), trans varchar(50))"

                sqlcmd.CommandText = sql
                Console.WriteLine("CREATE:" + CStr(sqlcmd.ExecuteNonQuery))

            End If


            tabname = "ZakahCashFlow" + CStr(newcashflowindx)

            'Insert deposit payment
            If InStr(cbTr.Text, "1") Then

                ' The sign comes from the transaction type, not from what was typed. A deposit is
                ' always stored as a positive amount and a withdrawal as a negative one.
                cash = Math.Abs(amount)


                sql = "INSERT INTO " & tabname & " (AccNumber,trdate,trtime,amount,trans,balance,withdate,actdate,propname) VALUES (?,?,?,?,?,?,?,?,?)"

                sqlcmd.CommandText = sql
                ' Values are bound by position, so their order must follow the column list in the
                ' SQL text. propname is always set by this point, so If() passes it through
                ' unchanged.
                SetCommandParameters(sqlcmd, accnum, trdate, trtime, cash, trans, accbal, withdate, actdate, If(propname, ""))
                Console.WriteLine("INSERT, Total rows affected:" + CStr(sqlcmd.ExecuteNonQuery()))

                'Insert withdrawal payment

            ElseIf InStr(cbTr.Text, "2") Then

                cash = 0 - Math.Abs(amount)


                sql = "INSERT INTO " & tabname & " (AccNumber,trdate,trtime,amount,trans,balance,withdate,actdate,propname) VALUES (?,?,?,?,?,?,?,?,?)"

                sqlcmd.CommandText = sql
                SetCommandParameters(sqlcmd, accnum, trdate, trtime, cash, trans, accbal, withdate, actdate, If(propname, ""))
                Console.WriteLine("INSERT, Total rows affected:" + CStr(sqlcmd.ExecuteNonQuery()))


                'Insert sell 30 payment


            ElseIf InStr(cbTr.Text, "3") Then


                Dim cashloss As Single
                Dim tmpstr As String
                ' Cancelling the input box returns an empty string, which fails IsNumeric and
                ' aborts before any row is written.
                tmpstr = InputBox("Enter the amount of Profit/Loss in this Sale. Profit is positive and Loss is negative. أدخل مبلغ الربح أو الخسارة في هذا البيع. الربح موجب والخسارة سالبة. ", "", "0")
                If IsNumeric(tmpstr) Then
                    cashloss = CSng(tmpstr)
                Else
                    MsgBox("Entered values is not valid. Operation failed. المبلغ المدخل غير صحيح. المحاولة غير ناجحة", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' A sale writes three rows. For an amount of 1000 and a profit of 150, the rows
                ' are -1000 under the type text, +1000 under "(Cash)", and +150 under
                ' "(Profit/Loss)". A loss of 150 makes the third row -150.
                cash = 0 - Math.Abs(amount)


                sql = "INSERT INTO " & tabname & " (AccNumber,trdate,trtime,amount,trans,balance,withdate,actdate,propname) VALUES (?,?,?,?,?,?,?,?,?)"

                sqlcmd.CommandText = sql
                SetCommandParameters(sqlcmd, accnum, trdate, trtime, cash, trans, accbal, withdate, actdate, If(propname, ""))
                Console.WriteLine("INSERT, Total rows affected:" + CStr(sqlcmd.ExecuteNonQuery()))



                cash = Math.Abs(amount)
                Dim text As String = trans + " (Cash)"

                sql = "INSERT INTO " & tabname & " (AccNumber,trdate,trtime,amount,trans,balance,withdate,actdate,propname) VALUES (?,?,?,?,?,?,?,?,?)"

                sqlcmd.CommandText = sql
                SetCommandParameters(sqlcmd, accnum, trdate, trtime, cash, text, accbal, withdate, actdate, If(propname, ""))
                Console.WriteLine("INSERT, Total rows affected:" + CStr(sqlcmd.ExecuteNonQuery()))


                cash = cashloss
                text = trans + " (Profit/Loss)"

                sql = "INSERT INTO " & tabname & " (AccNumber,trdate,trtime,amount,trans,balance,withdate,actdate,propname) VALUES (?,?,?,?,?,?,?,?,?)"

                sqlcmd.CommandText = sql
                SetCommandParameters(sqlcmd, accnum, trdate, trtime, cash, text, accbal, withdate, actdate, If(propname, ""))
                Console.WriteLine("INSERT, Total rows affected:" + CStr(sqlcmd.ExecuteNonQuery()))


                'Insert auto sell 30 payment


            ElseIf InStr(cbTr.Text, "4") Then


                ' Writes two rows that offset each other. For an amount of 1000, the rows are
                ' -1000 under "(Cash)" and +1000 under the plain type text. No profit or loss is
                ' asked for.
                cash = 0 - Math.Abs(amount)
                Dim text As String = trans + " (Cash)"

                sql = "INSERT INTO " & tabname & " (AccNumber,trdate,trtime,amount,trans,balance,withdate,actdate,propname) VALUES (?,?,?,?,?,?,?,?,?)"

                sqlcmd.CommandText = sql
                SetCommandParameters(sqlcmd, accnum, trdate, trtime, cash, text, accbal, withdate, actdate, If(propname, ""))
                Console.WriteLine("INSERT, Total rows affected:" + CStr(sqlcmd.ExecuteNonQuery()))


                cash = Math.Abs(amount)

                sql = "INSERT INTO " & tabname & " (AccNumber,trdate,trtime,amount,trans,balance,withdate,actdate,propname) VALUES (?,?,?,?,?,?,?,?,?)"

                sqlcmd.CommandText = sql
                SetCommandParameters(sqlcmd, accnum, trdate, trtime, cash, trans, accbal, withdate, actdate, If(propname, ""))
                Console.WriteLine("INSERT, Total rows affected:" + CStr(sqlcmd.ExecuteNonQuery()))


            End If


        End If

        ' The connection is only closed on this successful path. The early Exit Sub returns and
        ' err1 leave it as it is.
        conn.Close()


        ' The amount shown is the value as typed, before any sign was forced. For a sale, it is
        ' also not the profit/loss figure.
        MsgBox("Transaction has been saved with an amount of " + CStr(amount) + " on date:" + trdate, MsgBoxStyle.Information)

        ' Selecting optNewTr fires its CheckedChanged handler, which disables every date box for
        ' the next entry.
        optNewTr.Checked = True
        Exit Sub
err1:
        MsgBox("General Failure Error. Make sure that you are properly connected to the system and that the information you entered are in the correct format. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' OleDb matches "?" placeholders by position and ignores the names. Clearing first is needed
    ''' because one command object is reused for several inserts in a row. Without it, values from
    ''' the previous insert would stay bound ahead of the new ones.
    ''' </summary>
    Private Sub SetCommandParameters(ByVal cmd As OleDb.OleDbCommand, ByVal ParamArray values() As Object)
        cmd.Parameters.Clear()
        For Each value As Object In values
            cmd.Parameters.AddWithValue("?", value)
        Next
    End Sub


    Private Sub txtWithDatemm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWithDatemm.TextChanged

    End Sub

    Private Sub txtWithDatedd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWithDatedd.TextChanged

    End Sub
    ''' <summary>
    ''' Returns "driver, phone, car, plate" for the car whose MobilePhone matches num, "Error" when
    ''' no row matches, or Nothing if an exception was caught and shown. Every row of cars is read,
    ''' and the comparison is done here rather than in SQL.
    ''' </summary>
    Public Function getcarinfo(ByVal num As String) As Object

        Dim sql As String
        Dim plate, drivercar, carstr, phone, carphone As String

        'Declare  OleDb.OleDbConnection object 
        Dim conn As New OleDb.OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")
        sql = "SELECT * FROM cars"

        Try
            ' Retrieve data from tables

            Dim sqlcmd As OleDb.OleDbCommand
            Dim drpt As OleDb.OleDbDataReader
            Dim phonecarrecordcount, ownerlen, numlen As Integer

            sqlcmd = New OleDb.OleDbCommand("", conn)
            Console.WriteLine("Connection State::" + conn.State.ToString)

            sqlcmd.Connection = conn
            conn.Open()
            sqlcmd.CommandText = sql
            drpt = sqlcmd.ExecuteReader
            phonecarrecordcount = 0


            While drpt.Read

                phone = drpt.Item("MobilePhone")
                ownerlen = Len(num)
                numlen = Len(phone)

                ' Compares nine characters starting nine before the end of each string. For a
                ' 12-character value, that is characters 3 through 11, so the last character is
                ' not compared. A value shorter than ten characters gives a start position below
                ' 1, which Mid rejects with an exception that the Catch below reports.
                If Mid(phone, numlen - 9, 9) = Mid(num, ownerlen - 9, 9) Then
                    ' When several rows match, the last matching row supplies the driver, phone, car
                    ' and plate.
                    phonecarrecordcount = 1
                    carphone = phone
                    drivercar = drpt.Item("Driver")
                    carstr = drpt.Item("Car")
                    plate = drpt.Item("PlateNumber")

                End If

            End While

            ' phonecarrecordcount works as a found flag, not a count. It is set to 1 on any match
            ' and never incremented.
            If phonecarrecordcount = 1 Then

                getcarinfo = drivercar + ", " + carphone + ", " + carstr + ", " + plate
                Exit Function

            End If

            getcarinfo = "Error"

        Catch ex As Exception
            ' The exception is only displayed, and the Finally still closes the connection before
            ' the function returns.
            MessageBox.Show(ex.ToString)
        Finally
            conn.Close()
        End Try

    End Function


    Private Sub optWithDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWithDate.CheckedChanged
        If optWithDate.Checked = True Then


            ' Selecting this option overwrites the year box with the current year each time. The
            ' day and month keep whatever they held.
            txtWithDateyyyy.Text = Format(Now, "yyyy")

            ' A negative amount cancels this option by selecting optNewTr, whose handler disables
            ' every date box. An empty or non-numeric amount counts as 0 and leaves the option on.
            If Val(txtTr.Text) < 0 Then
                MsgBox("This operation is not valid for Withdrawal!", MsgBoxStyle.Critical)
                optNewTr.Checked = True
            Else
                ' Only one date group is editable at a time. The withdrawal search button follows
                ' the withdrawal group.
                txtActDateyyyy.Enabled = False
                txtActDatemm.Enabled = False
                txtActDatedd.Enabled = False

                txtWithDateyyyy.Enabled = True
                txtWithDatemm.Enabled = True
                txtWithDatedd.Enabled = True
                cmdWithSearch.Enabled = True

                txtWithDatedd.Focus()
            End If


        End If
    End Sub

    Private Sub optActDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optActDate.CheckedChanged

        If optActDate.Checked = True Then
            ' Mirrors the withdrawal option: it fills the current year, enables the actual date
            ' boxes, and disables the withdrawal boxes together with their search button.
            txtActDateyyyy.Text = Format(Now, "yyyy")

            ' A negative amount cancels this option by selecting optNewTr, whose handler disables
            ' every date box. An empty or non-numeric amount counts as 0 and leaves the option on.
            If Val(txtTr.Text) < 0 Then
                MsgBox("This operation is not valid for Withdrawal!", MsgBoxStyle.Critical)
                optNewTr.Checked = True
            Else

                txtActDateyyyy.Enabled = True
                txtActDatemm.Enabled = True
                txtActDatedd.Enabled = True

                txtWithDateyyyy.Enabled = False
                txtWithDatemm.Enabled = False
                txtWithDatedd.Enabled = False
                cmdWithSearch.Enabled = False

                txtActDatedd.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shared by two radio buttons. With Option Strict Off, sender.Checked is resolved at run time.
    ''' Choosing either one leaves no date box editable, so cmdSaveTr_Click then stores "N" for both
    ''' optional dates.
    ''' </summary>
    Private Sub optNewTr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNewTr.CheckedChanged, optPayZakah.CheckedChanged
        If sender.Checked = True Then
            txtActDateyyyy.Enabled = False
            txtActDatemm.Enabled = False
            txtActDatedd.Enabled = False

            txtWithDateyyyy.Enabled = False
            txtWithDatemm.Enabled = False
            txtWithDatedd.Enabled = False
            cmdWithSearch.Enabled = False
        End If
    End Sub


End Class
