''' <summary>
''' Starting the main form on two stored accounts shows no dialog, lists both in order, preselects
''' the first and shows the demo label.
''' </summary>
Public Class StartTests
    Inherits ZakahTest

    <Fact>
    Public Sub LoadListsTheAccountsWithNoErrorMessage()
        AddAccounts("1001", "1002")
        Dim shown = Start()
        Assert.Empty(shown)
        Assert.Equal({"1001", "1002"}, Main.cbAccNumber.Items.Cast(Of Object).Select(Function(i) CStr(i)))
        Assert.Equal("1001", Main.txtAccNumber.Text)
        Assert.True(Main.lblDemo.Visible)
    End Sub
End Class
