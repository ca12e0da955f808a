''' <summary>
''' The connection settings that frmMain keeps in sql1.var, one a line: user, password and data
''' source.
''' </summary>
Public Class ConnectionParams
	Public Shared UserName, Password, DataSource As String

	Public Shared Sub setparams()
		FileOpen(1, "sql1.var", OpenMode.Input)
		UserName = LineInput(1)
		Password = LineInput(1)
		DataSource = LineInput(1)
		FileClose(1)
	End Sub
End Class
