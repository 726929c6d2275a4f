Imports System.Data.SqlClient
''' <summary>
''' Shows who added, edited or deleted one document: the AllTransUser rows of the document type
''' FrmTypeID and the document number FrmInINo in this branch.
''' </summary>
Public Class FrmReportOfAllTransUser
    Public FrmTypeID As Integer = 0
    Public FrmInINo As String = ""

    Private Sub FrmReportOfAllTransUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the exact text "en-Us" switches the form to left-to-right with an English caption;
        ' any other language value keeps the designer's layout.
        If currentLanguage = "en-Us" Then
            Me.RightToLeft = Windows.Forms.RightToLeft.No
            Me.Text = "Document transactions"
        End If
        ' Errors are swallowed, so a failed query leaves the grid without rows and shows no
        ' message.
        Try
            ' The left join keeps log rows whose UserID has no UsersData row, with an empty user
            ' name; rows come oldest first, by creation date and then time.
            Dim Ad As New SqlDataAdapter("Select A.DateCreate,A.TimeCreate,U.UserName,A.DisForm,A.PcName,A.BeforAmountDoc,A.AfterAmountDoc,A.BeforCountReDoc,A.AfterCountReDoc,A.BeforDateDoc,A.AfterDateDoc from AllTransUser A left join UsersData U on U.UserID=A.UserID " &
                                         "where A.TypeForm=@TypeForm and A.No=@No and A.BranchID=@BranchID Order By A.DateCreate,A.TimeCreate", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@TypeForm", FrmTypeID)
            Ad.SelectCommand.Parameters.AddWithValue("@No", FrmInINo)
            ' Val turns the session branch text into a number, so non-numeric text queries branch
            ' 0.
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", Val(BranchID))
            Dim T As New DataTable
            Ad.Fill(T)
            DGV.DataSource = T
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
