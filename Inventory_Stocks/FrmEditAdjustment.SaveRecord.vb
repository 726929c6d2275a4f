' Saves one document of this form into the AllInvoices tables: SaveRecord writes a header row and
' then one detail row per grid line through stored procedures, all inside a single SQL
' transaction. After the commit it runs posting, audit logging and list navigation. It reads the
' field X, the adjuR kind ("0" or "1") and the form controls; when X is True, the existing
' document is deleted first and then re-inserted under the same code. BTNEDITRECORD sets X to True
' and records the date, total and row count that SaveRecord later reports as the before values in
' its audit call. The two label click handlers open related forms, each gated by a permission
' number.
Imports System.Data.SqlClient
Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The total from SUMTotalSave is taken once, before the connection opens, and that same figure
    ''' is written to TotalInv and NetInv and passed to ValdationPostDoc.
    ''' </summary>
    Sub SaveRecord()
        Dim sum As Double
        sum = SUMTotalSave()
        Dim CMDSAVE As SqlCommand
        Dim Sqlcon As SqlConnection
        Dim r As Integer
        '<><><><><><><>
        Sqlcon = New SqlConnection
        Sqlcon.ConnectionString = SqlConstring
        ' The connection is created just above, so the State check only guards the Open; the
        ' transaction begun next is attached to the single command object that is reused for every
        ' procedure call below.
        If Sqlcon.State = ConnectionState.Closed Then Sqlcon.Open()
        CMDSAVE = New SqlCommand
        CMDSAVE.Connection = Sqlcon
        Dim transn As SqlClient.SqlTransaction
        transn = Sqlcon.BeginTransaction()
        CMDSAVE.Transaction = transn
        ' Every call below is a stored procedure. The parameter collection is cleared and rebuilt
        ' between procedures, and values are then assigned by position, so the order of the Add
        ' calls must match the index used for each value.
        CMDSAVE.CommandType = CommandType.StoredProcedure
        '<><><><><><><><><><><><><>
        Try
            ' With X True, Delete_AllInvioces runs for the current TxtID inside the transaction,
            ' and the insert below reuses that same code, so an error later also undoes the
            ' delete.
            If X = True Then
                CMDSAVE.CommandText = "Delete_AllInvioces"
                CMDSAVE.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                CMDSAVE.Parameters(0).Value = CInt(TxtID.Text)
                r = CMDSAVE.ExecuteNonQuery
            ElseIf X = False Then
' Head is the retry target: each pass asks MaxRecord2 for a fresh InvoiceCode. The document number
' is regenerated only while TxtInvoiceNo is ReadOnly, filtered by FrmValue 1 for adjuR "0" or 2
' for adjuR "1", plus the branch and financial id.
Head:           TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                If TxtInvoiceNo.ReadOnly = True Then
                    If adjuR = "0" Then
                        TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 1, "BranchID", BranchID, "FinancialID", FinancialID)
                    ElseIf adjuR = "1" Then
                        TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 2, "BranchID", BranchID, "FinancialID", FinancialID)
                    End If
                End If
            End If
            ' Clear is needed because on the X True path the delete's @InvoiceCode parameter would
            ' otherwise remain at index 0 and clash with the insert's own @InvoiceCode.
            CMDSAVE.Parameters.Clear()
            CMDSAVE.CommandText = "Insert_AllInvoices"
            CMDSAVE.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' TxtID.Text and TxtInvoiceNo.Text are passed as strings into Int parameters; the
            ' provider converts them when the command executes, so non-numeric text fails there
            ' and lands in the Catch.
            CMDSAVE.Parameters(0).Value = TxtID.Text
            CMDSAVE.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(1).Value = TxtInvoiceNo.Text
            CMDSAVE.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(2).Value = 0
            CMDSAVE.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(3).Value = BranchID
            CMDSAVE.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(4).Value = 0
            CMDSAVE.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new document records the current login. With X True, UserOldNo is sent only when
            ' ChangeUserNo is the string "True"; otherwise the editing user's UserLoginID is
            ' written.
            If X = False Then
                CMDSAVE.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    CMDSAVE.Parameters(5).Value = UserOldNo
                Else
                    CMDSAVE.Parameters(5).Value = UserLoginID
                End If
            End If
            CMDSAVE.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(6).Value = FinancialID
            CMDSAVE.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(7).Value = ""
            CMDSAVE.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(8).Value = 0
            CMDSAVE.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(9).Value = ""
            CMDSAVE.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(10).Value = DTInvoice.Text
            CMDSAVE.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @DateGr gets the picker text as shown, and @DateHi gets it converted by
            ' ConvertDateCalendarH when CalnderID is 0, or by ConvertDateCalendarG for any other
            ' value.
            If CalnderID = 0 Then
                CMDSAVE.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                CMDSAVE.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If


            CMDSAVE.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' No discount is applied, since @DiscountInv is 0, so net equals total: a sum of 200
            ' sends TotalInv 200, DiscountInv 0 and NetInv 200.
            CMDSAVE.Parameters(12).Value = sum
            CMDSAVE.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(13).Value = 0
            CMDSAVE.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(14).Value = sum
            CMDSAVE.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(15).Value = TxtNote.Text
            CMDSAVE.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(16).Value = False

            CMDSAVE.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(17).Value = 0
            CMDSAVE.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(18).Value = 0

            CMDSAVE.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(19).Value = 0

            CMDSAVE.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' FrmValue uses the same mapping as the numbering at Head (adjuR "0" gives 1, "1"
            ' gives 2), so the stored row matches the filter that generated its number.
            If adjuR = "0" Then
                CMDSAVE.Parameters(20).Value = 1
            ElseIf adjuR = "1" Then
                CMDSAVE.Parameters(20).Value = 2
            End If
            CMDSAVE.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(21).Value = ""
            CMDSAVE.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(22).Value = 1

            CMDSAVE.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(23).Value = 0
            CMDSAVE.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(24).Value = 0
            CMDSAVE.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(25).Value = ""
            CMDSAVE.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(26).Value = 0
            CMDSAVE.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(27).Value = False
            CMDSAVE.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(28).Value = 0
            CMDSAVE.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(29).Value = 0
            CMDSAVE.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(30).Value = 0
            CMDSAVE.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(31).Value = TxtTime.Text
            CMDSAVE.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(32).Value = CmbCostCenter.SelectedValue
            CMDSAVE.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(33).Value = 0
            CMDSAVE.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(34).Value = 0
            CMDSAVE.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(35).Value = 0
            CMDSAVE.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(36).Value = 0

            CMDSAVE.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(37).Value = 0
            CMDSAVE.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(38).Value = 0

            CMDSAVE.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(39).Value = 0
            CMDSAVE.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(40).Value = 0

            CMDSAVE.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(41).Value = 0

            CMDSAVE.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(42).Value = 0

            CMDSAVE.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(43).Value = ""
            CMDSAVE.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(44).Value = ""
            CMDSAVE.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(45).Value = 0
            CMDSAVE.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(46).Value = 0
            CMDSAVE.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(47).Value = 0
            CMDSAVE.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(48).Value = ""
            CMDSAVE.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(49).Value = 0
            CMDSAVE.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(50).Value = 0
            CMDSAVE.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters(51).Value = ""
            CMDSAVE.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' The QR image is sent as DBNull so the parameter carries SQL NULL; a Nothing value
            ' would leave the parameter without a value.
            CMDSAVE.Parameters(52).Value = System.DBNull.Value

            r = CMDSAVE.ExecuteNonQuery

            ' When the header insert affects no rows on a new auto-numbered document, the save
            ' starts again from Head with new numbers. A new document with a typed number is
            ' rolled back and the method left instead.
            If r <= 0 Then
                ' Only new documents react to a zero count; with X True the method continues to
                ' the detail inserts whatever the header result.
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo Head
                    Else
                        transn.Rollback()
                        CMDSAVE.Dispose()
                        ' Closing here is required because Exit Sub skips the Dispose and Close at
                        ' the end of the method.
                        Sqlcon.Close()
                        Exit Sub
                    End If
                End If
            End If

            CMDSAVE.Parameters.Clear()
            ' Detail parameters are added once and only their values are overwritten per grid row,
            ' so the 29 slots keep fixed positions 0 to 28, matching the assignments in the loop.
            CMDSAVE.CommandText = "Insert_AllInvoicesDetails"
            CMDSAVE.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input

            CMDSAVE.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input

            CMDSAVE.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input

            CMDSAVE.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input

            CMDSAVE.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            CMDSAVE.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMDSAVE.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The grid's uncommitted new row is skipped. Every other row becomes one detail linked
            ' by TxtID, the same code the header used, including a code regenerated on a retry.
            For Each Rows As DataGridViewRow In DGVINVOICE.Rows
                If Not Rows.IsNewRow Then
                    CMDSAVE.Parameters(0).Value = TxtID.Text
                    ' Cells read through .ToString must hold a value; a Nothing cell value throws,
                    ' and the Catch turns that into a rollback of the whole save, header included.
                    CMDSAVE.Parameters(1).Value = Rows.Cells("ItemID").Value.ToString
                    CMDSAVE.Parameters(2).Value = Rows.Cells("UnitID").Value.ToString
                    CMDSAVE.Parameters(3).Value = Rows.Cells("WarehouseID").Value.ToString
                    ' Val reads the leading number of the text and ignores the rest, giving 0 when
                    ' none is found: "12.5kg" gives 12.5, while "" or "abc" gives 0.
                    CMDSAVE.Parameters(4).Value = Val(Rows.Cells("Quantity").Value)
                    CMDSAVE.Parameters(5).Value = Val(Rows.Cells("QuantityBouns").Value)
                    CMDSAVE.Parameters(6).Value = Val(Rows.Cells("QuantityFull").Value)
                    CMDSAVE.Parameters(7).Value = Val(Rows.Cells("Price").Value.ToString)
                    CMDSAVE.Parameters(8).Value = Val(Rows.Cells("TotalDetails").Value.ToString)
                    CMDSAVE.Parameters(9).Value = Val(Rows.Cells("DiscountDetails").Value.ToString)
                    CMDSAVE.Parameters(10).Value = Val(Rows.Cells("NetDetails").Value.ToString)
                    CMDSAVE.Parameters(11).Value = Val(Rows.Cells("CostPrice").Value.ToString)
                    CMDSAVE.Parameters(12).Value = 0
                    CMDSAVE.Parameters(13).Value = Rows.Cells("OfferItem").Value.ToString
                    CMDSAVE.Parameters(14).Value = Rows.Cells("ProductItem").Value.ToString
                    CMDSAVE.Parameters(15).Value = Rows.Cells("SerialNo").Value.ToString

                    CMDSAVE.Parameters(16).Value = Rows.Cells("NotesItem").Value.ToString
                    CMDSAVE.Parameters(17).Value = 0
                    CMDSAVE.Parameters(18).Value = 0
                    CMDSAVE.Parameters(19).Value = ""

                    CMDSAVE.Parameters(20).Value = 0
                    CMDSAVE.Parameters(21).Value = 0
                    CMDSAVE.Parameters(22).Value = 0
                    CMDSAVE.Parameters(23).Value = 0
                    CMDSAVE.Parameters(24).Value = Rows.Cells("BatchNo").Value.ToString
                    CMDSAVE.Parameters(25).Value = 0
                    CMDSAVE.Parameters(26).Value = 0
                    CMDSAVE.Parameters(27).Value = 0
                    CMDSAVE.Parameters(28).Value = ""
                    ' r is overwritten for each row, so after the loop it holds the last detail's
                    ' count, or the header's count if the grid had no saved rows.
                    r = CMDSAVE.ExecuteNonQuery

                End If
            Next
            ' Commit comes before the follow-up steps, so posting, audit and list refresh run
            ' outside the transaction; if one of them throws, the saved rows stay in place.
            transn.Commit()
            ' A zero last count skips every follow-up step, including the button reset and the
            ' audit record, although the data is already committed.
            If r > 0 Then
                BtnNew.Focus()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                If adjuR = "0" Then
                    ' ValdationPostDoc runs when GetPostDoc("1") is True. Otherwise it runs only
                    ' if GetEnter10 finds a MoveID in ViewMovementsEntry for this number, branch,
                    ' financial id and GaneralType 1.
                    If Clsmain.GetPostDoc("1") = True Then
                        Clsmain.ValdationPostDoc(1, TxtID.Text, sum)
                    Else
                        If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 1).ToString <> "" Then
                            Clsmain.ValdationPostDoc(1, TxtID.Text, sum)
                        End If
                    End If
                    ' A new document is logged with SaveAllTransfer (code 29, EnumDoc.Save), LisNo
                    ' is refilled for FrmValue "1" and the form moves to the last record. An edit
                    ' is logged with SaveAllTransferDoc, which pairs the before values captured in
                    ' BTNEDITRECORD with the current total, row count and date.
                    If X = False Then
                        Clsmain.SaveAllTransfer("إضافة تعديل بالزياده", 29, EnumDoc.Save, TxtInvoiceNo.Text, BranchID)
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "1", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                    Else
                        Clsmain.SaveAllTransferDoc("تعديل تعديل بالزياده", 29, EnumDoc.Edit, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    End If
                ElseIf adjuR = "1" Then
                    ' Mirrors the adjuR "0" branch, with 2 in place of 1 for the posting kind,
                    ' GaneralType and FrmValue, and 30 in place of 29 as the audit code.
                    If Clsmain.GetPostDoc("2") = True Then
                        Clsmain.ValdationPostDoc(2, TxtID.Text, sum)
                    Else
                        If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 2).ToString <> "" Then
                            Clsmain.ValdationPostDoc(2, TxtID.Text, sum)
                        End If
                    End If
                    If X = False Then
                        Clsmain.SaveAllTransfer("إضافة تعديل بالنقصان", 30, EnumDoc.Save, TxtInvoiceNo.Text, BranchID)
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "2", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                    Else
                        Clsmain.SaveAllTransferDoc("تعديل تعديل بالنقصان", 30, EnumDoc.Edit, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    End If
                End If
                Beep()
                ' PostGaid runs last, after the audit calls, and receives the current login rather
                ' than the user written to @UserID.
                PostGaid(UserLoginID)
            End If
        Catch ex As Exception
            ' A completed transaction reports Connection as Nothing, so this rolls back only when
            ' neither Commit nor Rollback has run, which leaves post-commit failures committed.
            If transn.Connection IsNot Nothing Then transn.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Reached after both success and handled failure, so the command and connection are
        ' released on every path except the early Exit Sub above, which does this itself.
        CMDSAVE.Dispose()
        Sqlcon.Close()
    End Sub
    ''' <summary>
    ''' Opens the journal form only when the label shows something other than "0" and permission 44
    ''' is held; GetTypeAddj receives 0 and the label text, and the new window shares this form's
    ''' MDI parent.
    ''' </summary>
    Private Sub LblGaidNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        If Not LblGaidNo.Text = "0" Then
            If ClsPer.HasPermission(PermissionString, 44) = True Then 'السند اليومي
                Dim frmTransactions As New Accounting.FrmMovementsEntry
                frmTransactions.GetTypeAddj(0, LblGaidNo.Text)
                frmTransactions.MdiParent = Me.MdiParent
                frmTransactions.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' FrmTypeID uses the same codes, 29 and 30, that SaveRecord writes to the audit log for adjuR
    ''' "0" and "1"; any other adjuR leaves FrmTypeID unset.
    ''' </summary>
    Private Sub LblUserNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If Not LblUserNo.Text = "0" Then
            If ClsPer.HasPermission(PermissionString, 477) = True Then
                Dim FrmTransactions As BasicData.FrmReportOfAllTransUser
                FrmTransactions = New BasicData.FrmReportOfAllTransUser
                If adjuR = "0" Then
                    FrmTransactions.FrmTypeID = 29
                ElseIf adjuR = "1" Then
                    FrmTransactions.FrmTypeID = 30
                End If
                FrmTransactions.FrmInINo = TxtInvoiceNo.Text
                FrmTransactions.MdiParent = Me.MdiParent
                FrmTransactions.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refuses to start without a document number. Users lacking permission 581 must go through
    ''' FrmConfimPasswordPIN, and the method stops if ff.P is 0 afterwards.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim ff As New Classes.FrmConfimPasswordPIN
                ff.ShowDialog()
                If ff.P = 0 Then
                    Exit Sub
                End If
            End If
            ' X True sends the next SaveRecord through the delete-then-insert path, the UserOldNo
            ' choice and the SaveAllTransferDoc audit call.
            X = True
            BtnEnableFalse()
            ClearText()
            CmbItemNo.Focus()
            ' DateBefer, AmountBefer and RecordBefer are read after ClearText, and SaveRecord
            ' later passes them to SaveAllTransferDoc as the before-edit values, next to the
            ' current date, total and row count.
            DateBefer = DTInvoice.Text
            AmountBefer = TxtTotal.Text
            RecordBefer = DGVINVOICE.Rows.Count
        End If
    End Sub

End Class
