Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes the zakah of every account for each month of the current year and writes one
    ''' ZakahAmount row per account, replacing its earlier row. mk is 2.5 % of the lowest balance
    ''' over the twelve months that end on the last day of month k. Returns how many accounts were
    ''' computed; errors go to the caller.
    ''' </summary>
    Public Function computezakah() As Integer
        Dim conn As New OleDb.OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")
        Dim sqlcmd As New OleDb.OleDbCommand("SELECT * FROM ZakahConfig", conn)
        Dim drpt As OleDb.OleDbDataReader
        Dim cashflowindx, i, k, n As Integer
        conn.Open()
        drpt = sqlcmd.ExecuteReader
        While drpt.Read
            cashflowindx = drpt.Item("CashFlowTableIndx")
        End While
        drpt.Close()

        ' Each row counts from the day its amount is owned since: the actual date, else the
        ' withdrawal date that a returned amount makes good, else the transaction date.
        Dim owners As New List(Of String), owned As New List(Of Date), amounts As New List(Of Double)
        For i = 1 To cashflowindx
            sqlcmd.CommandText = "SELECT * FROM ZakahCashFlow" & i
            drpt = sqlcmd.ExecuteReader
            While drpt.Read
                Dim d As String = drpt.Item("trdate")
                If drpt.Item("withdate") <> "N" Then d = drpt.Item("withdate")
                If drpt.Item("actdate") <> "N" Then d = drpt.Item("actdate")
                owners.Add(drpt.Item("AccNumber"))
                owned.Add(DateSerial(Mid(d, 7, 4), Mid(d, 4, 2), Mid(d, 1, 2)))
                amounts.Add(drpt.Item("amount"))
            End While
            drpt.Close()
        Next

        Dim accounts As New List(Of String)
        sqlcmd.CommandText = "SELECT AccNumber FROM ZakahCustInfo"
        drpt = sqlcmd.ExecuteReader
        While drpt.Read
            accounts.Add(drpt.Item("AccNumber"))
        End While
        drpt.Close()

        grpProgressBar.Visible = True
        UpdateProgressBar(0, accounts.Count, 1, 0)
        For Each accnum As String In accounts
            StatusBar1.Text = "Computing zakah for Acc.: " & accnum & " (" & n + 1 & " of " & accounts.Count & ")"
            ' The account's rows, read once; the balance on a day is the sum of the amounts that the
            ' account owned by then.
            Dim mine As List(Of Integer) = Enumerable.Range(0, owned.Count).Where(Function(r) owners(r) = accnum).ToList()
            Dim balance = Function(onday As Date) mine.Where(Function(r) owned(r) <= onday).Sum(Function(r) amounts(r))
            Dim values As New List(Of Object) From {accnum}
            For k = 1 To 12
                Dim opens As Date = DateSerial(Year(Now) - 1, k + 1, 1)
                Dim closes As Date = DateSerial(Year(Now), k + 1, 0)
                Dim lowest As Double = balance(opens)
                For Each i In mine
                    If owned(i) > opens And owned(i) <= closes Then lowest = Math.Min(lowest, balance(owned(i)))
                Next
                values.Add(If(lowest > 0, Math.Round(lowest * 0.025, 2), 0))
            Next
            values.Add(Format(Now, "dd/MM/yyyy"))

            sqlcmd.CommandText = "DELETE FROM ZakahAmount WHERE AccNumber = ?"
            SetCommandParameters(sqlcmd, accnum)
            sqlcmd.ExecuteNonQuery()
            sqlcmd.CommandText = "INSERT INTO ZakahAmount (AccNumber,m1,m2,m3,m4,m5,m6,m7,m8,m9,m10,m11,m12,lastupdate) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            SetCommandParameters(sqlcmd, values.ToArray())
            sqlcmd.ExecuteNonQuery()
            n = n + 1
            ProgressBar.PerformStep()
        Next
        conn.Close()
        grpProgressBar.Visible = False
        StatusBar1.Text = "Zakah is computed for " & n & " accounts."
        computezakah = n
    End Function

End Class
