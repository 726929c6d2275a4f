' Saves a purchase-return invoice, its header and every grid line, through stored procedures in
' one SQL transaction, then posts the accounting entry, writes an audit record and sends
' notifications. SaveRecord runs in a fixed order: it deletes the existing rows when X is True, or
' generates a new code and number when X is False. It then inserts the header, inserts each grid
' row, commits, and only then calls the posting, logging, SendMobile and SendEmails steps.
' SendEmails reads the same X to pick its setting and subject. The two label handlers each check a
' permission code before opening a linked form in the same MDI parent.
Imports Accounting.ClsClass
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Mail
Imports System.Text
Imports BasicData.clsClass
Imports Purchases.ModPurchasesvb
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The delete, the header insert and all line inserts share SQLtrans, so an exception anywhere
    ''' before the commit undoes them together. The steps after the commit run only when the last
    ''' ExecuteNonQuery reported rows.
    ''' </summary>
    Sub SaveRecord()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        Dim rowaffect As Integer
        ' The connection was just created, so it is closed here and this always opens it.
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        ' SqlClient rejects commands on a connection with a pending local transaction unless the
        ' command's Transaction is set. The transaction is therefore begun before any command runs
        ' and attached to the one reused command.
        Dim SQLtrans As SqlTransaction = cn.BeginTransaction
        cmd.Transaction = SQLtrans
        cmd.CommandType = CommandType.StoredProcedure
        Try
            ' When X is True, the invoice is saved by deleting everything under the current code
            ' and inserting it again below with the same TxtID. Because the delete sits inside the
            ' transaction, a failed re-insert restores the old rows.
            If X = True Then
                cmd.CommandText = "Delete_AllInvioces"
                cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = CInt(TxtID.Text)
                rowaffect = cmd.ExecuteNonQuery
            ElseIf X = False Then
' This is the target of the retry at the zero-rows check. Each pass reads a fresh maximum code,
' and a fresh invoice number when the number box is read-only, before the parameters are rebuilt.
GotoNext:
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                If TxtInvoiceNo.ReadOnly = True Then
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 13, "BranchID", ModPurchasesvb.BranchID, "FinancialID", FinancialID)
                End If
            End If
            ' Clearing is required because the delete branch left @InvoiceCode at index 0, and a
            ' retry passes through here again. Every value below is assigned by index, so the Add
            ' order must stay aligned with those indexes.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoices"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtID.Text
            cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = TxtInvoiceNo.Text
            cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A fund is recorded as cashier only for the first pay type. Any other CmbTypeInvoice
            ' index stores 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                cmd.Parameters(2).Value = CmbFund.SelectedValue
            Else
                cmd.Parameters(2).Value = 0
            End If
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(3).Value = ModPurchasesvb.BranchID
            cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' An empty provider box, or text with no matching list item, stores provider 0. The
            ' typed text is still saved through @CustomerName.
            If CmbNameProvider.Text = "" Or CmbNameProvider.SelectedValue Is Nothing = True Then
                cmd.Parameters(4).Value = 0
            Else
                cmd.Parameters(4).Value = CmbNameProvider.SelectedValue
            End If
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new record stores the logged-in user. An update keeps UserOldNo only when
            ' ChangeUserNo holds the exact string "True"; otherwise the current user replaces it.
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
            cmd.Parameters(6).Value = ModPurchasesvb.FinancialID
            cmd.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            cmd.Parameters(7).Value = ""
            cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(8).Value = 0
            cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(9).Value = ""
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(10).Value = DTInvoice.Text
            cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @DateGr receives the picker text unchanged. This second date comes from
            ' ConvertDateCalendarH when CalnderID is 0 and from ConvertDateCalendarG for any other
            ' value.
            If (CalnderID = 0) Then
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If
            cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Every money field passes through Clsmain.GetDisNo. The same helper converts TxtNet
            ' for posting and auditing after the commit, so all three steps see one value.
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
            ' Both values are combo indexes, so reordering the items in CmbTypeReturn or
            ' CmbTypeInvoice changes what is stored for existing choices.
            cmd.Parameters(17).Value = CmbTypeReturn.SelectedIndex
            cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(19).Value = 0
            cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The value 13 here must match the 13 used at number generation, GetPostDoc,
            ' GetEnter10, ValdationPostDoc and FILLCOMBOBOXUSER8. The numbering, posting and list
            ' lookups all filter on it.
            cmd.Parameters(20).Value = 13
            cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters(21).Value = CmbNameProvider.Text
            cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(22).Value = 1
            cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(23).Value = 0
            cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val reads leading digits and returns 0 for text without them. For example, "125"
            ' gives 125, "12ab" gives 12 and an empty box gives 0.
            cmd.Parameters(24).Value = Val(TxtInvoiceSalesNo.Text)
            cmd.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(25).Value = ""
            cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(26).Value = 0
            cmd.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(27).Value = False
            cmd.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(28).Value = 0
            cmd.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(29).Value = 0
            cmd.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(30).Value = 0
            cmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(31).Value = TxtTime.Text
            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(32).Value = CmbCostCenter.SelectedValue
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
            cmd.Parameters(48).Value = TxtTaxNo.Text
            cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(49).Value = 0
            cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(50).Value = 0
            cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(51).Value = ""
            cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            cmd.Parameters(52).Value = DBNull.Value
            rowaffect = cmd.ExecuteNonQuery
            ' Only a new invoice reacts to zero rows affected: with a generated number it retries,
            ' and with a typed number it is rolled back and returns before any detail line is
            ' written. When X is True, a zero count falls through and the lines are still inserted.
            If rowaffect <= 0 Then
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo GotoNext
                    Else
                        SQLtrans.Rollback()
                        cmd.Dispose()
                        cn.Close()
                        Exit Sub
                    End If
                End If
            End If
            ' The detail parameters are added once, outside the loop, and only their values change
            ' per row. Indexes 0 to 28 follow this Add order exactly.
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

            ' The grid's placeholder row is skipped. A cell whose Value is Nothing makes ToString
            ' throw, which sends control to the Catch and rolls back the whole save, header
            ' included.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow = False Then

                    ' Every line is written under the same TxtID as the header. On a retry this is
                    ' the regenerated code, not the one read before the loop.
                    cmd.Parameters(0).Value = TxtID.Text
                    cmd.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    cmd.Parameters(2).Value = row.Cells("UnitID").Value.ToString

                    cmd.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString
                    ' Val on the cell object gives 0 for blank or non-numeric content. It reads
                    ' "." as the decimal separator, so "2.5" gives 2.5 whatever the culture.
                    cmd.Parameters(4).Value = Val(row.Cells("Quantity").Value)
                    cmd.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value)
                    cmd.Parameters(6).Value = Val(row.Cells("QuantityFull").Value)
                    cmd.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                    cmd.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                    cmd.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                    cmd.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                    cmd.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                    cmd.Parameters(12).Value = 0
                    cmd.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                    cmd.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                    cmd.Parameters(15).Value = row.Cells("SerialNo").Value.ToString
                    cmd.Parameters(16).Value = row.Cells("NotesItem").Value.ToString
                    cmd.Parameters(17).Value = Val(row.Cells("TaxDetails").Value.ToString)
                    cmd.Parameters(18).Value = Val(row.Cells("TaxPerItem").Value.ToString)

                    cmd.Parameters(19).Value = ""
                    cmd.Parameters(20).Value = 0
                    cmd.Parameters(21).Value = 0
                    cmd.Parameters(22).Value = 0
                    cmd.Parameters(23).Value = 0
                    cmd.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                    cmd.Parameters(25).Value = 0
                    cmd.Parameters(26).Value = 0
                    cmd.Parameters(27).Value = 0
                    cmd.Parameters(28).Value = ""

                    ' rowaffect is overwritten on each line, so the check after the commit
                    ' reflects only the last line written. With no lines it still holds the header
                    ' insert count.
                    rowaffect = cmd.ExecuteNonQuery
                End If
            Next

            ' The commit comes before posting, logging and notifications. Those steps therefore
            ' cannot be rolled back, and an error in them leaves the invoice saved.
            SQLtrans.Commit()
            If rowaffect > 0 Then
                'PostingGaid OR Documantaion
                If Clsmain.GetPostDoc("13") = True Then
                    Clsmain.ValdationPostDoc(13, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                ElseIf Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", ModPurchasesvb.BranchID, "FinancialID", ModPurchasesvb.FinancialID, "GaneralType", 13).ToString <> "" Then
                    Clsmain.ValdationPostDoc(13, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                End If
                ' After a save the number box becomes read-only. A later save of a new record
                ' through this path then generates its number instead of using typed text.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' A new invoice is logged with its number, the list is refilled and the last
                ' record is shown. An update is logged with before and after amounts, row counts
                ' and dates taken from AmountBefer, RecordBefer and DateBefer, set against the
                ' current net, grid and date.
                If X = False Then

                    'SaveAllTransfer
                    Clsmain.SaveAllTransfer("إضافة فاتوره مردود مشتريات", 19, 0, TxtInvoiceNo.Text, ModPurchasesvb.BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", ModPurchasesvb.BranchID, "FrmValue", "13", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    'SaveAllTransferDoc
                    Clsmain.SaveAllTransferDoc("تعديل فاتوره مردود مشتريات", 19, 1, TxtInvoiceNo.Text, ModPurchasesvb.BranchID, Clsmain.GetDisNo(ModPurchasesvb.AmountBefer), Clsmain.GetDisNo(TxtNet.Text), ModPurchasesvb.RecordBefer, DGVINVOICE.Rows.Count, ModPurchasesvb.DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If
                'sendMobile
                SendMobile("21")
                'SendEmails 
                SendEmails("21")

                BtnNew.Focus()
            End If
        Catch ex As Exception
            ' After Commit or Rollback, SqlTransaction.Connection is Nothing. This guard therefore
            ' skips a second rollback when the error comes from a step after the commit.
            If SQLtrans.Connection IsNot Nothing Then SQLtrans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Both paths past the Try end here. The early exit for a typed number releases the command
        ' and connection itself before returning.
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' A label text of "0" means there is no entry to open. Otherwise permission 44 is required,
    ''' and the entry form is loaded by passing 0 and the label text to GetTypeAddj, then shown
    ''' beside this form.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(ModPurchasesvb.PermissionString, 44) = True Then
                Dim Frm As New Accounting.FrmMovementsEntry
                Frm.GetTypeAddj(0, LblGaidNo.Text)
                Frm.MdiParent = MdiParent
                Frm.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Type 19 matches the type passed to SaveAllTransfer and SaveAllTransferDoc, and the invoice
    ''' number is the document key. This report covers the records those logging calls write;
    ''' permission 477 is required.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(ModPurchasesvb.PermissionString, 477) = True Then
                Dim F As New BasicData.FrmReportOfAllTransUser
                F.FrmTypeID = 19
                F.FrmInINo = TxtInvoiceNo.Text
                F.MdiParent = MdiParent
                F.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The choice of setting depends on X: AddEmailAuto for a new invoice, UpdateEmailAuto for an
    ''' update. Sending stops only when the stored value is exactly "False". Exceptions raised while
    ''' building or starting the send are swallowed, so they never reach SaveRecord, whose data is
    ''' already committed.
    ''' </summary>
    Public Function SendEmails(ByVal Frm As String)
        Try
            Dim Subject, EnterToSend, PasswordSend, UserSend As String

            UserSend = ""
            PasswordSend = ""

            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            ElseIf X = True Then

                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            End If
            ' GetEmailData's array replaces this one. Index 0 is the display name, 1 the account
            ' and address, and 2 the password; an empty account ends the method without sending.
            Dim DataSend(2) As Object
            DataSend = Clsmain.GetEmailData()
            EnterToSend = DataSend(0)
            UserSend = DataSend(1)
            PasswordSend = DataSend(2)
            If UserSend = "" Then
                Exit Function
            End If


            Dim Message As New System.Net.Mail.MailMessage
            ' A new client is created on each call, so a send still pending from an earlier save
            ' does not block this one. Port 587 with EnableSsl uses STARTTLS, and the host comes
            ' from GetSMDT for the account.
            SmtpServer = New System.Net.Mail.SmtpClient
            SmtpServer.Credentials = New Net.NetworkCredential(UserSend, PasswordSend)
            SmtpServer.Port = 587
            SmtpServer.Host = Clsmain.GetSMDT(UserSend)
            SmtpServer.EnableSsl = True
            Message.From = New System.Net.Mail.MailAddress(UserSend, EnterToSend, System.Text.Encoding.UTF8)
            ' The sender is also the only recipient, so the summary goes to the configured mailbox
            ' itself.
            Message.To.Add(UserSend)
            Dim HTMLText As String = ""
            If X = False Then
                Message.Subject = "إضافة فاتورة مرتجع مشتريات"
            Else
                Message.Subject = "تعديل فاتورة مرتجع مشتريات"
            End If

            ' The table is built by string concatenation. Its first row shows the branch name,
            ' looked up in BranchsAndWarehouse by the current BranchID; the later rows copy the
            ' current control texts.
            HTMLText += "<table border=1 bgcolor=oldlace   >" & "<tr> <th align=Center  > اسم الفرع </th><th align=Center > " & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", ModPurchasesvb.BranchID) & " </th></tr>"
            HTMLText += "<tr><td align=Center> رقم الفاتورة </td><td align=Center>" & TxtInvoiceNo.Text & "</td>"
            HTMLText += "<tr><td align=Center> تاريخ الفاتورة </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            HTMLText += "<tr><td align=Center> نوع الفاتورة </td><td align=Center>" & CmbTypeInvoice.Text & "</td>"
            HTMLText += "<tr><td align=Center> اسم المورد </td><td align=Center>" & CmbNameProvider.Text & "</td>"
            HTMLText += "<tr><td align=Center> رصيد المورد </td><td align=Center>" & LblProviderBalance.Text & "</td>"
            HTMLText += "<tr><td align=Center> عدد الاصناف </td><td align=Center>" & DGVINVOICE.Rows.Count & "</td>"
            HTMLText += "<tr><td align=Center> عدد الكميات </td><td align=Center>" & LbLItemQty.Text & "</td>"
            HTMLText += "<tr><td align=Center> المبلغ الاجمالي </td><td align=Center>" & TxtTotals.Text & "</td>"
            HTMLText += "<tr><td align=Center> مبلغ الخصم </td><td align=Center>" & TxtDiscountAmount.Text & "</td>"
            HTMLText += "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & TxtTaxTotal.Text & "</td>"
            HTMLText += "<tr><td align=Center> المبلغ الصافي </td><td align=Center>" & TxtNet.Text & "</td>"
            HTMLText += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            HTMLText += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            HTMLText += "</table>"
            Message.Body = HTMLText
            Message.BodyEncoding = Encoding.UTF8
            ' IsBodyHtml must be True for the table markup to render instead of arriving as plain
            ' text.
            Message.IsBodyHtml = True

            ' OnFailure asks the server for a delivery status notice only when delivery fails.
            Message.DeliveryNotificationOptions = System.Net.Mail.DeliveryNotificationOptions.OnFailure 'Notify me when the message fails
            SmtpServer.EnableSsl = True
            ' SendAsync returns at once and reports its outcome through SmtpClient.SendCompleted.
            ' Delivery errors therefore never reach the Catch above.
            SmtpServer.SendAsync(Message, Nothing)
        Catch ex As Exception

        End Try
    End Function
End Class
