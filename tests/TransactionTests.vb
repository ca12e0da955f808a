''' <summary>
''' Drives transaction entry on the main form and checks what reaches the database. Each test seeds
''' accounts, starts the form, sets text boxes and option buttons, then saves through Save, which
''' answers the message boxes in order and returns their texts. Rows are read back through Sql,
''' mostly through Amounts, which lists a table's amounts as Doubles in SN order. Some tests first
''' reshape the database, such as the row limit or extra tables, so that a particular branch of the
''' save is taken.
''' </summary>
Public Class TransactionTests
    Inherits ZakahTest

    Private Function Save(ByVal ParamArray replies() As Object) As List(Of String)
        Return Answer(Sub() Main.cmdSaveTr.PerformClick(), replies)
    End Function

    Private Function Amounts(ByVal table As String) As Double()
        Return Sql("SELECT amount FROM " & table & " ORDER BY SN").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r!amount)).ToArray()
    End Function

    <Fact>
    Public Sub DepositIsSavedWithTheTypedBalanceAndPropertyName()
        AddAccounts("1001")
        Start()
        Main.txtTr.Text = "500"
        Main.txtBalance.Text = "750"
        Main.txtPropName.Text = "Shop"
        Assert.Contains("saved with an amount of 500", Save("OK")(0))
        Dim row = Sql("SELECT * FROM ZakahCashFlow1").Rows.Cast(Of DataRow).Single()
        ' With no date option chosen, the expected row carries "01/01/2000" as the date and "N" in
        ' withdate and actdate. The typed balance and property name are stored as given.
        Assert.Equal({"1001", "01/01/2000", "500", "1. Deposit ايداع", "750", "Shop", "N", "N"},
                     {row!AccNumber, row!trdate, CStr(row!amount), row!trans, CStr(row!balance), row!propname, row!withdate, row!actdate})
    End Sub

    <Fact>
    Public Sub WithdrawalIsStoredNegativeAndSaleWritesThreeRows()
        AddAccounts("1001")
        Start()
        Main.txtTr.Text = "300"
        Main.cbTr.Text = "2. Withdrow سحب"
        Save("OK")
        Main.txtTr.Text = "500"
        Main.cbTr.Text = "3. Sale"
        ' A sale asks one extra question, answered with -50. It then writes three rows: the sale
        ' -500, its cash +500 and the profit/loss -50, after the earlier withdrawal stored as
        ' -300.
        Save("-50", "OK")
        Assert.Equal({-300.0, -500, 500, -50}, Amounts("ZakahCashFlow1"))
        Assert.Equal({"2. Withdrow سحب", "3. Sale", "3. Sale (Cash)", "3. Sale (Profit/Loss)"},
                     Sql("SELECT trans FROM ZakahCashFlow1 ORDER BY SN").Rows.Cast(Of DataRow).Select(Function(r) CStr(r!trans)))
    End Sub

    <Fact>
    Public Sub DemoRefusesThe21stTransactionInATable()
        AddAccounts("1001")
        ' Nineteen seeded rows make the next save the 20th, which succeeds; the 21st is refused
        ' and the count stays at 20.
        For i = 1 To 19
            Sql("INSERT INTO ZakahCashFlow1 (AccNumber,trdate,amount) VALUES ('1001','01/01/2020',1)")
        Next
        Start()
        Assert.Contains("Transaction has been saved", Save("OK")(0))
        Assert.Contains("Demo version does not allow", Save("OK")(0))
        Assert.Equal(20, Amounts("ZakahCashFlow1").Length)
    End Sub

    <Fact>
    Public Sub FullTableRollsOverToANewCashFlowTable()
        AddAccounts("1001")
        ' A limit of 1 plus one existing row makes table 1 full, so the save moves on to
        ' ZakahCashFlow2 and the stored index becomes 2.
        Sql("UPDATE ZakahConfig SET CashFlowMaxRowSize=1")
        Sql("INSERT INTO ZakahCashFlow1 (AccNumber,trdate,amount) VALUES ('1001','01/01/2020',1)")
        Start()
        Main.txtTr.Text = "70"
        Save("OK")
        Assert.Equal(2L, Sql("SELECT CashFlowTableIndx FROM ZakahConfig").Rows(0)(0))
        Assert.Equal("1. Deposit ايداع", Sql("SELECT trans FROM ZakahCashFlow2").Rows(0)(0))
        Assert.Equal({70.0}, Amounts("ZakahCashFlow2"))
    End Sub

    <Fact>
    Public Sub YearBeforeTheStartYearIsRefused()
        AddAccounts("1001")
        Start()
        ' 1999 is before the start year, so nothing is written.
        Main.txtTrYear.Text = "1999"
        Assert.Contains("must be more than 2000", Save("OK")(0))
        Assert.Empty(Amounts("ZakahCashFlow1"))
    End Sub

    <Fact>
    Public Sub DateOptionsStoreTheWithdrawalDateAndRefuseANegativeAmount()
        AddAccounts("1001")
        Start()
        ' An empty amount lets both date options be switched on without the negative-amount check.
        ' optWithDate enables only the withdrawal date boxes.
        Main.txtTr.Text = ""
        Main.optActDate.Checked = True
        Main.optWithDate.Checked = True
        Assert.True(Main.txtWithDatedd.Enabled And Not Main.txtActDatedd.Enabled)
        Main.optNewTr.Checked = True
        Main.txtTr.Text = "-5"
        ' With -5 typed, choosing the activity date shows the message and puts the choice back on
        ' optNewTr.
        Assert.Contains("not valid for Withdrawal", Answer(Sub() Main.optActDate.Checked = True, "OK")(0))
        Assert.True(Main.optNewTr.Checked)
        Assert.False(Main.txtActDatedd.Enabled)
        Main.txtTr.Text = "40"
        Main.optWithDate.Checked = True
        Assert.True(Main.txtWithDatedd.Enabled And Main.cmdWithSearch.Enabled And Not Main.txtActDatedd.Enabled)
        Main.txtWithDatedd.Text = "5"
        Main.txtWithDatemm.Text = "3"
        Save("OK")
        ' Day 5 and month 3 are stored zero-padded, with the current year, since this test types
        ' no year.
        Assert.Equal("05/03/" & Year(Now), Sql("SELECT withdate FROM ZakahCashFlow1").Rows(0)(0))
        Assert.False(Main.txtWithDatedd.Enabled)
    End Sub

    <Fact>
    Public Sub PayZakahDisablesTheDateBoxesAndSavesAPayment()
        AddAccounts("1001")
        Start()
        Main.txtTr.Text = "25"
        Main.optActDate.Checked = True
        Main.optPayZakah.Checked = True
        ' Paying zakah disables every date box and the search button, and the save goes to
        ' ZakahPayments alone.
        Assert.False(Main.txtActDatedd.Enabled Or Main.txtWithDatedd.Enabled Or Main.cmdWithSearch.Enabled)
        Save("OK")
        Assert.Equal({25.0}, Amounts("ZakahPayments"))
        Assert.Empty(Amounts("ZakahCashFlow1"))
    End Sub

    <Fact>
    Public Sub ChosenAccountAndToolbarButtonReachTheSave()
        AddAccounts("1001", "1002")
        Start()
        Main.cbAccNumber.SelectedIndex = 1
        ' Button4 saves like cmdSaveTr and uses the account chosen at combo index 1.
        Answer(Sub() Main.Button4.PerformClick(), "OK")
        Assert.Equal("1002", Sql("SELECT AccNumber FROM ZakahCashFlow1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub SearchSelectsTheClosestWithdrawalDate()
        AddAccounts("1001")
        ' The test expects a search for 15/06/2025 to pick 20/06 (5 days away) rather than 12/06
        ' (3 days away), whose amount is positive. It then expects the exact date 10/02/2025 to
        ' select grid row 0.
        Sql("INSERT INTO ZakahCashFlow1 (AccNumber,trdate,amount) VALUES ('1001','10/02/2025',-100), ('1001','12/06/2025',100), ('1001','20/06/2025',-200)")
        Start()
        Main.txtTr.Text = "100"
        Main.optWithDate.Checked = True
        Main.txtWithDatedd.Text = "15"
        Main.txtWithDatemm.Text = "06"
        Main.txtWithDateyyyy.Text = "2025"
        Assert.Contains("closest date was selected", Answer(Sub() Main.cmdWithSearch.PerformClick(), "OK")(0))
        Assert.Equal({"20", "06", "2025"}, {Main.txtWithDatedd.Text, Main.txtWithDatemm.Text, Main.txtWithDateyyyy.Text})
        Main.txtWithDatedd.Text = "10"
        Main.txtWithDatemm.Text = "02"
        Assert.Contains("Withdrawal Date is found", Answer(Sub() Main.cmdWithSearch.PerformClick(), "OK")(0))
        Assert.Equal(0, Main.DataGrid1.CurrentRowIndex)
    End Sub

    <Fact>
    Public Sub CarInfoJoinsTheMatchedCarsPhone()
        Sql("CREATE TABLE cars (MobilePhone varchar(20), Driver varchar(50), Car varchar(50), PlateNumber varchar(20))")
        Sql("INSERT INTO cars VALUES ('0501234567','Ali','Camry','ABC 123'), ('0559999999','Sami','Accord','XYZ 9')")
        Start()
        ' The phone number picks the row, and the fields are joined with ", " in the order driver,
        ' phone, car, plate.
        Assert.Equal("Ali, 0501234567, Camry, ABC 123", Main.getcarinfo("0501234567"))
    End Sub
End Class
