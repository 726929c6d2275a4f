' Loads stock balances for each item, warehouse and batch into a grid for an inventory count, and
' works out each row's variance and value. It also switches the form between browse and edit
' modes, starts new count documents and deletes saved ones. FillGridInventory builds and runs the
' query, drops rows according to a quantity filter, calls SumPriceQty, then sorts and binds the
' rows. NEWRECORD puts the form into edit mode through BtnEnableFalse, and BTNENABLEDTRUE returns
' it to browse mode. The keyboard shortcuts in ProcessCmdKey act only when the matching button is
' enabled, so the mode also decides which keys work.
Imports Classes
Imports System
Imports System.Data.SqlClient
Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each row is recomputed from QuantityBouns, Quantity and Price. For example, Quantity 10,
    ''' QuantityBouns 7 and Price 2.5 give Difference -3, TotalDetails -7.5 and NetDetails -7.5.
    ''' </summary>
    Public Sub SumPriceQty()
        Dim i As Integer = 0
        For i = 0 To Tb.Rows.Count - 1 Step 1
            ' PositiveAndNegativeVariance = Entered value - Calculated by the system
            Tb.Rows(i)("Difference") = Math.Round((Val(Tb.Rows(i)("QuantityBouns")) - Val(Tb.Rows(i)("Quantity"))), 2)
            ' Reads the Difference written just above, so this line must stay after it in the same
            ' pass. NetDetails then takes TotalDetails unchanged apart from rounding.
            Tb.Rows(i)("TotalDetails") = Math.Round((Val(Tb.Rows(i)("Difference")) * Val(Tb.Rows(i)("Price"))), 3)
            Tb.Rows(i)("NetDetails") = Math.Round(Val((Tb.Rows(i)("TotalDetails"))), 3)
        Next
    End Sub
    ''' <summary>
    ''' CmdSql1 is the required condition on Quantity, and CmdSql is an optional extra item filter.
    ''' TyOrd sorts by ItemID when 0 and by display name when 1. TyQty keeps all rows when 0;
    ''' otherwise 1 keeps zero, 2 keeps positive, 3 keeps negative and 4 keeps non-zero quantities.
    ''' </summary>
    Private Sub FillGridInventory(CmdSql As String, CmdSql1 As String, TyOrd As Integer, TyQty As Integer)
        Dim F As New Classes.FrmPleaseWait
        F.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()
        Try
            Dim Cmd1, CMD14, Cmd2 As String
            Cmd1 = ""
            CMD14 = ""
            Cmd2 = ""
            Dim i As Integer
            ' CmdSql is appended after the ItemID<>'' condition, so it has to start with a
            ' connective such as And.
            If CmdSql <> "" Then
                Cmd2 = " And ItemID in (Select ItemID from Items where ItemID<>'' " & CmdSql & ") "
            End If
            ' The price list index picks the column read from UnitsItems. Any index outside 0 to 5
            ' leaves Cmd1 empty, so the subquery has no column and the fill ends in the Catch.
            If CmbPrice.SelectedIndex = 0 Then
                Cmd1 = "UnitSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                Cmd1 = "UnitPriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                Cmd1 = "UnitPriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                Cmd1 = "UnitMinSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                Cmd1 = "UnitWholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                Cmd1 = "UnitPriceCostOpen"
            End If
            ' Reads the chosen price for the item's MDCodeUnit unit in the same branch, and gives
            ' 0 when no UnitsItems row matches.
            CMD14 = "isnull((Select " & Cmd1 & " from UnitsItems where UnitsItems.ItemID=Quantity.ItemID and UnitsItems.BranchID=Quantity.BranchID and  UnitsItems.UnitID=(Select MDCodeUnit from Items where Items.ItemID=Quantity.ItemID)),0)"

            Tb.Clear()
            Dim C As String = ""
            ' Picks the name column by UI language; any other language leaves C empty.
            If currentLanguage = "ar-Sa" Then
                C = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                C = "ItemNameEng"
            End If
            ' Returns one row per Quantity row. The display name gets " # " plus the batch when
            ' BatchNo is not empty. The system quantity is QuantityIn plus GetSum("I","S") minus
            ' GetSum("O","S"), rounded to 2 places. The counted quantity and the totals start at
            ' 0, and items with TypeItems=1 are excluded.
            Ad = New SqlClient.SqlDataAdapter("Select 0 as InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & C & " from Items where Items.ItemID=Quantity.ItemID) else (select " & C & " from Items where Items.ItemID=Quantity.ItemID) +' # '+ BatchNo end  as CmbItemNameD,(Select MDCodeUnit from Items where items.ItemID=Quantity.ItemID) as UnitID,WareHouseID,BatchNo,Round(QuantityIn+(" & GetSum("I", "S") & ")-(" & GetSum("O", "S") & "),2) as Quantity,0 as QuantityBouns,0 As Difference , 1 as QuantityFull,Round(" & CMD14 & ",3) as Price,0.00 as TotalDetails ,0.00 as DiscountDetails, 0.00 as NetDetails,  0.00 as CostPrice from Quantity where " & CmdSql1 & " and ItemID not in (Select ItemID from Items where TypeItems=1) " & Cmd2 & "", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            ' Rows filled by the adapter start Unchanged, so Delete only marks them and indexes
            ' stay valid during the loop. AcceptChanges afterwards removes the marked rows. For
            ' example, with TyQty 2 a row with Quantity 0 is removed.
            If TyQty <> 0 Then
                For i = 0 To Tb.Rows.Count - 1 Step 1
                    If TyQty = 1 Then
                        If Tb.Rows(i)("Quantity") = 0 Then
                        Else
                            Tb.Rows(i).BeginEdit()
                            Tb.Rows(i).Delete()
                        End If
                    ElseIf TyQty = 2 Then
                        If Tb.Rows(i)("Quantity") > 0 Then
                        Else
                            Tb.Rows(i).BeginEdit()
                            Tb.Rows(i).Delete()
                        End If
                    ElseIf TyQty = 3 Then
                        If Tb.Rows(i)("Quantity") < 0 Then
                        Else
                            Tb.Rows(i).BeginEdit()
                            Tb.Rows(i).Delete()
                        End If
                    ElseIf TyQty = 4 Then
                        If Tb.Rows(i)("Quantity") <> 0 Then
                        Else
                            Tb.Rows(i).BeginEdit()
                            Tb.Rows(i).Delete()
                        End If
                    End If

                Next
                Tb.AcceptChanges()
            End If


            ' Runs after filtering, so only the kept rows are computed. Because QuantityBouns
            ' starts at 0, a row with Quantity 5 and Price 2 first shows Difference -5 and
            ' TotalDetails -10.
            SumPriceQty()
            ' Only the view is sorted; any other TyOrd keeps the adapter's row order.
            If TyOrd = 0 Then
                Tb.DefaultView.Sort = "ItemID"
            ElseIf TyOrd = 1 Then
                Tb.DefaultView.Sort = "CmbItemNameD"
            End If
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Runs whether or not the fill failed, because the Catch handles errors, and the wait
        ' form is closed in every case.
        Clsmain.DBOperation()
        F.Close()
    End Sub
    ''' <summary>
    ''' Deletion from the grid works only in edit mode, that is, while Save is enabled. The
    ''' confirmation defaults to No. After a row is removed, SUMTotal and FillData recompute the
    ''' totals. Any error in this handler is swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            Dim T As String
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    T = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If T = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                    End If
                Else
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Attaching this handler stops the grid from showing its default error dialog when a cell
    ''' value cannot be parsed or formatted.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError

        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete and Escape close. Each acts
    ''' only when its button is enabled, so the shortcuts follow the current mode.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
    End Function
    ''' <summary>
    ''' Browse mode: only Save and Undo are off. Every nested TextBox and ComboBox is disabled, and
    ''' the counted quantity and price columns become read-only. SetThisFormPermissions runs last,
    ''' so any state it sets overrides the ones above.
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
        Me.EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        Panel2.Enabled = True
        DGVINVOICE.Columns("QuantityBouns").ReadOnly = True
        DGVINVOICE.Columns("Price").ReadOnly = True
        TxtInvoiceNo.ReadOnly = True
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Edit mode: Exit is also disabled, so Escape cannot close the form mid-edit.
    ''' EnableTrueTextBox runs before the permission checks so that those checks can turn individual
    ''' controls back off. Without permission 284, prices stay read-only and CmbPrice is disabled.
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
        Me.EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        Panel2.Enabled = True
        DGVINVOICE.Columns("QuantityBouns").ReadOnly = False
        If ClsPer.HasPermission(PermissionString, 284) = True Then
            DGVINVOICE.Columns("Price").ReadOnly = False
        Else
            CmbPrice.Enabled = False
        End If
        TxtInvoiceNo.Enabled = ClsPer.HasPermission(PermissionString, 723)
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 724)
        TxtTime.Enabled = ClsPer.HasPermission(PermissionString, 724)
    End Sub
    ''' <summary>
    ''' Recurses into child controls first and changes only TextBox and ComboBox controls; all other
    ''' control types keep their state.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = False
        Next
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = True
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' Fills the next InvoiceCode, and the next InvoiceID for this branch and financial year with
    ''' FrmValue 7. It then stamps the current time and date and enters edit mode. Index 2 selects
    ''' UnitPriceAverage for later fills, and PostGaid runs last because it needs the invoice
    ''' number.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 7, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now(), "HH:mm")
            DTInvoice.Text = Format(Now(), "yyyy/MM/dd")
            DGVINVOICE.Dock = DockStyle.Bottom
            BtnEnableFalse()
            CmbPrice.SelectedIndex = 2
            TxtInvoiceNo.Focus()
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Does nothing while the invoice number is empty. A non-zero result from DocmentPost goes into
    ''' the title and enables BtnBrowseGaid; 0 disables it.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim T As String
                T = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 7)
                If T <> 0 Then
                    Me.Text = Clsmain.GetMsg("InventoryStock") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & T & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("InventoryStock") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = T
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only direct children of the form are cleared, so text boxes inside panels keep their text.
    ''' The counters are reset to 0.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then ctrl.Text = ""
        Next
        LblID.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
        LblQtyInNo.Text = 0
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Saves only when Validations passes and the grid has at least one row.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then

                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires a loaded document and a confirmation that defaults to No. Users without permission
    ''' 581 must pass the PIN dialog, and P = 0 aborts the delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim T As String
            T = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If T = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim Frm As New Classes.FrmConfimPasswordPIN
                    Frm.ShowDialog()
                    If Frm.P = 0 Then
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
    ''' Detail rows, the header and the linked movement are all deleted inside one transaction. The
    ''' steps after Commit run outside it.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim SqlCmd As SqlClient.SqlCommand
        Dim SqlCon As New SqlClient.SqlConnection
        SqlCon.ConnectionString = SqlConstring
        SqlCon.Open()
        SqlCmd = New SqlCommand
        SqlCmd.Connection = SqlCon
        Dim SqlTrans As SqlTransaction
        ' Open and BeginTransaction sit before the Try, so a failure here reaches the caller
        ' instead of the message box.
        SqlTrans = SqlCon.BeginTransaction
        SqlCmd.Transaction = SqlTrans
        SqlCmd.CommandType = CommandType.Text
        Dim MovID As String
        Dim N As Integer
        Dim Committed As Boolean = False
        Try

            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = "Delete from AllInvoicesDetails    Where  ID=@ID"
            SqlCmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each R As DataGridViewRow In Me.DGVINVOICE.Rows
                ' Skips the grid's placeholder row, which has no saved ID.
                If Not R.IsNewRow Then
                    SqlCmd.Parameters(0).Value = R.Cells("ID").Value.ToString
                    N = SqlCmd.ExecuteNonQuery
                End If
            Next
            SqlCmd.Parameters.Clear()

            SqlCmd.CommandText = "Delete from AllInvoices   Where  InvoiceCode=@InvoiceCode"
            SqlCmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters(0).Value = TxtID.Text
            N = SqlCmd.ExecuteNonQuery

            ' The movement steps call stored procedures, so the command type changes and the old
            ' parameters are cleared.
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.Parameters.Clear()
            MovID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 7).ToString
            If MovID <> "" Then
                ' When GetCountGaid returns "0", Delete_MoveGaid is called with only the MoveID.
                ' Otherwise Delete_MoveGaidDetail is called with the MoveID, the document number
                ' and 7.
                If Clsmain.GetCountGaid(MovID, BranchID, FinancialID, TxtInvoiceNo.Text, 7) = "0" Then
                    SqlCmd.CommandText = "Delete_MoveGaid"
                    SqlCmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlCmd.Parameters(0).Value = CInt(MovID)
                    N = SqlCmd.ExecuteNonQuery
                Else
                    SqlCmd.CommandText = "Delete_MoveGaidDetail"
                    SqlCmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlCmd.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlCmd.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlCmd.Parameters(0).Value = CInt(MovID)
                    SqlCmd.Parameters(1).Value = TxtInvoiceNo.Text
                    SqlCmd.Parameters(2).Value = 7
                    N = SqlCmd.ExecuteNonQuery
                End If
            End If
            SqlTrans.Commit()
            Committed = True
            ' These steps run only after a successful commit. They update the movement, log the
            ' deletion, reload the document list and move to the last record.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(MovID)
            Clsmain.SaveAllTransferDoc("حذف جرد مخزني", 15, EnumDoc.Delete, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotalInventory.Text), 0, DGVINVOICE.Rows.Count, 0, Me.DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "7", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' After a Commit, the transaction can no longer be rolled back. The flag stops a
            ' failure in the later steps from calling Rollback on it.
            If Not Committed Then SqlTrans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Runs after both success and a caught failure, releasing the command and the connection.
        SqlCmd.Dispose()
        SqlCon.Close()
    End Sub
End Class
