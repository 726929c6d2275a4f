' Shows the MainData rows with MFrmValue 2 as a tree and records the code of the selected node in
' GroNo. On load, FillList queries the rows once and lets the recursive CreateTreeView nest them
' by PerNo under a root named "Node0". AfterSelect updates GroNo from the node name. A
' double-click, Enter or F7 closes the form without clearing GroNo.
Imports Classes

Public Class FrmTreeGroups
    ''' <summary>
    ''' MDCode of the selected node as text. It is set on every selection, not only on the one that
    ''' closes the form.
    ''' </summary>
    Public GroNo As String = ""
    Dim Clsmain As New ClsClasses
    Dim nod As String = ""
    Private Sub FrmTreeGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillList()
    End Sub

    Public Sub FillList()
        Dim strselect As String = "select * from MainData where MFrmValue=2"
        Dim dadAccounts As New SqlClient.SqlDataAdapter(strselect, SqlConstring)
        Dim dtbAccounts As New DataTable
        dadAccounts.Fill(dtbAccounts)
        dadAccounts.Dispose()
        ' BeginUpdate and EndUpdate bracket the clear and rebuild so the tree is not redrawn node
        ' by node.
        TreeViewAccount.BeginUpdate()
        TreeViewAccount.Nodes.Clear()
        ' The root's caption comes from GetMsg with the key "TreeGroupItems", and the root's name
        ' is "Node0".
        Dim Ndee As TreeNode = TreeViewAccount.Nodes.Add(Clsmain.GetMsg("TreeGroupItems"))
        Ndee.ForeColor = Color.DarkOrange
        Ndee.Name = "Node" & 0
        Ndee.Checked = False
        CreateTreeView(Ndee.Nodes, 0, dtbAccounts)
        TreeViewAccount.EndUpdate()
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub

    ''' <summary>
    ''' For every row whose PerNo equals parentID, adds a node named "Node" plus MDCode and recurses
    ''' with that MDCode. The whole table is rescanned on each call.
    ''' </summary>
    Sub CreateTreeView(ByVal parentNode As TreeNodeCollection, ByVal parentID As Integer, ByVal mytab As DataTable)

        ' An exception at any depth silently ends that call's loop, leaving a partly built tree.
        Try
            For Each row As DataRow In mytab.Rows
                If IsDBNull(row.Item("PerNo")) Then

                ElseIf CType(row.Item("PerNo"), Integer) = parentID Then
                    Dim newNodeCollection As TreeNodeCollection
                    Dim myNodeText = "Node" & row.Item("MDCode").ToString
                    ' "ar-Sa" selects the MName column; every other language uses MNameEng.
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
            ' Starting at character 5 removes "Node", so "Node8" yields "8".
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
    ''' Enter queues a Tab and then closes. F7 and Escape close as well. The function returns False
    ''' because no value is assigned.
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
