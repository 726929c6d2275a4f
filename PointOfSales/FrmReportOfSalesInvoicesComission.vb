' Builds a salesman commission report over sales invoices and shows it in a grid. FillGridSearch
' turns the filter controls into one SQL query on ViewAllInvoice, with correlated subqueries for
' on-time and late voucher payments, returns, salesman profit and expenses, and fills the shared
' DataSet Tb. SumAmount then works out each row's remaining balance and commission. Rows are
' pruned by balance type, and a separator row and a totals row are appended before the grid is
' bound. Printing hands the same Tb to the report, so it prints the last search including those
' two extra rows. Load fills the combos before Shown runs the first search, because the search
' reads their values.
Imports Classes
Imports Reports
Imports BasicData
Public Class FrmReportOfSalesInvoicesComission
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared result set used by the search, SumAmount, ADDLine, ADDTotal and printing; it is
    ''' cleared and refilled on every search.
    ''' </summary>
    Dim Tb As New DataSet
    Private Sub FrmReportOfSalesInvoicesComission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the start date is preset from setting "D"; the end date keeps whatever the designer
        ' gave it.
        Me.DTFrom.Text = Clsmain.GetSetting("D")
        Me.CmbTypeInvoice.SelectedIndex = 0
        Me.CmbTypeBalance.SelectedIndex = 0
        FillComboBoxes()
        ' Index 5 makes the search order by DateGr.
        DUOrder.SelectedIndex = 5
        CmbTypeSalesman.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog; a returned NOR of "0" means nothing was picked, and
    ''' with On Error Resume Next a failed assignment is silently ignored.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = 26
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = SearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = 1
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = SearchData.NOR
                End If
                ' Unlike the salesman handler, focus is put back on the combo after the dialog
                ' closes.
                CmbCostCenter.Focus()
        End Select
    End Sub

    Sub FillComboBoxes()
        ' One DataSet is reused for all three lookups.
        Dim Ds As New DataSet
        Dim Sql As String
        Sql = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCusomerBranch, Ds, Sql, "1")
        ' A value of 0 is what FillGridSearch reads as "no branch filter".
        CmbCusomerBranch.SelectedValue = 0

        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, Sql, "1")
        CmbCostCenter.SelectedValue = 0
        ' When a cost center is set for this point of sale, the combo is locked to it, so every
        ' search is limited to that cost center.
        If Not CostCenterPosID = "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        Sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Ds, Sql, "1")
        CmbNameSalesman.SelectedValue = 0
        ' Same locking rule for the salesman: a non-"0" SalesmanPosID fixes the salesman filter.
        If Not SalesmanPosID = "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub

    ''' <summary>
    ''' Adapter and command builder are kept as fields and recreated on every search.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Private Sub FillGridSearch()
        Dim WPL As New FrmPleaseWait
        WPL.Show()
        Application.DoEvents()
        Try

            Dim SqlParams As New Dictionary(Of String, Object)
            Dim DD As String
            DD = ""
            ' With both numbers set, a range is used; with only From, an exact match; a To number
            ' alone adds no filter. For example, From 100 and To 120 gives BETWEEN 100 AND 120.
            If Not TxtFromNo.Text = "" And Not TxtToNo.Text = "" Then
                DD = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
                SqlParams.Add("@FromNo", TxtFromNo.Text)
                SqlParams.Add("@ToNo", TxtToNo.Text)
            ElseIf Not TxtFromNo.Text = "" Then
                DD = " And InvoiceID  =@FromNo"
                SqlParams.Add("@FromNo", Val(TxtFromNo.Text))
            End If

            ' "/  /" is the empty text of the masked date boxes, so both dates must be filled for
            ' any date filter to apply.
            If Not Me.DTFrom.Text.Trim = "/  /" And Not Me.DTTo.Text.Trim = "/  /" Then
                DD = DD & " And DateGr  BETWEEN @DateFrom AND @DateTo"
                SqlParams.Add("@DateFrom", Me.DTFrom.Text)
                SqlParams.Add("@DateTo", Me.DTTo.Text)
            End If

            If Me.TxtCustomerName.Text.Trim = "" Then
            Else
                ' The typed text is matched as a substring of either the Arabic or the English
                ' customer name.
                DD = DD & "  And (PCName like N'%' + @CustomerName + N'%' Or PCNameEng like N'%' + @CustomerName + N'%')"
                SqlParams.Add("@CustomerName", Me.TxtCustomerName.Text)
            End If

            ' 0 means all customer branches; any other value is compared with the QutationID
            ' column.
            If CmbCusomerBranch.SelectedValue = 0 Then
            Else
                DD = DD & "  And QutationID =" & CmbCusomerBranch.SelectedValue & ""
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The list returned for the chosen cost center is inserted into an IN clause, so
                ' it must be a comma-separated list of IDs.
                Dim ListOfCostCenterPOS As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                DD = DD & " And CostCenterID  in (" & ListOfCostCenterPOS & ") "
            End If
            Dim CC1, CC2, CC3, CC4, CC5 As String
            ' CC1 sums receipt vouchers dated on or before the invoice due date and becomes
            ' TotalInv; CC2 sums those dated after it and becomes PaymentAmount.
            CC1 = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and BranchID=ViewAllInvoice.BranchID and FinancialID=ViewAllInvoice.FinancialID and DateGr <=ViewAllInvoice.DueDate),0)"
            CC2 = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and BranchID=ViewAllInvoice.BranchID and FinancialID=ViewAllInvoice.FinancialID and DateGr >ViewAllInvoice.DueDate),0)"
            CC3 = "isnull((Select sum(NetInv-TaxAmount) from AllInvoices where  ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and BranchID=ViewAllInvoice.BranchID and FinancialID=ViewAllInvoice.FinancialID and PayType =0),0)"
            ' CC4 sums the net-of-tax value of return invoices that point back to this invoice.
            ' The query subtracts it, so NetInv is net of tax and returns: 1000 net, 150 tax and
            ' 200 returned gives 650.
            CC4 = "isnull((Select sum(NetInv-TaxAmount) from AllInvoices where  ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and BranchID=ViewAllInvoice.BranchID and FinancialID=ViewAllInvoice.FinancialID),0)"
            ' Salesman profit on the invoice's items; only commission type 1 uses it.
            CC5 = "isnull((Select sum(ProfitSalesman) from ViewProfitItems where  InvoiceID=ViewAllInvoice.InvoiceID and FrmValue=ViewAllInvoice.FrmValue and  BranchID=ViewAllInvoice.BranchID and FinancialID=ViewAllInvoice.FinancialID),0)"
            Dim CC6 As String
            ' Expenses linked to the invoice; set to "0" below unless the expenses box is checked.
            CC6 = "isnull((Select sum(Amount) from View_ExpenssInvoice where   InvoiceID=ViewAllInvoice.InvoiceID and BranchID=ViewAllInvoice.BranchID and FinancialID=ViewAllInvoice.FinancialID and TypeFrm=9),0)"

            ' Index 1 keeps PayType 0, which the query labels Cash, and index 2 keeps PayType 1;
            ' index 0 keeps both.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                DD = DD & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                DD = DD & "  And PayType=1"
            End If

            ' With no salesman chosen, invoices with SalesManCode 0 are still left out.
            If CmbNameSalesman.SelectedValue = 0 Then
                DD = DD & "  And SalesManCode<>0"
            Else
                DD = DD & "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If

            If CmbTypeSalesman.SelectedIndex = "0" Then
            Else
                ' The salesman type is the combo index minus one, so index 2 filters SalType = 1.
                DD = DD & "  And SalType  = " & CmbTypeSalesman.SelectedIndex - 1 & ""
            End If

            ' ORDER BY must be the last clause appended to DD, since DD is placed at the end of
            ' the WHERE clause.
            If DUOrder.SelectedIndex = 0 Then
                DD = DD & " Order By ProvInvNo"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    DD = DD & " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    DD = DD & " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                DD = DD & " ORDER BY DiscountInv DESC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                DD = DD & " Order By DiscountInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                DD = DD & " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 5 Then
                DD = DD & " Order By DateGr"
            End If
            ' Only these two culture strings pick a customer name column for the query.
            Dim iLang As String = ""
            If currentLanguage = "ar-Sa" Then
                iLang = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                iLang = "PCNameEng"
            End If

            Dim CardCommissionColumn As String = ""
            ' When unchecked, expenses count as 0 in every commission formula in SumAmount.
            If Not Me.ChKStartBalance.Checked = True Then
                CC6 = "0"
            End If

            ' When unchecked, card commission is a literal 0 column rather than ComissCard.
            If Not Me.ChCom.Checked = True Then
                CardCommissionColumn = "0"
            Else
                CardCommissionColumn = "ComissCard"
            End If

            ' RemainInv and DiscountInv come back as 0.00 placeholders that SumAmount fills. The
            ' commission settings columns come from the view for each invoice, and the Cash/Credit
            ' labels are read through GetMsg.
            Ad = New SqlClient.SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr," & iLang & " as PCName, Case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End as Type,NetInv-TaxAmount-" & CC4 & " as NetInv," & CC1 & "  as TotalInv," & CC2 & " as PaymentAmount,0.00 as RemainInv,0.00 as DiscountInv,PayType,DueDate," & _
                                              "CommissionType,TargetIncomeRequired,TargetSalesMonthly,CommissionValue,CommissionOthersValue," & CC5 & " as ProfitSales ," & CC6 & " as ExpAmount," & CardCommissionColumn & " as ComissCard from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValue=9" & DD & "  ", SqlConstring)
            ' The parameters collected above are bound only now, because the command text has to
            ' exist first.
            For Each SqlParam As KeyValuePair(Of String, Object) In SqlParams
                Ad.SelectCommand.Parameters.AddWithValue(SqlParam.Key, SqlParam.Value)
            Next
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first stops rows piling up across searches and also removes the previous
            ' separator and totals rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            ' Must run before the balance filter below, which reads the RemainInv values it sets.
            SumAmount()

            Dim iR As Integer
            ' Index 1 keeps rows whose rounded remaining balance is above zero, index 2 keeps rows
            ' where it is zero, and index 3 keeps rows where it is below zero. Delete only marks
            ' rows, so the index loop stays valid; AcceptChanges then removes them.
            If Me.CmbTypeBalance.SelectedIndex = 1 Then
                For iR = 0 To Tb.Tables("ViewAllInvoice").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewAllInvoice").Rows(iR)("RemainInv")), 2) > 0 Then
                    Else
                        Tb.Tables("ViewAllInvoice").Rows(iR).BeginEdit()
                        Tb.Tables("ViewAllInvoice").Rows(iR).Delete()
                    End If
                Next
                Tb.Tables("ViewAllInvoice").AcceptChanges()
            ElseIf Me.CmbTypeBalance.SelectedIndex = 2 Then
                For iR = 0 To Tb.Tables("ViewAllInvoice").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewAllInvoice").Rows(iR)("RemainInv")), 2) = 0 Then
                    Else
                        Tb.Tables("ViewAllInvoice").Rows(iR).BeginEdit()
                        Tb.Tables("ViewAllInvoice").Rows(iR).Delete()
                    End If
                Next
                Tb.Tables("ViewAllInvoice").AcceptChanges()
            ElseIf Me.CmbTypeBalance.SelectedIndex = 3 Then
                For iR = 0 To Tb.Tables("ViewAllInvoice").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewAllInvoice").Rows(iR)("RemainInv")), 2) < 0 Then
                    Else
                        Tb.Tables("ViewAllInvoice").Rows(iR).BeginEdit()
                        Tb.Tables("ViewAllInvoice").Rows(iR).Delete()
                    End If
                Next
                Tb.Tables("ViewAllInvoice").AcceptChanges()
            End If

            Me.DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' The separator is added before the totals, and binding happens first because SUMTotal
            ' reads the grid cells rather than the table.
            ADDLine()
            ADDTotal()

            ' Selects the last row, which is the totals row.
            MoveRow()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' This still runs after an error in the Try above, and the wait form is always closed.
        ' Errors are shown, and the grid may keep the previous result.
        Clsmain.DBOperation()
        WPL.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                ' Any failure here is ignored, since it only affects which row is selected.
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE.Item("InvoiceID", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' RemainInv is NetInv minus on-time payments minus late payments, rounded to 2 places: 650 -
    ''' 400 - 100 = 150.
    ''' </summary>
    Sub SumAmount()
        Dim I As Integer
        For I = 0 To Tb.Tables("ViewAllInvoice").Rows.Count - 1
            Tb.Tables("ViewAllInvoice").Rows(I)("RemainInv") = Math.Round(Val(Tb.Tables("ViewAllInvoice").Rows(I)("NetInv")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("TotalInv")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("PaymentAmount")), 2)

            ' Type 0 on a cash invoice gives (NetInv - ExpAmount - ComissCard) times
            ' CommissionValue percent; 650 net, 50 expenses, 0 card and 5% gives 30. It drops to 0
            ' when a positive TargetIncomeRequired is not reached by this invoice's NetInv.
            If Val(Tb.Tables("ViewAllInvoice").Rows(I)("CommissionType")) = "0" Then
                Dim DiscountInv As String = ""
                Dim DiscountInvOthers As String = ""
                If Tb.Tables("ViewAllInvoice").Rows(I)("PayType") = 0 Then
                    DiscountInv = Math.Round((Val(Tb.Tables("ViewAllInvoice").Rows(I)("NetInv")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("ExpAmount")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("ComissCard"))) * Val(Tb.Tables("ViewAllInvoice").Rows(I)("CommissionValue")) / 100, 2)
                    If Val(Tb.Tables("ViewAllInvoice").Rows(I)("TargetIncomeRequired")) > 0 Then
                        If Val(Tb.Tables("ViewAllInvoice").Rows(I)("NetInv")) < Val(Tb.Tables("ViewAllInvoice").Rows(I)("TargetIncomeRequired")) Then
                            DiscountInv = 0
                        End If
                    End If
                Else
                    ' A credit invoice earns CommissionOthersValue percent of everything
                    ' collected, on time or late: 500 collected at 2% gives 10. That becomes 0
                    ' when a positive collected amount is below TargetSalesMonthly.
                    DiscountInvOthers = Math.Round(CDbl((Val(Tb.Tables("ViewAllInvoice").Rows(I)("TotalInv")) + Val(Tb.Tables("ViewAllInvoice").Rows(I)("PaymentAmount"))) * Val(Tb.Tables("ViewAllInvoice").Rows(I)("CommissionOthersValue")) / 100), 2)
                    If Val(Tb.Tables("ViewAllInvoice").Rows(I)("TotalInv")) + Val(Tb.Tables("ViewAllInvoice").Rows(I)("PaymentAmount")) > 0 Then
                        If Val(Tb.Tables("ViewAllInvoice").Rows(I)("TotalInv")) + Val(Tb.Tables("ViewAllInvoice").Rows(I)("PaymentAmount")) < Val(Tb.Tables("ViewAllInvoice").Rows(I)("TargetSalesMonthly")) Then
                            DiscountInvOthers = 0
                        End If
                    End If
                End If
                ' One of the two strings stays empty, and Val of an empty string is 0, so the
                ' result equals whichever branch ran.
                Tb.Tables("ViewAllInvoice").Rows(I)("DiscountInv") = Math.Round(Val(DiscountInv) + Val(DiscountInvOthers), 2)

            ElseIf Val(Tb.Tables("ViewAllInvoice").Rows(I)("CommissionType")) = "1" Then
                Dim DiscountInv As String = ""
                Tb.Tables("ViewAllInvoice").Rows(I)("DiscountInv") = Math.Round(CDbl((Val(Tb.Tables("ViewAllInvoice").Rows(I)("ProfitSales")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("ExpAmount")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("ComissCard"))) * Val(Tb.Tables("ViewAllInvoice").Rows(I)("CommissionValue")) / 100), 2)
                If Val(Tb.Tables("ViewAllInvoice").Rows(I)("TargetIncomeRequired")) > 0 Then
                    If Val(Tb.Tables("ViewAllInvoice").Rows(I)("NetInv")) < Val(Tb.Tables("ViewAllInvoice").Rows(I)("TargetIncomeRequired")) Then
                        Tb.Tables("ViewAllInvoice").Rows(I)("DiscountInv") = 0
                    End If
                End If

            ElseIf Val(Tb.Tables("ViewAllInvoice").Rows(I)("CommissionType")) = "2" Then
                Dim DiscountInv As String = ""
                If Tb.Tables("ViewAllInvoice").Rows(I)("PayType") = 0 Then
                    DiscountInv = Math.Round((Val(Tb.Tables("ViewAllInvoice").Rows(I)("NetInv")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("ExpAmount")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("ComissCard"))) * Val(Tb.Tables("ViewAllInvoice").Rows(I)("CommissionValue")) / 100, 2)
                Else
                    DiscountInv = Math.Round((Val(Tb.Tables("ViewAllInvoice").Rows(I)("TotalInv")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("ExpAmount")) - Val(Tb.Tables("ViewAllInvoice").Rows(I)("ComissCard"))) * Val(Tb.Tables("ViewAllInvoice").Rows(I)("CommissionOthersValue")) / 100, 2)
                End If

                Tb.Tables("ViewAllInvoice").Rows(I)("DiscountInv") = Math.Round(Val(DiscountInv), 2)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Separator row with a null InvoiceID, so double-click ignores it. Its PCName text is what
    ''' ends the Sr numbering.
    ''' </summary>
    Private Sub ADDLine()
        Try
            Dim newrow As DataRow = Tb.Tables("ViewAllInvoice").NewRow
            newrow("InvoiceID") = DBNull.Value
            newrow("DateGr") = "======"
            newrow("PCName") = "================"
            newrow("Type") = "====="
            newrow("DiscountInv") = 0
            newrow("RemainInv") = 0
            newrow("TotalInv") = 0
            newrow("NetInv") = 0
            newrow("PaymentAmount") = 0

            Tb.Tables("ViewAllInvoice").Rows.Add(newrow)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Renumbers the whole grid on every add, counting data rows from 1 and stopping at the
    ''' separator, so the separator and totals rows get no serial number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            Dim row As DataGridViewRow
            For Each row In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("PCName").Value.ToString <> "================" Then
                        row.Cells("Sr").Value = i
                        i = i + 1
                    Else
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Starts from TN, which callers pass as 0, and adds Val of every non-null cell in column G
    ''' across all grid rows. The separator adds 0, and the totals row is not yet present when this
    ''' is called. The result is rounded to 2 places.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String, ByVal G As String)
        Dim Row As DataGridViewRow
        For Each Row In DGVINVOICE.Rows
            If IsDBNull(Row.Cells("" & G & "").Value) Then
            Else
                TN = Val(Row.Cells("" & G & "").Value) + Val(TN)
            End If
        Next
        Return Math.Round(Val(TN), 2)
    End Function
    Private Sub ADDTotal()
        Try
            Dim newrow As DataRow = Tb.Tables("ViewAllInvoice").NewRow
            ' Totals are taken from the grid, so they cover only the rows that survived the
            ' balance filter.
            newrow("PCName") = Clsmain.GetMsg("TotalN")
            newrow("NetInv") = SUMTotal(0, "NetInv")
            newrow("DiscountInv") = SUMTotal(0, "DiscountInv")
            newrow("TotalInv") = SUMTotal(0, "TotalInv")
            newrow("PaymentAmount") = SUMTotal(0, "PaymentAmount")
            newrow("RemainInv") = SUMTotal(0, "RemainInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(newrow)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints only while their buttons are enabled, and Escape closes the form.
    ''' The function never sets a return value, so it returns False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                Me.BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Looks through this form's MDI children for a name match, ignoring case; if one is found it
    ''' is shown, brought to front, and True is returned.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        Dim f As Form
        NOtOpen = False
        For Each f In Me.MdiChildren
            If UCase(f.Name) = UCase(frm) Then
                NOtOpen = True
                f.Show()
                f.BringToFront()
                Exit Function
            End If
        Next
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Separator and totals rows have no InvoiceID, which converts to an empty string, so
            ' double-clicking them does nothing.
            If Not Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then
                Dim SInvoice_P As New FrmSalesInvoices
                ' A stored width of "0" means the sales form keeps its default width.
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    SInvoice_P.Width = Clsmain.GetSizeWForm("Sales")
                End If
                ' The displayed invoice number is turned into a reference through GetInvoiceRef
                ' before the sales form loads it.
                SInvoice_P.GetTypeAddj(0, Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                SInvoice_P.MdiParent = Me.MdiParent
                SInvoice_P.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event at all stops the grid's default error dialog, for example for text put
    ''' into non-text cells by the separator row.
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
        Me.BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The report gets the whole current Tb, separator and totals rows included. The .rpt file next
    ''' to the executable and the header are chosen by language, and the header carries the date
    ''' range from the two date boxes.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Report As ClsReport
            Dim frm As FrmMainReport

            Dim RptNameFrm As String

            Dim Condition As String = ""

            RptNameFrm = ""

            Dim Header As String = ""

            If currentLanguage = "ar-Sa" Then
                RptNameFrm = Application.StartupPath & "\ReportOfSalesInvoicePaymentComission.rpt"
                Header = "تقرير عمولات فواتير مبيعات وإيرادات المندوبين من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ : " & Me.DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                RptNameFrm = Application.StartupPath & "\ReportOfSalesInvoicePaymentComissionEng.rpt"
                Header = "Report Of Commission Sales Invoices & Salesman Revenue From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""
            End If

            Report = New ClsReport
            Report.SetvaluesForReport(Condition, Tb, RptNameFrm, "ViewAllInvoice")
            frm = New FrmMainReport
            frm.GetValue(2, Header)
            frm.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Shared by both number boxes: only digits, Enter, Backspace and character 0 get through, and
    ''' every other key is swallowed.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Not Asc(e.KeyChar) = Keys.Return AndAlso Not Asc(e.KeyChar) = Keys.None AndAlso Not Asc(e.KeyChar) = Keys.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The first search runs on Shown, after Load has filled and defaulted the combos it reads.
    ''' </summary>
    Private Sub FrmReportOfSalesInvoicesComission_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' On leaving the name box, the branch list is narrowed to branches of customers whose name
    ''' matches exactly, with quotes doubled inside the SQL literal. An empty box restores every
    ''' branch, and either way the selection resets to 0, meaning no branch filter.
    ''' </summary>
    Private Sub TxtCustomerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerName.Leave
        Try
            Dim Ds As New DataSet
            Dim SqlCusomerBranch As String
            If Me.TxtCustomerName.Text.Trim <> "" Then
                SqlCusomerBranch = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & " and CustomerID in (Select ProviderCustomerID from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0 and PCName=N'" & Me.TxtCustomerName.Text.Replace("'", "''") & "')"
                Clsmain.filldataset(CmbCusomerBranch, Ds, SqlCusomerBranch, "1")
                CmbCusomerBranch.SelectedValue = 0
            Else
                SqlCusomerBranch = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
                Clsmain.filldataset(CmbCusomerBranch, Ds, SqlCusomerBranch, "1")
                CmbCusomerBranch.SelectedValue = 0
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub
End Class
