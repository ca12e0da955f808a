Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads every row of the ZakahPayments table into DataGrid1, but only when a user is signed
    ''' in.
    ''' </summary>
    Private Sub cmdViewZP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewZP.Click

        'is the user logged in?
        If cmdLogINshow.Visible = True Then
            ' A visible login button means nobody is signed in, so stop before touching the
            ' database.
            MsgBox("You are not logged in!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' From here on, any failure jumps to trouble and shows one generic message.
        On Error GoTo trouble
        '**************************************************************
        Dim conn As New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = zakah.mdb")


        Dim SelectsqlStr As String

        Console.WriteLine("Connection State::" & conn.State.ToString)

        'Create a dataadapter
        Dim da As New OleDb.OleDbDataAdapter

        'Get the most recent data 
        conn.Open()

        Dim TheTableName As String = "ZakahPayments"
        SelectsqlStr = "SELECT * FROM " & TheTableName

        ' Fill names the loaded table AccNumber, and the grid binds by that same name, so both
        ' strings must change together.
        da.SelectCommand = New OleDb.OleDbCommand(SelectsqlStr, conn)

        'create a dataset
        Dim ds As New DataSet("zakahDataSet")
        'fill the dataset from the dataadapter
        da.Fill(ds, "AccNumber")
        'Associate the grid from the dataset
        DataGrid1.SetDataBinding(ds, "AccNumber")

        'Assign the table name from the grid to a caption
        DataGrid1.CaptionText = TheTableName


        conn.Close()

        ' Without this, a successful load would fall through into the error message.
        Exit Sub
trouble:
        MsgBox("General Failure Error. Make sure that you are properly connected to the system, the information you entered are in the correct format, and that the data integrety is correct. If the problem persists, then try to run the program again or contact the Manufacturer.", MsgBoxStyle.Critical)
        conn.Close()


    End Sub

End Class
