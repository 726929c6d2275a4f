' Lists the current branch's sales invoices for the current financial period, filtered by invoice
' number, date and time, user and salesman, and lets the user re-enter the payment of one invoice.
' Load reads PermissionString and fills the filter combos. Shown, F7 and BtnShow then run
' FillGridSearch, which refills the form-level dataset Tb and has ADDTotal append a separator row
' and a totals row. Double-clicking an invoice row opens FrmPaymentInvoice modally, and
' InsertPayment then replaces that invoice's payment rows in one transaction, using the values
' found in ObIn. The grid is then queried again.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData

Public Class FrmEditPaymentSalesInovice
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Shared by FillGridSearch, ADDTotal and SumTotal, which all work on its "ViewAllInvoice"
    ''' table; it is cleared and refilled on every search.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Rebuilt on every search with that search's SQL and parameters; the command builder in cmd is
    ''' created over it.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmEditPaymentSalesInovice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before FillComboBoxes, because that method checks PermissionString to decide
        ' whether the user combo stays free.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        FillComboBoxes()
    End Sub
    Public Sub FillComboBoxes()
        Dim DS As New DataSet
        Dim SQLSTR As String
        SQLSTR = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, DS, SQLSTR, "1")
        ' A SelectedValue of 0 stands for "no filter"; FillGridSearch adds the UserID condition
        ' only when the value is not 0.
        CmbUserName.SelectedValue = 0
        SQLSTR = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, DS, SQLSTR, "1")
        CmbNameSalesman.SelectedValue = 0
        ' Users without the view-all-users permission are locked to their own ID, so every search
        ' they run is filtered by UserID.
        If ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = UserLoginID
        End If

        ' A salesman ID other than "0" locks the salesman combo to that salesman, so searches
        ' always filter by SalesManCode.
        If Not SalesmanPosID = "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub
    Private Sub FillGridSearch()
        Dim WaitFrm As New FrmPleaseWait
        WaitFrm.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim whStr As String = ""
            Dim FromDate As String = ""
            Dim ToDate As String = ""
            ' The date and time are formatted as fixed-width, zero-padded "yyyy/MM/dd HH:mm", so
            ' that the string BETWEEN on DateGr + ' ' + TimeIN sorts in time order. If the text is
            ' not a valid date, FromDate stays empty.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then FromDate = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then ToDate = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            ' Both numbers give a range. Only the From number gives an exact match. Only the To
            ' number adds no number filter. The KeyPress handler keeps both boxes to digits.
            If Not TxtFromNo.Text = "" And Not TxtToNo.Text = "" Then
                whStr = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf Not TxtFromNo.Text = "" Then
                whStr = " And InvoiceID  = CAST(@FromNo AS int)"
            End If
            ' "/  /" is the trimmed text of an empty date mask. The date filter is applied only
            ' when both dates are filled, and the same test guards the date parameters further
            ' down.
            If Not DTFrom.Text.Trim = "/  /" And Not DTTo.Text.Trim = "/  /" Then
                whStr = whStr & " And DateGr +' '+ TimeIN  BETWEEN @FromDate AND @ToDate"
            End If

            If CmbUserName.SelectedValue = 0 Then
            Else
                whStr = whStr & "  And UserID = @UserID"
            End If
            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                whStr = whStr & "  And SalesManCode= @SalesManCode"
            End If


            ' AmountCash shows the stored cash only for invoices whose UpdatePrice is 3, which
            ' InsertPayment sets; other invoices show NetInv. The displayed NetInv is
            ' Round(NetInv,2) - BookingAmount + RoundAmount, while NetInv1 keeps the raw value for
            ' the payment dialog. The "Sales" label is pasted in as an N'' literal.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(ORDER BY InvoiceID) as Sr ,N'" & Clsmain.GetMsg("Sales") & "' as MName,InvoiceCode,InvNo as InvoiceID,DateGr,Case When UpdatePrice=3 then isnull((AmountCash),0) else NetInv End as AmountCash,isnull(RoundAmount,0) as RoundAmount,isnull(AmountVBank,0) as AmountVBank,isnull(ChangeAmount,0) as ChangeAmount,isnull(PointAmount,0) as PointAmount,isnull(RemainInv,0)  as RemainInv, Round(NetInv,2)-BookingAmount+RoundAmount as NetInv,ComissCard,FrmValue,BookingID,CashierID,NetInv as NetInv1,NameSales,MobileCustomer,AddressCustomer,CardNoCustomer from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValue =9 and PayType=0 " & whStr & "  Order By Cast(InvoiceID as int) ", SqlConstring)
            ' @FromNo and @ToNo are always added; when whStr does not use them they are sent but
            ' ignored by the query.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            If Not DTFrom.Text.Trim = "/  /" And Not DTTo.Text.Trim = "/  /" Then
                Ad.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate)
                Ad.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate)
            End If
            If Not CmbUserName.SelectedValue = 0 Then
                Ad.SelectCommand.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue)
            End If
            If Not CmbNameSalesman.SelectedValue = 0 Then
                Ad.SelectCommand.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing the old rows, including the two rows ADDTotal added, keeps them from piling
            ' up across searches.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' Runs after binding, so the added rows go into the bound table and show in the grid.
            ADDTotal()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Clsmain.DBOperation()
        ' Reached even after a failed query, because the catch only shows the message and does not
        ' rethrow.
        WaitFrm.Close()
    End Sub
    ''' <summary>
    ''' Appends two rows: a separator with "=" marks and zeros, then a totals row. Both leave
    ''' InvoiceID null, so the double-click handler ignores them. The separator's zeros do not
    ''' change the sums taken afterwards. Any error is swallowed, so a failed search shows no
    ''' totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim TotalRow As DataRow
            TotalRow = Tb.Tables("ViewAllInvoice").NewRow
            TotalRow("InvoiceID") = DBNull.Value
            TotalRow("DateGr") = "========"
            TotalRow("MName") = "======"
            TotalRow("AmountCash") = 0
            TotalRow("AmountVBank") = 0
            TotalRow("ChangeAmount") = 0
            TotalRow("NetInv") = 0
            TotalRow("RemainInv") = 0
            TotalRow("PointAmount") = 0
            TotalRow("ComissCard") = 0
            TotalRow("InvoiceID") = DBNull.Value
            TotalRow("FrmValue") = 0
            TotalRow("RoundAmount") = 0

            Tb.Tables("ViewAllInvoice").Rows.Add(TotalRow)

            TotalRow = Tb.Tables("ViewAllInvoice").NewRow
            TotalRow("DateGr") = Clsmain.GetMsg("TotalN")
            ' Example: two invoices with NetInv 10.5 and 4.25, plus the separator's 0, give a
            ' total of 14.75.
            TotalRow("NetInv") = SumTotal("NetInv")
            TotalRow("AmountCash") = SumTotal("AmountCash")
            TotalRow("AmountVBank") = SumTotal("AmountVBank")
            TotalRow("ChangeAmount") = SumTotal("ChangeAmount")
            TotalRow("PointAmount") = SumTotal("PointAmount")
            TotalRow("RemainInv") = SumTotal("RemainInv")
            TotalRow("RoundAmount") = SumTotal("RoundAmount")

            TotalRow("ComissCard") = SumTotal("ComissCard")
            TotalRow("FrmValue") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(TotalRow)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Computes the sum of column T over every row of the table, rounded to 2 places. On an empty
    ''' table Compute returns DBNull, whose text is empty, so Val turns it into 0. Any exception,
    ''' for example an unknown column name, also gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 runs the search only while BtnShow is enabled, and Escape closes the form. The
        ' function returns its default False on every path, so the base key handling still runs.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Looks through the MDI children for a form whose name matches frm, ignoring case. If one is
    ''' found, it is shown, brought to the front, and True is returned.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each Form As Form In Me.MdiChildren
            If UCase(Form.Name) = UCase(frm) Then
                NOtOpen = True
                Form.Show()
                Form.BringToFront()
                Exit For
            End If
        Next
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            ' The separator and totals rows have a null InvoiceID, whose text is empty, so they
            ' cannot be opened.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim FM As New FrmPaymentInvoice
                ' The dialog gets the raw NetInv1, not the adjusted NetInv shown in the grid.
                FM.BookIDP = DGVINVOICE.CurrentRow.Cells("BookingID").Value.ToString
                FM.NetInvP = DGVINVOICE.CurrentRow.Cells("NetInv1").Value.ToString
                FM.InvoiceNoP = DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString
                FM.AccFIDP = DGVINVOICE.CurrentRow.Cells("CashierID").Value.ToString
                FM.ShowDialog()
                ' Undo "1" means the dialog was cancelled. It is reset here so it does not cancel
                ' the next edit, and no payment is written.
                If Undo = "1" Then
                    Undo = ""
                    Exit Sub
                End If

                ' InvoiceCode is passed as InsertPayment's InvoiceID argument. The reference from
                ' GetInvoiceRef, built from the grid's InvoiceID (the view's InvNo), is passed as
                ' InvoiceNo.
                InsertPayment(DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString), DGVINVOICE.CurrentRow.Cells("NameSales").Value.ToString, DGVINVOICE.CurrentRow.Cells("MobileCustomer").Value.ToString, DGVINVOICE.CurrentRow.Cells("AddressCustomer").Value.ToString, DGVINVOICE.CurrentRow.Cells("CardNoCustomer").Value.ToString, Val(DGVINVOICE.CurrentRow.Cells("NetInv1").Value.ToString))

                ' Requeried so the edited invoice shows its new amounts; AmountCash now comes from
                ' the stored value because UpdatePrice is 3.
                FillGridSearch()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' In one transaction it deletes the invoice's old payment rows, sets UpdatePrice to 3, and
    ''' inserts one new payment row. After the commit it runs posting and the transfer log. The
    ''' nested catches report errors with a message and do not rethrow.
    ''' </summary>
    Private Sub InsertPayment(ByVal InvoiceID As String, ByVal InvoiceNo As String, ByVal NameSale As String, ByVal MobileCust As String, ByVal AddreCust As String, ByVal CardNoCust As String, ByVal NetIn As String)


        Try
            Dim cmdInsert As SqlCommand
            Dim Mycon As SqlConnection
            Dim Result As Integer
            Mycon = New SqlConnection()
            Mycon.ConnectionString = SqlConstring
            Mycon.Open()
            cmdInsert = New SqlCommand
            cmdInsert.Connection = Mycon
            Dim Tran As SqlTransaction
            Tran = Mycon.BeginTransaction
            ' Marks whether the commit has happened, so the catch does not try to roll back a
            ' transaction that is already committed when posting or logging fails.
            Dim Committed As Boolean = False
            cmdInsert.Transaction = Tran
            cmdInsert.CommandType = CommandType.Text
            Try
                cmdInsert.Parameters.Clear()
                cmdInsert.CommandText = "Delete from dbo.AllInvoicesDetailsPayment  where  InvoiceCode=@InvoiceCode"
                cmdInsert.Parameters.AddWithValue("@InvoiceCode", InvoiceID)
                Result = cmdInsert.ExecuteNonQuery
                cmdInsert.Parameters.Clear()
                cmdInsert.CommandText = "Update  AllInvoices set UpdatePrice=3 where BranchID=@BranchID and InvoiceCode=@InvoiceCode"
                cmdInsert.Parameters.AddWithValue("@BranchID", BranchID)
                cmdInsert.Parameters.AddWithValue("@InvoiceCode", InvoiceID)
                Result = cmdInsert.ExecuteNonQuery
                cmdInsert.Parameters.Clear()

                cmdInsert.CommandText = "Insert Into AllInvoicesDetailsPayment ([BranchID],[FinancialID],[InvoiceCode] ,[InvoiceID],[NameSales] ,[MobileSales] ,[MobileCustomer],[AccCashID],[AccCheckID] ,[PaymentInv],[RemainInv] ,[AmountCash] ,[AmountVBank],[FrmValue],[CheckNo],[CheckDate],[AddressSales],[AddressCustomer],[CardNoCustomer],[PaymentAmount],[RemainAmount],[ChangeAmount],[AccChangeID],[PointAmount],[ComissCard],[AmountCashNote],[AmountVBankNote],[ChangeAmountNote],[AmountPointNote],[RetunChangeID],[RoundAmount],[BankCardTypeID],[BookingAmount],[BookNoID]) values (@BranchID,@FinancialID,@InvoiceCode,@InvoiceID,@NameSales,@MobileSales,@MobileCustomer,@AccCashID,@AccCheckID,@PaymentInv,@RemainInv ,@AmountCash,@AmountVBank,@FrmValue,@CheckNo,@CheckDate,@AddressSales,@AddressCustomer,@CardNoCustomer,@PaymentAmount,@RemainAmount,@ChangeAmount,@AccChangeID,@PointAmount,@ComissCard,@AmountCashNote,@AmountVBankNote,@ChangeAmountNote,@AmountPointNote,@RetunChangeID,@RoundAmount,@BankCardTypeID,@BookingAmount,@BookNoID)"
                ' Values are assigned below by position, 0 to 33, so the order of these Add calls
                ' must match those indexes.
                cmdInsert.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@NameSales", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@MobileSales", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AccCheckID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@PaymentInv", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@RemainInv", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AmountCash", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AmountVBank", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AddressSales", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@PaymentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@RemainAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@ChangeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AccChangeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@PointAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AmountCashNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AmountVBankNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@ChangeAmountNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@AmountPointNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@RetunChangeID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@RoundAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@BookingAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdInsert.Parameters.Add("@BookNoID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdInsert.Parameters(0).Value = BranchID
                cmdInsert.Parameters(1).Value = FinancialID
                cmdInsert.Parameters(2).Value = InvoiceID
                cmdInsert.Parameters(3).Value = InvoiceNo
                cmdInsert.Parameters(4).Value = NameSale
                cmdInsert.Parameters(5).Value = ""
                cmdInsert.Parameters(6).Value = MobileCust
                ' The cash account ObIn(2) is stored only when the cash amount ObIn(0) is
                ' non-zero, and the bank account ObIn(3) only when the bank amount ObIn(1) is
                ' positive; otherwise 0 is stored.
                If ObIn(0) <> 0 Then
                    cmdInsert.Parameters(7).Value = ObIn(2)
                Else
                    cmdInsert.Parameters(7).Value = 0
                End If
                If ObIn(1) > 0 Then
                    cmdInsert.Parameters(8).Value = ObIn(3)
                Else
                    cmdInsert.Parameters(8).Value = 0
                End If

                ' From ObIn, index 4 fills PaymentInv, 5 RemainInv, 8 PaymentAmount, 9
                ' RemainAmount, 6 ChangeAmount, 7 AccChangeID, 11 PointAmount and 10 ComissCard.
                ' Indexes 12 to 15 fill the notes, and 16 to 20 fill the change-return ID,
                ' rounding, card type, booking amount and booking number.
                cmdInsert.Parameters(9).Value = Val(ObIn(4))
                cmdInsert.Parameters(10).Value = Val(ObIn(5))
                cmdInsert.Parameters(11).Value = Val(ObIn(0))
                cmdInsert.Parameters(12).Value = Val(ObIn(1))
                ' FrmValue is fixed at 1, and the salesman mobile, cheque number, cheque date and
                ' salesman address are stored empty.
                cmdInsert.Parameters(13).Value = 1
                cmdInsert.Parameters(14).Value = ""
                cmdInsert.Parameters(15).Value = ""
                cmdInsert.Parameters(16).Value = ""
                cmdInsert.Parameters(17).Value = AddreCust
                cmdInsert.Parameters(18).Value = CardNoCust
                cmdInsert.Parameters(19).Value = Val(ObIn(8))
                cmdInsert.Parameters(20).Value = Val(ObIn(9))
                cmdInsert.Parameters(21).Value = Val(ObIn(6))
                cmdInsert.Parameters(22).Value = Val(ObIn(7))
                cmdInsert.Parameters(23).Value = Val(ObIn(11))
                cmdInsert.Parameters(24).Value = Val(ObIn(10))

                cmdInsert.Parameters(25).Value = ObIn(12)
                cmdInsert.Parameters(26).Value = ObIn(13)
                cmdInsert.Parameters(27).Value = ObIn(14)
                cmdInsert.Parameters(28).Value = ObIn(15)
                cmdInsert.Parameters(29).Value = ObIn(16)
                cmdInsert.Parameters(30).Value = ObIn(17)

                cmdInsert.Parameters(31).Value = ObIn(18)
                cmdInsert.Parameters(32).Value = Val(ObIn(19))
                cmdInsert.Parameters(33).Value = Val(ObIn(20))

                ' Result holds the rows inserted, and it gates the posting below.
                Result = cmdInsert.ExecuteNonQuery
                Tran.Commit()
                Committed = True

                If Result > 0 Then
                    ' With automatic posting on for document type 9, the invoice is always
                    ' validated for posting. Otherwise it is validated only if a movement entry of
                    ' type 9 already exists for this InvoiceNo, branch and financial period.
                    If Clsmain.GetPostDoc("9") = True Then
                        Clsmain.ValdationPostDoc(9, InvoiceID, Val(NetIn))
                    Else
                        If Not Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", InvoiceNo, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 9).ToString = "" Then
                            Clsmain.ValdationPostDoc(9, InvoiceID, Val(NetIn))
                        End If
                    End If
                    ' Records the edit under InvoiceNo with a fixed description text and the codes
                    ' 16 and 1.
                    Clsmain.SaveAllTransfer("تعديل مدفوعات فاتورة مبيعات", 16, 1, InvoiceNo, BranchID)


                End If
            Catch ex As Exception
                ' Only a failure before the commit undoes the delete, update and insert; a later
                ' failure leaves them saved.
                If Not Committed Then Tran.Rollback()
                MsgBox(ex.Message)
            End Try
            ' Runs after both success and a handled inner error, so the connection is closed
            ' either way.
            cmdInsert.Dispose()
            Mycon.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handling the event suppresses the grid's default data-error dialog, for example on the text
    ''' written into the separator and totals rows.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub TxtFromNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Lets through Enter (13), NUL (0), Backspace (8) and digits; any other typed character is
        ' dropped.
        If Not Asc(e.KeyChar) = 13 And Not Asc(e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True

            End If
        End If
    End Sub

    Private Sub FrmEditPaymentSalesInovice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Runs the first search after Load has set the combo defaults, so locked users and
        ' salesmen are filtered from the start.
        FillGridSearch()
    End Sub
    Private WithEvents SmtpServer As New System.Net.Mail.SmtpClient()
    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData with Frm "26". A returned NOR of "0" means nothing was
    ''' picked, and the current selection is kept. On Error Resume Next ignores any failure in
    ''' setting the value.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSr As New FrmSearchData
                FrmSr.Frm = "26"
                FrmSr.ShowDialog()
                If Not FrmSr.NOR = "0" Then
                    CmbNameSalesman.SelectedValue = FrmSr.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the salesman combo, with Frm "24"; the chosen NOR becomes the user filter.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSr As New FrmSearchData
                FrmSr.Frm = "24"
                FrmSr.ShowDialog()
                If Not FrmSr.NOR = "0" Then
                    CmbUserName.SelectedValue = FrmSr.NOR
                End If
        End Select
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
