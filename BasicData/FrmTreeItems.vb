''' <summary>
''' Builds a tree of MainData groups (rows with MFrmValue=2), nested recursively by PerNo, and hangs
''' the matching Items rows under each group by MDCodeGroup. Labels come from the Arabic or English
''' name columns depending on currentLanguage. DStItems must be filled before the tree is built,
''' because item nodes are looked up from it. Selecting a node stores the number from its Name in
''' ItemNoTree. Double-click, Enter or F7 then set ITTREE and GRTREE from that number and close the
''' form.
''' </summary>
Public Class FrmTreeItems
    Dim Clsmain As New Classes.ClsClasses
    Dim DStItems As New DataSet
    Dim nod As String = ""

    Private Sub FrmTreeItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillItems()

        ' Runs after FillItems because LoadChildsItems selects from the "Item" table in DStItems.
        FillList()
    End Sub
    Public Sub FillList()
        Try
            Dim sqlstring As String = "Select * from MainData where MFrmValue=2"
            Dim MyDa As New SqlClient.SqlDataAdapter(sqlstring, SqlConstring)
            Dim MyTb As New DataTable
            MyDa.Fill(MyTb)
            MyDa.Dispose()
            TreeViewAccount.BeginUpdate()
            TreeViewAccount.Nodes.Clear()
            Dim NodN As TreeNode
            NodN = TreeViewAccount.Nodes.Add(Clsmain.GetMsg("TreeItems"))
            NodN.ForeColor = Color.DarkOrange
            ' Named "Node0" so AfterSelect reads 0 from it, matching the PerNo of top-level
            ' groups.
            NodN.Name = "Node0"
            NodN.Checked = False
            ' Recursion starts at parent 0, so only rows with PerNo 0 attach directly under the
            ' root.
            CreateTreeView(NodN.Nodes, 0, MyTb)
            TreeViewAccount.EndUpdate()
            ' Collapsing everything and then expanding the root leaves only the first level of
            ' groups visible.
            TreeViewAccount.CollapseAll()
            TreeViewAccount.Nodes(0).Expand()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillItems()
        Try
            Using conn As New SqlClient.SqlConnection(SqlConstring)
            If conn.State <> ConnectionState.Open Then
                conn.Open()
            End If
            Dim cmd As New SqlClient.SqlCommand
            With cmd
                .Connection = conn
                .CommandText = "Select * from Items"
                .CommandType = CommandType.Text
            End With
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            ' The table name "Item" must match the name LoadChildsItems selects from.
            da.Fill(DStItems, "Item")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each call scans every row of mytab and adds those whose PerNo equals parentID. Rows with a
    ''' null PerNo are skipped.
    ''' </summary>
    Sub CreateTreeView(ByVal parentNode As TreeNodeCollection, ByVal parentID As Integer, ByVal mytab As DataTable)
        Try
            For Each row As DataRow In mytab.Rows
                If IsDBNull(row("PerNo")) Then
                    Continue For
                End If
                If Convert.ToInt32(row("PerNo")) = parentID Then

                    Dim childNode As TreeNodeCollection
                    ' The key carries the group code, for example MDCode 15 gives "Node15", which
                    ' AfterSelect turns back into 15.
                    Dim Idnode As String = "Node" & row("MDCode").ToString()
                    Dim Txtnode As String


                    If currentLanguage = "ar-Sa" Then
                        Txtnode = row("MDCodeID").ToString & " || " & row("MName").ToString
                        childNode = parentNode.Add(Idnode, Txtnode).Nodes
                  
                        CreateTreeView(childNode, Convert.ToInt32(row("MDCode")), mytab)
                        ' Items are added after the recursive call, so a group's item nodes follow
                        ' its subgroup nodes.
                        LoadChildsItems(childNode, parentID, Convert.ToInt32(row("MDCode")))
                    Else
                        Txtnode = row("MDCodeID").ToString & " || " & row("MNameEng").ToString
                        childNode = parentNode.Add(Idnode, Txtnode).Nodes
                        CreateTreeView(childNode, Convert.ToInt32(row("MDCode")), mytab)
                        LoadChildsItems(childNode, parentID, Convert.ToInt32(row("MDCode")))
                    End If

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub LoadChildsItems(ByVal parentNode As TreeNodeCollection, ByVal parentID As Integer, ByVal id As Integer)
        ' For id 15 the filter is " MDCodeGroup =15".
        Dim Str As String = " MDCodeGroup =" & id & ""
        Dim foundRows As DataRow() = DStItems.Tables("Item").Select(Str)
        For Each row As DataRow In foundRows
            If currentLanguage = "ar-Sa" Then


                ' Item nodes are keyed by their group code, not ItemID, so selecting an item also
                ' yields its group's number.
                Dim Idnode As String = "Node" & row("MDCodeGroup").ToString()
                Dim Txtnode As String
                Txtnode = row("ItemID").ToString & " || " & row("ItemName").ToString
                ' Every item node uses the second image key of ImageList1.
                Dim childNode As TreeNodeCollection = parentNode.Add(Idnode, Txtnode, ImageList1.Images.Keys.Item(1).ToString).Nodes
            Else
                Dim Idnode As String = "Node" & row("MDCodeGroup").ToString()
                Dim Txtnode As String
                Txtnode = row("ItemID").ToString & " || " & row("ItemNameEng").ToString
                Dim childNode As TreeNodeCollection = parentNode.Add(Idnode, Txtnode, ImageList1.Images.Keys.Item(1).ToString).Nodes
            End If

        Next

    End Sub

    Private Sub TreeViewAccount_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewAccount.AfterSelect
        Try
            ' Mid from position 5 drops "Node", so "Node15" gives 15. A failed parse leaves
            ' ItemNoTree unchanged.
            ItemNoTree = CInt(Mid(TreeViewAccount.SelectedNode.Name.ToString, 5))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TreeViewAccount_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewAccount.MouseDoubleClick
        ShowAccount()
    End Sub
    Public Sub ShowAccount()
        Try
            ' If the largest ItemID in the group is 7, ITTREE becomes 8.
            ITTREE = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items where MDCodeGroup=" & ItemNoTree & "") + 1
            GRTREE = ItemNoTree
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter both queues a Tab and calls ShowAccount, which closes the form. The function never
        ' sets a result, so it returns False.
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.Enter Then ShowAccount()
        If keyData = Keys.F7 Then ShowAccount()
        If keyData = Keys.Escape Then Me.Close()
    End Function
End Class
