' Saves and deletes branch-transfer documents, which are kept as AllInvoices rows with FrmValue 5
' plus one detail row per grid line, and tidies the linked journal entry. All writes go through
' stored procedures on one connection inside one local transaction per operation. SaveRecord reads
' the form flag X. When X is True it deletes the current document by TxtID and reinserts it; when
' X is False it allocates new codes first. Only after Commit do both methods run the Clsmain
' follow-up calls: posting, recording the operation, refreshing the number list and moving to the
' last record. Clicking the journal-number label opens that entry when permission 44 is held.
Imports System.Data.SqlClient
Imports Accounting
Imports Clsmain
Imports ClsPer
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the document whose internal code is in TxtID, then handles the journal entry found
    ''' by invoice number, branch, financial period and type 5. The invoice delete and the journal
    ''' delete share Trans, so they commit or roll back together. The recalculation, history and
    ''' navigation steps run only after a successful Commit.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim Connection As New SqlConnection
        Connection.ConnectionString = SqlConstring
        Connection.Open()
        Dim Command As New SqlCommand
        Command.Connection = Connection
        Dim Ty As Integer
        ' The transaction is started before the Try so the Catch can reach it. ADO.NET rejects a
        ' command on a connection with a pending local transaction unless the command's
        ' Transaction is set, so the assignment on the next line is required.
        Dim Trans = Connection.BeginTransaction()
        Command.Transaction = Trans
        Command.CommandType = CommandType.StoredProcedure
        Try
            Command.Parameters.Clear()
            Command.CommandText = "Delete_AllInvioces"
            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' CInt throws on empty or non-numeric text. That exception lands in the Catch, which
            ' rolls back before anything is deleted.
            Command.Parameters(0).Value = CInt(TxtID.Text)
            Ty = Command.ExecuteNonQuery
            'Delete Journal
            Dim CodeGaid As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 5).ToString
            If CodeGaid <> "" Then
                ' A "0" from GetCountGaid removes the entry as a whole through Delete_MoveGaid.
                ' Any other result removes only the detail lines that match this MoveID, document
                ' number and type 5, so the entry itself stays.
                If Clsmain.GetCountGaid(CodeGaid, BranchID, FinancialID, TxtInvoiceNo.Text, 5) = "0" Then
                    Command.Parameters.Clear()
                    'MovementsEntryMaster
                    Command.CommandText = "Delete_MoveGaid"
                    Command.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Command.Parameters(0).Value = CInt(CodeGaid)
                    Ty = Command.ExecuteNonQuery
                Else

                    Command.Parameters.Clear()
                    'MovementsEntryDetails
                    Command.CommandText = "Delete_MoveGaidDetail"
                    Command.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Command.Parameters(0).Value = CInt(CodeGaid)
                    Command.Parameters(1).Value = TxtInvoiceNo.Text
                    Command.Parameters(2).Value = CInt(5)
                    Ty = Command.ExecuteNonQuery
                End If
            End If

            ' Everything below runs after the delete is already permanent. A failure from here on
            ' shows its message but cannot undo the delete.
            Trans.Commit()
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(CodeGaid)
            ' The two record calls take the current branch and, in the cross-branch case, the
            ' destination branch too. 27 is the document-type number used by every record call in
            ' this file. The Arabic label reads "delete branch transfers".
            If CmbBranchTo.SelectedValue = BranchID Then
                Clsmain.SaveAllTransferDoc("حذف تحويلات فروع", 27, EnumDoc.Delete, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotal.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Else
                Clsmain.SaveAllTransferItemsDoc("حذف تحويلات فروع", 27, EnumDoc.Delete, TxtInvoiceNo.Text, BranchID, CmbBranchTo.SelectedValue, Clsmain.GetDisNo(TxtTotal.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            End If
            ' Reloads the document-number list for this branch and FrmValue 5 with no number
            ' selected. BTNLASTRECORD then moves off the deleted document to the last remaining
            ' one.
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "5", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' After Commit, SqlTransaction.Connection becomes Nothing. An error raised by the
            ' post-commit steps therefore skips Rollback, while an error before Commit undoes
            ' every delete made so far.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            MessageBox.Show(ex.Message)
        End Try
        ' These lines sit after the Try, so they run both after success and after a handled error.
        Command.Dispose()
        Connection.Close()
    End Sub
    ''' <summary>
    ''' Writes the form's document as a header row plus one detail row per grid line, inside one
    ''' transaction. For an edit (X True), the old rows are deleted and recreated under the same
    ''' TxtID. A failure anywhere before Commit therefore leaves the original document intact.
    ''' </summary>
    Sub SaveRecord()
        Dim Connection As New SqlConnection
        Connection.ConnectionString = SqlConstring
        If Connection.State = ConnectionState.Closed Then
            Connection.Open()
        End If
        Dim Command As New SqlCommand
        Command.Connection = Connection
        Dim Ty As Integer
        Dim Trans = Connection.BeginTransaction()
        Command.Transaction = Trans
        Command.CommandType = CommandType.StoredProcedure
        Try
            ' Deleting first lets the insert below reuse the existing InvoiceCode and InvoiceID.
            ' The detail lines are not updated in place; they are rebuilt from the grid.
            If X = True Then
                Command.CommandText = "Delete_AllInvioces"
                Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters(0).Value = CInt(TxtID.Text)
                Ty = Command.ExecuteNonQuery
            ElseIf X = False Then
' Target of the GoTo retry further down. MaxRecord2 supplies a fresh InvoiceCode. The visible
' number is regenerated by MaxRecord8 only when the user cannot type it (ReadOnly). There is no
' retry count: the loop ends only when an insert reports rows or an exception is thrown.
IdMax:
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                If TxtInvoiceNo.ReadOnly = True Then
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 5, "BranchID", BranchID, "FinancialID", FinancialID)
                End If
            End If

            ' The clear is needed because the edit branch left @InvoiceCode in the collection, and
            ' a GoTo retry re-enters here with all 53 header parameters still present.
            Command.Parameters.Clear()
            'AllInvoices
            Command.CommandText = "Insert_AllInvoices"
            'input
            'Simple
            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Every header value is set by index, so each Add must stay in the same order as its
            ' index. Inserting a parameter in the middle shifts all later indexes onto the wrong
            ' names.
            Command.Parameters(0).Value = TxtID.Text
            Command.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(1).Value = TxtInvoiceNo.Text

            Command.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(2).Value = CInt(0)

            Command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(3).Value = BranchID

            Command.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(4).Value = CInt(0)

            Command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new document is stamped with the current login. An edit keeps UserOldNo when the
            ' ChangeUserNo setting is the text "True", and otherwise takes the editor's login.
            If X = False Then
                Command.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    Command.Parameters(5).Value = UserOldNo
                Else
                    Command.Parameters(5).Value = UserLoginID
                End If
            End If

            Command.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(6).Value = FinancialID

            Command.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Command.Parameters(7).Value = ""

            Command.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(8).Value = CInt(0)

            Command.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(9).Value = ""

            Command.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(10).Value = DTInvoice.Text

            Command.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' With CalnderID 0 the DateHi value comes from ConvertDateCalendarH; with any other
            ' value it comes from ConvertDateCalendarG. Both start from the same DTInvoice text
            ' that is stored as DateGr.
            If CalnderID = 0 Then
                Command.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Command.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            Command.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The discount is fixed at 0 and NetInv is given the same grid total, so a transfer's
            ' net always equals its total.
            Command.Parameters(12).Value = Clsmain.GetDisNo(TxtTotal.Text)

            Command.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(13).Value = 0

            Command.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(14).Value = Clsmain.GetDisNo(TxtTotal.Text)

            Command.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters(15).Value = TxtNote.Text

            Command.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(16).Value = CBool(0)

            Command.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(17).Value = CInt(0)

            Command.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The transfer's own data is carried in reused invoice columns. PayType receives the
            ' destination warehouse, and QutationID below receives the destination branch.
            ' Anything that reads these documents must take the destination from those columns.
            Command.Parameters(18).Value = CmbWarehouseTo.SelectedValue

            Command.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            ' CmbType picks which reference column gets TxtTypeOrderNo: index 3 fills
            ' OrderPurchase, 1 fills ReturnInvoiceID and 2 fills BookingID. Any other index leaves
            ' all three at 0, and TypeReturn stores the index itself. Val reads the leading number
            ' only, so "12abc" is stored as 12 and "abc" as 0.
            If CmbType.SelectedIndex = 3 Then
                Command.Parameters(19).Value = Val(TxtTypeOrderNo.Text)
            Else
                Command.Parameters(19).Value = CInt(0)
            End If

            Command.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(20).Value = 5

            Command.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters(21).Value = ""

            Command.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The combo's position is stored here, not its SelectedValue, so the order of its
            ' items matters.
            Command.Parameters(22).Value = CmbPrice.SelectedIndex

            Command.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(23).Value = CmbBranchTo.SelectedValue

            Command.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            If CmbType.SelectedIndex = 1 Then
                Command.Parameters(24).Value = Val(TxtTypeOrderNo.Text)
            Else
                Command.Parameters(24).Value = CInt(0)
            End If

            Command.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(25).Value = ""

            Command.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(26).Value = CInt(0)

            Command.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(27).Value = CBool(0)

            Command.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(28).Value = 0

            Command.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(29).Value = 0

            Command.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(30).Value = CInt(0)

            Command.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(31).Value = TxtTime.Text

            Command.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(32).Value = CmbCostCenter.SelectedValue

            Command.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(33).Value = CInt(0)

            Command.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(34).Value = CInt(0)

            Command.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(35).Value = 0

            Command.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(36).Value = 0

            Command.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(37).Value = 0

            Command.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(38).Value = 0

            Command.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(39).Value = 0

            Command.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(40).Value = 0

            Command.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(41).Value = 0

            Command.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(42).Value = CmbType.SelectedIndex

            Command.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(43).Value = ""

            Command.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(44).Value = ""

            Command.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            If CmbType.SelectedIndex = 2 Then
                Command.Parameters(45).Value = Val(TxtTypeOrderNo.Text)
            Else
                Command.Parameters(45).Value = CInt(0)
            End If

            Command.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(46).Value = 0

            Command.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters(47).Value = CInt(0)

            Command.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(48).Value = ""

            Command.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(49).Value = CInt(0)

            Command.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(50).Value = 0

            Command.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(51).Value = ""

            Command.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            Command.Parameters(52).Value = DBNull.Value

            Ty = Command.ExecuteNonQuery
            If Ty <= 0 Then
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo IdMax
                    End If
                    Trans.Rollback()
                    Command.Dispose()
                    Connection.Close()
                    Exit Sub
                End If
            End If
            'AllInvoicesDetails
            Command.Parameters.Clear()
            Command.CommandText = "Insert_AllInvoicesDetails"

            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            ' The editor's placeholder new row is skipped. A cell whose Value is Nothing makes
            ' .ToString throw, and that rolls back the whole save, including the header and, for
            ' an edit, the earlier delete.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    ' Every line gets the header's TxtID, which ties it to the header inserted
                    ' above.
                    Command.Parameters(0).Value = TxtID.Text
                    Command.Parameters(1).Value = row.Cells("ItemID").Value.ToString 'ItemID
                    Command.Parameters(2).Value = row.Cells("UnitID").Value.ToString 'UnitID
                    Command.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString 'WarehouseID
                    Command.Parameters(4).Value = Val(row.Cells("Quantity").Value) 'Quantity
                    Command.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value) 'Qtybons
                    Command.Parameters(6).Value = Val(row.Cells("QuantityFull").Value) 'QtyFull
                    Command.Parameters(7).Value = Val(row.Cells("Price").Value.ToString) 'Price
                    Command.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString) 'TotalDetails
                    Command.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString) 'DiscountDetails
                    Command.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString) 'NetDetails
                    Command.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString) 'CostPrice
                    Command.Parameters(12).Value = 0 'OtherPrice
                    Command.Parameters(13).Value = row.Cells("OfferItem").Value.ToString 'OfferItem
                    Command.Parameters(14).Value = row.Cells("ProductItem").Value.ToString 'ProductItem
                    Command.Parameters(15).Value = row.Cells("SerialNo").Value.ToString 'SerialNo
                    Command.Parameters(16).Value = row.Cells("NotesItem").Value.ToString 'NotesItem
                    Command.Parameters(17).Value = 0 'TaxDetails
                    Command.Parameters(18).Value = 0 'TaxPerItem
                    Command.Parameters(19).Value = "" 'ItemSpID
                    Command.Parameters(20).Value = 0 'UnitSpID
                    Command.Parameters(21).Value = 0 'QuantitySpFull
                    Command.Parameters(22).Value = 0 'EmployeeID
                    Command.Parameters(23).Value = 0 'ComisEmp
                    Command.Parameters(24).Value = row.Cells("BatchNo").Value.ToString 'BatchNo
                    Command.Parameters(25).Value = 0 'SpecialNo
                    Command.Parameters(26).Value = 0 'SpeciaQty
                    Command.Parameters(27).Value = 0 'SpeciaPrice
                    Command.Parameters(28).Value = "" 'SpeciaState
                    ' Ty is overwritten on each row. After the loop it holds the last line's
                    ' result, or the header's result when the grid has no saved rows, and that
                    ' value gates the follow-up steps below.
                    Ty = Command.ExecuteNonQuery

                End If
            Next
            ' The header and lines are permanent from here. A Ty of 0 at the next check means the
            ' data is saved, but none of the UI, posting or record steps run and no message is
            ' shown.
            Trans.Commit()
            If Ty > 0 Then
                BtnNew.Focus()
                ' Locking the number means the next save on this form takes the auto-numbering and
                ' retry path in the code above.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' When posting is enabled for type 5, the document is always validated against its
                ' total. Otherwise it is validated only when a journal entry already exists for
                ' it, using the same lookup as DeleteRecord.
                If Clsmain.GetPostDoc("5") = True Then
                    Clsmain.ValdationPostDoc(5, TxtID.Text, Clsmain.GetDisNo(TxtTotal.Text))
                Else
                    If Not (Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 5).ToString) = "" Then
                        Clsmain.ValdationPostDoc(5, TxtID.Text, Clsmain.GetDisNo(TxtTotal.Text))
                    End If
                End If

                ' A new document records a plain save and refreshes the number list with this
                ' number selected, then moves to the last record. An edit instead passes before
                ' and after values: amount, row count and date, taken from AmountBefer,
                ' RecordBefer and DateBefer against the current form. The Arabic labels read "add
                ' branch transfers" and "edit branch transfers".
                If CmbBranchTo.SelectedValue = BranchID Then
                    If X = False Then
                        Clsmain.SaveAllTransfer("إضافة تحويلات فروع", 27, EnumDoc.Save, TxtInvoiceNo.Text, BranchID)
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "5", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                    Else
                        Clsmain.SaveAllTransferDoc("تعديل تحويلات فروع", 27, EnumDoc.Edit, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    End If
                Else
                    If X = False Then
                        Clsmain.SaveAllTransferItems("إضافة تحويلات فروع", 27, EnumDoc.Save, TxtInvoiceNo.Text, BranchID, CmbBranchTo.SelectedValue)
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "5", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                    Else
                        Clsmain.SaveAllTransferItemsDoc("تعديل تحويلات فروع", 27, EnumDoc.Edit, TxtInvoiceNo.Text, BranchID, CmbBranchTo.SelectedValue, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    End If
                End If
                Beep()
                ' PostGaid runs last for both new and edited documents. An error there is caught
                ' after Commit, so it is reported but the saved rows remain.
                PostGaid(UserLoginID)

            End If
        Catch ex As Exception
            ' As in DeleteRecord, Rollback happens only for errors raised before Commit, because
            ' Trans.Connection is Nothing once the transaction has committed.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            MessageBox.Show(ex.Message)
        End Try

        Command.Dispose()
        Connection.Close()
    End Sub
    ''' <summary>
    ''' A label text of "0" means there is no linked journal entry, and the click does nothing.
    ''' Otherwise the entry form opens as a child of the same MDI parent and is loaded through
    ''' GetTypeAddj(0, number). Without permission 44 the click is silently ignored.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text = "0" Then
        Else
            If ClsPer.HasPermission(PermissionString, 44) = True Then
                Dim frm = New FrmMovementsEntry
                frm.GetTypeAddj(0, LblGaidNo.Text)
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        End If

    End Sub
End Class
