Imports System.IO
Imports System.Windows.Forms
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test works in a scratch folder made the current directory, on a fresh zakah.mdb made
''' from src/zakah.sql, with the main form started as the program starts it.
''' </summary>
Public MustInherit Class ZakahTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "zakah-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly previous As String = Environment.CurrentDirectory
    Protected Main As frmMain

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Sql(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "zakah.sql")))
    End Sub

    ''' <summary>Runs SQL on zakah.mdb, "?" bound to the values in order, and returns its rows.</summary>
    Protected Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        Using conn As New SqliteConnection("Data Source=zakah.mdb"), cmd As New SqliteCommand(text, conn)
            For Each value In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Dim table As New DataTable
            conn.Open()
            table.Load(cmd.ExecuteReader())
            Return table
        End Using
    End Function

    Protected Sub AddAccounts(ByVal ParamArray accounts() As String)
        For Each acc In accounts
            Sql("INSERT INTO ZakahCustInfo VALUES (?,'Name','01/01/2020','10:00:00','A','M')", acc)
        Next
    End Sub

    ''' <summary>Shows the main form; what its Load asks is answered by the replies.</summary>
    Protected Function Start(ByVal ParamArray replies() As Object) As List(Of String)
        Main = New frmMain
        frmMain.DefInstance = Main
        Return Answer(Sub() Main.Show(), replies)
    End Function

    ''' <summary>
    ''' Runs the action and answers, in order, the modal dialogs that it opens. A String reply types
    ''' itself into the dialog's enabled text box, if it has one, and presses OK; else it presses the button
    ''' of that name. An Action(Of Form) reply works the dialog itself. Returns the dialogs' texts.
    ''' </summary>
    Protected Function Answer(ByVal action As Action, ByVal ParamArray replies() As Object) As List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim texts As New List(Of String), pending As New Queue(Of Object)(replies)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible And Not seen.Contains(f))
                If dialog Is Nothing OrElse pending.Count = 0 Then Return
                seen.Add(dialog)
                Dim reply = pending.Dequeue()
                texts.Add(TextOf(dialog))
                If TypeOf reply Is Action(Of Form) Then
                    timer.Stop()
                    CType(reply, Action(Of Form))(dialog)
                    timer.Start()
                    Return
                End If
                Dim buttons = Controls(dialog).OfType(Of Button)()
                Dim box = Controls(dialog).OfType(Of TextBox)().FirstOrDefault(Function(t) t.Enabled)
                If box IsNot Nothing Then
                    box.Text = reply
                    reply = "OK"
                End If
                buttons.First(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
            End Sub
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Assert.True(pending.Count = 0, "dialogs not shown: " & String.Join(", ", pending) & "; shown: " & String.Join(" | ", texts))
        Return texts
    End Function

    Private Shared Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ' Mono's message box draws its text rather than holding it in a control.
    Private Shared Function TextOf(ByVal dialog As Form) As String
        Dim drawn = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return String.Join(" ", {dialog.Text, If(drawn Is Nothing, "", drawn.GetValue(dialog))}.Concat(Controls(dialog).Select(Function(c) c.Text)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Main IsNot Nothing Then Main.Dispose()
        Environment.CurrentDirectory = previous
        Directory.Delete(Folder, True)
    End Sub
End Class
