' Lists each InventoryID in PagesNo for the current branch with its latest DateGr, lets the user
' tick rows in the ChIn column, and on Show or F7 joins the ticked IDs into the public Sql field
' before closing. Callers read Sql after the form closes; it stays empty if the user exits or
' ticks nothing.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView

Imports Classes.ClsClasses

Public Class FrmInventorySearchPages
    Private Clsmain As New Classes.ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Result handed back to the caller as comma-separated InventoryIDs.
    ''' </summary>
    Public Sql As String = ""

    Private Sub FrmInventorySearchPages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillGridSearch()
    End Sub

    Private Sub FillGridSearch()
        Try
            Ad = New SqlClient.SqlDataAdapter("Select InventoryID,Max(DateGr) as DateGr from PagesNo where BranchID = @BranchID Group By InventoryID Order By InventoryID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Empties the dataset first, so a repeated fill replaces rows rather than appending
            ' them.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Function CHECKANYCOULMES() As String
        CHECKANYCOULMES = ""
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            If R.Cells("ChIn").Value = True Then
                ' Ticked rows with IDs 3 then 7 yield "3,7", in grid order.
                If CHECKANYCOULMES = "" Then
                    CHECKANYCOULMES = R.Cells("InventoryID").Value
                Else
                    CHECKANYCOULMES = CHECKANYCOULMES & "," & R.Cells("InventoryID").Value
                End If
            End If
        Next
    End Function

    Private Sub CmdSerachItems()
        Sql = CHECKANYCOULMES()
        ' With nothing ticked, the form stays open.
        If Sql <> "" Then Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            ' F7 acts only while BtnShow is enabled, matching the button.
            If BtnShow.Enabled = True Then
                Call CmdSerachItems()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call CmdSerachItems()
    End Sub

    ''' <summary>
    ''' Ticks every row, so a following CHECKANYCOULMES returns every listed ID.
    ''' </summary>
    Private Sub SelectALLTrue()
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            R.Cells("ChIn").Value = True
        Next
    End Sub

End Class
