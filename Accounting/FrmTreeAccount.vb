Imports System.Data.SqlClient
''' <summary>
''' The chart of accounts as a tree: a double-click or OK picks one account into AccNoR (Nothing
''' when none was picked).
''' </summary>
Public Class FrmTreeAccount
    Public AccNoR As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmTreeAccount_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Tb As New DataTable
        Try
            Using Ad As New SqlDataAdapter("Select AccID,AccName,AccNameEng,MainAccountNo from TreeAccount where AccID <>'0' Order by LevelAccount,AccID", SqlConstring)
                Ad.Fill(Tb)
            End Using
        Catch ex As Exception
        End Try
        ' Parents come first, so each account finds its parent's node; a top account goes to the root.
        For Each R As DataRow In Tb.Rows
            Dim Nm As String = If(currentLanguage = "en-Us", R("AccNameEng").ToString, R("AccName").ToString)
            Dim P() As TreeNode = TreeViewAccount.Nodes.Find(R("MainAccountNo").ToString, True)
            Dim Ns As TreeNodeCollection = If(P.Length > 0, P(0).Nodes, TreeViewAccount.Nodes)
            Ns.Add(R("AccID").ToString, R("AccID").ToString & " || " & Nm).Tag = R("AccID").ToString
        Next
    End Sub

    ''' <summary>
    ''' The numbers of the ticked accounts.
    ''' </summary>
    Protected Function CheckedAcc(ByVal Ns As TreeNodeCollection) As List(Of String)
        Dim L As New List(Of String)
        For Each N As TreeNode In Ns
            If N.Checked Then L.Add(N.Tag)
            L.AddRange(CheckedAcc(N.Nodes))
        Next
        Return L
    End Function

    Protected Overridable Sub Done()
        If TreeViewAccount.SelectedNode IsNot Nothing Then AccNoR = TreeViewAccount.SelectedNode.Tag
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOK.Click
        Done()
    End Sub

    Private Sub TreeViewAccount_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeViewAccount.NodeMouseDoubleClick
        If Not TreeViewAccount.CheckBoxes Then Done()
    End Sub
End Class

''' <summary>
''' Ticks several accounts; SqlAcc gives them as a list for "AccID in (...)".
''' </summary>
Public Class FrmTreeAccountSelect
    Inherits FrmTreeAccount
    Public SqlAcc As String = ""

    Public Sub New()
        TreeViewAccount.CheckBoxes = True
    End Sub

    Protected Overrides Sub Done()
        SqlAcc = String.Join(",", CheckedAcc(TreeViewAccount.Nodes).Select(Function(A) "'" & A.Replace("'", "''") & "'"))
        Me.Close()
    End Sub
End Class

''' <summary>
''' Deletes the ticked accounts that have no sub-accounts, as the chart of accounts deletes one.
''' </summary>
Public Class FrmTreeAccountDelete
    Inherits FrmTreeAccount
    Dim Clsmain As New Classes.ClsClasses

    Public Sub New()
        TreeViewAccount.CheckBoxes = True
        BtnOK.Text = "Delete"
    End Sub

    Protected Overrides Sub Done()
        Dim L As List(Of String) = CheckedAcc(TreeViewAccount.Nodes)
        If L.Count = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
        Using cn As New SqlConnection(SqlConstring)
            cn.Open()
            For Each A As String In L
                If Val(Clsmain.GetCount3("TreeAccount", "MainAccountNo", A)) = 0 Then
                    Dim cmd As New SqlCommand("Delete_CardAcc", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Value = A
                    cmd.Parameters.Add("@FinancialID", SqlDbType.NVarChar, 50).Value = FinancialID
                    cmd.ExecuteNonQuery()
                End If
            Next
        End Using
        Me.Close()
    End Sub
End Class
