Imports System.Data.OleDb
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pads the date boxes into dd, mm and yyyy form, loads the account's withdrawals from the
    ''' current cash-flow table, then moves the grid to the row whose date is nearest the typed
    ''' withdrawal date.
    ''' </summary>
    Private Sub cmdWithSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWithSearch.Click
        On Error GoTo err1

        ' The year is the only required part. Day and month get defaults below, and the padded
        ' text is written back into the boxes, so the user sees the values that were used.
        If Len(txtTrYear.Text) = 0 Then
            MsgBox("Year must be entered in the correct format (eg. 2004)", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The empty check runs before the length-1 check. An empty box therefore becomes "01" and
        ' is left alone afterwards, while "7" becomes "07".
        If Len(txtTrDay.Text) = 0 Then
            txtTrDay.Text = "01" & txtTrDay.Text
        End If
        If Len(txtTrMonth.Text) = 0 Then
            txtTrMonth.Text = "01" & txtTrMonth.Text
        End If
        If Len(txtTrDay.Text) = 1 Then
            txtTrDay.Text = "0" & txtTrDay.Text
        End If
        If Len(txtTrMonth.Text) = 1 Then
            txtTrMonth.Text = "0" & txtTrMonth.Text
        End If
        ' Only a two-digit year is widened, for example "04" to "2004". Any other length is left
        ' as typed.
        If Len(txtTrYear.Text) = 2 Then
            txtTrYear.Text = "20" & txtTrYear.Text
        End If

        ' Only the date group whose option button is checked is padded, by the same rules as the
        ' transaction date.
        If optWithDate.Checked Then
            If Len(txtWithDateyyyy.Text) = 0 Then
                MsgBox("Year must be entered in the correct format (eg. 2004)", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Len(txtWithDatedd.Text) = 0 Then
                txtWithDatedd.Text = "01"
            End If
            If Len(txtWithDatemm.Text) = 0 Then
                txtWithDatemm.Text = "01"
            End If
            If Len(txtWithDatedd.Text) = 1 Then
                txtWithDatedd.Text = "0" & txtWithDatedd.Text
            End If
            If Len(txtWithDatemm.Text) = 1 Then
                txtWithDatemm.Text = "0" & txtWithDatemm.Text
            End If
            If Len(txtWithDateyyyy.Text) = 2 Then
                txtWithDateyyyy.Text = "20" & txtWithDateyyyy.Text
            End If
        ElseIf optActDate.Checked Then
            If Len(txtActDateyyyy.Text) = 0 Then
                MsgBox("Year must be entered in the correct format (eg. 2004)", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Len(txtActDatedd.Text) = 0 Then
                txtActDatedd.Text = "01"
            End If
            If Len(txtActDatemm.Text) = 0 Then
                txtActDatemm.Text = "01"
            End If
            If Len(txtActDatedd.Text) = 1 Then
                txtActDatedd.Text = "0" & txtActDatedd.Text
            End If
            If Len(txtActDatemm.Text) = 1 Then
                txtActDatemm.Text = "0" & txtActDatemm.Text
            End If
            If Len(txtActDateyyyy.Text) = 2 Then
                txtActDateyyyy.Text = "20" & txtActDateyyyy.Text
            End If
        End If

        Dim strConn As String
        strConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"
        Dim MySqlstatement As String

        Dim sqlcmd As OleDb.OleDbCommand

        Dim dsDAt2 As DataSet

        Dim myconnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConn)

        sqlcmd = New OleDb.OleDbCommand("", myconnection)

        Console.WriteLine("Connection State::" & myconnection.State.ToString())

        sqlcmd.Connection = myconnection

        Dim dbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter

        myconnection.Open()

        Dim tblname As String = "ZakahConfig"
        MySqlstatement = "SELECT * FROM " & tblname & ""

        sqlcmd.CommandText = MySqlstatement
        ' Every ZakahConfig row overwrites newcashflowtblindx, so the last row read wins. With no
        ' rows the index stays 0.
        Dim dr As OleDb.OleDbDataReader = sqlcmd.ExecuteReader

        Dim newcashflowtblindx As Integer

        Do While dr.Read()       ' Read the records from Access.
            newcashflowtblindx = dr("CashFlowTableIndx")
        Loop
        dr.Close()

        Dim accountnumber As String
        accountnumber = txtAccNumber.Text

        ' For example, an index of 3 selects table ZakahCashFlow3.
        tblname = "ZakahCashFlow" & newcashflowtblindx
        ' Only strictly negative amounts of this account are withdrawals here, so zero-amount rows
        ' are not loaded.
        MySqlstatement = "SELECT * FROM " & tblname & " where amount<0 and AccNumber = ?"
        dsDAt2 = New DataSet("zakahDataSet")
        dbDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter(MySqlstatement, myconnection)
        ' OLE DB binds ? markers by position, so this single parameter fills the AccNumber
        ' placeholder with the account text.
        dbDataAdapter2.SelectCommand.Parameters.AddWithValue("?", accountnumber)
        ' The rows go into a DataSet table named "amount", and the grid binds to that same member
        ' name.
        dbDataAdapter2.Fill(dsDAt2, "amount")

        ' The grid is bound before the empty check, so an empty result still replaces whatever the
        ' grid showed before.
        DataGrid1.SetDataBinding(dsDAt2, "amount")
        myconnection.Close()

        Me.DataGrid1.CaptionText = "Withdrawals, Acc.: " & accountnumber

        'Make sure that data is found...
        If dsDAt2.Tables(0).Rows.Count = 0 Then
            MsgBox("No withdrawals found in the current Cash Flow Table!", MsgBoxStyle.Critical)
            myconnection.Close()
            Exit Sub
        End If

        Dim onedatevalued, onedatevalues As String

        Dim dayd As Integer
        Dim datecur As Integer

        ' The date search depends only on the withdrawal year box having text, not on which option
        ' button is checked.
        If txtWithDateyyyy.Text <> "" Then
            Dim i2 As Integer

            onedatevalued = txtWithDatedd.Text & txtWithDatemm.Text & txtWithDateyyyy.Text
            ' The date becomes a rough day number: day + month*30 + year*365. For 15/03/2004: 15 +
            ' 90 + 731460 = 731565. It is used only to rank how far apart two dates are.
            datecur = CInt(Mid(onedatevalued, 1, 2)) + CInt(Mid(onedatevalued, 3, 2)) * 30 + CInt(Mid(onedatevalued, 5, 4)) * 365

            Dim found As Integer = 0
            Dim closestrow As Integer = 0
            Dim mindiff As Integer
            ' Walks every loaded row and keeps the index whose date is nearest the target.
            For i2 = 0 To dsDAt2.Tables(0).Rows.Count() - 1

                ' Grid column 2 is trdate, which holds dates as dd/mm/yyyy: day, month and year are
                ' read at positions 1, 4 and 7.
                onedatevalues = DataGrid1(i2, 2)

                ' A row dated 10/03/2004 gives 10 + 90 + 731460 = 731560, which is 5 away from the
                ' 731565 target above.
                dayd = CInt(Mid(onedatevalues, 1, 2)) + CInt(Mid(onedatevalues, 4, 2)) * 30 + CInt(Mid(onedatevalues, 7, 4)) * 365

                Dim diff As Integer = Math.Abs(datecur - dayd)
                ' The first row seeds the minimum, so closestrow starts at row 0 when no later row is
                ' closer.
                If i2 = 0 Then
                    mindiff = diff
                End If
                ' A difference of 0 counts as an exact match and ends the scan at once.
                If diff = 0 Then
                    found = 1
                    closestrow = i2
                    Exit For
                Else
                    ' The comparison is strict, so when several rows are equally near, the
                    ' earliest of them is kept.
                    If diff < mindiff Then
                        mindiff = diff
                        closestrow = i2
                    End If
                End If
            Next

            ' Setting CurrentCell raises CurrentCellChanged. That handler returns at once here
            ' because this view's caption starts with "Withdrawals", not "Trans., Acc.: ".
            DataGrid1.CurrentCell = New DataGridCell(closestrow, 1)
            DataGrid1.Select(closestrow)
            If found = 0 Then
                MsgBox("Date specified is not found. The closest date was selected.", MsgBoxStyle.Information)
            Else
                MsgBox("Withdrawal Date is found!", MsgBoxStyle.Information)
            End If
            ' The selected row's own date is copied back into the boxes. After a near match, the
            ' boxes therefore show the date actually found, not the one typed.
            onedatevalues = DataGrid1(Me.DataGrid1.CurrentRowIndex, 2)

            txtWithDatedd.Text = Mid(onedatevalues, 1, 2)
            txtWithDatemm.Text = Mid(onedatevalues, 4, 2)
            txtWithDateyyyy.Text = Mid(onedatevalues, 7, 4)
        End If

        Exit Sub
' Any run-time error in the handler jumps here, including CInt on non-numeric date text or a
' missing table. The connection is then closed.
err1:   MsgBox("General Failure Error. Make sure that you are properly connected to the system and that the information you entered are in the correct format. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical)
        myconnection.Close()
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub

    ''' <summary>
    ''' Acts only on the grid view whose caption starts with "Trans., Acc.: ". In that view, column
    ''' 2 is read as the amount and column 0 as a dd/mm/yyyy date.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        ' "Trans., Acc.: " is exactly 14 characters, so the first 14 characters of the caption are
        ' compared with it.
        If Mid(DataGrid1.CaptionText, 1, 14) <> "Trans., Acc.: " Then
            Exit Sub
        End If

        Dim twithdraw As Single

        ' The cell value is converted to Single through late binding, so a non-numeric cell raises
        ' an error here.
        twithdraw = DataGrid1(Me.DataGrid1.CurrentRowIndex, 2)
        ' A zero amount is not positive, so it is treated like a withdrawal and its date is
        ' copied.
        If twithdraw > 0 Then
            MsgBox("The transaction you selected is not negative!", MsgBoxStyle.Critical)
        Else
            Dim onedatevalue As String
            onedatevalue = DataGrid1(Me.DataGrid1.CurrentRowIndex, 0)

            txtWithDatedd.Text = Mid(onedatevalue, 1, 2)
            txtWithDatemm.Text = Mid(onedatevalue, 4, 2)
            txtWithDateyyyy.Text = Mid(onedatevalue, 7, 4)
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Print runs only when the dialog is confirmed. PrintDocument1.Print then raises PrintPage for
    ''' each page.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim result As DialogResult = Me.PrintDialog1.ShowDialog
        If result = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub


    ''' <summary>
    ''' Draws the data grid onto the printer surface by invoking its paint logic with the printer's
    ''' Graphics object.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim g As Graphics = e.Graphics
        Dim pnt As Point = New Point(0, 0)
        ' The clip rectangle starts at the page origin and takes the size of the whole form, not
        ' of the grid.
        Dim rect As Rectangle = New Rectangle(pnt, Me.Size)
        Dim p As PaintEventArgs = New PaintEventArgs(g, rect)
        ' HasMorePages is never set, so it stays False and the printout is always a single page.
        Me.InvokePaint(DataGrid1, p)
    End Sub

    ''' <summary>
    ''' Shows a whole cash-flow table. When ZakahConfig reports more than one table, the user is
    ''' asked which one to show.
    ''' </summary>
    Private Sub cmdViewTr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewTr.Click
        ' The login button being visible is the sign that nobody is logged in, so the view is
        ' refused.
        If cmdLogINshow.Visible = True Then
            MsgBox("You are not logged in!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        On Error GoTo err1

        Dim newcashflowtblindx As Integer

        Dim strConn As String
        strConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"
        Dim MySqlstatement As String

        Dim sqlcmd As OleDb.OleDbCommand

        Dim dsDAt2 As DataSet

        Dim myconnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConn)

        sqlcmd = New OleDb.OleDbCommand("", myconnection)

        Console.WriteLine("Connection State::" & myconnection.State.ToString())

        sqlcmd.Connection = myconnection

        Dim dbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter

        myconnection.Open()
        Dim tblname As String = "ZakahConfig"
        MySqlstatement = "SELECT * FROM " & tblname & ""

        sqlcmd.CommandText = MySqlstatement
        Dim dr As OleDb.OleDbDataReader = sqlcmd.ExecuteReader
        Do While dr.Read()       ' Read the records from Access.
            ' As in the withdrawal search, the last ZakahConfig row decides the table count.
            newcashflowtblindx = dr("CashFlowTableIndx")
        Loop
        dr.Close()

        'If there is only one cash flow table, use it; if there are more, ask the user for the table index.

        Dim CFtableindex As Integer
        If newcashflowtblindx > 1 Then
            Dim mtext As String = "There are " & newcashflowtblindx & " Tables for the Cash Flow. Enter the table you want to view!"
            ' InputBox returns an empty string on Cancel as well as on empty input, and both leave
            ' without loading anything.
            Dim CFt As String = InputBox(mtext)
            If CFt = "" Then
                myconnection.Close()
                Exit Sub
            End If
            ' Non-numeric text makes CInt fail and jumps to err1.
            CFtableindex = CInt(CFt)
            ' The choice must lie between 1 and the table count. With 3 tables, an entry of 2
            ' loads ZakahCashFlow2, and 0 or 4 is refused.
            If CFtableindex <= 0 Or CFtableindex > newcashflowtblindx Then
                MsgBox("Error in entering the table number!", MsgBoxStyle.Critical)
                myconnection.Close()
                Exit Sub
            End If

        Else
            ' With a count of 1 or less, the count itself is used as the index, so a missing
            ' config row gives ZakahCashFlow0.
            CFtableindex = newcashflowtblindx
        End If


        tblname = "ZakahCashFlow" & CFtableindex
        MySqlstatement = "SELECT * FROM " & tblname
        dsDAt2 = New DataSet("zakahDataSet")
        dbDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter(MySqlstatement, myconnection)
        dbDataAdapter2.Fill(dsDAt2, "AccNumber")

        DataGrid1.SetDataBinding(dsDAt2, "AccNumber")
        ' The caption is set to the bare table name. The delete handler matches this caption and
        ' also uses it as the table name in its DELETE statement.
        Me.DataGrid1.CaptionText = tblname
        myconnection.Close()
        Exit Sub
err1:   MsgBox("General Failure Error. Make sure that you are properly connected to the system, the information you entered are in the correct format, and that the data integrety is correct. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical)
        myconnection.Close()
    End Sub

    ''' <summary>
    ''' PerformClick runs the command button's Click handler, so the menu item and the toolbar
    ''' button follow the same path, including its login check.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click, Button8.Click
        cmdComputeZakah.PerformClick()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click, Button4.Click
        cmdSaveTr.PerformClick()
    End Sub


    ''' <summary>
    ''' Lists every customer from Zakahcustinfo, with the account number in the first column.
    ''' </summary>
    Private Sub cmdViewCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCust.Click
        If cmdLogINshow.Visible = True Then
            MsgBox("You are not logged in!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        On Error GoTo err1
        Dim strConn As String
        strConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"
        Dim MySqlstatement As String

        Dim dsDAt2 As DataSet

        Dim myconnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConn)

        Console.WriteLine("Connection State::" & myconnection.State.ToString())

        Dim dbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter

        Dim tblname As String = "Zakahcustinfo"
        myconnection.Open()
        ' AccNumber is selected first because the delete handler reads the account from column 0
        ' when the caption is Zakahcustinfo.
        MySqlstatement = "SELECT AccNumber, CustName, joindate, jointime FROM " & tblname
        dbDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter(MySqlstatement, myconnection)
        dsDAt2 = New DataSet("zakahDataSet")
        dbDataAdapter2.Fill(dsDAt2, "AccNumber")

        DataGrid1.SetDataBinding(dsDAt2, "AccNumber")
        ' The caption "Zakahcustinfo" is what lets the delete handler recognise this view.
        Me.DataGrid1.CaptionText = tblname
        myconnection.Close()
        Exit Sub
err1:   MsgBox("General Failure Error. Make sure that you are properly connected to the system, the information you entered are in the correct format, and that the data integrety is correct. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Shows every row of ZakahAmount after the login check.
    ''' </summary>
    Private Sub cmdViewZakah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewZakah.Click
        If cmdLogINshow.Visible = True Then
            MsgBox("You are not logged in!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        On Error GoTo err1
        ConnectionParams.setparams()
        Dim strConn As String
        strConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"
        Dim MySqlstatement As String

        Dim dsDAt2 As DataSet

        Dim myconnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConn)

        Console.WriteLine("Connection State::" & myconnection.State.ToString())

        Dim dbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter

        myconnection.Open()
        Dim tblname As String = "ZakahAmount"
        MySqlstatement = "SELECT * FROM " & tblname
        dbDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter(MySqlstatement, myconnection)
        dsDAt2 = New DataSet("zakahDataSet")
        dbDataAdapter2.Fill(dsDAt2, "AccNumber")
        DataGrid1.SetDataBinding(dsDAt2, "AccNumber")

        ' This caption names no table the delete handler recognises, so Delete does nothing while
        ' this view is shown.
        DataGrid1.CaptionText = "Latest Zakah Calculation for All Zakah Cutomers"
        myconnection.Close()
        Exit Sub
err1:   MsgBox("General Failure Error. Make sure that you are properly connected to the system, the information you entered are in the correct format, and that the data integrety is correct. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical)
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        cmdNewCustomer.PerformClick()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click, Button7.Click
        cmdViewCust.PerformClick()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click, Button9.Click
        cmdViewZakah.PerformClick()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click, Button6.Click
        cmdViewTr.PerformClick()
    End Sub

    Private Sub cmdEditCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditCustomer.Click
        MsgBox("This option is not available in the demo version!", MsgBoxStyle.Information)
    End Sub

    Private Sub cmdConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfiguration.Click
        grpAdminPass.Visible = True
        txtAdminPass.Text = ""
        txtAdminPass.Focus()
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows the per-account monthly table, whose name is the account number typed in txtAccNumber
    ''' followed by "monthlytravg".
    ''' </summary>
    Private Sub Button3_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err1
        Dim strConn As String
        strConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"
        Dim MySqlstatement As String

        Dim dsDAt2 As DataSet

        Dim myconnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConn)

        Console.WriteLine("Connection State::" & myconnection.State.ToString())

        Dim dbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter

        Dim tblname As String
        myconnection.Open()
        Dim accountnumber As String
        accountnumber = txtAccNumber.Text
        tblname = accountnumber & "monthlytravg"
        ' Any ] is stripped from the name so that the whole name stays inside one bracketed
        ' identifier. For example, account 1001 reads [1001monthlytravg].
        MySqlstatement = "SELECT * FROM [" & Replace(tblname, "]", "") & "]"
        dbDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter(MySqlstatement, myconnection)
        dsDAt2 = New DataSet("zakahDataSet")
        dbDataAdapter2.Fill(dsDAt2, "mtravg")

        DataGrid1.SetDataBinding(dsDAt2, "mtravg")
        Me.DataGrid1.CaptionText = "Trans. per month for Acc.: " & accountnumber
        myconnection.Close()
        Exit Sub
err1:   MsgBox("General Failure Error. Make sure that you are properly connected to the system, the information you entered are in the correct format, and that the data integrety is correct. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Deletes the grid's current row from the table named in the caption, after asking the user to
    ''' confirm, and then reloads that same view.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click, Button5.Click
        On Error GoTo err1
        ' Column 0 is the key SN on the cash-flow and payment grids, and the account number on the
        ' customer grid; only the SN is converted to an Integer, in its DELETE.
        Dim rowno As Integer = DataGrid1.CurrentRowIndex
        ' On an empty grid the current row index cannot address a row, so the indexer fails and
        ' the error message is shown.
        Dim onevalue As Object = DataGrid1(rowno, 0)
        Dim caption As String = DataGrid1.CaptionText
        Dim MySqlstatement As String
        Dim mtext As String
        Dim accountnumber As String
        ' InStr returns 0 when the text is absent, so Or-ing the two positions is nonzero exactly
        ' when either table name is in the caption.
        If InStr(caption, "ZakahCashFlow") Or InStr(caption, "ZakahPayments") Then
            accountnumber = DataGrid1(rowno, 1)
            ' The SN is converted with CInt before it is put into the SQL text, so a non-numeric
            ' key goes to err1 before any prompt. The account goes in as a parameter.
            MySqlstatement = "delete from " & caption & " where SN=" & CInt(onevalue) & " and AccNumber = ?"
            mtext = "WARNING: Are you sure you want to delete the selected record from the database?: Acc=" & accountnumber & "? Deleting this record will permanently remove it from the data base!"
        ElseIf InStr(caption, "Zakahcustinfo") Then
            accountnumber = DataGrid1(rowno, 0)
            MySqlstatement = "delete from " & caption & " where AccNumber = ?"
            mtext = "WARNING: Are you sure you want to delete this account from the database?: Acc=" & accountnumber & "? Deleting this record will permanently remove it and its related records from other tables in the data base!"
        Else
            Exit Sub
        End If

        ' Only an explicit Yes goes on. No returns before any connection is opened.
        Dim res As Integer = MsgBox(mtext, MsgBoxStyle.YesNo)
        If res = vbNo Then
            Exit Sub
        End If

        Dim strConn As String
        strConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"

        Dim sqlcmd As OleDb.OleDbCommand

        Dim myconnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConn)

        sqlcmd = New OleDb.OleDbCommand("", myconnection)

        Console.WriteLine("Connection State::" & myconnection.State.ToString())

        sqlcmd.Connection = myconnection

        myconnection.Open()
        sqlcmd.CommandText = MySqlstatement
        ' The parameter's name plays no part; it fills the statement's single ? marker with the
        ' account number.
        sqlcmd.Parameters.Add(New OleDb.OleDbParameter("AccNumber", accountnumber))
        ' ExecuteNonQuery returns the number of rows deleted, and that count is written to the
        ' console.
        Console.WriteLine("Delete:" & sqlcmd.ExecuteNonQuery())

        myconnection.Close()
        ' Reloads the view the row came from. For cash flow, cmdViewTr may ask for the table
        ' number again when more than one table exists.
        If InStr(caption, "ZakahCashFlow") Then
            cmdViewTr.PerformClick()
        ElseIf InStr(caption, "Zakahcustinfo") Then
            cmdViewCust.PerformClick()
        ElseIf InStr(caption, "ZakahPayments") Then
            cmdViewZP.PerformClick()
        Else
            Exit Sub
        End If

        MsgBox("Row is deleted from the database!", MsgBoxStyle.Information)

        Exit Sub
err1:   MsgBox("Error: Make sure that you selected a valid row in the database!", MsgBoxStyle.Critical)
        ' myconnection is still Nothing if the error happened before it was created, for example
        ' during CInt or the row lookup, so it is only closed when it exists.
        If myconnection IsNot Nothing Then myconnection.Close()
    End Sub

    ''' <summary>
    ''' Shows the per-account daily table [account + "dailytr"], stripping ] the same way the
    ''' monthly view does.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err1
        Dim strConn As String
        strConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"
        Dim MySqlstatement As String

        Dim dsDAt2 As DataSet

        Dim myconnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConn)

        Console.WriteLine("Connection State::" & myconnection.State.ToString())

        Dim dbDataAdapter2 As System.Data.OleDb.OleDbDataAdapter

        Dim tblname As String
        myconnection.Open()
        Dim accountnumber As String
        accountnumber = txtAccNumber.Text
        tblname = accountnumber & "dailytr"
        MySqlstatement = "SELECT * FROM [" & Replace(tblname, "]", "") & "]"
        dbDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter(MySqlstatement, myconnection)
        dsDAt2 = New DataSet("zakahDataSet")
        dbDataAdapter2.Fill(dsDAt2, "dtr")

        DataGrid1.SetDataBinding(dsDAt2, "dtr")
        Me.DataGrid1.CaptionText = "Trans. per day for Acc.: " & accountnumber
        myconnection.Close()
        Exit Sub

err1:   MsgBox("General Failure Error. Make sure that you are properly connected to the system, the information you entered are in the correct format, and that the data integrety is correct. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical)
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The binding manager for the grid's current source and member gives the number of rows in
        ' the bound list.
        Dim objBindManager As BindingManagerBase = Me.DataGrid1.BindingContext(Me.DataGrid1.DataSource, Me.DataGrid1.DataMember)
        Dim ttmp As Integer = objBindManager.Count

    End Sub

    ''' <summary>
    ''' Counts the rows of the plain ZakahCashFlow table. COUNT(*) returns one row, so the loop
    ''' reads it once. With no On Error, a failure is raised to the caller.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strsqlConn As String
        Dim mySqlstatement1 As String

        Dim sqlcmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        strsqlConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"
        Dim myconnection As System.Data.OleDb.OleDbConnection = New OleDb.OleDbConnection(strsqlConn)
        sqlcmd = New OleDb.OleDbCommand("", myconnection)

        Console.WriteLine("Connection State::" & myconnection.State.ToString)

        sqlcmd.Connection = myconnection

        myconnection.Open()

        Dim tblname1 As String
        tblname1 = "ZakahCashFlow"
        mySqlstatement1 = "select count(*) from " & tblname1

        sqlcmd.CommandText = mySqlstatement1
        dr = sqlcmd.ExecuteReader
        Dim Nt As Integer
        Do While dr.Read()       ' Read the records from Access.
            Nt = dr(0)
        Loop
        dr.Close()
        myconnection.Close()

    End Sub

    ''' <summary>
    ''' Same count of ZakahCashFlow rows as Button1_Click, also with no error handler.
    ''' </summary>
    Private Sub Button3_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strsqlConn As String
        Dim mySqlstatement1 As String

        Dim sqlcmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        strsqlConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb"
        Dim myconnection As System.Data.OleDb.OleDbConnection = New OleDb.OleDbConnection(strsqlConn)
        sqlcmd = New OleDb.OleDbCommand("", myconnection)

        Console.WriteLine("Connection State::" & myconnection.State.ToString)

        sqlcmd.Connection = myconnection

        myconnection.Open()

        Dim tblname1 As String
        tblname1 = "ZakahCashFlow"
        mySqlstatement1 = "select count(*) from " & tblname1

        sqlcmd.CommandText = mySqlstatement1
        dr = sqlcmd.ExecuteReader
        Dim Nt As Integer
        Do While dr.Read()       ' Read the records from Access.
            Nt = dr(0)
        Loop
        dr.Close()
        myconnection.Close()

    End Sub
End Class
