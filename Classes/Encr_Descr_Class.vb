''' <summary>
''' Passwords kept in the settings tables are stored as Base64 of their UTF-8 text.
''' </summary>
Public Class Encr_Descr_Class
    Public Shared Function Decrypt(ByVal Text As String) As String
        Try
            Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(Text))
        Catch ex As Exception
            Return Text
        End Try
    End Function
End Class
