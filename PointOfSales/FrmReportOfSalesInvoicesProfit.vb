' Builds a sales-invoice profit report. The filter combos are filled from lookup tables on load.
' FillGridSearch turns the controls into a WHERE and ORDER BY suffix, queries ViewAllInvoice into
' the shared DataSet Tb, and then appends a separator row and a totals row. BTNPRINTED hands that
' same Tb to the report viewer, so a printout shows whatever the last search loaded, totals rows
' included. The Shown event applies permissions before the first search runs, and F7, F4 and
' Escape are shortcuts for show, print and close.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Public Class FrmReportOfSalesInvoicesProfit

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED; its "ViewAllInvoice" table is
    ''' cleared and refilled on every search.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Rebuilt on every search with a new SELECT text and a fresh set of parameters.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportOfSalesInvoicesProfit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' PermissionString must be loaded before FillComboBoxes, because that method checks
        ' AllowViewUsersAllUsers against it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbStatus.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0
        CmbDocType.SelectedIndex = 0
        FillComboBoxes()
        ' Index 5 is the date-and-time ordering in FillGridSearch, so the report opens sorted by
        ' DateGr and TimeIN.
        DUOrder.SelectedIndex = 5

    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData in mode "1", and an NOR other than "0" is taken as the
    ''' chosen id. On Error Resume Next means a value the combo cannot select is silently ignored.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup pattern, using search mode "26" for salesmen; unlike the cost-center
    ''' handler, focus is not put back on the combo.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "26"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = frm.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Handles KeyUp of the car combo and uses search mode "8".
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "8"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCarName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl lookup for the user combo with search mode "24"; a combo disabled by FillComboBoxes
    ''' receives no key events.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "24"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbUserName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Every combo is filled through the same scratch DataSet and then set to 0, which
    ''' FillGridSearch reads as "no filter" for that combo.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Tb_A As New DataSet
        Dim stQr As String
        stQr = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, Tb_A, stQr, "1")
        CmbFund.SelectedValue = 0

        stQr = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCusomerBranch, Tb_A, stQr, "1")
        CmbCusomerBranch.SelectedValue = 0
        ' Cars have no separate English name, so the type and plate text is placed in both display
        ' columns.
        stQr = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, Tb_A, stQr, "1")
        CmbCarName.SelectedValue = 0
        stQr = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, Tb_A, stQr, "1")
        CmbUserName.SelectedValue = 0
        ' Users without the view-all-users permission are locked to their own id, so every search
        ' they run is filtered to their own invoices.
        If ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If
        stQr = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Tb_A, stQr, "1")
        CmbNameSalesman.SelectedValue = 0
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
        stQr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb_A, stQr, "1")
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

    End Sub
    ''' <summary>
    ''' ProcessCmdKey checks these same Enabled flags, so the permissions also gate the F7 and F4
    ''' shortcuts.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 795)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 796)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    ''' <summary>
    ''' TxtWhere collects the filters that follow the fixed BranchID and FinancialID condition and
    ''' ends with the ORDER BY. Strsql holds only the ORDER BY so it can be reused inside
    ''' ROW_NUMBER() OVER, which makes the Sr numbers follow the row order.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Frm As New FrmPleaseWait
        Frm.Show()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Application.DoEvents()
        Try
            Dim TxtWhere As String = ""
            Dim Strsql As String = ""
            Dim StrFrom As String = ""
            Dim StrTo As String = ""
            ' An invalid date or time leaves StrFrom or StrTo empty; a valid one becomes text such
            ' as "yyyy/MM/dd HH:mm" for comparison with the stored text.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then StrFrom = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then StrTo = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            ' Both numbers give a range, From alone gives an exact match, and To alone adds no
            ' filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                TxtWhere = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            Else
                If TxtFromNo.Text <> "" Then
                    TxtWhere = " And InvoiceID  =@FromNo"
                End If
            End If
            ' "/  /" is the text of an empty masked date box, so the date filter applies only when
            ' both boxes are filled. The comparison is on text, so it needs DateGr and TimeIN
            ' stored in the same year-first format.
            If (DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /") Then
                TxtWhere &= " And DateGr +' '+ TimeIN  BETWEEN '" & StrFrom & "' AND '" & StrTo & "'"
            End If
            ' "0" is the "all cost centers" entry set in FillComboBoxes.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                'ID Cost Center Branch
                ' The returned string goes straight inside IN (...), so it must be a
                ' comma-separated list of ids.
                Dim CentercostAccID As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                TxtWhere &= " And CostCenterID  in (" & CentercostAccID & ") "
            End If
            ' Indexes 0, 1 and 2 map to FrmValue 9, 10 and 5; any other index adds no
            ' document-type filter.
            If CmbDocType.SelectedIndex = 0 Then
                TxtWhere &= "  And FrmValue=9"
            ElseIf CmbDocType.SelectedIndex = 1 Then
                TxtWhere &= "  And FrmValue=10"
            ElseIf CmbDocType.SelectedIndex = 2 Then
                TxtWhere &= "  And FrmValue=5"
            End If
            If TxtCustomerName.Text.Trim = "" Then
            Else
                ' The text is passed between wildcards, so LIKE matches any name that holds it.
                TxtWhere &= "  And (PCName like @CustomerName OR PCNameEng like @CustomerName)"
            End If
            ' The selected customer-branch id is compared with the QutationID column.
            If CmbCusomerBranch.SelectedValue = 0 Then
            Else
                TxtWhere &= "  And QutationID =" & CmbCusomerBranch.SelectedValue & ""
            End If
            If CmbFund.SelectedValue = 0 Then
            Else
                ' A fund matches when it appears in any one of the check, cash, cashier or change
                ' account columns.
                TxtWhere &= "  And (AccCheckID =" & CmbFund.SelectedValue & " or AccCashID=" & CmbFund.SelectedValue & " or CashierID =" & CmbFund.SelectedValue & " or AccChangeID=" & CmbFund.SelectedValue & ")"
            End If
            If CmbCarName.SelectedValue = 0 Then
            Else
                TxtWhere &= "  And CarID = " & CmbCarName.SelectedValue & ""
            End If

            If CmbUserName.SelectedValue = 0 Then
            Else
                TxtWhere &= "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            ' Index 0 adds no filter; indexes 1 and 2 select PayType 0 and 1, which the query
            ' labels as Cash and Credit.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                TxtWhere &= "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                TxtWhere &= "  And PayType=1"
            End If
            If CmbStatus.SelectedIndex = 0 Then
                TxtWhere &= ""
            ElseIf CmbStatus.SelectedIndex = 1 Then
                TxtWhere &= "  And BookMark='True'"
            ElseIf CmbStatus.SelectedIndex = 2 Then
                TxtWhere &= "  And BookMark='False'"
            End If
            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                TxtWhere &= "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If
            ' The mobile text matches either the invoice's MobileCustomer or the customer's
            ' Mobile, exactly.
            If TxtMobileCustomer.Text.Trim <> "" Then _
                TxtWhere &= "  And (MobileCustomer =@Mobile OR Mobile=@Mobile)"
            ' Each ordering is appended to TxtWhere so it ends the final query, and is copied to
            ' Strsql for the row numbering. The name ordering depends on currentLanguage.
            If DUOrder.SelectedIndex = 0 Then
                TxtWhere &= " Order By PrCuID"
                Strsql = " Order By PrCuID"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    TxtWhere &= " Order By PCName"
                    Strsql = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    TxtWhere &= " Order By PCNameEng"
                    Strsql = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                TxtWhere &= " ORDER BY NetInv  DESC "
                Strsql = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                TxtWhere &= " Order By NetInv ASC"
                Strsql = " Order By NetInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                TxtWhere &= " Order By Cast(InvoiceID as int)"
                Strsql = " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 5 Then
                TxtWhere &= " Order By DateGr,TimeIN"
                Strsql = " Order By DateGr,TimeIN"
            ElseIf DUOrder.SelectedIndex = 6 Then
                TxtWhere &= " Order By ProvInvNo"
                Strsql = " Order By ProvInvNo"
            ElseIf DUOrder.SelectedIndex = 7 Then
                TxtWhere &= " Order By ProvInvDate"
                Strsql = " Order By ProvInvDate"
            End If
            ' The customer and salesman columns are chosen by interface language, and the query
            ' aliases them to fixed names.
            Dim PCName As String = ""
            Dim PCSalName As String = ""
            If currentLanguage = "ar-Sa" Then
                PCName = "PCName"
                PCSalName = "SalName"
            ElseIf currentLanguage = "en-Us" Then
                PCName = "PCNameEng"
                PCSalName = "SalNameEng"
            End If
            ' TotalInv is NetInv minus tax, and DiscountInv holds cost as CostPrice times
            ' (Quantity + QuantityBouns). When checked, TaxAmount is instead the sum of the
            ' invoice's ExpensesPurchase_Sales rows with TypeFrm=9, and the output NetInv is the
            ' profit. Example: NetInv 115 and tax 15 give TotalInv 100; 3 units plus 1 bonus at
            ' cost 20 give 80; expenses of 5 leave a profit of 15. Unchecked, TaxAmount shows 0
            ' and the profit is 20.
            If ChKStartBalance.Checked = True Then
                Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(" & Strsql & ") as Sr,InvoiceCode,InvNo as InvoiceID,Case When Customer ='' then " & PCName & " else " & PCName & " + ' | ' + Customer End as PCName, PayType,Note,Case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type ,Customer," & PCSalName & " as SalName,DateGr,Round((NetInv-TaxAmount),2) as TotalInv,isnull((Select Sum(CostPrice * (Quantity + QuantityBouns)) from AllInvoicesDetails where InvoiceCode=ViewAllInvoice.InvoiceCode),0) as DiscountInv,Isnull((Select Sum(Amount) as D from ExpensesPurchase_Sales where InvoiceID=ViewAllInvoice.InvoiceCode and BranchID=ViewAllInvoice.BranchID and TypeFrm=9),0) as TaxAmount,(Round((NetInv-TaxAmount),2)-isnull((Select Sum(CostPrice * (Quantity + QuantityBouns)) from AllInvoicesDetails where InvoiceCode=ViewAllInvoice.InvoiceCode),0)-Isnull((Select Sum(Amount) as D from ExpensesPurchase_Sales where InvoiceID=ViewAllInvoice.InvoiceCode and BranchID=ViewAllInvoice.BranchID and TypeFrm=9),0)) as NetInv,TimeIN from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & TxtWhere & " ", SqlConstring)
            Else
                Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(" & Strsql & ") as Sr,InvoiceCode,InvNo as InvoiceID,Case When Customer ='' then " & PCName & " else " & PCName & " + ' | ' + Customer End as PCName, PayType,Note,Case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type ,Customer," & PCSalName & " as SalName,DateGr,Round((NetInv-TaxAmount),2) as TotalInv,isnull((Select Sum(CostPrice * (Quantity + QuantityBouns)) from AllInvoicesDetails where InvoiceCode=ViewAllInvoice.InvoiceCode),0) as DiscountInv,0 as TaxAmount,(Round((NetInv-TaxAmount),2)-isnull((Select Sum(CostPrice * (Quantity + QuantityBouns)) from AllInvoicesDetails where InvoiceCode=ViewAllInvoice.InvoiceCode),0)) as NetInv,TimeIN from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & TxtWhere & " ", SqlConstring)
            End If
            ' All four parameters are always added; any that TxtWhere does not reference are
            ' simply not used by the query.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@CustomerName", "%" & TxtCustomerName.Text & "%")
            Ad.SelectCommand.Parameters.AddWithValue("@Mobile", TxtMobileCustomer.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing removes the previous results, including the separator and totals rows
            ' ADDTotal added last time.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' Totals are added after the fill, so MoveRow then lands on the totals row at the
            ' bottom of the grid.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs even after a failure, because exceptions are caught above. The wait form is
        ' always closed.
        Clsmain.DBOperation()
        Frm.Close()
    End Sub
    ''' <summary>
    ''' Selecting a cell in the last row scrolls the grid to the end; any error, such as a hidden
    ''' InvoiceID column, is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Compute sums column T over every row in the table, and rows where that column is null, such
    ''' as the separator row, add nothing. An empty table gives DBNull, whose text Val reads as 0.
    ''' Example: 15.004 and 4.996 sum to 20, returned as 20.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try

            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Adds a separator row and then a totals row. The separator's InvoiceID ends up as 0 and the
    ''' totals row's InvoiceID stays null, and the double-click handler ignores both. Any failure
    ''' leaves the table without these rows.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim va As DataRow

            va = Tb.Tables("ViewAllInvoice").NewRow()
            va.Item("InvoiceID") = DBNull.Value
            va.Item("DateGr") = "========"
            va.Item("PCName") = "============="
            va.Item("Type") = "======="
            va.Item("Customer") = "=========="
            va.Item("SalName") = "=========="
            va.Item("InvoiceID") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(va)


            va = Tb.Tables("ViewAllInvoice").NewRow()
            va.Item("PCName") = Clsmain.GetMsg("TotalN")
            ' The totals are computed after the separator row is added; its numeric cells are
            ' null, so the sums are unaffected.
            va.Item("TaxAmount") = SumTotal("TaxAmount")
            va.Item("NetInv") = SumTotal("NetInv")
            va.Item("DiscountInv") = SumTotal("DiscountInv")
            va.Item("TotalInv") = SumTotal("TotalInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(va)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 and F4 run only when their buttons are enabled. The function never sets a return value,
    ''' so it returns False and the key continues through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Looks for an open MDI child of this form by name, ignoring case. A match is shown, brought
    ''' to the front and gives True; otherwise the result is False.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        Dim myForm As Form
        For Each myForm In Me.MdiChildren
            If UCase(myForm.Name) = UCase(frm) Then
                NOtOpen = True
                myForm.Show()
                myForm.BringToFront()
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Uses the current row rather than e.RowIndex. A valid invoice opens in a new FrmSalesInvoices
    ''' that shares this form's MDI parent, sized by GetSizeWForm("Sales") when that is not "0".
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' An empty InvoiceID text, as on the totals row, or the separator's 0, opens nothing.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" AndAlso DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "0" Then
                Dim Company As New FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    Company.Width = Clsmain.GetSizeWForm("Sales")
                End If

                ' The InvoiceID shown is the aliased InvNo, which GetInvoiceRef converts before it
                ' is passed to the invoice form.
                Company.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Company.MdiParent = Me.MdiParent
                Company.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog when a cell value
    ''' cannot be displayed.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Rebuilds the date strings the same way as the search, for the title only. The report itself
    ''' is given Tb as it stands, with the language-specific .rpt file from the startup folder. Any
    ''' error is swallowed, so a missing report file shows nothing.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim StrFrom As String = ""
            Dim StrTo As String = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then StrFrom = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then StrTo = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            Dim strFind As String = ""
            Dim strReportPath As String = ""
            Dim Title As String = ""
            ' Arabic picks the Arabic-titled report, and en-Us picks the English report file and
            ' title.
            If currentLanguage = "ar-Sa" Then
                strReportPath = Application.StartupPath & "\ReportOfSalesInvoiceProfit.rpt"
                Title = "كشف أرباح فواتير المبيعات " & CmbDocType.Text &
                        " من تاريخ : " & StrFrom & " إلى تاريخ : " & StrTo & ""
            ElseIf currentLanguage = "en-Us" Then

                strReportPath = Application.StartupPath & "\ReportOfSalesInvoiceProfitEng.rpt"
                Title = "Report Of Sales Invoice Profit  " & CmbDocType.Text &
                        " From Date : " & StrFrom & " To Date : " & StrTo & ""
            End If
            Dim ObjRpt1 As New Reports.ClsReport
            ObjRpt1.SetvaluesForReport(strFind, Tb, strReportPath, "ViewAllInvoice")
            Dim Company As New Reports.FrmMainReport
            Company.GetValue(2, Title)
            Company.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Shared by the mobile and invoice-number boxes. Enter (13), code 0, Backspace (8) and digits
    ''' pass, and any other key is blocked by setting Handled.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMobileCustomer.KeyPress, TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Permissions are applied first, so the first fill runs only when permission 795 allows
    ''' showing.
    ''' </summary>
    Private Sub FrmReportOfSalesInvoicesProfit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then FillGridSearch()
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    ''' <summary>
    ''' A non-empty name limits the branch combo to branches of customers whose PCName equals the
    ''' text exactly, with quotes doubled. The grid filter uses LIKE, so a partial name can match
    ''' invoices while leaving this list empty. Either way the selection is reset to 0, which means
    ''' no branch filter.
    ''' </summary>
    Private Sub TxtCustomerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerName.Leave
        Try

            Dim Tb_A As New DataSet
            Dim stQr As String
            If TxtCustomerName.Text.Trim <> "" Then
                stQr = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & " and CustomerID in (Select ProviderCustomerID from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0 and PCName=N'" & TxtCustomerName.Text.Replace("'", "''") & "')"
                Clsmain.filldataset(CmbCusomerBranch, Tb_A, stQr, "1")
                CmbCusomerBranch.SelectedValue = 0
            Else
                stQr = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
                Clsmain.filldataset(CmbCusomerBranch, Tb_A, stQr, "1")
                CmbCusomerBranch.SelectedValue = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCustomerName_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerName.Load

    End Sub
    ''' <summary>
    ''' Lets ASCII digits (48–57), the period (46) and Backspace (8) through and blocks every other
    ''' key.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
    Private Sub TxtBalance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub CmbCusomerBranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCusomerBranch.SelectedIndexChanged

    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub
End Class
