''' <summary>
''' Checks the zakah computation end to end. It seeds cash-flow rows for account 1001 across last
''' year and this year, and starts the form. It then clicks cmdComputeZakah and Button8, and reads
''' ZakahAmount to check each account's twelve monthly amounts, its lastupdate date and the status
''' bar.
''' </summary>
Public Class ZakahTests
    Inherits ZakahTest

    Private Sub AddRow(ByVal trdate As String, ByVal amount As Double, ByVal withdate As String, ByVal actdate As String)
        ' Every row goes to account 1001, with dd/MM/yyyy date strings or "N" as a placeholder.
        Sql("INSERT INTO ZakahCashFlow1 (AccNumber,trdate,amount,withdate,actdate) VALUES ('1001',?,?,?,?)", trdate, amount, withdate, actdate)
    End Sub

    <Fact>
    Public Sub ComputeGivesEachMonthTheZakahOfTheLowestBalanceOfItsYear()
        ' Dates come from the current year, so the split between last year and this year holds on
        ' any run.
        Dim last = Year(Now) - 1, this = Year(Now)
        AddAccounts("1001", "1002")
        AddRow("15/01/" & last, 1000, "N", "N")
        AddRow("10/06/" & last, -400, "N", "N")
        AddRow("20/08/" & last, 300, "10/06/" & last, "N")
        AddRow("05/02/" & this, 2000, "N", "01/03/" & last)
        AddRow("10/07/" & this, -1000, "N", "N")
        Start()
        Assert.True(Main.Timer1.Enabled)
        Main.cmdComputeZakah.PerformClick()
        Main.Button8.PerformClick()
        Dim rows = Sql("SELECT * FROM ZakahAmount ORDER BY AccNumber").Rows
        Assert.Equal(2, rows.Count)
        Dim months = Enumerable.Range(1, 12)
        ' 72.5 and 47.5 are 2.5% of 2900 and 1900, the sum of all rows before and after the July
        ' withdrawal.
        Assert.Equal({25.0, 72.5, 72.5, 72.5, 72.5, 72.5, 47.5, 47.5, 47.5, 47.5, 47.5, 47.5}, months.Select(Function(k) CDbl(rows(0)("m" & k))))
        ' Account 1002 has no rows, so every month must be zero.
        Assert.Equal(Enumerable.Repeat(0.0, 12), months.Select(Function(k) CDbl(rows(1)("m" & k))))
        Assert.Equal(Format(Now, "dd/MM/yyyy"), rows(0)!lastupdate)
        Assert.Contains("computed for 2 accounts", Main.StatusBar1.Text)
        Assert.False(Main.grpProgressBar.Visible)
    End Sub
End Class
