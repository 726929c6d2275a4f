' Maintains the list of component items joined to a main item, stored as ItemsJoin rows keyed by
' JoinItem. Picking a main item loads its rows into the in-memory table Tb, which is bound to
' DGVINVOICE. In edit mode the user enters or scans an item, unit, quantity and batch, and
' BtnAddItem either appends that entry to Tb or merges it into a matching row. Saving deletes
' every stored row for the main item and reinserts the grid rows in one transaction. The form
' toggles between a browse state (BTNENABLEDTRUE) and an edit state (BtnEnableFalse), and the
' function keys in ProcessCmdKey reach the same actions only while the matching button is enabled.
' DeleteROW carries the index of the grid row picked for editing between CellClick, BtnAddItem and
' EditInvoice.
Imports System.Data.SqlClient

Public Class FrmItemJoins
    ''' <summary>
    ''' Shared helper used for filling combos, key lookups (GetEnter4 and similar, where an empty
    ''' return is treated as no match) and message text via GetMsg. ClsPer tests permission flags
    ''' against PermissionString.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim X As Boolean = True
    ''' <summary>
    ''' Tb stays bound to the grid across every reload; FillGridAdju and FillGridSearchUnitImport
    ''' refill it, and BtnAddItem adds rows to it. Ad and cmd are rebuilt on each load. Saving goes
    ''' through SaveRecord's own commands, which read the grid rows rather than using Ad.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Dim TbU As New DataSet
    Dim AdU As SqlDataAdapter
    Dim cmdU As SqlCommandBuilder
    ''' <summary>
    ''' Index, as text, of the grid row last clicked in edit mode. An empty string means no row is
    ''' picked, so the next Add appends or merges instead of overwriting a chosen row.
    ''' </summary>
    Dim DeleteROW As String = ""
    ''' <summary>
    ''' Warehouse number returned by the item search dialogs; it is only stored here.
    ''' </summary>
    Dim WareID As String = ""

    ''' <summary>
    ''' PermissionString must be loaded before BTNENABLEDTRUE, because that method ends with
    ''' SetThisFormPermissions, which reads it. ArchiveFiles runs afterwards so it can switch off
    ''' buttons that the browse state had just re-enabled. A preset ItemNo (see GetItemNo) selects
    ''' that main item and loads its rows, and is then cleared so a later opening of the form does
    ''' not reuse it.
    ''' </summary>
    Private Sub FrmItemJoins_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ArchiveFiles()
        If ItemNo <> "" Then
            CmbItemsMainNo.Text = ItemNo
            CmbItemsMainNo_SelectionChangeCommitted(sender, e)
            FillGridAdju()
            ItemNo = ""
        End If
        CmbItemsMainNo.Focus()
    End Sub
    ''' <summary>
    ''' Mirrors the horizontal position of every control inside each Panel placed directly on the
    ''' form, turning the right-to-left layout into a left-to-right one. The new Left is panel width
    ''' minus the old right edge. For example, in a panel 800 wide a control at Left 600 with Width
    ''' 150 moves to Left 50. Only one level of nesting is handled.
    ''' </summary>
    Sub flipflop()
        Dim ctrl As Control
        Dim bj As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is Panel Then
                For Each bj In ctrl.Controls
                    bj.Location = New Point(Val(ctrl.Width - (bj.Left + bj.Width)), bj.Top)
                    bj.RightToLeft = System.Windows.Forms.RightToLeft.No
                    bj = Nothing
                Next
            End If
        Next
        ' The grid sits in Panel2 and is set left to right here as well.
        Me.DGVINVOICE.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

    ''' <summary>
    ''' When FYear is True, all four actions that change data are disabled. Because BTNENABLEDTRUE
    ''' turns Edit and Delete back on, this has to run after it.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Edit and Delete stay enabled only when the permission string carries the matching flag. This
    ''' runs last in BTNENABLEDTRUE, so it narrows the True values set there.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, _
                                   Classes.Permissions.EditInvoices)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, _
                                   Classes.Permissions.DeleteInvoices)
    End Sub

    ''' <summary>
    ''' The combo fill helpers read the Arabic name column or the English one depending on
    ''' currentLanguage. MFrmValue 1 and 2 select two different subsets of MainData for the main
    ''' unit combo and the group combo. If currentLanguage matches neither value, these three combos
    ''' remain empty and the layout is not flipped.
    ''' </summary>
    Private Sub FrmItemJoins_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitMain)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "2", CmbGruopName)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitMain)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "2", CmbGruopName)
            flipflop()

        End If

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

        FillComboBoxes()

    End Sub
    ''' <summary>
    ''' Both main-item combos are filled from Items. The second query repeats ItemID so that the
    ''' number combo shows the ID and also uses it as its value. Setting SelectedValue to 0 produces
    ''' the "0" state that FillGridAdju, GetItemsDeta and the delete and edit checks treat as
    ''' meaning no main item is chosen.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim StrSql As String

        StrSql = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
        Clsmain.filldataset(CmbItemMainName, Ds, StrSql, "4")
        CmbItemMainName.SelectedValue = 0

        Dim Ds1 As New DataSet
        StrSql = "SELECT ItemID,ItemID,ItemID FROM Items"
        Clsmain.filldataset(CmbItemsMainNo, Ds, StrSql, "4")
        CmbItemsMainNo.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Lets another form preset the main item number before this form is shown. FrmItemJoins_Shown
    ''' consumes the value and then clears it.
    ''' </summary>
    Public Function GetItemNo(ByVal ItemR As String)
        ItemNo = ItemR
    End Function
    ''' <summary>
    ''' Builds a display-name expression that appends " # " and the batch when a batch exists; for
    ''' example, item "Bolt" with batch "B7" shows as "Bolt # B7". The method then refreshes the
    ''' main item's unit and group, and reloads Tb. When no main item is selected, the query filters
    ''' on ID = 0, which supplies the grid's columns with no rows.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim CVItemNameD As String = ""
        Dim CVItemNameM As String = ""
        If currentLanguage = "ar-Sa" Then
            CVItemNameD = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
        ElseIf currentLanguage = "en-Us" Then
            CVItemNameD = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
        End If
        GetItemsDeta()
        If CmbItemsMainNo.SelectedValue = "0" Then
            ' The ID = 0 filter is used only to get an empty result with the full column set, so
            ' later code that adds rows to Tb finds every column it expects.
            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & CVItemNameD & " from items where items.ItemID=ItemsJoin.ItemID)  as CmbItemNameD,UnitID,Quantity,BatchNo,HidePriceJoin,HidePriceMain from ItemsJoin where ID =0  ", SqlConstring)
        Else
            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & CVItemNameD & " from items where items.ItemID=ItemsJoin.ItemID)  as CmbItemNameD,UnitID,Quantity,BatchNo,HidePriceJoin,HidePriceMain from ItemsJoin where JoinItem =@JoinItem", SqlConstring)
            ' JoinItem is matched against the combo's text. This works because the number combo
            ' displays ItemID, as set up in FillComboBoxes.
            Ad.SelectCommand.Parameters.AddWithValue("@JoinItem", CmbItemsMainNo.Text)
        End If


        cmd = New SqlCommandBuilder(Ad)

        ' Clearing first is required because Fill adds to the existing table; without it, rows
        ' from the previously selected main item would stay in the grid.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb

        If Tb.Rows.Count > 0 Then
            ' SaveRecord writes the same checkbox value to every row, so the first row is enough
            ' to restore the checkbox. The string "True" or "False" is converted to Boolean on
            ' assignment.
            ChJoinItem.Checked = Tb.Rows(0)("HidePriceJoin").ToString
        End If

        ' Loaded rows do not carry a value in the unit display column, so FillData copies UnitID
        ' into it.
        FillData()
    End Sub

    ''' <summary>
    ''' Accepts only the digits 0–9 (codes 48–57), the decimal point (46) and backspace (8); every
    ''' other key is swallowed. Repeated points can still be typed; Val later reads up to the first
    ''' invalid character, so "1.2.3" becomes 1.2.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If

        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If

        e.Handled = True
    End Sub

    ''' <summary>
    ''' Works only in edit mode, since BtnSave is enabled only there. A click in the Delete column
    ''' removes the row after confirmation. A click in any other cell loads that row into the entry
    ''' fields and leaves its index in DeleteROW, so the next Add overwrites that row. Any exception
    ''' raised here is swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                Dim Answer As String
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then


                    Answer = CStr(MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
                    If Answer = vbYes Then
                        ' DeleteROW is converted to an integer index here. Because the grid is
                        ' bound, removing the row also removes it from Tb, so the next save no
                        ' longer includes it.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    ' Runs the item-number leave logic so the name, unit list and batch list are
                    ' filled. The unit list must be filled before the unit is selected on the next
                    ' line.
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbBatchNo)
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtQty.Focus()
                End If


            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for cell value
    ''' errors; the handler itself does nothing with the error.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub
    ''' <summary>
    ''' Maps F3 to edit, F4 to import, F5 to save, F6 to undo, F7 to find, F8 to delete and Esc to
    ''' close. Each key acts only when its button is enabled, so keys follow the same mode and
    ''' permission rules as the buttons. The function never sets a return value, so it returns False
    ''' and the key continues through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else

            End If

        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else

            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else

            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else

            End If
        End If

        If keyData = Keys.F4 Then
            If BtnExport.Enabled = True Then
                ' F4 is tied to BtnExport, whose click handler also runs ImportItems.
                ImportItems()
            Else

            End If
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If
    End Function

    ''' <summary>
    ''' Browse state: only the navigation and record-level buttons are active, the grid fills the
    ''' form with its headers shown, and every text box and combo is disabled recursively. After
    ''' that, only the two main-item combos are re-enabled so a main item can be chosen. The main
    ''' unit and group combos are display-only in both states.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnExport.Enabled = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        DeleteROW = ""
        CmbItemsMainNo.Enabled = True
        CmbItemMainName.Enabled = True

        CmbUnitMain.Enabled = False
        CmbGruopName.Enabled = False

        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Edit state, the inverse of the browse state. The grid docks at the bottom without headers to
    ''' make room for the entry fields. The main-item combos are locked so that the set being edited
    ''' cannot be switched before it is saved or undone. Unit and group are disabled again after the
    ''' recursive enable.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True

        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnExport.Enabled = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False

        EnableTrueTextBox(Me)

        ClearText()
        CmbItemsMainNo.Enabled = False
        CmbItemMainName.Enabled = False
        CmbUnitMain.Enabled = False
        CmbGruopName.Enabled = False


        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, so text boxes and combos nested inside panels are
    ''' reached as well.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then CType(c, TextBox).Enabled = False
            If TypeOf c Is ComboBox Then CType(c, ComboBox).Enabled = False
        Next
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then CType(c, TextBox).Enabled = True
            If TypeOf c Is ComboBox Then CType(c, ComboBox).Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Clears the form's top-level fields and the bound table, then switches to the edit state with
    ''' empty item fields.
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
    ''' Clears only controls placed directly on the form; text boxes and combos inside panels are
    ''' not reached.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
        Next

    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' An empty grid shows a message instead of saving, so a save never just deletes the stored
    ''' set.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()

        If DGVINVOICE.Rows.Count > 0 Then
            SaveRecord()
        Else
            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
        End If

    End Sub
    ''' <summary>
    ''' Needs a real main item, which rules out both nothing selected and "0". After the user
    ''' confirms, anyone without the EditDeleteWithoutPassword flag must get through
    ''' FrmConfimPasswordPIN; when its P is 0, nothing is deleted.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        Dim Answer As String
        If CmbItemsMainNo.SelectedValue IsNot Nothing AndAlso CmbItemsMainNo.SelectedValue <> "0" Then
            Answer = CStr(MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
            If Answer = vbYes Then
                If Not ClsPer.HasPermission(PermissionString, _
                                    Classes.Permissions.EditDeleteWithoutPassword) Then

                    Dim frm As Classes.FrmConfimPasswordPIN = New Classes.FrmConfimPasswordPIN
                    frm.ShowDialog()
                    If frm.P = 0 Then

                        Exit Sub
                    End If
                End If
                DeleteRecord()

            Else
                Exit Sub
            End If

        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If

    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Removes every ItemsJoin row for the main item with one statement, records the action through
    ''' SaveAllTransfer, then reloads the grid, which comes back empty. Errors inside the Try are
    ''' shown as a message, and the connection is closed afterwards in either case.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim Con As New SqlClient.SqlConnection
        Con.ConnectionString = SqlConstring
        Con.Open()
        Dim UpdateCommand As New SqlClient.SqlCommand
        UpdateCommand.Connection = Con

        UpdateCommand.CommandType = CommandType.Text

        Try

            UpdateCommand.Parameters.Clear()


            UpdateCommand.CommandText = "Delete ItemsJoin where JoinItem=@JoinItem"
            UpdateCommand.Parameters.AddWithValue("@JoinItem", CmbItemsMainNo.Text)
            Dim value As Integer = UpdateCommand.ExecuteNonQuery()
            Call Clsmain.SaveAllTransfer("حذف أصناف ملحقة", 5, 1, CmbItemsMainNo.Text, 0)

            Beep()
            FillGridAdju()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        UpdateCommand.Dispose()
        Con.Close()
    End Sub
    ''' <summary>
    ''' Save works as replace-all: every stored row for the main item is deleted, then one row is
    ''' inserted per grid row, all inside one transaction so a failure leaves the previous set in
    ''' place. Price is always 0, Notes is empty and HidePriceMain is False; HidePriceJoin takes the
    ''' checkbox value for every row. value1 keeps the count from the last ExecuteNonQuery, and the
    ''' follow-up steps run only when it is above zero.
    ''' </summary>
    Public Sub SaveRecord()
        Dim Con As New SqlClient.SqlConnection
        Con.ConnectionString = SqlConstring
        If Con.State = ConnectionState.Closed Then Con.Open()
        Dim UpdateCommand As New SqlClient.SqlCommand
        UpdateCommand.Connection = Con
        Dim trans As SqlTransaction = Con.BeginTransaction
        UpdateCommand.Transaction = trans
        UpdateCommand.CommandType = CommandType.Text
        Try
            Dim value1 As Integer
            UpdateCommand.CommandText = "Delete ItemsJoin where JoinItem=@JoinItem"
            UpdateCommand.Parameters.AddWithValue("@JoinItem", CmbItemsMainNo.Text)
            value1 = UpdateCommand.ExecuteNonQuery()

            UpdateCommand.Parameters.Clear()
            UpdateCommand.CommandText = "INSERT INTO ItemsJoin ([JoinItem],[ItemID],[UnitID],[Quantity],[Price],[Notes],[HidePriceJoin],[HidePriceMain],[BatchNo]) VALUES (@JoinItem,@ItemID,@UnitID,@Quantity,@Price,@Notes,@HidePriceJoin,@HidePriceMain,@BatchNo)"

            ' The parameters are declared once with fixed types and only their values change per
            ' row, so they must be addressed by position in the order written here.
            UpdateCommand.Parameters.Add("@JoinItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            UpdateCommand.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            UpdateCommand.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            UpdateCommand.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            UpdateCommand.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            UpdateCommand.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            UpdateCommand.Parameters.Add("@HidePriceJoin", SqlDbType.Bit).Direction = ParameterDirection.Input
            UpdateCommand.Parameters.Add("@HidePriceMain", SqlDbType.Bit).Direction = ParameterDirection.Input
            UpdateCommand.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            For Each dgvsRow As DataGridViewRow In DGVINVOICE.Rows
                If Not dgvsRow.IsNewRow Then
                    UpdateCommand.Parameters(0).Value = CmbItemsMainNo.Text
                    UpdateCommand.Parameters(1).Value = dgvsRow.Cells("ItemID").Value.ToString
                    ' The unit value is passed as text into an Int parameter and converted when
                    ' the command runs. A quantity that Val cannot read is stored as 0.
                    UpdateCommand.Parameters(2).Value = dgvsRow.Cells("UnitID").Value.ToString
                    UpdateCommand.Parameters(3).Value = Val(dgvsRow.Cells("Quantity").Value)
                    UpdateCommand.Parameters(4).Value = 0
                    UpdateCommand.Parameters(5).Value = ""
                    UpdateCommand.Parameters(6).Value = ChJoinItem.Checked
                    UpdateCommand.Parameters(7).Value = False
                    UpdateCommand.Parameters(8).Value = dgvsRow.Cells("BatchNo").Value.ToString
                    value1 = UpdateCommand.ExecuteNonQuery()
                End If
            Next

            trans.Commit()
            If value1 > 0 Then
                Call Clsmain.SaveAllTransferItems("إضافةأصناف ملحقة", 5, 1, CmbItemsMainNo.Text, 0, "")
                BTNENABLEDTRUE()
                Beep()
                FillGridAdju()
            End If

        Catch ex As Exception
            ' After a completed Commit or Rollback, the transaction's Connection is Nothing. This
            ' check skips Rollback when the exception came after Commit, for example from
            ' SaveAllTransferItems.
            If trans.Connection IsNot Nothing Then trans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        UpdateCommand.Dispose()
        Con.Close()
    End Sub
    ''' <summary>
    ''' Editing requires a chosen main item and the same password check as delete. After that, the
    ''' edit state locks the main-item combos and focus moves to item entry.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If CmbItemsMainNo.SelectedValue = "0" Then
            CmbItemsMainNo.Focus()
            MessageBox.Show(Clsmain.GetMsg("SelectEditItems"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If Not ClsPer.HasPermission(PermissionString, _
                                Classes.Permissions.EditDeleteWithoutPassword) Then

            Dim frm As Classes.FrmConfimPasswordPIN = New Classes.FrmConfimPasswordPIN
            frm.ShowDialog()
            If frm.P = 0 Then

                Exit Sub
            End If
        End If
        X = True
        BtnEnableFalse()
        CmbItemNo.Focus()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    ''' <summary>
    ''' After confirmation, leaves edit mode and reloads the grid from the database, which discards
    ''' every unsaved grid change.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim Answer As String
        Answer = CStr(MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
        If Answer = vbYes Then
            X = False
            BTNENABLEDTRUE()
            CLEARDATA()
            FillGridAdju()


        Else


        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears only item number, name and quantity; the unit and batch selections stay until the
    ''' next item lookup refills them.
    ''' </summary>
    Public Sub ClearText()

        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtQty.Text = ""

    End Sub

    ''' <summary>
    ''' Copies UnitID into the CmbUnitD column so that column shows the unit. Needed after every
    ''' load, add or removal, because neither the query nor BtnAddItem sets that column.
    ''' </summary>
    Private Sub FillData()

        For Each dgvsRow As DataGridViewRow In DGVINVOICE.Rows
            If Not dgvsRow.IsNewRow Then
                dgvsRow.Cells("CmbUnitD").Value = dgvsRow.Cells("UnitID").Value
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first row whose item, unit and batch all equal the
    ''' arguments, or "" when none match or an exception occurs. For example, with rows (A,1,"") and
    ''' (B,2,""), the call ("B","2","") returns "1". The comparisons convert the cell objects at run
    ''' time.
    ''' </summary>
    Public Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String) As String
        Try
            IsValis = ""
            For Each dgvsRow As DataGridViewRow In DGVINVOICE.Rows
                If dgvsRow.Cells("ItemID").Value = i And dgvsRow.Cells("UnitID").Value = i1 And dgvsRow.Cells("BatchNo").Value = i2 Then
                    IsValis = dgvsRow.Cells("ItemID").RowIndex.ToString
                    Exit Function
                End If
            Next
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Checks run in order and the first failure shows its message and stops. The item must exist,
    ''' its StatsItems value must not be "1", the name and unit must be filled, the item must differ
    ''' from the main item so nothing is joined to itself, and the quantity must be above zero.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True


        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then

            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then

            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If CmbItemsMainNo.Text = CmbItemNo.Text Then
            MessageBox.Show(Clsmain.GetMsg("NoteAddItemJoin"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Val(TxtQty.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' When a row was picked by clicking (DeleteROW set), the entered quantity replaces the stored
    ''' one. When it was found as a duplicate through IsValis, the entered quantity is added to it:
    ''' an existing 2 plus an entered 3 gives 5. Both paths round to four decimals and rewrite the
    ''' item, name, unit and batch.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            If Not DeleteROW = "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Math.Round(Val(TxtQty.Text), 4)

            Else
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)), 4)

            End If
            ClearText()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' An empty item number just returns focus. Once validation passes, a picked row is
    ''' overwritten. Otherwise the entry is merged into a row with the same item, unit and batch, or
    ''' appended as a new Tb row. Afterwards the entry fields and DeleteROW are reset.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim Counter As Integer = 0
        'Validations Data************
        If CmbItemNo.Text.Trim = "" Then CmbItemNo.Focus() : Exit Sub
        Try

            If ValidationsData() Then
                If Not DeleteROW = "" Then
                    EditInvoice(DeleteROW)
                End If
                ' After the overwrite above, DeleteROW is still set, so this branch is skipped;
                ' DeleteROW is cleared only further down.
                If DeleteROW = "" Then
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then
                        ' The new row goes straight into the bound table. The grid's RowsAdded
                        ' handler then renumbers the S column.
                        Dim newROW As DataRow = Tb.NewRow
                        newROW("ItemID") = CmbItemNo.Text

                        If CmbBatchNo.SelectedValue = "" Then
                            newROW("CmbItemNameD") = CmbItemName.Text
                        Else
                            newROW("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If

                        newROW("BatchNo") = CmbBatchNo.SelectedValue
                        newROW("UnitID") = CmbUnitName.SelectedValue
                        newROW("Quantity") = Math.Round(Val(TxtQty.Text), 4)

                        Tb.Rows.Add(newROW)
                        DGVINVOICE.DataSource = Tb
                        ClearText()
                        CmbItemNo.Focus()
                        ' Moves the current cell to the last row so the newly added entry is
                        ' visible.
                        MoveRow(1)

                    Else

                        EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue))

                    End If
                End If
                CmbItemNo.Focus()
                FillData()
                DeleteROW = ""
                CmbItemNo.Text = ""
                CmbItemName.Text = ""
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The argument is not used; the current cell is always set to the first cell of the last row,
    ''' and nothing happens when the grid is empty.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try

            If DGVINVOICE.Rows.Count > 0 Then
                Dim c As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, c)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the S column 1, 2, 3… over all rows except the new-row placeholder each time rows
    ''' are added, so the numbering follows the current row order.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try

            Dim i As Integer = 1
            For Each dgvsRow As DataGridViewRow In DGVINVOICE.Rows
                If Not dgvsRow.IsNewRow Then

                    dgvsRow.Cells("S").Value = i
                    i = i + 1
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the join report as a sibling in the same MDI parent and hides this form rather than
    ''' closing it, so its state is kept.
    ''' </summary>
    Public Sub BTNFINDRECORD()

        Dim FRM As New Inventory_Stocks.FrmReportJoinItems
        FRM.MdiParent = Me.MdiParent
        FRM.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click

        ImportItems()
    End Sub
    ''' <summary>
    ''' Lets the user pick another item in FrmSearchData (mode "4") and copies that item's join rows
    ''' into the grid. On save the rows are stored under the current main item, because SaveRecord
    ''' takes JoinItem from the combo.
    ''' </summary>
    Sub ImportItems()
        Dim FrmIS As New FrmSearchData
        FrmIS.Frm = "4"
        FrmIS.ShowDialog()
        If Not FrmIS.NOR = "" Then
            FillGridSearchUnitImport(FrmIS.NOR)
        End If
    End Sub
    ''' <summary>
    ''' Same load as FillGridAdju but keyed by the chosen item, without the main-item lookups. Any
    ''' failure is swallowed and leaves the grid as it was or partly filled.
    ''' </summary>
    Private Sub FillGridSearchUnitImport(ByVal ItemNoR As String)
        Try
            Dim CVItemNameD As String = ""

            If currentLanguage = "ar-Sa" Then
                CVItemNameD = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
            ElseIf currentLanguage = "en-Us" Then
                CVItemNameD = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
            End If

            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & CVItemNameD & " from items where items.ItemID=ItemsJoin.ItemID)  as CmbItemNameD,UnitID,Quantity,BatchNo,HidePriceJoin,HidePriceMain from ItemsJoin where JoinItem =@JoinItem", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@JoinItem", ItemNoR)
            cmd = New SqlCommandBuilder(Ad)

            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb

            If Tb.Rows.Count > 0 Then
                ChJoinItem.Checked = Tb.Rows(0)("HidePriceJoin").ToString
            End If

            FillData()


        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Item codes are typed in English, so the keyboard layout is switched when this field gets
    ''' focus.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus

        Try
            Call SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the typed text as an item number first. If there is no match, it tries the text as
    ''' a unit barcode when GetUnitBarcode returns 1, and as a batch number otherwise. On a match
    ''' the name, the unit list (filtered by item and branch) and the batch list are filled; an
    ''' unknown code shows a message and clears both fields.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Dim Res As String

        Try

            If Not CmbItemNo.Text.Trim = "" Then
                Res = ""
                If currentLanguage = "ar-Sa" Then
                    Res = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Res = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If

                If Res = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        ' In the barcode branch the result is not checked, so an unmatched barcode
                        ' shows no message.
                        GetBarcodeUnitItems("0")
                    Else
                        If GetBarcodeUnitItems("1") Then
                        Else

                            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                            CmbItemNo.Text = ""
                            CmbItemName.Text = ""
                            CmbItemNo.Focus()
                        End If
                    End If

                Else
                    CmbItemName.Text = Res
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    End If


                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbBatchNo)
                End If
            End If


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ty "0" searches by unit barcode and any other value searches by batch number, both limited
    ''' to the current branch. The first matching row fills the number, name, unit list, unit and
    ''' batch, and the function returns True. No match, or any exception, leaves the result False.
    ''' The local cmd hides the form's field of the same name.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            conn.Open()
            If Ty = "0" Then
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"

            End If
            cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlDataReader = cmd.ExecuteReader


            If dr.Read() Then

                CmbItemNo.Text = dr("ItemID").ToString

                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = dr("ItemName").ToString
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = dr("ItemNameEng").ToString
                End If

                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                End If
                ' The unit list is filled just above so that this value exists among its items
                ' when it is selected.
                CmbUnitName.SelectedValue = dr("UnitID")
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbBatchNo)
                CmbBatchNo.SelectedValue = dr("BatchNo").ToString
                GetBarcodeUnitItems = True
            Else

            End If
            dr.Close()
            conn.Close()


        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language while a name is typed.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Call SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            Call SetKeyboardLanguage("en")

        End If


    End Sub

    ''' <summary>
    ''' Reverse of the number lookup: the name is matched against the column for the current
    ''' language to find the ItemID, which then drives the unit and batch lists. A name with no
    ''' match clears both fields.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Dim Res As String

        Try

            If Not CmbItemName.Text.Trim = "" Then
                Res = ""
                If currentLanguage = "ar-Sa" Then
                    Res = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Res = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If

                If Res = "" Then

                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()

                Else
                    CmbItemNo.Text = Res

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    End If


                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbBatchNo)
                End If
            End If


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Enter moves to the unit only when a name is present. Insert opens the item search prefilled
    ''' with the name; an empty ItemSearchNo means nothing was chosen. On Error Resume Next skips
    ''' any failing statement and continues with the next.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If

            Case Keys.Insert

                If Not CmbItemName.Text.Trim = "" Then
                    Dim frmIS As New FrmSearchItemsAll
                    frmIS.GETITEMSNO(CmbItemName.Text, "")
                    frmIS.ShowDialog()
                    If frmIS.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = frmIS.ItemSearchNo
                        CmbItemName.Text = frmIS.ItemSearchName
                        WareID = frmIS.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = frmIS.BacthSearchNo

                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter with a positive quantity goes straight to Add when the batch list holds exactly one
    ''' entry; otherwise the batch picker is shown. Insert toggles the batch picker's visibility by
    ''' hand.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else

                    If CmbBatchNo.Items.Count = 1 Then
                        LblBatchNo.Visible = False
                        CmbBatchNo.Visible = False
                        BtnAddItem.Focus()
                    Else
                        LblBatchNo.Visible = True
                        CmbBatchNo.Visible = True
                        CmbBatchNo.Focus()
                    End If

                End If
            Case Keys.Insert

                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False

                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Enter moves to the unit when the text is a unit barcode or any non-empty code. Insert opens
    ''' the item search prefilled with the number, and a pick fills the number, name, warehouse and
    ''' batch.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else

                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            Case Keys.Insert


                If Not CmbItemNo.Text.Trim = "" Then
                    Dim frmIS As New FrmSearchItemsAll
                    frmIS.GETITEMSNO("", CmbItemNo.Text)
                    frmIS.ShowDialog()
                    If frmIS.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else

                        CmbItemNo.Text = frmIS.ItemSearchNo
                        CmbItemName.Text = frmIS.ItemSearchName
                        WareID = frmIS.WareSearchNo
                        CmbUnitName.Focus()

                        CmbBatchNo.SelectedValue = frmIS.BacthSearchNo


                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter moves from unit to quantity, following the entry order item, unit, quantity, batch,
    ''' Add.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
            Case Keys.Insert


        End Select
    End Sub

    ''' <summary>
    ''' Insert opens FrmSearchData in mode "4", writes the returned NOR into the main-number combo
    ''' and runs the selection handler, so the name and grid load as if it had been picked from the
    ''' list.
    ''' </summary>
    Private Sub CmbItemsMainNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemsMainNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemMainName.Focus()
            Case Keys.Insert
                Dim frmS As New FrmSearchData
                frmS.Frm = "4"
                frmS.ShowDialog()
                CmbItemsMainNo.Text = frmS.NOR
                CmbItemsMainNo_SelectionChangeCommitted(sender, e)

        End Select
    End Sub

    ''' <summary>
    ''' Enter continues to item entry. Insert behaves like the main-number search and fills the
    ''' number combo, not the name combo.
    ''' </summary>
    Private Sub CmbItemMainName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemMainName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.Insert

                Dim frmS As New FrmSearchData
                frmS.Frm = "4"
                frmS.ShowDialog()
                CmbItemsMainNo.Text = frmS.NOR
                CmbItemsMainNo_SelectionChangeCommitted(sender, e)

        End Select
    End Sub

    ''' <summary>
    ''' A "0" selection resets the name combo to its no-selection state; otherwise the name is
    ''' looked up in the current language. The grid is reloaded either way, so a change of main item
    ''' replaces the grid contents.
    ''' </summary>
    Private Sub CmbItemsMainNo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemsMainNo.SelectionChangeCommitted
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
    ''' Mirror of the number handler: the name is mapped back to ItemID in the number combo before
    ''' the grid is reloaded.
    ''' </summary>
    Private Sub CmbItemMainName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemMainName.SelectionChangeCommitted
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
    ''' Reads the main item's unit and group codes into the two display-only combos. It does nothing
    ''' when SelectedValue is "0", and any error is swallowed, leaving the previous values in place.
    ''' </summary>
    Sub GetItemsDeta()
        Try
            Dim ItemCmd As SqlCommand
            Dim Con As SqlConnection
            Dim dr As SqlDataReader

            If CmbItemsMainNo.SelectedValue <> "0" Then
                Con = New SqlConnection
                Con.ConnectionString = SqlConstring

                ItemCmd = New SqlCommand
                ItemCmd.Connection = Con
                Con.Open()
                ItemCmd.CommandText = "SELECT MDCodeUnit,MDCodeGroup FROM Items WHERE  ItemID=@ItemID "
                ItemCmd.Parameters.AddWithValue("@ItemID", Convert.ToString(CmbItemsMainNo.SelectedValue))

                dr = ItemCmd.ExecuteReader
                If dr.Read() Then
                    CmbUnitMain.SelectedValue = dr("MDCodeUnit")
                    CmbGruopName.SelectedValue = dr("MDCodeGroup")

                End If
                ItemCmd.Dispose()
                dr.Close()
                Con.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on the batch moves focus to the Add button, which completes the keyboard entry
    ''' sequence.
    ''' </summary>
    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    Private Sub CmbItemsMainNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemsMainNo.SelectedIndexChanged

    End Sub

    Private Sub CmbItemNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub

    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged

    End Sub

End Class
