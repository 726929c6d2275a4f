' Saves, edits, checks and cancels quotation records on this form. SaveRecord writes one
' AllInvoices header row and one detail row per grid line inside a single SQL transaction. When X
' is True it first deletes the existing invoice by its code. BTNEDITRECORD sets X to True and
' records the date, net amount and row count that SaveRecord later passes to
' Clsmain.SaveAllTransferDoc. BTNUNDORECORD sets X back to False. Validations is a separate
' Boolean check of the header controls, and SaveRecord does not call it itself.
Imports System.Data.SqlClient
Imports Classes

Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses its own connection and transaction, so the delete, the header insert and every detail
    ''' insert either all commit together or are all rolled back in the Catch block.
    ''' </summary>
    Public Sub SaveRecord()
        Dim ConSave As New SqlConnection
        ConSave.ConnectionString = SqlConstring
        ' A newly created SqlConnection starts Closed, so Open always runs here.
        If ConSave.State = ConnectionState.Closed Then
            ConSave.Open()
        End If
        Dim cmd As New SqlCommand
        Dim RowsAffected As Integer
        cmd.Connection = ConSave
        Dim TRAN As SqlTransaction ' مبدل البيانات
        ' Every command below runs on this transaction. SqlClient rejects a command on a
        ' connection with a pending local transaction unless the command carries that transaction,
        ' so setting cmd.Transaction next is required.
        TRAN = ConSave.BeginTransaction
        cmd.Transaction = TRAN
        cmd.CommandType = CommandType.StoredProcedure
        Try
            ' In edit mode the stored rows for this InvoiceCode are deleted and then inserted
            ' again under the same code, because the header insert below reuses TxtID.Text.
            If X = True Then
                cmd.CommandText = "Delete_AllInvioces"
                cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on a non-numeric code, and the Catch block then rolls the
                ' transaction back.
                cmd.Parameters(0).Value = CInt(TxtID.Text)
                RowsAffected = cmd.ExecuteNonQuery()
            ElseIf X = False Then
' Jump target for the zero-rows case further down, where new values are fetched again and the
' header insert is rebuilt.
GoToNext:
                ' The code comes from Clsmain.MaxRecord2 over AllInvoices.InvoiceCode and is also
                ' used for every detail row.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                ' The invoice number is only regenerated when the box is read-only. When it is
                ' editable, the number the user typed is kept and Validations checks it for
                ' duplicates.
                If TxtInvoiceNo.ReadOnly = True Then
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", "8", "BranchID", BranchID, "FinancialID", FinancialID)
                End If

            End If
            ' Clears the parameter left by the delete, or by an earlier pass through the jump.
            ' Each Parameters(n) below refers to the nth Add, so the order of Add calls must stay
            ' as it is.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoices"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The value is passed as text. SqlClient converts it to Int when the command runs, so
            ' a non-numeric value fails at ExecuteNonQuery.
            cmd.Parameters(0).Value = TxtID.Text

            cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = TxtInvoiceNo.Text


            cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Type index 0 sends the selected fund as the cashier, and any other index sends 0.
            ' This matches Validations, which requires a fund for index 0 and a customer for index
            ' 1.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                cmd.Parameters(2).Value = CmbFund.SelectedValue
            Else
                cmd.Parameters(2).Value = 0
            End If
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(3).Value = BranchID

            cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Empty text, or a typed name that is not in the list, sends 0. The typed text still
            ' goes to @CustomerName further down.
            If CmbNameCustomers.Text = "" Or CmbNameCustomers.SelectedValue Is Nothing Then
                cmd.Parameters(4).Value = 0
            Else
                cmd.Parameters(4).Value = CmbNameCustomers.SelectedValue
            End If
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' New records always carry the logged-in user. Edits keep UserOldNo only when
            ' ChangeUserNo is exactly the string "True".
            If X = False Then
                cmd.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    cmd.Parameters(5).Value = UserOldNo
                Else
                    cmd.Parameters(5).Value = UserLoginID
                End If
            End If
            cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(6).Value = FinancialID

            ' Header fields that quotations do not fill are sent as fixed empty strings or zeros.
            cmd.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            cmd.Parameters(7).Value = ""
            cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(8).Value = ""
            cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(9).Value = ""

            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(10).Value = DTInvoice.Text
            cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' When CalnderID is 0, @DateHi is filled by ConvertDateCalendarH on the shown date.
            ' Otherwise it is filled by ConvertDateCalendarG.
            If CalnderID = 0 Then
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If
            cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Amounts are read from the formatted text boxes through Clsmain.GetDisNo rather than
            ' parsed directly.
            cmd.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            cmd.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)

            cmd.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)

            cmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(15).Value = TxtNote.Text

            cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(16).Value = False

            cmd.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(17).Value = 0


            cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' PayType stores the combo index itself, the same index that chose the cashier value
            ' above.
            cmd.Parameters(18).Value = CmbTypeInvoice.SelectedIndex

            cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(19).Value = 0


            cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' FrmValue 8 is the same filter used by MaxRecord8, GetCount9 and FILLCOMBOBOXUSER8,
            ' so these values must stay in step.
            cmd.Parameters(20).Value = 8

            cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters(21).Value = CmbNameCustomers.Text

            cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(22).Value = CmbPrice.SelectedIndex

            cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(23).Value = 0

            cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(24).Value = 0

            cmd.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(25).Value = DTEndDate.Text


            cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(26).Value = CmbNameSalesman.SelectedValue
            cmd.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(27).Value = 1
            cmd.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(28).Value = 0
            cmd.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(29).Value = 0


            cmd.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(30).Value = 0

            cmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(31).Value = TxtTime.Text


            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(32).Value = 0
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(33).Value = 0
            cmd.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(34).Value = 0

            cmd.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(35).Value = 0

            cmd.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(36).Value = 0

            cmd.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(37).Value = 0

            cmd.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(38).Value = 0

            cmd.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(39).Value = 0

            cmd.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(40).Value = 0

            cmd.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(41).Value = 0

            cmd.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(42).Value = 0

            cmd.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(43).Value = ""

            cmd.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(44).Value = ""

            cmd.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(45).Value = 0

            cmd.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)

            cmd.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(47).Value = 0
            cmd.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(48).Value = ""
            cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(49).Value = 0
            cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(50).Value = 0
            cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(51).Value = ""

            cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' No QR image is stored, so the Image column receives a database null.
            cmd.Parameters(52).Value = DBNull.Value

            RowsAffected = cmd.ExecuteNonQuery()
            ' Zero rows has three outcomes. In edit mode the save carries on. In new mode with a
            ' read-only number, control returns to the label to fetch fresh numbers and insert
            ' again inside the same transaction. In new mode with a typed number, the transaction
            ' is rolled back and the method exits without a message.
            If RowsAffected <= 0 Then
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo GoToNext
                    Else
                        TRAN.Rollback()
                        cmd.Dispose()
                        ConSave.Close()
                        Exit Sub
                    End If
                End If
            End If
            ' The detail parameters are added once, and only their values change per row. Indexes
            ' 0 to 28 follow the order of these Add calls.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoicesDetails"

            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            ' حفظ البيانات في جدول التفاصيل
            For Each row As DataGridViewRow In DGVINVOICE.Rows


                ' Skips the grid's placeholder row for new entries.
                If row.IsNewRow = False Then
                    ' Every detail row is tied to the header through the same InvoiceCode.
                    cmd.Parameters(0).Value = TxtID.Text
                    ' ToString on an empty cell value throws, and the Catch block then undoes the
                    ' header and all details written so far.
                    cmd.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    cmd.Parameters(2).Value = row.Cells("UnitID").Value.ToString
                    cmd.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString
                    ' Val keeps the leading numeric part and ignores the rest. For example,
                    ' "3.5kg" gives 3.5 and text with no leading digits gives 0.
                    cmd.Parameters(4).Value = Val(row.Cells("Quantity").Value)
                    cmd.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value)
                    cmd.Parameters(6).Value = Val(row.Cells("QuantityFull").Value)
                    cmd.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                    cmd.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                    cmd.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                    cmd.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                    cmd.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                    cmd.Parameters(12).Value = Val(row.Cells("OtherPrice").Value.ToString)
                    cmd.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                    cmd.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                    cmd.Parameters(15).Value = row.Cells("SerialNo").Value.ToString
                    cmd.Parameters(16).Value = row.Cells("NotesItem").Value.ToString
                    cmd.Parameters(17).Value = Val(row.Cells("TaxDetails").Value.ToString)
                    cmd.Parameters(18).Value = Val(row.Cells("TaxPerItem").Value.ToString)
                    cmd.Parameters(19).Value = row.Cells("ItemSpID").Value.ToString
                    ' Detail fields not used here are sent as fixed zeros or an empty string.
                    cmd.Parameters(20).Value = 0
                    cmd.Parameters(21).Value = 0
                    cmd.Parameters(22).Value = row.Cells("EmployeeID").Value.ToString
                    cmd.Parameters(23).Value = 0
                    cmd.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                    cmd.Parameters(25).Value = 0
                    cmd.Parameters(26).Value = Val(row.Cells("SpeciaQty").Value.ToString)
                    cmd.Parameters(27).Value = 0
                    cmd.Parameters(28).Value = ""


                    ' RowsAffected is overwritten on each row, so after the loop it holds the last
                    ' detail insert's count. With no grid rows it still holds the header's count.
                    RowsAffected = cmd.ExecuteNonQuery()
                End If
            Next row

            ' Everything after the commit runs outside the transaction, so a failure in the
            ' refresh or logging below cannot undo the save.
            TRAN.Commit()
            ' For example, a grid with no rows and a header insert of 1 still counts as success
            ' here.
            If RowsAffected > 0 Then
                ' Locks the number, so the next new save regenerates it through MaxRecord8 instead
                ' of reusing typed text.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                If X = False Then

                    ' New saves are logged through SaveAllTransfer with 40 and 0, then the number
                    ' list is refilled and the last record is shown.
                    Clsmain.SaveAllTransfer("إضافة عرض سعر", 40, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "8", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()   ' عرض اخر مستند
                    Beep()
                Else
                    ' Edits are logged with 40 and 1, together with the amount, row count and date
                    ' captured in BTNEDITRECORD before editing and the current values.
                    Clsmain.SaveAllTransferDoc("تعديل عرض سعر", 40, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    ' Puts the saved number in LisNo so that ListNoShow reloads this same
                    ' document.
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()  'عرض مستند
                End If
                BtnNew.Focus()
                Undo = ""
            End If
        Catch ex As Exception
            ' An exception before the commit undoes the header, the details and, in edit mode, the
            ' delete, so the database keeps the state it had before the save.
            If TRAN.Connection IsNot Nothing Then TRAN.Rollback()
            MessageBox.Show(ex.Message, (Clsmain.GetMsg("HeaderRepN")))
        End Try
        ' Runs after both success and the Catch block. The early exit in the zero-rows case
        ' disposes and closes on its own.
        cmd.Dispose()
        ConSave.Close()
    End Sub
    ''' <summary>
    ''' Reloads the displayed invoice first and then refreshes the record count.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' Requires a loaded document number. Without permission 581, a PIN dialog is shown, and a P of
    ''' 0 jumps to the end, leaving X and the buttons unchanged.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show((Clsmain.GetMsg("SelectEditDocN")), (Clsmain.GetMsg("HeaderRepN")))
            Exit Sub
        End If

        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim NewForm As New FrmConfimPasswordPIN

            NewForm.ShowDialog()
            If NewForm.P = 0 Then GoTo GoToNext
        End If


        ' From here SaveRecord treats the next save as an edit, deleting and re-inserting under
        ' the current code.
        X = True
        BtnEnableFalse()
        ClearText()
        CmbItemNo.Focus()
        ' These snapshots are later passed as the before-values in SaveAllTransferDoc.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count()
GoToNext:
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure after showing a message and setting focus.
    ''' Exit Function returns the function's own unassigned value, which is False, so each early
    ''' exit yields False.
    ''' </summary>
    Public Function Validations() As Boolean
        Dim Valid As Boolean = True
        If IsNumeric(TxtInvoiceNo.Text) = False Then
            MessageBox.Show((Clsmain.GetMsg("SelectDocNoN")), (Clsmain.GetMsg("HeaderRepN")))
            TxtInvoiceNo.Focus()
            Valid = False
            Exit Function
        End If

        ' Type index 1 needs customer text, and the following check also needs that text to match
        ' a list entry.
        If CmbNameCustomers.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show((Clsmain.GetMsg("CmbCustomerN")), (Clsmain.GetMsg("HeaderRepN")))
            CmbNameCustomers.Focus()
            Valid = False
            Exit Function
        End If
        If CmbTypeInvoice.SelectedIndex = 1 Then
            If CmbNameCustomers.SelectedValue Is Nothing Then
                MessageBox.Show((Clsmain.GetMsg("CustomerNoFoundN")), (Clsmain.GetMsg("HeaderRepN")))
                CmbNameCustomers.Text = ""
                CmbNameCustomers.Focus()
                Valid = False
                Exit Function
            End If
        End If
        ' Type index 0 needs a fund.
        If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show((Clsmain.GetMsg("CashFundN")), (Clsmain.GetMsg("HeaderRepN")))
            CmbFund.Focus()
            Valid = False
            Exit Function
        End If

        ' An unreadable date fails without any message.
        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Valid = False
            Exit Function
        End If
        ' The date text must lie between the BeginingFYGr and EndingFYGr values fetched with
        ' GetEnter4 for the current FinancialID.
        If (DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID)) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then

            MessageBox.Show((Clsmain.GetMsg("DateNotInYearN")), (Clsmain.GetMsg("HeaderRepN")))
            DTInvoice.Focus()
            Valid = False
            Exit Function
        End If

        ' A salesman value of 0 is only accepted when the user holds permission 499.
        If CmbNameSalesman.SelectedValue = 0 Then
            If Not ClsPer.HasPermission(PermissionString, 499) Then
                MessageBox.Show((Clsmain.GetMsg("SelectSalesmanN")), (Clsmain.GetMsg("HeaderRepN")))
                CmbNameSalesman.Focus()
                Valid = False
                Exit Function
            End If
        End If
        ' Only a typed number is checked. GetCount9 must return "0" for that number within the
        ' branch, financial year and FrmValue 8, otherwise the save is refused.
        If TxtInvoiceNo.ReadOnly = False Then

            If Clsmain.GetCount9("AllInvoices", "FrmValue", "8", "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Valid = False
            End If

        Else
        End If
        Return Valid
    End Function
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' Asks for confirmation with No as the default button. Yes leaves edit mode, re-enables the
    ''' buttons and shows the last record.
    ''' </summary>
    Private Sub BTNUNDORECORD()

        Dim a As String
        a = MessageBox.Show((Clsmain.GetMsg("UndoDocNo")), (Clsmain.GetMsg("HeaderRepN")), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If a = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else

        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
