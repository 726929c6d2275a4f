' Shows one item's stored picture from the Items table in PCItems when the form loads. GETITEMSNO
' must set ItemNo first, and an empty ItemNo shows nothing.
Imports System.Data.SqlClient
Public Class FrmImageItems
    Private Sub FrmImageItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SHOWPHOTOITEMS()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Escape
                Close()
        End Select
        ' Escape closes the form, then the key is still passed to the base handler.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Private Sub SHOWPHOTOITEMS()
        Try
            If ItemNo <> "" Then

                Using CN As New SqlConnection
                CN.ConnectionString = SqlConstring

                Dim SQL As String = "SELECT Images FROM Items WHERE ItemID = @ItemID"
                If CN.State = ConnectionState.Open Then CN.Close()
                CN.Open()

                Dim cmd As New SqlCommand(SQL, CN)
                cmd.Parameters.AddWithValue("@ItemID", ItemNo)
                Dim LB As Byte()
                ' This is the Images value of the first matching row. If there is no row or any
                ' step fails, the empty Catch leaves PCItems unchanged.
                LB = cmd.ExecuteScalar

                If LB.Length > 0 Then
                    Dim MS As New IO.MemoryStream(LB, True)
                    MS.Write(LB, 0, LB.Length)
                    Using img As New Bitmap(MS)
                        ' The copy lets img and its stream be released while PCItems keeps its own
                        ' image.
                        PCItems.Image = New Bitmap(img)
                    End Using
                    MS.Close()
                End If
                CN.Close()
                End Using
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Function GETITEMSNO(ByVal ItemR As String)
        ItemNo = ItemR
    End Function

End Class
