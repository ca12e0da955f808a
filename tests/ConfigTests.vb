Imports System.IO
Imports System.Windows.Forms

Public Class ConfigTests
    Inherits ZakahTest

    ''' <summary>
    ''' Opens the admin password group through cmdConfiguration, types the password and presses its
    ''' OK. The replies answer whatever dialogs follow, and their texts are returned.
    ''' </summary>
    Private Function TypeAdminPassword(ByVal password As String, ByVal ParamArray replies() As Object) As List(Of String)
        Main.cmdConfiguration.PerformClick()
        Main.txtAdminPass.Text = password
        Return Answer(Sub() Main.btnAdminPassOK.PerformClick(), replies)
    End Function

    <Fact>
    Public Sub AdminPasswordOpensTheConfigurationWhoseChangesHold()
        Start()
        ' A wrong password shows a message and keeps the password group on screen.
        Assert.Contains("Wrong Admin Password", TypeAdminPassword("guess", "OK")(0))
        Assert.True(Main.grpAdminPass.Visible)
        ' The password the fresh database starts with opens frmConfig, which the Action then works
        ' directly.
        TypeAdminPassword("", New Action(Of Form)(
            Sub(dialog)
                Dim config = CType(dialog, frmConfig)
                config.txtMaxRowSize.Text = "500"
                ' Each update asks for a Yes confirmation and then reports with an OK box.
                Answer(Sub() config.cmdUpdate.PerformClick(), "Yes", "OK")
                config.txtNewPassword.Text = "secret"
                config.txtPasswordConfirm.Text = "secret"
                Answer(Sub() config.UpdatePassword.PerformClick(), "Yes", "OK")
                config.cmdCancel.PerformClick()
            End Sub))
        Assert.False(Main.grpAdminPass.Visible)
        ' SQLite hands the stored integer back as Int64, hence 500L.
        Assert.Equal(500L, Sql("SELECT CashFlowMaxRowSize FROM ZakahConfig").Rows(0)(0))
        ' After the change, the old password is refused and only "secret" opens the configuration.
        Assert.Contains("Wrong Admin Password", TypeAdminPassword("", "OK")(0))
        TypeAdminPassword("secret", New Action(Of Form)(Sub(dialog) CType(dialog, frmConfig).cmdCancel.PerformClick()))
        Main.cmdConfiguration.PerformClick()
        ' Button3 closes the password group without a password being typed.
        Main.Button3.PerformClick()
        Assert.False(Main.grpAdminPass.Visible)
    End Sub

    <Fact>
    Public Sub RegisterWithABadKeyLeavesTheDemo()
        Start()
        ' An empty reply to the key prompt must leave no vb.dll. A malformed key writes the file,
        ' shows "not valid" as the second dialog, and keeps the demo label shown.
        Answer(Sub() Main.MenuItem14.PerformClick(), "")
        Assert.False(File.Exists("vb.dll"))
        Assert.Contains("not valid", Answer(Sub() Main.MenuItem14.PerformClick(), "not-a-key", "OK")(1))
        Assert.True(File.Exists("vb.dll"))
        Assert.True(Main.lblDemo.Visible)
    End Sub

    <Fact>
    Public Sub HelpHandsTheBrowserTheAddressOfHelpHtm()
        Dim bin = Path.Combine(Folder, "bin")
        Directory.CreateDirectory(bin)
        ' The xdg-open script writes its arguments to "opened" in the current directory. Putting
        ' it on PATH ahead of the system's lets the test see what the help menu asks to open.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > opened" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
        Dim path0 = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", stubs & ":" & bin & ":" & path0)
        Try
            Start()
            Main.MenuItem3.PerformClick()
            ' The browser runs as a separate process, so the loop polls for the file for up to 50
            ' × 100 ms = 5 s.
            For i = 1 To 50
                If File.Exists("opened") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("file:///" & Folder & "/help.htm", File.ReadAllText("opened").Trim())
        Finally
            ' PATH is process-wide and shared by later tests, so it is restored even when the test
            ' fails.
            Environment.SetEnvironmentVariable("PATH", path0)
        End Try
    End Sub
End Class
