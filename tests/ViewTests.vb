Imports System.Drawing
Imports System.Drawing.Printing

Public Class ViewTests
    Inherits ZakahTest

    ''' <summary>
    ''' The grid's DataSource is a DataSet and its DataMember names the table shown. The values of
    ''' one column of that table are returned as strings.
    ''' </summary>
    Private Function GridColumn(ByVal column As Integer) As String()
        Dim table As DataTable = CType(Main.DataGrid1.DataSource, DataSet).Tables(Main.DataGrid1.DataMember)
        Return table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(column))).ToArray()
    End Function

    <Fact>
    Public Sub ViewsFillTheGridWithTheirTable()
        AddAccounts("1001", "1002")
        Sql("INSERT INTO ZakahCashFlow1 (AccNumber,trdate,amount) VALUES ('1002','01/01/2020',5)")
        Sql("INSERT INTO ZakahPayments (AccNumber,trdate,amount) VALUES ('1001','01/01/2020',7)")
        Sql("INSERT INTO ZakahAmount (AccNumber,m1) VALUES ('1001',375), ('1002',212.5)")
        Start()
        Main.cmdViewTr.PerformClick()
        ' The caption names the current cash-flow table, and column 1 holds the account of its
        ' only row.
        Assert.Equal({"ZakahCashFlow1", "1002"}, {Main.DataGrid1.CaptionText, GridColumn(1).Single()})
        Main.cmdViewCust.PerformClick()
        ' The expected caption is exactly "Zakahcustinfo", and column 0 holds the account numbers
        ' in stored order.
        Assert.Equal({"Zakahcustinfo", "1001", "1002"}, {Main.DataGrid1.CaptionText}.Concat(GridColumn(0)))
        Main.cmdViewZakah.PerformClick()
        ' Column 1 of the zakah view holds the m1 values, which read back as "375" and "212.5".
        Assert.Equal({"375", "212.5"}, GridColumn(1))
        Main.cmdViewZP.PerformClick()
        Assert.Equal({"ZakahPayments", "7"}, {Main.DataGrid1.CaptionText, GridColumn(4).Single()})
    End Sub

    <Fact>
    Public Sub ViewTransactionsAsksWhichTableWhenThereAreSeveral()
        ' Index 2 means two cash-flow tables exist. The copy of the empty ZakahCashFlow1 gives
        ' table 2 the same columns, and it gets one row with an explicit SN.
        Sql("UPDATE ZakahConfig SET CashFlowTableIndx=2")
        Sql("CREATE TABLE ZakahCashFlow2 AS SELECT * FROM ZakahCashFlow1")
        Sql("INSERT INTO ZakahCashFlow2 (SN,AccNumber,amount) VALUES (1,'2002',3)")
        Start()
        ' Button6 asks which table to show. The "2" is typed into the prompt's text box, so table
        ' 2's single row fills the grid.
        Assert.Contains("There are 2 Tables", Answer(Sub() Main.Button6.PerformClick(), "2")(0))
        Assert.Equal({"ZakahCashFlow2", "2002"}, {Main.DataGrid1.CaptionText, GridColumn(1).Single()})
        ' "3" is above the two tables that exist. The texts are joined because the error may come
        ' in a later dialog than the prompt.
        Assert.Contains("Error in entering the table number", String.Join("|", Answer(Sub() Main.cmdViewTr.PerformClick(), "3", "OK")))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedCashFlowRowPaymentAndAccount()
        AddAccounts("1001", "1002", "A-7")
        Sql("INSERT INTO ZakahCashFlow1 (AccNumber,trdate,amount) VALUES ('1001','01/01/2020',5), ('1002','01/01/2020',6)")
        Sql("INSERT INTO ZakahPayments (AccNumber,trdate,amount) VALUES ('1001','01/01/2020',7)")
        Start()
        Main.cmdViewTr.PerformClick()
        ' Row 1 is the 1002 row; after Yes and OK it is deleted, leaving 1001.
        Main.DataGrid1.CurrentRowIndex = 1
        Answer(Sub() Main.MenuItem13.PerformClick(), "Yes", "OK")
        Assert.Equal({"1001"}, GridColumn(1))
        Main.cmdViewZP.PerformClick()
        ' Button5 deletes the selected payment, and the payment table ends up empty.
        Answer(Sub() Main.Button5.PerformClick(), "Yes", "OK")
        Assert.Empty(Sql("SELECT * FROM ZakahPayments").Rows)
        Main.cmdViewCust.PerformClick()
        Main.DataGrid1.CurrentRowIndex = 1
        ' "No" keeps all three accounts. The next delete removes 1002 at row 1, then row 1 is A-7,
        ' whose deletion leaves only 1001.
        Answer(Sub() Main.MenuItem13.PerformClick(), "No")
        Answer(Sub() Main.MenuItem13.PerformClick(), "Yes", "OK")
        Main.DataGrid1.CurrentRowIndex = 1
        Answer(Sub() Main.MenuItem13.PerformClick(), "Yes", "OK")
        Assert.Equal({"1001"}, GridColumn(0))
    End Sub

    <Fact>
    Public Sub PrintRendersTheGrid()
        AddAccounts("1001")
        Start()
        Main.cmdViewCust.PerformClick()
        ' PreviewPrintController renders the printed pages to images in memory instead of sending
        ' them to a printer.
        Dim preview As New PreviewPrintController
        Main.PrintDocument1.PrintController = preview
        Answer(Sub() Main.MenuItem2.PerformClick(), "OK")
        Dim page As Bitmap = preview.GetPreviewPageInfo().Single().Image
        Dim colours As New HashSet(Of Color)
        ' Every third pixel of the top-left 300×300 area is sampled. More than two distinct
        ' colours means the grid drew something beyond a blank page.
        For x = 0 To 300 Step 3
            For y = 0 To 300 Step 3
                colours.Add(page.GetPixel(x, y))
            Next
        Next
        Assert.True(colours.Count > 2)
    End Sub
End Class
