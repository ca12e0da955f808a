Imports System.Windows.Forms

Public Class AccountTests
    Inherits ZakahTest

    <Fact>
    Public Sub NewAccountReachesTheTableAndTheAccountBox()
        AddAccounts("1001")
        Start()
        ' The Action reply works the modal new-customer dialog. Inside it, a nested Answer presses
        ' OK on the success box and returns that box's text.
        Dim shown = Answer(Sub() Main.cmdNewCustomer.PerformClick(), New Action(Of Form)(
            Sub(dialog)
                Dim form = CType(dialog, frmNewCustomer)
                form.txtAccNumber.Text = "2002"
                form.txtCustName.Text = "Omar"
                ' The constructor-filled join date must pass ValidateDate, or the save would stop
                ' at the date message instead.
                Assert.Equal(1, ValidateDate(form.txtJoinDate.Text))
                Assert.Contains("added successfully", Answer(Sub() form.cmdSave.PerformClick(), "OK")(0))
            End Sub))
        Dim row = Sql("SELECT * FROM ZakahCustInfo WHERE AccNumber='2002'").Rows.Cast(Of DataRow).Single()
        Assert.Equal("Omar", row!custname)
        Assert.Contains("2002", Main.cbAccNumber.Items.Cast(Of Object).Select(Function(i) CStr(i)))
        ' A successful save closes the dialog, so no frmNewCustomer may remain open.
        Assert.False(Application.OpenForms.OfType(Of frmNewCustomer).Any())
    End Sub

    <Fact>
    Public Sub EmptyAccountNumberAndBadJoinDateAreRefused()
        Start()
        Answer(Sub() Main.MenuItem9.PerformClick(), New Action(Of Form)(
            Sub(dialog)
                Dim form = CType(dialog, frmNewCustomer)
                ' The account number is still empty, so this first save is refused before the date
                ' is looked at. The next save then has a number but a yyyy-mm-dd date.
                Assert.Contains("enter an account number", Answer(Sub() form.cmdSave.PerformClick(), "OK")(0))
                form.txtAccNumber.Text = "3003"
                form.txtJoinDate.Text = "2020-01-01"
                Assert.Contains("join date", Answer(Sub() form.cmdSave.PerformClick(), "OK")(0))
                form.cmdCancel.PerformClick()
            End Sub))
        ' Neither refusal may have written a row.
        Assert.Empty(Sql("SELECT * FROM ZakahCustInfo").Rows)
    End Sub

    <Fact>
    Public Sub AboutTellsTheDemoVersion()
        Start()
        Assert.Contains("demo version", Answer(Sub() Main.MnuAbout.PerformClick(), "OK")(0))
    End Sub

    <Fact>
    Public Sub RefreshShowsAnAccountAddedAfterStart()
        AddAccounts("1001")
        Start()
        ' This account is written after Start, so it appears only if Button1 rereads the table, in
        ' stored order.
        AddAccounts("1002")
        Main.Button1.PerformClick()
        Assert.Equal({"1001", "1002"}, Main.cbAccNumber.Items.Cast(Of Object).Select(Function(i) CStr(i)))
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndNoKeepsTheProgram()
        Start()
        ' Answering "No" to the confirmation must leave the main form visible.
        Assert.Contains("Are you sure", Answer(Sub() Main.mnuExit.PerformClick(), "No")(0))
        Assert.True(Main.Visible)
    End Sub
End Class
