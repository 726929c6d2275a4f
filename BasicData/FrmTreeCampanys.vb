' Shows the MainData rows with MFrmValue 6 as a tree and records the code of the node the user
' picks. On load, FillList reads the rows once and passes the table to the recursive
' CreateTreeView. AfterSelect turns the selected node's name into GroNo. A double-click, Enter or
' F7 closes the form and leaves that value in place.
Imports Classes

Public Class FrmTreeCampanys
    ''' <summary>
    ''' Holds the selected node's MDCode as text. It is "0" for the root and keeps its last value
    ''' after the form closes.
    ''' </summary>
    Public GroNo As String = ""
    Dim Clsmain As New ClsClasses
    Dim nod As String = ""
    Private Sub FrmTreeCampanys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillList()
    End Sub

    Public Sub FillList()
        Dim strselect As String = "select * from MainData where MFrmValue=6"
        Dim dadAccounts As New SqlClient.SqlDataAdapter(strselect, SqlConstring)
        Dim dtbAccounts As New DataTable
        dadAccounts.Fill(dtbAccounts)
        dadAccounts.Dispose()
        TreeViewAccount.BeginUpdate()
        TreeViewAccount.Nodes.Clear()
        ' The root is named "Node0" so that rows whose PerNo is 0 hang under it, and selecting the
        ' root yields "0".
        Dim Ndee As TreeNode = TreeViewAccount.Nodes.Add(Clsmain.GetMsg("TreeCompanyItems"))
        Ndee.ForeColor = Color.DarkOrange
        Ndee.Name = "Node" & 0
        Ndee.Checked = False
        CreateTreeView(Ndee.Nodes, 0, dtbAccounts)
        TreeViewAccount.EndUpdate()
        ' Collapsing after EndUpdate and then expanding only the root leaves just the first level
        ' visible.
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub

    ''' <summary>
    ''' Each call scans the whole table for rows whose PerNo equals parentID. For each match it adds
    ''' a node keyed "Node" plus MDCode, then recurses with that MDCode to add the node's children.
    ''' </summary>
    Sub CreateTreeView(ByVal parentNode As TreeNodeCollection, ByVal parentID As Integer, ByVal mytab As DataTable)

        ' Any exception, such as a non-numeric PerNo or MDCode, silently ends this level's loop
        ' and keeps the nodes already added.
        Try
            For Each row As DataRow In mytab.Rows
                ' Rows with a null PerNo match no parent and are never shown.
                If IsDBNull(row.Item("PerNo")) Then

                ElseIf CType(row.Item("PerNo"), Integer) = parentID Then
                    Dim newNodeCollection As TreeNodeCollection
                    Dim myNodeText = "Node" & row.Item("MDCode").ToString
                    ' Node text comes from MName when currentLanguage is exactly "ar-Sa", and from
                    ' MNameEng otherwise.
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
            ' Mid is 1-based, so starting at position 5 drops the four-character prefix: "Node12"
            ' gives "12".
            GroNo = Mid(nod, 5)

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
    ''' Enter first queues a Tab and then closes the form. F7 and Escape also close it. No return
    ''' value is set, so the function returns False.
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
