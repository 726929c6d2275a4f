' Shows and browses saved special-offer documents, which are AllInvoices rows with FrmValue 21,
' and switches the form between a read-only browse mode and an edit mode. The LisNo combo holds
' the branch's invoice codes. Each navigation step moves its index and calls GetInvoiceShow, which
' loads the header into the controls and the detail lines into TbD, refreshes the record label and
' buttons, and locks editing when FYear is set. The shared adapter Ad and builder cmd stay tied to
' TbD after loading. Button state is the main shared flag: BtnSave.Enabled marks edit mode for
' closing, grid clicks and the F5 key.
Partial Public Class FrmSpecialOffers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the first SettingSystem row into shared settings. Price3D is the number of decimals,
    ''' taken as the length of the PriceDeci text minus two; for example "0.000" has length 5 and
    ''' gives 3, so the price, discount and net columns get the format "N3".
    ''' </summary>
    Sub GetSetting()
        Dim cmd2 As SqlClient.SqlCommand
        Dim ConC As New SqlClient.SqlConnection
        ConC.ConnectionString = SqlConstring
        cmd2 = New SqlClient.SqlCommand()
        cmd2.Connection = ConC
        ConC.Open()
        Try
        cmd2.CommandText = "SELECT * FROM  SettingSystem"
        Dim dr As SqlClient.SqlDataReader = cmd2.ExecuteReader()
        If dr.Read Then
            CalnderID = Val(dr.Item("TypeCalendarNo"))
            PriceSalesman = dr.Item("SalesmanPrice").ToString
            ChangeUserNo = dr.Item("ChangeUserDoc")
            Price3 = dr.Item("PriceDeci") : Price3D = Val(Len(Price3)) - 2
        End If
        ' The Finally block closes the connection again, so it is closed even when the reader
        ' throws before this line.
        cmd2.Dispose() : dr.Close() : ConC.Close()
        Finally
            ConC.Close()
        End Try

        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    ''' <summary>
    ''' Mirrors the layout of each panel placed directly on the form. A child's new Left is panel
    ''' width − (Left + Width); in a 500-wide panel, a child at Left 20 with Width 100 moves to 380.
    ''' Controls nested deeper inside a child are not moved.
    ''' </summary>
    Sub flipflop()
        For Each c As Control In Controls
            If (TypeOf (c) Is Panel) Then
                For Each h As Control In c.Controls
                    h.Location = New Point(Val(c.Width - (h.Left + h.Width)), h.Top)
                Next
            End If
        Next
    End Sub
    Private Sub FrmSpecialOffers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Save is enabled only in edit mode, so the prompt appears only when there may be unsaved
        ' changes. Answering No cancels the close.
        If BtnSave.Enabled = True Then
            Dim result As String
            result = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = DialogResult.Yes Then
            Else
                e.Cancel = True 'Do not close, continue with Form
            End If
        End If
    End Sub
    Private Sub FrmSpecialOffers_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The permission string must be loaded before BTNENABLEDTRUE, because that routine applies
        ' it through SetThisFormPermissions.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "21", LisNo, DocNoR, PermissionString)
        ' DocNoR is set by GetTypeAddj before the form is shown. If that document is not in the
        ' list, a message appears and the form falls back to the last record.
        If Not DocNoR.ToString = "" Then
            LisNo.Text = DocNoR : TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And Not TxtID.Text = "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If
        ' Clearing DocNoR means a requested document is opened only on this one showing.
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' Any exception during loading is swallowed, so a failed load leaves the controls as they
    ''' were.
    ''' </summary>
    Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ' ArchiveFiles runs last so it overrides the buttons that RecordCount and the mode
            ' routines have just enabled.
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub
    Sub ArchiveFiles()
        ' When FYear is set, undo, save, new, edit and delete are all disabled, which makes the
        ' shown record read-only.
        If FYear Then
            BtnUndo.Enabled = False : BtnSave.Enabled = False : BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Runs after the browse-mode routine has turned these buttons on, so each one stays enabled
    ''' only if the user's permission string holds its code.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 406) : BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 407)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 408) : BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 409)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 410)
    End Sub
    ''' <summary>
    ''' Only stores its two arguments in shared fields, to be read later by the Shown handler.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    Private Sub LoadDispayInvoices()
        Try
            Dim cmdd As SqlClient.SqlCommand
            Dim conDs As New SqlClient.SqlConnection
            conDs.ConnectionString = SqlConstring
            conDs.Open()
            Try
            cmdd = New SqlClient.SqlCommand() : cmdd.Connection = conDs
            ' The match is on branch, current financial year and code, so the same code in another
            ' year or branch is not found.
            cmdd.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=21 and InvoiceCode=@InvoiceCode"
            cmdd.Parameters.AddWithValue("@BranchID", BranchID)
            cmdd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmdd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim dr As SqlClient.SqlDataReader = cmdd.ExecuteReader()
            If dr.Read Then
                TxtID.Text = dr.Item("InvoiceCode").ToString : TxtInvoiceNo.Text = dr.Item("InvoiceID").ToString
                DTInvoice.Text = dr.Item("DateGr").ToString : TxtNameSp.Text = dr.Item("Note").ToString
                ' The PayType text is implicitly converted to an integer index.
                CmbTypeInvoice.SelectedIndex = dr.Item("PayType").ToString
                DTTo.Text = dr.Item("DateEnd").ToString
                ' Val turns an empty or non-numeric value into 0, which selects the first price
                ' option.
                TxtPriceIn.Text = Val(dr.Item("PofitInvoice").ToString) : TxtQtyIn.Text = Val(dr.Item("BonusPercent").ToString) : CmbPrice.SelectedIndex = Val(dr.Item("UpdatePrice").ToString)
                ' UserOldNo keeps the user who saved the document.
                UserOldNo = dr.Item("UserID").ToString
            End If
            dr.Close()
            Finally
            conDs.Close()
            End Try
            ' The detail grid and totals load after the connection is closed, using the code now
            ' in TxtID.
            FillGridAdju()
            FillData()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same header load as LoadDispayInvoices, but the code and branch come from the arguments.
    ''' TxtID and UserOldNo are left unchanged, and the details are filled by code through
    ''' FillGridBranch.
    ''' </summary>
    Private Sub LoadDispayInvoicesBranch(ByVal IDR As String, ByVal BrIDR As String)
        Try
            Dim cmdd As SqlClient.SqlCommand
            Dim conDs As New SqlClient.SqlConnection
            conDs.ConnectionString = SqlConstring
            conDs.Open()
            Try
            cmdd = New SqlClient.SqlCommand() : cmdd.Connection = conDs
            cmdd.CommandText = "Select * from AllInvoices where FinancialID=@FinancialID and FrmValue=21 and InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            cmdd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmdd.Parameters.AddWithValue("@InvoiceCode", IDR)
            cmdd.Parameters.AddWithValue("@BranchID", BrIDR)
            Dim dr As SqlClient.SqlDataReader = cmdd.ExecuteReader()
            If dr.Read Then
                TxtInvoiceNo.Text = dr.Item("InvoiceID").ToString
                DTInvoice.Text = dr.Item("DateGr").ToString : TxtNameSp.Text = dr.Item("Note").ToString
                CmbTypeInvoice.SelectedIndex = dr.Item("PayType").ToString
                DTTo.Text = dr.Item("DateEnd").ToString
                TxtPriceIn.Text = Val(dr.Item("PofitInvoice").ToString) : TxtQtyIn.Text = Val(dr.Item("BonusPercent").ToString) : CmbPrice.SelectedIndex = Val(dr.Item("UpdatePrice").ToString)
            End If
            dr.Close()
            Finally
            conDs.Close()
            End Try
            FillGridBranch(IDR)
            FillData()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridAdju()
        Dim TypeInvo As String = ""
        ' The item-name column follows the UI culture: Arabic uses ItemName and English uses
        ' ItemNameEng.
        If currentLanguage = "ar-Sa" Then
            TypeInvo = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            TypeInvo = "ItemNameEng"
        End If
        ' The two empty-string columns give the grid ItemIDA and ItemNameA columns to bind. The
        ' subqueries look up the display names of the offered item (ItemSpID) and the base item
        ' (ItemID).
        Ad = New SqlClient.SqlDataAdapter("Select ID,'' as ItemIDA,'' as ItemNameA,AllInvoicesDetails.*,(SELECT " & TypeInvo & " FROM Items WHERE ItemID = dbo.AllInvoicesDetails.ItemSpID) AS ItemNameSp,(SELECT " & TypeInvo & " FROM Items WHERE ItemID = dbo.AllInvoicesDetails.ItemID) AS ItemName from AllInvoicesDetails where InvoiceCode =@InvoiceCode", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder is attached to the shared adapter so it can generate insert, update
        ' and delete commands for later changes to TbD.
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        ' TbD is cleared first so rows from the previous document do not build up across fills.
        TbD.Clear() : Ad.Fill(TbD) : DGVINVOICE.DataSource = TbD

    End Sub
    Private Sub FillGridBranch(ByVal ID As String)
        Dim TypeInvo As String = ""
        If currentLanguage = "ar-Sa" Then
            TypeInvo = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            TypeInvo = "ItemNameEng"
        End If
        Ad = New SqlClient.SqlDataAdapter("Select ID,'' as ItemIDA,'' as ItemNameA,AllInvoicesDetails.*,(SELECT  " & TypeInvo & " FROM Items WHERE ItemID = dbo.AllInvoicesDetails.ItemSpID) AS ItemNameSp,(SELECT  " & TypeInvo & " FROM Items WHERE ItemID = dbo.AllInvoicesDetails.ItemID) AS ItemName from AllInvoicesDetails where InvoiceCode =@InvoiceCode", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", ID)
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        TbD.Clear() : Ad.Fill(TbD) : DGVINVOICE.DataSource = TbD
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0 : GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' No bounds check happens here. RecordCount disables Previous at index 0 and Next at the last
    ''' index, which keeps the buttons from stepping outside the list.
    ''' </summary>
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1 : GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1 : GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1 : GetInvoiceShow()
    End Sub
    Private Sub RecordCount()
        Try
            Dim isAtFirstRecord As Boolean = False : Dim isAtLastRecord As Boolean = False
            ' The label shows a 1-based position. With 5 codes and index 0, it reads position 1 of
            ' 5, First and Previous are disabled, and Next and Last are enabled.
            Dim countCur As Integer = LisNo.Items.Count : Dim countnow As Integer = 0
            countnow = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + countnow.ToString + Clsmain.GetMsg("ToN") + countCur.ToString
            ' Despite their names, isAtFirstRecord is True when there is a record before this one,
            ' and isAtLastRecord is True when there is one after it.
            If LisNo.SelectedIndex > 0 Then
                isAtFirstRecord = True
            End If
            If LisNo.SelectedIndex < (LisNo.Items.Count - 1) Then
                isAtLastRecord = True
            End If
            BtnFirst.Enabled = isAtFirstRecord : BtnPrevious.Enabled = isAtFirstRecord
            BtnNext.Enabled = isAtLastRecord : BtnLast.Enabled = isAtLastRecord
            ' An empty list leaves nothing to show, so the entry fields are cleared.
            If countCur = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False : BtnLast.Enabled = False : BtnPrevious.Enabled = False : BtnFirst.Enabled = False
    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True : BtnLast.Enabled = True : BtnPrevious.Enabled = True : BtnFirst.Enabled = True
    End Sub
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountItems.KeyPress
        ' Allows digits (codes 48–57), '.' (46), Backspace (8) and '%' (37). Every other key is
        ' suppressed by setting Handled.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        ElseIf Asc(e.KeyChar) = 37 Then
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtQtyBouns.KeyPress, TxtPriceIn.KeyPress, TxtQtyIn.KeyPress
        ' Same filter as the discount box, but without '%'.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' TxtQtyFill gets the unit's quantity for this item and branch from UnitsItems.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        ' With pay type index 0 the price comes from the main item. Otherwise it comes from the
        ' offered item and its unit, rounded to 3 decimals.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
        Else
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemSpNo.Text, CmbUnitSpName.SelectedValue, BranchID, 0)), 3)
        End If
    End Sub
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Grid clicks do anything only in edit mode.
            If BtnSave.Enabled = True Then
                DeleteROW = "" : DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim result As String
                    result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If result = DialogResult.Yes Then
                        ' After the row is removed, FillData recalculates from the remaining rows
                        ' and the entry fields are reset for the next line.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW) : FillData() : DeleteROW = "" : ClearText() : CmbItemNo.Focus()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    ' The item's Leave handler is called directly, so whatever it does for a typed
                    ' item code happens before the unit, warehouse and amounts are set from the
                    ' row.
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString : CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                    CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString : TxtQtyBouns.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3) : TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                    CmbItemSpNo.Text = DGVINVOICE.CurrentRow.Cells("ItemspID").Value.ToString : CmbItemSpNo_Leave(sender, e)
                    CmbUnitSpName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitspID").Value.ToString))
                    ' The batch list is filled for the offered item and warehouse before the row's
                    ' BatchNo is selected, so that value can match an entry.
                    Clsmain.GetBatchNo(CmbItemSpNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNoSp)
                    CmbBatchNoSp.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid from raising its default error dialog, and the error is
    ''' dropped.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Each shortcut runs only when its button is enabled, so keys follow both the current mode and
    ''' the permissions. The function assigns no return value, so it returns False and every key
    ''' continues through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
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
            If (BtnFind.Enabled = True) Then
                BTNFINDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If (BtnEdit.Enabled = True) Then
                BTNEDITRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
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
    ''' Browse mode: inputs are disabled recursively, the grid fills the form with headers shown,
    ''' and the permissions then narrow the buttons that were just enabled.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False : BtnSave.Enabled = False : BtnSearch.Enabled = False
        BtnNew.Enabled = True : BtnEdit.Enabled = True : BtnExit.Enabled = True : BtnFind.Enabled = True : BtnDelete.Enabled = True : BtnPrint.Enabled = True
        DGVINVOICE.Dock = DockStyle.Fill : DGVINVOICE.ColumnHeadersVisible = True
        BTNCONTRALTRUE() : EnableFalseTextBox(Me) : SetThisFormPermissions() : DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Edit mode: the grid docks to the bottom without headers, inputs are enabled, and navigation
    ''' is turned off.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True : BtnUndo.Enabled = True : BtnNew.Enabled = False : BtnSearch.Enabled = True : BtnEdit.Enabled = False : BtnExit.Enabled = False
        BtnFind.Enabled = False : BtnDelete.Enabled = False : BtnPrint.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom : DGVINVOICE.ColumnHeadersVisible = False : EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        ' Without permission 733 the invoice number stays read-only, which overrides the ReadOnly
        ' = False set by NEWRECORD before this call.
        If ClsPer.HasPermission(PermissionString, 733) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If
        ' Permission 734 decides whether the document date can be changed.
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 734)
    End Sub
    ''' <summary>
    ''' Depth-first over the whole control tree, so text boxes and combo boxes inside panels and
    ''' group boxes are disabled too.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Enabled = False
            End If
            If TypeOf c Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = False
            End If
        Next
    End Sub
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Enabled = True
            End If
            If TypeOf c Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = True
            End If
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    Private Sub NEWRECORD()
        Try
            X = False
            ' TxtID gets the next code from MaxRecord2 over all of AllInvoices. TxtInvoiceNo comes
            ' from MaxRecord8, which is scoped to FrmValue 21, this branch and the financial year.
            CLEARDATA() : TbD.Clear() : TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode") : TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 21, "BranchID", BranchID, "FinancialID", FinancialID)
            ' Both dates start at today. BtnEnableFalse runs after ReadOnly is cleared, so its
            ' permission check decides the final state.
            DTInvoice.Text = Format(Now, "yyyy/MM/dd") : DTTo.Text = Format(Now, "yyyy/MM/dd") : TxtInvoiceNo.ReadOnly = False : BtnEnableFalse() : TxtInvoiceNo.Focus()
            CmbItemNo.Text = "" : CmbItemName.Text = "" : CmbItemSpNo.Text = "" : CmbItemSpName.Text = "" : TxtInvoiceNo.SelectAll() : CmbTypeInvoice.SelectedIndex = 0 : CmbBatchNo.SelectedIndex = 0
            ' GetTypeOffer runs after the pay type is reset to index 0, and CmbPrice is reset
            ' after it.
            Call GetTypeOffer()
            CmbPrice.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
End Class
