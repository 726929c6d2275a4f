''' <summary>
''' A permission string holds one character per permission number: character N (counted from 1)
''' is "1" when permission N is granted.
''' </summary>
Public Class ClsPermissions
    Public ReadOnly Permissions As Classes.Permissions

    Public Shared Function HasPermission(ByVal PermissionString As String, ByVal Number As Integer) As Boolean
        If PermissionString Is Nothing OrElse Number < 1 OrElse Number > PermissionString.Length Then Return False
        Return PermissionString.Chars(Number - 1) = "1"c
    End Function
End Class
