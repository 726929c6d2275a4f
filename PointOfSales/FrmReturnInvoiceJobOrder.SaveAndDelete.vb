' Writes and removes invoice records stored with form value 31. The header comes from the form's
' text boxes and combo boxes, the lines come from DGVINVOICE, and both go to stored procedures
' over a new SqlConnection. Each method does its database writes inside one SqlTransaction and
' commits before any follow-up work, so posting, activity logging, list refreshing and
' notifications run only after the data is committed and the Catch never undoes them. DeleteRecord
' removes the invoice and then either the whole linked movement or only this document's movement
' details. SaveRecord either deletes and re-inserts an existing invoice or allocates new numbers,
' then inserts the header and every grid line. Both methods record their action with Clsmain
' transfer-log calls, using action codes 2 for delete, 0 for add and 1 for edit, and then update
' LisNo.
Imports PointOfSales.ModPointOfSales

Partial Public Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    '############################# لحذف فاتورة والصنف بها  ######################
    Private Sub DeleteRecord()
        ' Opening the connection and beginning the transaction happen before the Try, so a failure
        ' there reaches the caller directly and is not shown in the message box.
        Dim con As New SqlClient.SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim CmdDelete As New SqlClient.SqlCommand
        CmdDelete.Connection = con

        Dim trans As SqlClient.SqlTransaction
        ' The invoice delete and the movement delete both run in this one transaction, so a
        ' failure in the movement step also restores the invoice.
        trans = con.BeginTransaction
        CmdDelete.Transaction = trans

        Dim ValueReturn As Integer
        CmdDelete.CommandType = CommandType.StoredProcedure
        Try
            CmdDelete.Parameters.Clear()
            CmdDelete.CommandText = "Delete_AllInvioces"
            CmdDelete.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The invoice is deleted by its internal code in TxtID. An empty or non-numeric TxtID
            ' makes CInt throw, which goes to the Catch and rolls everything back.
            CmdDelete.Parameters(0).Value = CInt(TxtID.Text)

            ValueReturn = CmdDelete.ExecuteNonQuery

            '################ update movements  ################
            Dim movid As String
            ' The movement lookup is keyed on the visible document number in TxtInvoiceNo, not on
            ' TxtID. It passes the column/value pairs BranchID, FinancialID and GaneralType 31,
            ' and 31 is the same value that SaveRecord stores as @FrmValue. An empty result skips
            ' the whole movement step.
            movid = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", CStr(31)).ToString
            If movid <> "" Then
                ' The string returned by GetCountGaid for this movement and document chooses the
                ' branch. When it is "0", the whole movement is removed by its MoveID. Any other
                ' value keeps the movement and removes only the detail rows tied to this DocNo and
                ' type 31.
                If Clsmain.GetCountGaid(movid, BranchID, FinancialID, TxtInvoiceNo.Text, CStr(31)) = "0" Then
                    CmdDelete.Parameters.Clear()
                    CmdDelete.CommandText = "Delete_MoveGaid"
                    CmdDelete.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdDelete.Parameters(0).Value = CInt(movid)

                    ValueReturn = CmdDelete.ExecuteNonQuery
                Else
                    '########################## Delete Gaid Detail  #################
                    CmdDelete.Parameters.Clear()
                    ' Parameters are cleared and re-added for each procedure because the command
                    ' object is reused, and the values are then filled by position 0, 1 and 2.
                    CmdDelete.CommandText = "Delete_MoveGaidDetail"
                    CmdDelete.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdDelete.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdDelete.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdDelete.Parameters(0).Value = CInt(movid)
                    CmdDelete.Parameters(1).Value = TxtInvoiceNo.Text
                    CmdDelete.Parameters(2).Value = 31

                    ValueReturn = CmdDelete.ExecuteNonQuery
                End If
            End If
            '############## end Movements ##################
            trans.Commit()
            ' This runs after Commit with the same movid, even when movid is empty, so it is
            ' outside the transaction and a failure here cannot roll the delete back.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(movid)
            '#################################   حفظ في حركة التسجيل والتعبئة ##########################
            Clsmain.SaveAllTransferDoc("حذف مردود أمر عمل", 207, 2, TxtInvoiceNo.Text, BranchID, CStr(Clsmain.GetDisNo(TxtNet.Text)), CStr(0), CStr(DGVINVOICE.Rows.Count), CStr(0), DTInvoice.Text, "")
            '#############################################
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", CStr(31), LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' After Commit the transaction's Connection becomes Nothing. An exception thrown by
            ' the post-commit steps therefore skips Rollback and only shows the message.
            If trans.Connection IsNot Nothing Then trans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' The Catch does not rethrow, so this cleanup runs on both the success path and the
        ' failure path.
        CmdDelete.Dispose()
        con.Close()
    End Sub

    '######################################################  سجل جديد ################################
    Public Sub SaveRecord()

        Dim con As New SqlClient.SqlConnection
        con.ConnectionString = SqlConstring
        If con.State = ConnectionState.Closed Then con.Open()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = con

        Dim Trans As SqlClient.SqlTransaction
        ' The header delete, the header insert and every detail insert share this transaction, so
        ' an exception on any grid row discards the whole save, including the delete of the old
        ' rows.
        Trans = con.BeginTransaction
        Cmd.Transaction = Trans


        Dim ValueReturn As Integer
        Cmd.CommandType = CommandType.StoredProcedure
        Try
            '############################################## Update Record ###########################
            If X = True Then
                ' On the X = True path, the stored invoice rows for TxtID are deleted first and
                ' then re-inserted below under the same InvoiceCode. An edit is therefore a full
                ' replace, not an in-place update.
                Cmd.CommandText = "Delete_AllInvioces"
                Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(0).Value = CInt(TxtID.Text)

                ValueReturn = Cmd.ExecuteNonQuery
            ElseIf X = False Then
                '##########################################
1:
                ' Label 1 is the retry target. The new code and number are written back into the
                ' text boxes, so the header insert, the detail loop and the log calls all read the
                ' same freshly allocated values.
                TxtID.Text = CStr(Clsmain.MaxRecord2("AllInvoices", "InvoiceCode"))

                ' A new document number is generated only while the number box is read-only. When
                ' the user can type in it, the typed number is kept.
                If TxtInvoiceNo.ReadOnly = True Then
                    TxtInvoiceNo.Text = CStr(Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 31, "BranchID", BranchID, "FinancialID", FinancialID))
                End If
            End If
            '##############################################  AllInvoices  ###########################
            Cmd.Parameters.Clear()
            ' The 53 header parameters are added in order and then addressed by position 0 to 52.
            ' Adding or removing one Add call means renumbering every following Parameters(n)
            ' index, or the values shift onto the wrong procedure arguments.
            Cmd.CommandText = "Insert_AllInvoices"
            Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(0).Value = TxtID.Text

            Cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(1).Value = TxtInvoiceNo.Text

            Cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The fund is stored as the cashier only for payment type index 0. For example, index
            ' 0 sends CmbFund.SelectedValue, while index 1 sends 0, and the same index is stored
            ' again as @PayType.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                Cmd.Parameters(2).Value = CmbFund.SelectedValue
            Else
                Cmd.Parameters(2).Value = 0
            End If

            Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(3).Value = CInt(BranchID)

            Cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A blank customer box or no selected value stores customer 0. Whatever text is in the
            ' box is still saved as @CustomerName further down.
            If CmbNameCustomers.Text = "" Or CmbNameCustomers.SelectedValue Is Nothing Then
                Cmd.Parameters(4).Value = 0
            Else
                Cmd.Parameters(4).Value = CmbNameCustomers.SelectedValue
            End If

            Cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new invoice always takes the logged-in user. An edit keeps UserOldNo only when
            ' ChangeUserNo holds the string "True", and otherwise takes the logged-in user.
            If X = False Then
                Cmd.Parameters(5).Value = CInt(UserLoginID)
            ElseIf ChangeUserNo = "True" Then
                Cmd.Parameters(5).Value = CInt(UserOldNo)
            Else
                Cmd.Parameters(5).Value = CInt(UserLoginID)
            End If


            Cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(6).Value = CInt(FinancialID)

            Cmd.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Cmd.Parameters(7).Value = ""

            Cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(8).Value = ""

            Cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(9).Value = ""

            Cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(10).Value = DTInvoice.Text

            Cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' With CalnderID 0 the second date comes from ConvertDateCalendarH; any other value
            ' uses ConvertDateCalendarG. Both are given the same DTInvoice text that is stored in
            ' @DateGr.
            If CalnderID = 0 Then
                Cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            Cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)

            Cmd.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' @DiscountInv is filled from TxtPayment, and later @BonusPercent is filled from
            ' TxtLoan. Changes to those boxes therefore feed these columns, and all amounts pass
            ' through GetDisNo first.
            Cmd.Parameters(13).Value = Clsmain.GetDisNo(TxtPayment.Text)

            Cmd.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)

            Cmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(15).Value = TxtNote.Text

            Cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(16).Value = False

            Cmd.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(17).Value = 0

            Cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(18).Value = CInt(CmbTypeInvoice.SelectedIndex)

            Cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(19).Value = 0

            Cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(20).Value = 31

            Cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters(21).Value = CmbNameCustomers.Text

            Cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(22).Value = 0

            Cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(23).Value = 0

            Cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val reads leading digits and yields 0 for empty or non-numeric text. For example, ""
            ' becomes 0 and "15a" becomes 15.
            Cmd.Parameters(24).Value = Val(TxtInvoiceSalesNo.Text)

            Cmd.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(25).Value = ""

            Cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(26).Value = CmbNameSalesman.SelectedValue

            Cmd.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(27).Value = False

            Cmd.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(28).Value = 0

            Cmd.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(29).Value = Clsmain.GetDisNo(TxtLoan.Text)

            Cmd.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(30).Value = 0

            Cmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(31).Value = TxtTime.Text

            Cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(32).Value = 0

            Cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(33).Value = 0

            Cmd.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(34).Value = 0

            Cmd.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(35).Value = 0

            Cmd.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(36).Value = 0

            Cmd.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(37).Value = 0

            Cmd.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(38).Value = 0

            Cmd.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(39).Value = 0

            Cmd.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(40).Value = 0

            Cmd.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(41).Value = 0

            Cmd.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(42).Value = 0

            Cmd.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(43).Value = ""

            Cmd.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(44).Value = ""

            Cmd.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(45).Value = 0

            Cmd.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)

            Cmd.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters(47).Value = 0

            Cmd.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(48).Value = ""

            Cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(49).Value = 0

            Cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(50).Value = 0

            Cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(51).Value = ""

            '@QrCode
            Cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' No QR image is sent, so the column receives a database null instead of an empty byte
            ' array.
            Cmd.Parameters(52).Value = DBNull.Value


            ValueReturn = Cmd.ExecuteNonQuery()

            ' ValueReturn is the affected-row count. For a new auto-numbered invoice, a count of 0
            ' or less retries with fresh numbers. For a manually numbered one it is rolled back and
            ' the method left before any lines are written.
            If ValueReturn <= 0 Then
                ' On the X = True path a count of 0 or less does not stop the save, and the lines
                ' are still written.
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo 1
                    Else
                        Trans.Rollback()
                        ' This early exit does its own dispose and close because it leaves before
                        ' the shared cleanup at the end of the method.
                        Cmd.Dispose()
                        con.Close()
                        Exit Sub
                    End If
                End If
            End If
            '####################################################  AllInvoicesDetails ##########################
            Cmd.Parameters.Clear()
            ' The 29 detail parameters are added once, outside the loop, and only their values
            ' change per row. The positions 0 to 28 used inside the loop must stay in step with
            ' the order of these Add calls.
            Cmd.CommandText = "Insert_AllInvoicesDetails"
            Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            For Each RowItem As DataGridViewRow In DGVINVOICE.Rows

                ' The grid's placeholder row for new entries is skipped, so only committed lines
                ' are inserted.
                If RowItem.IsNewRow = False Then

                    Cmd.Parameters(0).Value = TxtID.Text

                    ' Text columns use .Value.ToString. A cell whose Value is Nothing throws here,
                    ' which sends control to the Catch and rolls back the header and all earlier
                    ' lines.
                    Cmd.Parameters(1).Value = RowItem.Cells("ItemID").Value.ToString
                    Cmd.Parameters(2).Value = RowItem.Cells("UnitID").Value.ToString

                    Cmd.Parameters(3).Value = RowItem.Cells("WarehouseID").Value.ToString
                    ' Quantities and money values go through Val, so an empty or non-numeric cell
                    ' is stored as 0 instead of failing.
                    Cmd.Parameters(4).Value = Val(RowItem.Cells("Quantity").Value)
                    Cmd.Parameters(5).Value = Val(RowItem.Cells("QuantityBouns").Value)
                    Cmd.Parameters(6).Value = Val(RowItem.Cells("QuantityFull").Value)
                    Cmd.Parameters(7).Value = Val(RowItem.Cells("Price").Value.ToString)

                    Cmd.Parameters(8).Value = Val(RowItem.Cells("TotalDetails").Value.ToString)
                    Cmd.Parameters(9).Value = Val(RowItem.Cells("DiscountDetails").Value.ToString)
                    Cmd.Parameters(10).Value = Val(RowItem.Cells("NetDetails").Value.ToString)
                    Cmd.Parameters(11).Value = Val(RowItem.Cells("CostPrice").Value.ToString)
                    Cmd.Parameters(12).Value = Val(RowItem.Cells("OtherPrice").Value.ToString)

                    Cmd.Parameters(13).Value = RowItem.Cells("OfferItem").Value.ToString
                    Cmd.Parameters(14).Value = RowItem.Cells("ProductItem").Value.ToString
                    Cmd.Parameters(15).Value = RowItem.Cells("SerialNo").Value.ToString
                    Cmd.Parameters(16).Value = RowItem.Cells("NotesItem").Value.ToString

                    Cmd.Parameters(17).Value = Val(RowItem.Cells("TaxDetails").Value.ToString)
                    Cmd.Parameters(18).Value = Val(RowItem.Cells("TaxPerItem").Value.ToString)
                    Cmd.Parameters(19).Value = RowItem.Cells("ItemSpID").Value.ToString

                    '###############################################
                    Cmd.Parameters(20).Value = 0
                    ' The slots at positions 20, 21, 23, 25, 27 and 28 get fixed values. Only the
                    ' item, employee, batch, quantity and price columns shown vary per line.
                    Cmd.Parameters(21).Value = 0
                    Cmd.Parameters(22).Value = RowItem.Cells("EmployeeID").Value.ToString 'SalesManCode
                    Cmd.Parameters(23).Value = 0
                    Cmd.Parameters(24).Value = RowItem.Cells("BatchNo").Value.ToString
                    '###############################################
                    Cmd.Parameters(25).Value = 0
                    Cmd.Parameters(26).Value = Val(RowItem.Cells("SpeciaQty").Value.ToString)
                    Cmd.Parameters(27).Value = 0
                    Cmd.Parameters(28).Value = ""
                    ValueReturn = Cmd.ExecuteNonQuery()
                End If
            Next
            ' After Commit, ValueReturn holds the count from the last executed insert. That is the
            ' last grid line, or the header insert when the grid has no rows, and it decides
            ' whether the follow-up steps run.
            Trans.Commit()
            If ValueReturn > 0 Then
                ' When GetPostDoc("31") is true, posting always runs. Otherwise it runs only if
                ' the same movement lookup that DeleteRecord uses still finds an entry for this
                ' number. Posting passes the payment amount after GetDisNo.
                If Clsmain.GetPostDoc("31") Then
                    Clsmain.ValdationPostDoc(31, TxtID.Text, CStr(Clsmain.GetDisNo(TxtPayment.Text)))
                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", CStr(31)).ToString <> "" Then
                        Clsmain.ValdationPostDoc(31, TxtID.Text, CStr(Clsmain.GetDisNo(TxtPayment.Text)))
                    End If
                End If
                BtnNew.Focus()
                ' Locking the number box here means the next new save generates its number
                ' automatically in the new-record branch above.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                If X = False Then
                    '#################################   حفظ في حركة التسجيل والتعبئة ##########################
                    Clsmain.SaveAllTransfer("إضافة مردود أمر عمل", 207, 0, TxtInvoiceNo.Text, BranchID)
                    ' A new invoice is logged with action code 0, LisNo is refilled with the new
                    ' number selected, and BTNLASTRECORD runs.
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", CStr(31), LisNo, TxtInvoiceNo.Text, PermissionString)
                    '###############################################################################
                    BTNLASTRECORD()
                    Beep()
                Else
                    '##################################################################
                    Clsmain.SaveAllTransferDoc("تعديل مردود أمر عمل", 207, 1, TxtInvoiceNo.Text, BranchID, CStr(Clsmain.GetDisNo(AmountBefer)), CStr(Clsmain.GetDisNo(TxtNet.Text)), CStr(RecordBefer), CStr(DGVINVOICE.Rows.Count), DateBefer, DTInvoice.Text)
                    ' An edit is logged with action code 1, comparing AmountBefer, RecordBefer and
                    ' DateBefer with the current net, row count and date. The list is then only
                    ' repositioned on the saved number instead of refilled.
                    LisNo.Text = TxtInvoiceNo.Text 'update listbox
                    ListNoShow()
                End If
                ' Mobile and email notifications with code "64" are sent for both new and edited
                ' invoices, after the commit.
                SendMobile("64")
                SendEmails("64")
                BtnNew.Focus()
            End If
        Catch ex As Exception
            ' As in DeleteRecord, a committed transaction has no Connection, so a failure during
            ' posting, logging or notification is reported without attempting a rollback.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' The normal path and the Catch path both end here. Only the early exit for a manual
        ' number with a failed header insert closes its own connection earlier.
        Cmd.Dispose()
        con.Close()
    End Sub


End Class
