Option Strict Off
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Text
Imports System.Security.Cryptography
Imports System.Globalization

''' <summary>
''' Reformats and checks day/month/year strings, builds the current Hijri date, and converts text to
''' Base64 ciphertext and back. The date helpers read characters by fixed position, so they expect a
''' two-digit day, a two-digit month and a four-digit year, each separated by one character. Encode
''' and Decode must get the same key string, and both return "ERROR" instead of throwing.
''' </summary>
Module Module1
    Public Function ChangeDateFormat(ByVal d As String)
        Dim day As String = Mid(d, 1, 2)
        Dim month As String = Mid(d, 4, 2)
        Dim year As String = Mid(d, 7, 4)
        Dim dd As Date
        ' The rebuilt "dd/mm/yyyy" text is converted to Date under Option Strict Off using the
        ' current culture, which decides how day and month are read.
        dd = (day & "/" & month & "/" & year)
        ChangeDateFormat = dd
    End Function
    Public Function HijriDate()
        Dim dd As String
        Dim mh As HijriCalendar
        mh = New HijriCalendar
        Dim d As String = mh.GetDayOfMonth(Now)
        Dim m As String = mh.GetMonth(Now)
        Dim y As String = mh.GetYear(Now)
        ' Day and month are padded to two digits so the result fits the layout ValidateDate
        ' checks.
        If Len(d) = 1 Then
            d = "0" & d
        End If
        If Len(m) = 1 Then
            m = "0" & m
        End If
        dd = d & "/" & m & "/" & y
        HijriDate = dd
    End Function
    Public Function ValidateDate(ByVal dt As String) As Integer
        On Error GoTo err
        Dim d, m, y As Integer
        ' Indexes 1 to 10 hold the characters, so longer input overflows the array and jumps to
        ' err, returning 0.
        Dim c(10) As String
        Dim i, x As Integer
        Dim f As Integer
        f = 0
        x = Len(dt)
        For i = 1 To x
            c(i) = Mid(dt, i, 1)
        Next
        If x = 10 Then
            d = c(1) & c(2)
            m = c(4) & c(5)
            y = c(7) & c(8) & c(9) & c(10)
            ' Non-numeric digit text fails conversion and also returns 0; "12-05-2000" gives 12, 5
            ' and 2000 and returns 1.
            If (d >= 1 And d <= 31) And (m >= 1 And m <= 12) And (y >= 1000 And y <= 3000) Then
                If (c(3) = "/" Or c(3) = "-") And (c(6) = "/" Or c(6) = "-") Then f = 1
            End If
        End If
        ValidateDate = f
        Exit Function
err:    f = 0
        ValidateDate = f
    End Function
    ' Encryption and decryption
    Public Function Encode(ByVal plainText As String, _
       ByVal myKey As String) As String
        Dim newDES As New TripleDESCryptoServiceProvider
        Dim newMD5 As New MD5CryptoServiceProvider
        Try
            ' The 16-byte MD5 hash of the key serves as the TripleDES key, so equal key strings
            ' always give equal keys.
            newDES.Key = newMD5.ComputeHash( _
               System.Text.Encoding.ASCII.GetBytes(myKey))
            newDES.Mode = CipherMode.ECB
            Dim desEncrypter As ICryptoTransform = newDES.CreateEncryptor
            Dim bText() As Byte
            Dim UE As New ASCIIEncoding
            bText = System.Text.Encoding.ASCII.GetBytes(plainText)
            Return System.Convert.ToBase64String( _
               desEncrypter.TransformFinalBlock( _
               bText, 0, bText.Length))
        Catch ex As Exception
            Return "ERROR"
        End Try
    End Function
    Public Function Decode(ByVal encryptedText As String, _
         ByVal myKey As String) As String
        Dim newDES As New TripleDESCryptoServiceProvider
        Dim newMD5 As New MD5CryptoServiceProvider
        Try
            newDES.Key = newMD5.ComputeHash( _
               System.Text.Encoding.ASCII.GetBytes(myKey))
            newDES.Mode = CipherMode.ECB
            Dim desDecrypter As ICryptoTransform = _
               newDES.CreateDecryptor
            Dim result() As Byte
            ' Malformed Base64 throws here, so Decode returns "ERROR".
            result = System.Convert.FromBase64String( _
               encryptedText)
            Return System.Text.Encoding.ASCII.GetString( _
               desDecrypter.TransformFinalBlock(result, 0, _
               result.Length()))
        Catch ex As Exception
            Return "ERROR"
        End Try
    End Function
End Module
