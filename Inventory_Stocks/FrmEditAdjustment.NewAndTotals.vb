' Loads, shows and edits one stock adjustment document, which is a header row in AllInvoices plus
' its item rows in AllInvoicesDetails. The adjustment kind in adjuR ("0" or "1") picks document
' type 1 or 2 wherever numbering, posting lookups and permissions are involved. LoadDispayInvoices
' fills the header and then calls the grid, totals, permission and posting steps in a set order,
' with PostDone last. The form switches between browse mode (BTNENABLEDTRUE) and edit mode
' (BtnEnableFalse), and most handlers act only in edit mode, tested through BtnSave.Enabled.
' Function keys reach the same routines as the toolbar buttons.
Imports Classes
Imports System.Data.SqlClient
Partial Public Class FrmEditAdjustment
    Inherits Form


    Public Sub FillComboBoxes()
        Dim DS As New DataSet
        Dim sqlstr As String
        ' Lists the branch's cost centers (MFrmValue 5) except those whose MDCode appears as the
        ' PerNo of another cost center row, so codes referenced that way cannot be picked.
        sqlstr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, DS, sqlstr, "2")
        ' Leaves the combo on value 0 until a record or the edit-mode default chooses a cost
        ' center.
        CmbCostCenter.SelectedValue = 0
    End Sub

    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        ' Stores the adjustment kind and document number in form-level fields; adjuR must be set
        ' before NEWRECORD, PostDone or PostGaid run, because they branch on it.
        adjuR = Addj
        DocNoR = DocNo
    End Function

    Function GetItemNo(ByVal ItemR As String)
        ItemNo = ItemR
    End Function


    Private Sub LoadDispayInvoices()
        Try
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cm As New SqlCommand
            Cm.Connection = Cn
            Cn.Open()
            ' The header is looked up by the internal InvoiceCode in TxtID, not by the visible
            ' document number in TxtInvoiceNo.
            Cm.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode"
            Cm.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim Dr As SqlDataReader
            Dr = Cm.ExecuteReader

            If Dr.Read Then
                LblID.Text = Dr("InvoiceCode").ToString
                TxtInvoiceNo.Text = Dr("InvoiceID").ToString
                TxtNote.Text = Dr("Note").ToString
                ' NetInv is rounded to 2 decimals before GetDis formats it for display.
                TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(Dr("NetInv").ToString), 2))
                TxtTime.Text = Dr("TimeIN").ToString
                DTInvoice.Text = Dr("DateGr").ToString
                LblCopyNo.Text = Val(Dr("CopyNo").ToString)
                CmbCostCenter.SelectedValue = CInt(Val(Dr("CostCenterID").ToString))
                UserOldNo = Dr("UserID").ToString
                ' PostGaid runs with the stored creator's ID, so the title names the user who
                ' saved the record rather than the current user.
                PostGaid(Dr("UserID").ToString)
            Else
                ' No matching header clears the fields, but the steps below still run and so show
                ' an empty grid and zero totals.
                CLEARDATA()
            End If
            Dr.Close()
            Cn.Close()
            End Using
            ' The grid must be filled before SUMTotal, which totals the grid rows. PostDone comes
            ' after SetThisFormPermissions so that its posting and date locks are applied after
            ' the permission step.
            FillGridAdju()
            FillData()
            SUMTotal()
            SetThisFormPermissions()
            PerPrice()
            PostDone()
        Catch ex As Exception
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            ' Edit and Delete stay disabled after any failure; the error is shown only if a
            ' document number had already been loaded.
            If TxtInvoiceNo.Text <> "" Then MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    Public Sub PostDone()
        Dim StringNowDate As String
        Dim GetPostDay As String
        StringNowDate = Format(Now, "yyyy/MM/dd")
        GetPostDay = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        ' Both dates are formatted as zero-padded year/month/day text, so the string comparison
        ' follows date order. With PostDayNo 5, a document from the 1st is locked from the 7th
        ' onward.
        If StringNowDate > GetPostDay Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users holding permission 342 skip this check; everyone else loses Edit and Delete once
        ' DocmentPost returns a non-zero posting number for the document.
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If adjuR = "0" Then
                If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 1) <> 0 Then
                    BtnEdit.Enabled = False
                    BtnDelete.Enabled = False
                End If
            ElseIf adjuR = "1" Then
                If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 2) <> 0 Then
                    BtnEdit.Enabled = False
                    BtnDelete.Enabled = False
                End If
            End If
        End If
        ' The label reports how far the document is locked. Delete still allowed shows LewSe in
        ' pink, only Edit allowed shows MidSe in khaki, and both disabled shows HiSe in
        ' green-yellow.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub
    Private Sub FillGridAdju()

        Dim ItemN As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemN = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemN = "ItemNameEng"
        End If

        ' Item names come from the column for the current language. A row with a batch shows name,
        ' " # " and batch, so item Bolt with batch B7 displays as "Bolt # B7".
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & ItemN & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & ItemN & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,NetDetails,CostPrice,OtherPrice,OfferItem,SerialNo,NotesItem,ProductItem,TaxDetails,TaxPerItem from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder derives insert, update and delete commands from this single-table
        ' select, so changes made to Tb through the grid can be written back through Ad.
        cmd = New SqlCommandBuilder(Ad)
        ' Tb is cleared first so that loading another document replaces its rows instead of adding
        ' to them.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb

    End Sub


    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress
        ' Only digits (codes 48–57), the period (46) and backspace (8) reach the quantity and
        ' price boxes; every other key is marked handled and dropped.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then Exit Sub
        e.Handled = True
        Exit Sub
    End Sub

    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Runs only in edit mode. It reads the unit's quantity factor from UnitsItems for this
        ' item, unit and branch, and a list price rounded to 3 decimals.
        If BtnSave.Enabled = True Then
            TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
        End If
    End Sub

    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                Dim yes As String
                ' The clicked row index is kept in DeleteROW and cleared again after a delete or a
                ' serial edit.
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    yes = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If yes = vbYes Then
                        ' After a row is removed the totals and derived data are recomputed at
                        ' once, so the footer never shows the deleted line.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    ' The item and unit handlers are called to refill the dependent unit,
                    ' warehouse and price data before the row's own values are set.
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                    ' The batch list depends on the warehouse, so it is rebuilt for the row's
                    ' warehouse before its batch is selected.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString

                    ' The row's saved price overwrites the list price just set by the unit
                    ' handler, so editing a line keeps its stored price.
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)

                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    TxtQty.Focus()
                End If
            End If
            ' The serial-number column works in both modes. Its values are put in SerialNoR and
            ' NotesItemR before the dialog opens and copied back into the row after it closes.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                Dim viewImportData As New PointOfSales.FrmInvoiceSerialNo

                ' Outside edit mode the serial dialog opens read-only, with saving and new rows
                ' turned off.
                If BtnSave.Enabled = True Then
                    viewImportData.DGVINVOICE.ReadOnly = False
                    viewImportData.TxtNote.ReadOnly = False
                    viewImportData.BtnSave.Enabled = True
                    viewImportData.DGVINVOICE.AllowUserToAddRows = True
                Else
                    viewImportData.DGVINVOICE.ReadOnly = True
                    viewImportData.TxtNote.ReadOnly = True
                    viewImportData.BtnSave.Enabled = False
                    viewImportData.DGVINVOICE.AllowUserToAddRows = False
                End If
                viewImportData.ShowDialog()

                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception
            ClearText()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Shortcut map: F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete, Esc
        ' close. Each key acts only when its button is enabled, so keys follow the same mode and
        ' permission state as the toolbar.
        If keyData = System.Windows.Forms.Keys.F8 Then

            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
            End If

        ElseIf keyData = System.Windows.Forms.Keys.F2 Then

            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
            End If
        ElseIf keyData = System.Windows.Forms.Keys.F6 Then

            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        ElseIf keyData = System.Windows.Forms.Keys.F7 Then

            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
            End If

        ElseIf keyData = System.Windows.Forms.Keys.F3 Then

            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
            End If
        ElseIf keyData = System.Windows.Forms.Keys.F4 Then

            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        ElseIf keyData = System.Windows.Forms.Keys.F5 Then


            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        ElseIf keyData = System.Windows.Forms.Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If

    End Function

    ''' <summary>
    ''' Browse mode: record navigation buttons on, Save and Undo off, grid filling the form and all
    ''' inputs disabled.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True

        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        ' Permissions are applied after every button has been enabled, so they can switch off
        ' whatever the user may not use.
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Edit mode: only Save and Undo are active, the grid docks at the bottom so the entry fields
    ''' are visible, and all inputs are enabled.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()

        ' Kind "0" uses permissions 719 and 720 and the other kind uses 721 and 722. The first
        ' keeps the document number editable and the second allows changing the date.
        If adjuR = "0" Then
            If ClsPer.HasPermission(PermissionString, 719) = False Then
                TxtInvoiceNo.ReadOnly = True
            End If
            DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 720)
        Else
            If ClsPer.HasPermission(PermissionString, 721) = False Then
                TxtInvoiceNo.ReadOnly = True
            End If
            DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 722)
        End If
        TxtTime.Enabled = False
        ' A non-"0" CostCenterPosID forces that cost center and locks it. When X is False
        ' (NEWRECORD sets it so), the default is assigned; otherwise the current selection is
        ' kept.
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
            BtnBrowse.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ClearText()
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, so TextBoxes and ComboBoxes nested inside panels or
    ''' group boxes are disabled as well.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is System.Windows.Forms.TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is System.Windows.Forms.ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next
        BtnBrowse.Enabled = False
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is System.Windows.Forms.TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is System.Windows.Forms.ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
        Next
        BtnBrowse.Enabled = True
    End Sub


    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            Dim SalesBillPostNo As String
            Dim AdjuMaxPostNo As String
            ' Nothing changes while the document number is empty. Otherwise the title shows the
            ' kind, the posting number or a not-posted notice, and the user name; posting browse
            ' is enabled only when a posting number exists.
            If TxtInvoiceNo.Text <> "" Then
                If adjuR = 0 Then
                    SalesBillPostNo = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 1)
                    If SalesBillPostNo <> 0 Then
                        Me.Text = Clsmain.GetMsg("EditMax") + " | " + Clsmain.GetMsg("PostInvoice") + " : " + (SalesBillPostNo) + " | " + Clsmain.GetMsg("UserName") + " : " & (Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR))
                        BtnBrowseGaid.Enabled = True
                    Else
                        Me.Text = Clsmain.GetMsg("EditMax") + " | " + Clsmain.GetMsg("NotPostInvoice") + " | " + Clsmain.GetMsg("UserName") + " : " & (Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR))
                        BtnBrowseGaid.Enabled = False
                    End If
                    ' LblGaidNo receives the posting number, which is 0 when the document is not
                    ' posted.
                    LblGaidNo.Text = SalesBillPostNo
                    LblUserNo.Text = UserIDR
                ElseIf adjuR = 1 Then
                    AdjuMaxPostNo = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 2)
                    If AdjuMaxPostNo <> 0 Then
                        Me.Text = Clsmain.GetMsg("EditMin") + " | " + Clsmain.GetMsg("PostInvoice") + " : " + AdjuMaxPostNo + " | " + Clsmain.GetMsg("UserName") + " : " & (Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR))
                        BtnBrowseGaid.Enabled = True
                    Else
                        Me.Text = Clsmain.GetMsg("EditMin") + " | " + Clsmain.GetMsg("NotPostInvoice") + " | " + Clsmain.GetMsg("UserName") + " : " & (Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR))
                        BtnBrowseGaid.Enabled = False
                    End If
                    LblGaidNo.Text = AdjuMaxPostNo
                    LblUserNo.Text = UserIDR
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub NEWRECORD()
        Try
            ' X is reset so that BtnEnableFalse assigns the default cost center to the new record.
            X = False
            CLEARDATA()
            Tb.Clear()
            ' TxtID takes the next InvoiceCode across all documents, while the visible number is
            ' the next InvoiceID within this document type, branch and financial year.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            If adjuR = "0" Then
                TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 1, "BranchID", BranchID, "FinancialID", FinancialID)
            ElseIf adjuR = "1" Then
                TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 2, "BranchID", BranchID, "FinancialID", FinancialID)
            End If
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            ' Runs after ReadOnly was cleared on the previous line, so a user without permission
            ' 719 or 721 ends up with a read-only number.
            BtnEnableFalse()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.Focus()
            ' The new record is attributed to the logged-in user in the title.
            PostGaid(UserLoginID)
            PerPrice()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    Private Sub CLEARDATA()
        ' Only controls placed directly on the form are cleared; boxes inside containers keep
        ' their text, unlike the recursive enable routines.
        For Each C As Control In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Then
                C.Text = ""
            End If
        Next
        LblID.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblQtyUnit.Text = ""
    End Sub

    ''' <summary>
    ''' The row count, total and quantity are rebuilt from the grid rows. Rows of 2 × 3.5 and 1 × 10
    ''' give a total of 17 and a quantity of 3, each rounded to 2 decimals and then formatted by
    ''' GetDis.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotal.Text = "0"
        LbLItemQty.Text = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotal.Text = Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) + Val(TxtTotal.Text)
            LbLItemQty.Text = (Val(row.Cells("Quantity").Value) + Val(LbLItemQty.Text))

        Next
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTotal.Text), 2))
        ' FillGridUnit runs after the grid totals are rebuilt.
        FillGridUnit()
    End Sub
    ''' <summary>
    ''' Unlike SUMTotal, this sums the stored NetDetails values and rounds to 3 decimals; 12.3456
    ''' and 1 give 13.346.
    ''' </summary>
    Function SUMTotalSave()
        Dim netD2 As Object = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            netD2 = Val(Val(row.Cells("NetDetails").Value)) + Val(netD2)
        Next
        netD2 = Math.Round(Val(netD2), 3)

        Return netD2
    End Function


    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Validations must pass and the grid must hold at least one line before SaveRecord is
        ' reached; an empty grid only shows the ENTREITEMN message.
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

End Class
