' Shows the cost-center rows of MainData (MFrmValue 5) for the current BranchID as a tree and
' records the code of the node the user picks. On load, FillList runs a parameterised query and
' hands the table to the recursive CreateTreeView, which nests rows by PerNo. AfterSelect stores
' the selected node's code in CostNo. A double-click, Enter or F7 closes the form with CostNo
' kept.
Imports Classes

Public Class FrmTreeCostCenter
    ''' <summary>
    ''' Text code of the last selected node, for example "0" for the root; empty until a node is
    ''' selected.
    ''' </summary>
    Public CostNo As String = ""
    Dim Clsmain As New ClsClasses
    Dim nod As String = ""
    Private Sub FrmTreeCostCenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillList()
    End Sub

    Public Sub FillList()
        ' Only rows whose MBranchID equals the global BranchID are read, so parents in other
        ' branches never appear and their children are not reached.
        Dim strselect As String = "select * from MainData where MFrmValue=5 and MBranchID=@BranchID"
        Dim dadAccounts As New SqlClient.SqlDataAdapter(strselect, SqlConstring)
        dadAccounts.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Dim dtbAccounts As New DataTable
        dadAccounts.Fill(dtbAccounts)
        dadAccounts.Dispose()
        TreeViewAccount.BeginUpdate()
        TreeViewAccount.Nodes.Clear()
        Dim Ndee As TreeNode = TreeViewAccount.Nodes.Add(Clsmain.GetMsg("TreeCostCenter"))
        Ndee.ForeColor = Color.DarkOrange
        ' "Node0" gives the root the same naming pattern as the data nodes, so the top-level rows
        ' are those with PerNo 0.
        Ndee.Name = "Node" & 0
        Ndee.Checked = False
        CreateTreeView(Ndee.Nodes, 0, dtbAccounts)
        TreeViewAccount.EndUpdate()
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub

    ''' <summary>
    ''' Depth-first build. A row is placed under the node whose MDCode equals its PerNo, and its own
    ''' MDCode becomes the parentID of the next call.
    ''' </summary>
    Sub CreateTreeView(ByVal parentNode As TreeNodeCollection, ByVal parentID As Integer, ByVal mytab As DataTable)

        ' Failures inside the loop are swallowed, so a bad row silently cuts this level short.
        Try
            For Each row As DataRow In mytab.Rows
                If IsDBNull(row.Item("PerNo")) Then

                ElseIf CType(row.Item("PerNo"), Integer) = parentID Then
                    Dim newNodeCollection As TreeNodeCollection
                    Dim myNodeText = "Node" & row.Item("MDCode").ToString
                    ' The language test is an exact string match; any other value falls back to
                    ' the English name column.
                    If currentLanguage = "ar-Sa" Then
                        Dim mystr = row.Item("MName").ToString
                        newNodeCollection = parentNode.Add(myNodeText, mystr).Nodes
                        CreateTreeView(newNodeCollection, CType(row.Item("MDCode"), Integer), mytab)

                    Else
                        Dim mystr = row.Item("MNameEng").ToString
                        newNodeCollection = parentNode.Add(myNodeText, mystr).Nodes
                        CreateTreeView(newNodeCollection, CType(row.Item("MDCode"), Integer), mytab)
                    End If

                End If
            Next
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TreeViewAccount_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewAccount.AfterSelect

        Try
            nod = TreeViewAccount.SelectedNode.Name.ToString
            ' Mid(nod, 5) keeps the text after "Node": "Node37" becomes "37", and the root becomes
            ' "0".
            CostNo = Mid(nod, 5)

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TreeViewAccount_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewAccount.MouseDoubleClick
        Call ShowAccount()
    End Sub

    Sub ShowAccount()
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter sends a Tab before closing the form. F7 and Escape also close it. Without an explicit
    ''' return the function yields False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.Enter Then
            Call ShowAccount()
        End If

        If keyData = Keys.F7 Then
            Call ShowAccount()
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

End Class
