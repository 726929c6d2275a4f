' Builds an on-screen and printable payment report for sales invoices of the current branch and
' financial year. The Load handler fills the filter combo boxes, and the first search runs from
' Shown; later searches come from the Show button or F7. FillGridSearch turns the filters into a
' WHERE fragment that uses correlated subqueries for vouchers and returns, fills the form-level
' dataset and binds it to the grid. It then appends a separator row and a totals row to the same
' table. The Sr numbering, the printed report and double-click navigation all read that shared
' table.
Imports Classes
Imports System.Data.SqlClient
Public Class FrmReportOfSalesInvoicesPayment
    Private Clsmain As New ClsClasses
    Private ClsPer As New ClsPermissions
    ''' <summary>
    ''' Holds the last search result, including the appended separator and totals rows. BTNPRINTED
    ''' prints from it, so a search must have run first for the report to have data.
    ''' </summary>
    Private Tb As New DataSet
    ''' <summary>
    ''' Replaced with a new adapter on every search. The select text is rebuilt each time from the
    ''' current filters.
    ''' </summary>
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder
    Private Sub FrmReportOfSalesInvoicesPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loads the permission string into the shared PermissionString. This must happen before
        ' FillComboBoxes, which checks it to decide whether the user combo is locked.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        DTFrom.Text = Clsmain.GetSetting("D")
        CmbStatus.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0

        ' The index is set to 1 here and back to 0 below, so the first search from Shown runs with
        ' no balance filter.
        CmbTypeBalance.SelectedIndex = 1
        FillComboBoxes()

        ' Index 2 orders the first search by InvoiceID cast to int.
        DUOrder.SelectedIndex = 2
        CmbTypeBalance.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog. The combo changes only when the dialog's NOR is not
    ''' "0", and any error in this handler is skipped over.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    Me.CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Uses the same Ctrl-key search pattern as the salesman combo, here filling the car combo.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "8"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    Me.CmbCarName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "24"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    Me.CmbUserName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl-key search pattern. Unlike the other combos, focus is put back on the cost center
    ''' combo after the dialog closes.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = Frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Every combo is left on value 0, which FillGridSearch reads as "no filter". The combos may
    ''' then be locked to the user's own user, cost center or salesman. Because each one shares the
    ''' local dataset, each fill reuses the same DataSet instance.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Tb As New DataSet
        Dim SQL As String = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, Tb, SQL, "1")
        CmbFund.SelectedValue = 0
        SQL = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCusomerBranch, Tb, SQL, "1")
        CmbCusomerBranch.SelectedValue = 0
        SQL = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, Tb, SQL, "1")
        CmbCarName.SelectedValue = 0
        SQL = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, Tb, SQL, "1")
        CmbUserName.SelectedValue = 0
        ' Without the view-all-users permission, the combo is disabled and pinned to the logged-in
        ' user. This makes every search filter by that UserID.
        If ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb, SQL, "1")
        CmbCostCenter.SelectedValue = 0
        ' A nonzero cost center tied to this point of sale locks the combo to it. The salesman
        ' block below does the same for the salesman.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        SQL = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Tb, SQL, "1")
        CmbNameSalesman.SelectedValue = 0
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub
    ''' <summary>
    ''' The wait dialog is shown and DoEvents lets it paint before the query blocks the UI thread.
    ''' DBOperation and closing the dialog sit after the Try, so they run whether the search
    ''' succeeds or fails.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim DialogPlase As New Classes.FrmPleaseWait
        DialogPlase.Show()
        Application.DoEvents()
        Try
            Dim Condition As String = ""
            ' With both numbers filled, a parameterised range is used; with only From filled, an
            ' exact match on Val of it. With only To filled, no number filter is applied.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Condition = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Condition = " And InvoiceID  =" & Val(TxtFromNo.Text) & ""
            End If

            ' The date filter applies only when neither box is blank, i.e. when neither shows just
            ' its separators after trimming. The date and time are joined as text and compared as
            ' text against the whole-day bounds 00:00 to 23:59.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Condition = Condition & " And DateGr +' '+ TimeIN   BETWEEN @DateFrom + ' 00:00' AND @DateTo + ' 23:59'"
            End If
            ' Restricts rows to invoices with FrmValue 9. Returns are read separately with
            ' FrmValue 10 in the subqueries below.
            Condition = Condition & "  And FrmValue=9"
            If TxtCustomerName.Text.Trim = "" Then
            Else
                Condition = Condition & "  And (PCName like N'%' + @CustomerName + N'%' Or PCNameEng like N'%' + @CustomerName + N'%')"
            End If
            If CmbCusomerBranch.SelectedValue = 0 Then

            Else
                Condition = Condition & "  And QutationID =" & CmbCusomerBranch.SelectedValue & ""
            End If
            If CmbFund.SelectedValue = 0 Then
            Else
                Condition = Condition & "  And (AccCheckID =" & CmbFund.SelectedValue & " or AccCashID=" & CmbFund.SelectedValue & " or CashierID =" & CmbFund.SelectedValue & " or AccChangeID=" & CmbFund.SelectedValue & ")"
            End If
            If CmbCarName.SelectedValue = 0 Then
            Else
                Condition = Condition & "  And CarID = " & CmbCarName.SelectedValue & ""
            End If
            ' The cost center value is compared with the string "0", while the other combos are
            ' compared with the number 0. A selected center expands to the list returned by
            ' LoadTreeCostCenter, which is used inside IN (...).
            If CmbCostCenter.SelectedValue = "0" Then
            Else

                Dim where As String = ""
                Dim CostCenterSons As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, where)
                Condition = Condition & " And CostCenterID  in (" & CostCenterSons & ") "
            End If
            If CmbUserName.SelectedValue = 0 Then
            Else
                Condition = Condition & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            '\\ set GROOUP Voucher detial tyep doc(1) for invoice  of sales (2) for Returned sales
            Dim GCashPer As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID And ViewAllVouchers_VouchersDetails.TypeDoc=1),0)"
            ' All four subqueries are tied to the outer invoice by invoice number, branch and
            ' financial year, and isnull turns a missing sum into 0. GCashInv sums type-1 vouchers
            ' with no TypeDoc check. GCashReturned sums only cash returns (PayType 0), while
            ' GCreditReturned sums every return whatever its pay type.
            Dim GCashInv As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID),0)"
            Dim GCashReturned As String = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID and AllInvoices.PayType =0),0)"
            Dim GCreditReturned As String = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID),0)"

            ' Index 1 keeps cash invoices (PayType 0), index 2 keeps credit invoices (PayType 1),
            ' and index 0 adds no filter.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Condition = Condition & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Condition = Condition & "  And PayType=1"
            End If
            If CmbStatus.SelectedIndex = 0 Then

            ElseIf CmbStatus.SelectedIndex = 1 Then
                Condition = Condition & "  And BookMark='True'"
            ElseIf CmbStatus.SelectedIndex = 2 Then
                Condition = Condition & "  And BookMark='False'"
            End If


            ' Val of a blank or non-numeric box is 0, which means no filter. Example: NetInv 500
            ' minus returns 120 matches a balance entry of 380.
            If Val(TxtBalance.Text) <> 0 Then
                Condition = Condition & "  And NetInv-" & GCreditReturned & " =" & Val(TxtBalance.Text) & ""
            End If
            If CmbNameSalesman.SelectedValue = 0 Then

            Else
                Condition = Condition & "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If
            ' Remaining balance is net after all returns, minus the paid amount (NetInv-RemainInv
            ' for cash invoices, plus GCashInv, minus GCashReturned), minus GCashPer, rounded to 2
            ' places. Index 1 keeps balances >0, index 2 =0, index 3 <0 and index 4 <>0.
            If CmbTypeBalance.SelectedIndex = 1 Then
                Condition = Condition & " and Round(((NetInv-" & GCreditReturned & ")-(Case when PayType =0 then isnull((NetInv-RemainInv),0) else 0 end + " & GCashInv & "-" & GCashReturned & ")-(" & GCashPer & ")),2)>0"

            ElseIf CmbTypeBalance.SelectedIndex = 2 Then
                Condition = Condition & " and Round(((NetInv-" & GCreditReturned & ")-(Case when PayType =0 then isnull((NetInv-RemainInv),0) else 0 end + " & GCashInv & "-" & GCashReturned & ")-(" & GCashPer & ")),2)=0"
            ElseIf CmbTypeBalance.SelectedIndex = 3 Then
                Condition = Condition & " and Round(((NetInv-" & GCreditReturned & ")-(Case when PayType =0 then isnull((NetInv-RemainInv),0) else 0 end + " & GCashInv & "-" & GCashReturned & ")-(" & GCashPer & ")),2)<0"
            ElseIf CmbTypeBalance.SelectedIndex = 4 Then
                Condition = Condition & " and Round(((NetInv-" & GCreditReturned & ")-(Case when PayType =0 then isnull((NetInv-RemainInv),0) else 0 end + " & GCashInv & "-" & GCashReturned & ")-(" & GCashPer & ")),2)<>0"
            End If
            ' The ORDER BY clause is appended to Condition, so it must remain the last piece
            ' added. For ordering by name, the column follows the UI language.
            If DUOrder.SelectedIndex = 0 Then
                Condition = Condition & " Order By ProvInvNo"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Condition = Condition & " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    Condition = Condition & " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                Condition = Condition & " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 3 Then
                Condition = Condition & " Order By DateGr"
            End If
            Dim PCName As String = ""
            If currentLanguage = "ar-Sa" Then
                PCName = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                PCName = "PCNameEng"
            End If

            ' The column aliases must match the grid columns and the names used by ADDLine,
            ' ADDTotal and the report. Example: a credit invoice with NetInv 1000, returns 200 (50
            ' of them cash), GCashInv 300 and GCashPer 100 shows NetInv 800, TotalInv 250,
            ' PaymentAmount 100 and DiscountInv 450.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID," & PCName & " as PCName,DateGr, Case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End as Type,PayType,(NetInv-" & GCreditReturned & ") as NetInv,Case when PayType =0 then isnull((NetInv-RemainInv),0) else 0 end + " & GCashInv & "-" & GCashReturned & " as TotalInv," & GCashPer & " as PaymentAmount,(NetInv-" & GCreditReturned & ")-(Case when PayType =0 then isnull((NetInv-RemainInv),0) else 0 end + " & GCashInv & "-" & GCashReturned & ")-(" & GCashPer & ") as DiscountInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & Condition & "  ", SqlConstring)
            ' All five parameters are always supplied, even when Condition does not reference
            ' them.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@CustomerName", TxtCustomerName.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first drops the previous results, along with the separator and totals rows
            ' the last search added.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' ADDLine must run before ADDTotal so the separator sits between the data and the
            ' totals. The separator's zeros leave the sums unchanged.
            ADDLine()
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Clsmain.DBOperation()
        DialogPlase.Close()
    End Sub
    ''' <summary>
    ''' Numbers the Sr column from 1 down to the separator row and stops there, so the totals row
    ''' gets no number. Errors such as a null PCName are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("PCName").Value.ToString <> "================" Then
                        row.Cells("Sr").Value = i
                        i += 1
                    Else
                        Exit Sub
                    End If

                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Puts the current cell on the last row, which after a search is the totals row, so the grid
    ''' scrolls to the bottom.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' InvoiceID is DBNull, whose ToString is empty, so double-clicking the separator opens
    ''' nothing. The same holds for the totals row, which never sets InvoiceID.
    ''' </summary>
    Private Sub ADDLine()
        Try
            Dim Rowsdetails As DataRow = Tb.Tables("ViewAllInvoice").NewRow

            Rowsdetails("InvoiceID") = DBNull.Value
            Rowsdetails("DateGr") = "========"
            Rowsdetails("PCName") = "================"
            Rowsdetails("Type") = "======="
            Rowsdetails("DiscountInv") = 0
            Rowsdetails("TotalInv") = 0
            Rowsdetails("NetInv") = 0
            Rowsdetails("PaymentAmount") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(Rowsdetails)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' TN is the running total and G is the column name. DBNull cells are skipped and other cells
    ''' go through Val. Example: 10.005 and 5 give 15.005, rounded to 15.0 or 15.01 by Math.Round's
    ''' banker's rounding. The function has no return type, so the result is an Object.
    ''' </summary>
    Function SUMTotal(ByVal TN As String, ByVal G As String)
        For Each row As DataGridViewRow In DGVINVOICE.Rows

            If IsDBNull(row.Cells("" & G & "").Value) = True Then
            Else
                TN = Val(row.Cells("" & G & "").Value) + Val(TN)
            End If

        Next
        Return Math.Round(Val(TN), 2)
    End Function
    ''' <summary>
    ''' Each sum reads the grid before this row is added, so the totals row never counts itself. The
    ''' separator contributes only zeros.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Rowsdetails As DataRow = Tb.Tables("ViewAllInvoice").NewRow
            Rowsdetails("PCName") = Clsmain.GetMsg("TotalN")
            Rowsdetails("NetInv") = SUMTotal(0, "NetInv")
            Rowsdetails("DiscountInv") = SUMTotal(0, "DiscountInv")
            Rowsdetails("TotalInv") = SUMTotal(0, "TotalInv")
            Rowsdetails("PaymentAmount") = SUMTotal(0, "PaymentAmount")
            Tb.Tables("ViewAllInvoice").Rows.Add(Rowsdetails)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The function never assigns a return value, so it returns False. Each key therefore still
    ''' goes on to normal processing after being acted on.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If

        ElseIf keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function
    ''' <summary>
    ''' Looks through this form's MDI children for a name match, ignoring case. If one is found, it
    ''' shows it, brings it to the front and returns True.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each formCh As Form In MdiChildren
            If UCase(formCh.Name) = UCase(frm) Then
                NOtOpen = True
                formCh.Show()
                formCh.BringToFront()
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Rows whose InvoiceID shows as empty, meaning the separator and totals rows, are ignored. A
    ''' real row opens the sales invoice form sized by the stored width, unless that width is "0".
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try

            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim frm As New FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Sales")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Handling the event, even with an empty body, stops the grid from showing its default
    ''' data-error dialog.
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

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The report file and header text follow the UI language, and the header includes the date
    ''' range. The whole dataset is passed, including the separator and totals rows, while
    ''' ReportName stays empty. Errors are ignored and the function always returns Nothing.
    ''' </summary>
    Function BTNPRINTED()
        Try

            Dim ReportName As String = ""
            Dim path As String = ""
            Dim txtHeader As String = ""
            If currentLanguage = "ar-Sa" Then
                path = Application.StartupPath & "\ReportOfSalesInvoicePayment.rpt"
                txtHeader = "كشف دفعات فواتير المبيعات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                path = Application.StartupPath & "\ReportOfSalesInvoicePaymentEng.rpt"
                txtHeader = "Report of Sales Invoice Payments From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim rd As New Reports.ClsReport
            rd.SetvaluesForReport(ReportName, Tb, path, "ViewAllInvoice")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.GetValue(2, txtHeader)
            FrmRpt.Show()
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Allows digits, Enter (13), NUL (0) and Backspace (8) in both invoice-number boxes. Every
    ''' other key is marked handled and dropped.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the first search once the form is visible, using the defaults set in Load.
    ''' </summary>
    Private Sub FrmReportOfSalesInvoicesPayment_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' A typed name narrows the branch combo to branches of customers (FrmValueCust 0) whose PCName
    ''' matches it exactly, with single quotes doubled. A blank name restores every branch, and
    ''' either way the selection resets to 0.
    ''' </summary>
    Private Sub TxtCustomerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerName.Leave
        Try

            Dim TBCost As New DataSet
            If TxtCustomerName.Text.Trim <> "" Then
                Dim SQL As String = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & " and CustomerID in (Select ProviderCustomerID from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0 and PCName=N'" & Replace(TxtCustomerName.Text, "'", "''") & "')"
                Clsmain.filldataset(CmbCusomerBranch, TBCost, SQL, "1")
                CmbCusomerBranch.SelectedValue = 0
            Else
                Dim SQL As String = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
                Clsmain.filldataset(CmbCusomerBranch, TBCost, SQL, "1")
                CmbCusomerBranch.SelectedValue = 0
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStatus.SelectedIndexChanged

    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' Allows digits 48-57, the dot (46) and Backspace (8). Every other key is marked handled and
    ''' dropped.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalance.KeyPress
        Dim Allow As Boolean
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Allow = True
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Allow = True
        End If
        If Allow = True Then
        Else

            e.Handled = True
        End If
    End Sub

    Private Sub TxtBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBalance.TextChanged

    End Sub

    Private Sub CmbCarName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCarName.SelectedIndexChanged

    End Sub
End Class
