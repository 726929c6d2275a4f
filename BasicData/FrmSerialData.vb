' Edits one list of names kept as MainData rows with MFrmValue 16, plus three settings shared by
' the whole list. LoadData fills the grid from those rows and sets the two combo boxes and the
' check box from the first row. The form then stays in view mode until Edit or F3 switches the
' buttons and grid into edit mode. Saving checks the row count against the CmbSum choice, then
' SAVERECORD rewrites the rows from the grid and returns to view mode. F5, F3 and Escape act like
' Save, Edit and Exit.
Imports Classes
Imports System.Data.SqlClient

Public Class FrmSerialData

    Dim Clsmain As New ClsClasses
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmSerialData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 is the default choice. LoadData replaces it from the stored rows when any exist,
        ' so with an empty table it stays 0.
        CmbSum.SelectedIndex = 0
        CmbSum.SelectedIndex = 0
        LoadData()
        BTNENABLEDTRUE()
    End Sub

    Private Sub LoadData()
        Ad = New SqlDataAdapter("Select  MDCodeID,MName,OprType,WeightAdd,ChAddQty from MainData where MFrmValue=16 Order By MDCodeID", SqlConstring)
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first stops a second LoadData from adding the same rows again to the table the
        ' grid is bound to.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
        If Tb.Rows.Count > 0 Then
            ' SAVERECORD writes the same three settings onto each row, so the first row is enough
            ' to read them back. Val turns non-numeric text into 0, which gives index 0.
            CmbSum.SelectedIndex = CInt(Val(Tb.Rows(0)("OprType").ToString))
            CmbOption.SelectedIndex = CInt(Val(Tb.Rows(0)("WeightAdd").ToString))
            ' The text of a bit column is True or False, which CBool reads back.
            ChAddSum.Checked = CBool(Tb.Rows(0)("ChAddQty").ToString)
        End If

    End Sub

    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        DGVINVOICE.AllowUserToAddRows = False
        DGVINVOICE.Columns("MName").ReadOnly = True

    End Sub

    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        ' The blank new row this adds is why BTNSAVERECORD subtracts one from the grid's row
        ' count.
        DGVINVOICE.AllowUserToAddRows = True
        DGVINVOICE.Columns("MName").ReadOnly = False
    End Sub


    Public Sub BTNUPDATERECORD()
        BtnEnableFalse()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVERECORD()
    End Sub

    Public Sub BTNSAVERECORD()
        ' Choice 5 needs at least four rows, choice 0 needs none, and every other choice needs at
        ' least three. For example, with choice 5 and three rows typed, Count is 4 including the
        ' new row. Then 4 - 1 = 3 is below 4, so a message is shown and nothing is saved.
        If CmbSum.SelectedIndex = 5 Then
            If DGVINVOICE.Rows.Count - 1 < 4 Then
                DGVINVOICE.Focus()
                MessageBox.Show(Clsmain.GetMsg("FleidsData"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        ElseIf CmbSum.SelectedIndex = 0 Then
        Else
            If DGVINVOICE.Rows.Count - 1 < 3 Then
                DGVINVOICE.Focus()
                MessageBox.Show(Clsmain.GetMsg("FleidsData"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        End If
        SAVERECORD()
    End Sub


    Public Sub SAVERECORD()
        Dim SqlConn As New SqlClient.SqlConnection
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim SqlComStr As String
        Dim SqlComm As New SqlClient.SqlCommand
        SqlComm.Connection = SqlConn
        SqlComm.CommandType = CommandType.Text
        Dim Ret As Integer
        Try
            ' The whole list is replaced: every MFrmValue=16 row is deleted, then each named grid
            ' row is inserted again. If an insert throws, its message is shown and the screen stays
            ' in edit mode with the grid's rows, so saving again puts back the rows deleted here.
            SqlComStr = "Delete from dbo.MainData  where MFrmValue=16"
            SqlComm.CommandText = SqlComStr
            Ret = SqlComm.ExecuteNonQuery()
            SqlComm.Parameters.Clear()
            SqlComStr = "INSERT INTO [dbo].[MainData]([MDCode],[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[OprType],[WeightAdd],[ChAddQty]) VALUES  (@MDCode, @MDCodeID,@MBranchID,@MName, @MNotes, @MFrmValue, @MAccID,@OprType,@WeightAdd,@ChAddQty)"

            SqlComm.CommandText = SqlComStr
            ' The parameters are added once, outside the loop, and refilled by index for each row.
            ' The order of these Add calls must therefore match indexes 0 to 9 used below.
            SqlComm.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@OprType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@WeightAdd", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@ChAddQty", SqlDbType.Bit).Direction = ParameterDirection.Input

            For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
                If dgvr.IsNewRow Then Continue For
                ' A row whose name is empty is not inserted, so it is dropped from the table.
                If dgvr.Cells("MName").Value.ToString <> "" Then
                    ' Both key values are requested again for each row, after the previous row's
                    ' insert has already run.
                    SqlComm.Parameters(0).Value = Clsmain.MaxRecord2("MainData", "MDCode")
                    SqlComm.Parameters(1).Value = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", "16")
                    SqlComm.Parameters(2).Value = BranchID
                    SqlComm.Parameters(3).Value = dgvr.Cells("MName").Value.ToString
                    SqlComm.Parameters(4).Value = ""
                    SqlComm.Parameters(5).Value = 16
                    SqlComm.Parameters(6).Value = 0
                    ' Every inserted row gets the same three settings, and LoadData later reads
                    ' them from the first row.
                    SqlComm.Parameters(7).Value = CmbSum.SelectedIndex
                    SqlComm.Parameters(8).Value = CmbOption.SelectedIndex
                    SqlComm.Parameters(9).Value = ChAddSum.Checked
                    Ret = SqlComm.ExecuteNonQuery()
                End If
            Next
            ' This call is reached only after every insert has run. It is made with fixed
            ' arguments.
            Clsmain.SaveAllTransfer("تصميم ملاحظات الصنف", 206, 0, "0", "0")
            BTNENABLEDTRUE()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' The command and connection are released after the Try block either way, because the
        ' Catch shows the error instead of passing it on.
        SqlComm.Dispose()
        SqlConn.Close()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Each shortcut is gated on its button's Enabled state, so a key does nothing in the mode
        ' where that button is off.
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVERECORD()
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
    End Function
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Sr is rebuilt from 1 for each row after every addition, skipping the blank new row.
            ' Any error while numbering is ignored.
            Dim Row As Integer = 1
            For Each ROW1 As DataGridViewRow In DGVINVOICE.Rows
                If Not ROW1.IsNewRow Then
                    ROW1.Cells("Sr").Value = Row
                    Row += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
