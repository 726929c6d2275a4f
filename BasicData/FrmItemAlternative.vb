' Keeps the list of substitute items for one main item. The user picks the main item by number or
' by name in two linked combos, and each committed choice reloads the grid from the
' ItemsAlternative rows whose AlterItem equals that number. Edit mode unlocks the entry fields.
' There BtnAddItem validates a candidate and either appends it to the shared DataTable Tb or
' overwrites a grid row. Save replaces the stored list in one transaction, deleting every row for
' the main item and inserting each grid row. Buttons and function keys all go through the same
' routines, which switch the form between browse mode (BTNENABLEDTRUE) and edit mode
' (BtnEnableFalse).
Imports System.Data.SqlClient
Public Class FrmItemAlternative
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Set to True when editing starts and to False on undo or a new record.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Bound to the grid. FillGridAdju and FillGridSearchUnitImport refill this same table, and
    ''' BtnAddItem appends to it. Edits therefore stay in memory until SaveRecord writes the grid
    ''' rows out.
    ''' </summary>
    Dim Tb As New DataTable
    ''' <summary>
    ''' Replaced on every reload together with its command builder. SaveRecord writes through its
    ''' own SqlCommand objects, not through this adapter.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim TbU As New DataSet
    Dim AdU As SqlDataAdapter
    Dim cmdU As SqlCommandBuilder
    ''' <summary>
    ''' Index, as a string, of the last grid row clicked in edit mode. When it is not empty, the
    ''' next Add overwrites that row instead of appending. It is reset to "" after an add, a delete
    ''' or a return to browse mode.
    ''' </summary>
    Dim DeleteROW As String = ""
    Private Sub FrmItemAlternative_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loaded before BTNENABLEDTRUE, because that routine calls SetThisFormPermissions, which
        ' reads this string.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' Runs after the permission check, so in an archive year the edit buttons stay off
        ' whatever the permissions allow.
        ArchiveFiles()
        ' ItemNo is filled through GetItemNo before the form is shown. The form opens on that item
        ' and then clears ItemNo, so a later opening starts with no item.
        If ItemNo <> "" Then
            CmbItemsMainNo.Text = ItemNo
            CmbItemsMainNo_SelectionChangeCommitted(sender, e)
            FillGridAdju()
            ItemNo = ""
        End If
        CmbItemsMainNo.Focus()
    End Sub
    ''' <summary>
    ''' Mirrors the direct children of each top-level Panel horizontally: new Left = panel width -
    ''' (old Left + Width). Example: panel width 800, control Left 100 and Width 200 gives new Left
    ''' 800 - 300 = 500. Controls inside nested containers move with their parent and keep their own
    ''' relative positions.
    ''' </summary>
    Public Sub flipflop()
        For Each ctl As Control In Me.Controls
            Dim cl As Control = ctl
            cl = Nothing
            If TypeOf ctl Is Panel Then
                For Each otl As Control In ctl.Controls
                    Dim dt As Control
                    dt = otl
                    dt.Location = New Point(Val(ctl.Width - (otl.Left + otl.Width)), otl.Top)
                    dt.RightToLeft = System.Windows.Forms.RightToLeft.No
                    dt = Nothing
                Next
            End If
        Next
        DGVINVOICE.RightToLeft = False
    End Sub
    Public Sub ArchiveFiles()
        ' In an archive year every editing button is turned off, which also blocks F3, F5, F6 and
        ' F8 in ProcessCmdKey.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        '747
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 747)
        '748
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 748)
    End Sub
    Private Sub FrmItemAlternative_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the exact strings "ar-Sa" and "en-Us" match. For any other value the group combo is
        ' not filled and the layout is not mirrored.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "2", CmbGruopName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "2", CmbGruopName)
            Call flipflop()
        End If
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Both main-item combos are filled from Items. Setting SelectedValue to 0 gives the state that
    ''' the rest of the form tests as "0", meaning no main item is chosen.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim sql As String

        sql = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
        Clsmain.filldataset(CmbItemMainName, ds, sql, "4")
        CmbItemMainName.SelectedValue = 0

        Dim ds2 As New DataSet
        sql = "SELECT ItemID,ItemID,ItemID FROM Items"
        Clsmain.filldataset(CmbItemsMainNo, ds, sql, "4")
        CmbItemsMainNo.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Stores the requested main item for FrmItemAlternative_Shown to pick up, so it must be called
    ''' before the form is shown.
    ''' </summary>
    Public Function GetItemNo(ByVal ItemR As String)
        ItemNo = ItemR
    End Function
    ''' <summary>
    ''' The language decides which name column is placed into the SQL text. The main item number
    ''' itself goes in as a parameter.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim ItemName As String = ""
        Dim BillingAddress As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemName = "ItemNameEng"
        End If
        ' Sets the group combo for the main item before the grid is loaded.
        GetItemsDeta()
        ' With no main item, the same columns are queried with an ID = 0 filter instead of an item
        ' filter. The grid keeps its column layout either way.
        If CmbItemsMainNo.SelectedValue = "0" Then
            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & ItemName & " from items where items.ItemID=ItemsAlternative.ItemID)  as CmbItemNameD,AlterNotes from ItemsAlternative where ID =0  ", SqlConstring)
        Else
            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & ItemName & " from items where items.ItemID=ItemsAlternative.ItemID)  as CmbItemNameD,AlterNotes from ItemsAlternative where AlterItem =@AlterItem", SqlConstring)
            Ad.SelectCommand.Parameters.Add("@AlterItem", SqlDbType.NVarChar).Value = CmbItemsMainNo.Text
        End If
        cmd = New SqlCommandBuilder(Ad)
        ' Cleared before Fill so the previous main item's rows do not pile up. The grid stays
        ' bound to the same DataTable instance.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
    End Sub
    ''' <summary>
    ''' Acts only in edit mode, which is tested through BtnSave.Enabled. Any exception, such as from
    ''' a header click, is ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                ' Recorded for every click, so a later Add overwrites this row unless the row is
                ' deleted first.
                DeleteROW = e.RowIndex.ToString
                ' A click in the designer's "Delete" column removes the row after a Yes answer; No
                ' is the default button. The removal touches only Tb, and the database changes
                ' only when Save runs.
                If e.ColumnIndex = DGVINVOICE.Columns.Item("Delete").Index Then
                    Dim DR As String = CStr(MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
                    If DR = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    ' A click in any other column copies the row into the entry fields.
                    ' CmbItemNo_Leave then looks up the item name from the database.
                    CmbItemNo.Text = Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    TxtNotesA.Text = Me.DGVINVOICE.CurrentRow.Cells("AlterNotes").Value.ToString
                    CmbItemNo.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Having a handler at all stops the DataGridView from showing its default error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
#Region "BUTTONS"
    ''' <summary>
    ''' F8 deletes, F6 undoes, F3 edits, F4 imports, F5 saves and Esc closes. Each key works only
    ''' while the matching button is enabled. The function is never assigned a return value, so it
    ''' returns False and never marks a key as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETERECORDmESSGE()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNEDITRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            ' F4 is tied to BtnExport, the button whose click handler runs ImportItems.
            If BtnExport.Enabled = True Then
                Call ImportItems()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Browse mode: the grid fills the form, and every text box and combo is disabled before the
    ''' two main-item combos are turned back on. Edit and Delete are set on before
    ''' SetThisFormPermissions runs, so permissions can only turn them off.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnExport.Enabled = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        Call SetThisFormPermissions()
        DeleteROW = ""
        CmbItemsMainNo.Enabled = True
        CmbItemMainName.Enabled = True
        CmbGruopName.Enabled = False
    End Sub

    ''' <summary>
    ''' Edit mode: the grid docks at the bottom to make room for the entry fields. The main-item
    ''' combos are locked until Save or Undo. Exit is disabled, and Esc with it, because
    ''' ProcessCmdKey checks BtnExit.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnExport.Enabled = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        ClearText()
        CmbItemsMainNo.Enabled = False
        CmbItemMainName.Enabled = False
        CmbGruopName.Enabled = False
    End Sub
    ''' <summary>
    ''' Recurses depth-first through every container, so controls nested at any level are affected.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next ctl
    End Sub
    ''' <summary>
    ''' The same walk as EnableFalseTextBox. CmbGruopName stays disabled because BtnEnableFalse sets
    ''' it after this pass.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
        Next ctl
    End Sub
    ''' <summary>
    ''' Clears the form's own fields, empties Tb and switches to edit mode.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            BtnEnableFalse()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Walks only the form's direct children, so text boxes and combos inside panels keep their
    ''' text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If
        Next ctl
    End Sub
#Region "SAVE"
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' An empty grid is refused with a message, so removing every substitute goes through
        ' Delete instead.
        If DGVINVOICE.Rows.Count > 0 Then
            SaveRecord()
        Else
            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
    End Sub
#End Region
#Region "DELETE"
    ''' <summary>
    ''' Needs a chosen main item and a Yes answer. Users without LISTEditMainDatas must also pass
    ''' the PIN dialog, where P = 0 means it was not confirmed.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        Dim DR As String
        ' The Nothing check comes first, so the comparison with "0" runs only when a value exists.
        If CmbItemsMainNo.SelectedValue IsNot Nothing AndAlso CmbItemsMainNo.SelectedValue <> "0" Then
            DR = CStr(MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
            If DR = vbYes Then
                If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
                    Dim FrmC As New Classes.FrmConfimPasswordPIN
                    FrmC.ShowDialog()
                    If FrmC.P = 0 Then
                        Exit Sub
                    End If
                End If
                Call DeleteRecord()
                Exit Sub
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Call DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Removes every substitute of the current main item, writes the log entry and reloads the
    ''' grid. Exceptions are reported. The command and connection are still closed afterwards.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim sqlConn As New SqlConnection
        sqlConn.ConnectionString = SqlConstring
        ' The connection is opened outside the Try, so a failure to open reaches the caller
        ' without the message box.
        sqlConn.Open()
        Dim sqlCmd As New SqlCommand
        sqlCmd.Connection = sqlConn
        sqlCmd.CommandType = CommandType.Text
        Try
            sqlCmd.Parameters.Clear()
            sqlCmd.CommandText = "Delete ItemsAlternative where AlterItem=@AlterItem"
            sqlCmd.Parameters.Add("@AlterItem", SqlDbType.NVarChar).Value = CmbItemsMainNo.Text
            Dim RowAffected As Integer = sqlCmd.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("حذف أصناف بديلة", 5, 1, CmbItemsMainNo.Text, 0)
            Beep()
            ' Reloading shows the main item with its substitutes now gone.
            Call FillGridAdju()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        sqlCmd.Dispose()
        sqlConn.Close()
    End Sub
#End Region
    ''' <summary>
    ''' Deletes the stored list and inserts each grid row in one transaction, so either the whole
    ''' new list is stored or the old one is kept. The insert parameters are created once and
    ''' refilled for each row. Example: with grid rows A and B and three stored rows, the delete
    ''' affects 3 rows, two inserts run, and then the commit follows.
    ''' </summary>
    Public Sub SaveRecord()
        Dim sqlConn As New SqlConnection
        sqlConn.ConnectionString = SqlConstring
        If sqlConn.State = ConnectionState.Closed Then
            sqlConn.Open()
        End If
        Dim sqlCmd As New SqlCommand
        sqlCmd.Connection = sqlConn
        Dim sqltransB As SqlTransaction
        ' The command must carry the transaction started on its connection before it can execute
        ' on that connection.
        sqltransB = sqlConn.BeginTransaction()
        sqlCmd.Transaction = sqltransB
        sqlCmd.CommandType = CommandType.Text
        Try
            sqlCmd.CommandText = "Delete ItemsAlternative where AlterItem=@AlterItem"
            sqlCmd.Parameters.Add("@AlterItem", SqlDbType.NVarChar).Value = CmbItemsMainNo.Text
            Dim RowAffected As Integer = sqlCmd.ExecuteNonQuery()
            sqlCmd.Parameters.Clear()
            sqlCmd.CommandText =
                "INSERT INTO ItemsAlternative" &
                " ([AlterItem],[ItemID],[AlterNotes])" &
                " VALUES" &
                " (@AlterItem,@ItemID,@AlterNotes)"
            ' The main item is taken from CmbItemsMainNo for every row, so imported rows are
            ' stored under the current main item.
            sqlCmd.Parameters.Add("@AlterItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCmd.Parameters.Add("@AlterNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    sqlCmd.Parameters(0).Value = CmbItemsMainNo.Text
                    sqlCmd.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    sqlCmd.Parameters(2).Value = row.Cells("AlterNotes").Value.ToString
                    RowAffected = sqlCmd.ExecuteNonQuery()
                End If
            Next
            sqltransB.Commit()
            ' RowAffected holds the last insert's count, or the delete's count when the grid had
            ' no data rows. With 0, the form stays in edit mode and is not reloaded.
            If RowAffected > 0 Then
                Clsmain.SaveAllTransferItems("حذف أصناف بديلة", 5, 1, CmbItemsMainNo.Text, 0, "")
                Call BTNENABLEDTRUE()
                Beep()
                Call FillGridAdju()
            End If
        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing, so an exception raised during
            ' the reload does not attempt a rollback.
            If sqltransB.Connection IsNot Nothing Then sqltransB.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        sqlCmd.Dispose()
        sqlConn.Close()
    End Sub
#Region "EDIT"
    ''' <summary>
    ''' Needs a chosen main item, then the same PIN check as Delete, before switching to edit mode.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If CmbItemsMainNo.SelectedValue = "0" Then
            CmbItemsMainNo.Focus()
            MessageBox.Show(Clsmain.GetMsg("SelectEditItems"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
            Dim FrmC As New Classes.FrmConfimPasswordPIN
            FrmC.ShowDialog()
            If FrmC.P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        BtnEnableFalse()
        CmbItemNo.Focus()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call BTNEDITRECORD()
    End Sub
#End Region
    ''' <summary>
    ''' After a Yes answer the form returns to browse mode and refills Tb from the database. Any
    ''' unsaved grid changes are lost.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim DR As String = CStr(MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
        If DR = vbYes Then
            X = False
            Call BTNENABLEDTRUE()
            Call CLEARDATA()
            Call FillGridAdju()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region
    Public Sub ClearText()
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtNotesA.Text = ""
    End Sub
    ''' <summary>
    ''' Returns the index, as a string, of the first grid row whose ItemID equals i, or "" when no
    ''' row matches. Example: with rows 0 = "A10" and 1 = "B20", IsValis("B20") returns "1".
    ''' </summary>
    Public Function IsValis(ByVal i As String) As String
        Try
            IsValis = ""
            For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                If ROW.Cells("ItemID").Value = i Then
                    Dim Ke As Integer = ROW.Cells("ItemID").RowIndex
                    IsValis = Ke.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' The checks run in order and the first failure stops them: the item must exist, its
    ''' StatsItems must not be "1", a name must be present, and it must differ from the main item.
    ''' The function returns True only when every check passes.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        ElseIf CmbItemsMainNo.Text = CmbItemNo.Text Then
            MessageBox.Show(Clsmain.GetMsg("NoteAddItemAlter"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        Else
        End If
    End Function
    ''' <summary>
    ''' Writes the entry fields into the given row and clears them. The row number arrives as a
    ''' string from DeleteROW or IsValis and is converted implicitly. An invalid index is ignored by
    ''' the empty Catch.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
            DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
            DGVINVOICE.Rows(ROW).Cells("AlterNotes").Value = TxtNotesA.Text
            ClearText()
        Catch ex As Exception
        Finally
        End Try
    End Function
    ''' <summary>
    ''' When a row was clicked first, that row is overwritten. Otherwise the item is looked up in
    ''' the grid: a new item is appended to Tb and an existing one is updated in place. Example:
    ''' adding "B20" while row 1 already holds "B20" rewrites row 1 instead of adding a second row.
    ''' </summary>
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Dim I As Integer = 0
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            If ValidationsData() Then
                If DeleteROW <> "" Then
                    Call EditInvoice(DeleteROW)
                End If
                If DeleteROW = "" Then
                    If IsValis(CmbItemNo.Text) = "" Then
                        Dim DR As DataRow
                        ' The new row leaves ID empty. SaveRecord inserts only AlterItem, ItemID
                        ' and AlterNotes.
                        DR = Tb.NewRow
                        DR.Item("ItemID") = CmbItemNo.Text
                        DR.Item("CmbItemNameD") = CmbItemName.Text
                        DR.Item("AlterNotes") = TxtNotesA.Text
                        Tb.Rows.Add(DR)
                        DGVINVOICE.DataSource = Tb
                        MoveRow(1)
                    Else
                        Call EditInvoice(IsValis(CmbItemNo.Text))
                    End If
                End If
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Makes the first cell of the last grid row current, so a newly added row is selected.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim C As Integer
                C = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, C)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Numbers the S column 1 to n over the data rows, skipping the new-row placeholder. The
    ''' numbers are recomputed only when rows are added.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I As Integer = 1
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = I
                    I = I + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to BtnExport and starts the import.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        ImportItems()
    End Sub
    ''' <summary>
    ''' Opens the search form in mode "4" and takes the chosen item number from NOR. A non-empty
    ''' choice loads that item's substitutes into Tb, and Save then stores them under the current
    ''' main item.
    ''' </summary>
    Sub ImportItems()
        Dim FRML As New FrmSearchData
        FRML.Frm = "4"
        FRML.ShowDialog()
        If FRML.NOR <> "" Then Call FillGridSearchUnitImport(FRML.NOR)
    End Sub
    ''' <summary>
    ''' Uses the same query as FillGridAdju but keys it to the chosen item. Errors leave the grid as
    ''' it was.
    ''' </summary>
    Private Sub FillGridSearchUnitImport(ByVal ItemNoR As String)
        Try
            Dim ItemName As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
            End If
            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & ItemName & " from items where items.ItemID=ItemsAlternative.ItemID)  as CmbItemNameD,AlterNotes from ItemsAlternative where AlterItem =@AlterItem", SqlConstring)
            Ad.SelectCommand.Parameters.Add("@AlterItem", SqlDbType.NVarChar).Value = ItemNoR
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Item numbers are typed with the English keyboard layout.
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the typed number to a name in the current language. An unknown number clears both
    ''' fields and returns focus so the entry can be retried.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim ItemName As String = ""
                If currentLanguage = "ar-Sa" Then
                    ItemName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If ItemName = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemNo.Focus()
                    Exit Sub
                Else
                    CmbItemName.Text = ItemName
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shared by the name combo and the notes box, so both switch to the keyboard of the interface
    ''' language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus, TxtNotesA.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' The reverse of CmbItemNo_Leave: it resolves the typed name to an item number.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim ItemNo As String = ""
                If currentLanguage = "ar-Sa" Then
                    ItemNo = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemNo = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If ItemNo = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()
                    Exit Sub
                Else
                    CmbItemNo.Text = ItemNo
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves on to the notes only when a name is present. F9 opens the item search seeded
    ''' with the name, and an empty result keeps focus on the name.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    TxtNotesA.Focus()
                End If
            Case Keys.F9
                If CmbItemName.Text.Trim <> "" Then
                    Dim Item As New FrmSearchItemsAll
                    Item.GETITEMSNO(CmbItemName.Text, "")
                    Item.ShowDialog()
                    If Item.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = Item.ItemSearchNo
                        CmbItemName.Text = Item.ItemSearchName
                        TxtNotesA.Focus()
                    End If
                End If
        End Select
    End Sub
    Private Sub TxtNotesA_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNotesA.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' When GetUnitBarcode returns 1, Enter goes straight to the notes. Otherwise it moves on only
    ''' when a number is present.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    TxtNotesA.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        TxtNotesA.Focus()
                    End If
                End If
            Case Keys.F9
                If CmbItemNo.Text.Trim <> "" Then
                    Dim Item As New FrmSearchItemsAll
                    Item.GETITEMSNO("", CmbItemNo.Text)
                    Item.ShowDialog()
                    If Item.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = Item.ItemSearchNo
                        CmbItemName.Text = Item.ItemSearchName
                        TxtNotesA.Focus()
                    End If

                End If
        End Select
    End Sub
    Private Sub CmbItemsMainNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemsMainNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemMainName.Focus()
            Case Keys.F9
                Dim FRML As New FrmSearchData
                FRML.Frm = "4"
                FRML.ShowDialog()
                ' The search result is assigned even when it is empty. The commit handler then
                ' resynchronises the name combo and reloads the grid.
                CmbItemsMainNo.Text = FRML.NOR
                CmbItemsMainNo_SelectionChangeCommitted(sender, e)
        End Select
    End Sub
    Private Sub CmbItemMainName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemMainName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.F9
                Dim FRML As New FrmSearchData
                FRML.Frm = "4"
                FRML.ShowDialog()
                CmbItemsMainNo.Text = FRML.NOR
                CmbItemsMainNo_SelectionChangeCommitted(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Keeps the name combo in step with the number combo, then reloads that item's substitutes.
    ''' </summary>
    Private Sub CmbItemsMainNo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbItemsMainNo.SelectionChangeCommitted
        If CmbItemsMainNo.SelectedValue = "0" Then
            CmbItemMainName.SelectedValue = 0
        Else
            If currentLanguage = "ar-Sa" Then
                CmbItemMainName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemsMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemMainName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemsMainNo.Text)
            End If
        End If
        FillGridAdju()
    End Sub
    ''' <summary>
    ''' The reverse sync: the number is looked up from the chosen name before the grid is reloaded.
    ''' </summary>
    Private Sub CmbItemMainName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbItemMainName.SelectionChangeCommitted
        If CmbItemMainName.SelectedValue = "0" Then
            CmbItemsMainNo.SelectedValue = 0
        Else
            If currentLanguage = "ar-Sa" Then
                CmbItemsMainNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemMainName.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemsMainNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemMainName.Text)
            End If
        End If
        FillGridAdju()
    End Sub
    ''' <summary>
    ''' Reads the main item's MDCodeGroup and selects it in the group combo. The lookup uses
    ''' SelectedValue, not the typed text. Any error leaves the combo unchanged.
    ''' </summary>
    Public Sub GetItemsDeta()
        Try
            If CmbItemsMainNo.SelectedValue <> "0" Then
                Dim SqlConn As New SqlConnection
                SqlConn.ConnectionString = SqlConstring
                Dim CmdSql As New SqlCommand
                CmdSql.Connection = SqlConn
                SqlConn.Open()
                CmdSql.CommandText = "SELECT MDCodeUnit,MDCodeGroup FROM Items WHERE  ItemID=@ItemID "
                CmdSql.Parameters.Add("@ItemID", SqlDbType.NVarChar).Value = Convert.ToString(CmbItemsMainNo.SelectedValue)
                Dim GroupReader As SqlDataReader = CmdSql.ExecuteReader
                If GroupReader.Read Then
                    CmbGruopName.SelectedValue = GroupReader("MDCodeGroup")
                End If
                CmdSql.Dispose()
                GroupReader.Close()
                SqlConn.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs)
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    Private Sub CmbItemName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemName.SelectedIndexChanged
    End Sub

    Private Sub CmbItemNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemNo.SelectedIndexChanged
    End Sub
End Class
