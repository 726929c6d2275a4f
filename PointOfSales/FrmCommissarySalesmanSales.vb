' Builds a salesman sales and commission report. ViewProfitItems rows are filtered by date and
' time range, group, company, cost center, item, salesman, warehouse, employee and payment type,
' then loaded into the shared DataSet Tb under the table name "ViewProfitISalesman" and bound to
' the grid. After each load, ADDTotal appends summary rows to that same table. Some figures come
' from totals over the loaded rows and others from separate scalar queries: expenses, card
' commission, payments to the salesman's account and voucher revenues. When a salesman is chosen,
' ADDTotal also adds commission rows computed from that salesman's settings, which are cached in
' Obj. GetSalesmanData must run before GetPaymentSalesman because the payment query reads the
' account held in Obj(5). The report loads on Shown, on the Show button and on F7, and printing
' hands the current contents of Tb to a report file.
Imports System.Data.SqlClient
Public Class FrmCommissarySalesmanSales
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the loaded detail rows plus the summary rows ADDTotal appends; the grid and the print
    ''' routine both read this table directly.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Six slots filled by GetSalesmanData and read by GetPaymentSalesman and ADDTotal: 0 and 1 are
    ''' the sales and revenue targets, 2 the commission type, 3 and 4 the two rates, 5 the account
    ''' id.
    ''' </summary>
    Dim Obj(5) As Object
    ''' <summary>
    ''' Sets defaults: the from-date comes from the stored setting "D", sorting starts at index 1
    ''' (invoice number) and the invoice type starts at index 0 (no pay-type filter); any error here
    ''' is ignored so the combo boxes are still filled.
    ''' </summary>
    Private Sub FrmCommissarySalesmanSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DTFrom.Text = Clsmain.GetSetting("D")
            DUOrder.SelectedIndex = 1
            CmbTypeInvoice.SelectedIndex = 0
        Catch ex As Exception
        End Try

        FillComboBoxes()
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to English when the item-number box gets focus.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Matches the keyboard layout to the current UI language; any other language value leaves the
    ''' layout unchanged.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "4" and copies both the returned number (NOR)
    ''' and name (NAMER) into the two item boxes; On Error Resume Next lets each remaining step run
    ''' even if one fails.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                Me.CmbItemNo.Text = FrmSearch.NOR
                Me.CmbItemName.Text = FrmSearch.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Same search as on the item-number box, so either item box can start the lookup.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                Me.CmbItemNo.Text = FrmSearch.NOR
                Me.CmbItemName.Text = FrmSearch.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl opens the search dialog in mode "1"; the selection changes only when the dialog returns
    ''' something other than "0", so a "0" result keeps the current cost center.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl opens the search dialog in mode "10"; a "0" result keeps the current group.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "10"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbGroups.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl opens the search dialog in mode "13"; a "0" result keeps the current company.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "13"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCompany.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl opens the search dialog in mode "14"; a "0" result keeps the current warehouse.
    ''' </summary>
    Private Sub CmbWarehouse_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "14"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Fills each filter combo through Clsmain.filldataset from a query returning code, Arabic name
    ''' and English name, then selects value 0. Every query builder in this form treats "0" as "no
    ''' filter", so these defaults show the unfiltered report.
    ''' </summary>
    Sub FillComboBoxes()
        Dim dataset As New DataSet
        ' Warehouses are limited to the current branch, as are the salesmen and cost centers
        ' loaded below.
        Dim SqlString As String = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, dataset, SqlString, "1")
        CmbWarehouse.SelectedValue = 0


        ' Connects the item-number and item-name boxes for autocomplete.
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        ' Groups come from MainData with MFrmValue=2; LoadDispaySearchAddItem later expands the
        ' selection with LoadTreeGroup using the same value 2.
        Clsmain.filldataset(CmbGroups, dataset, SqlString, "1")
        CmbGroups.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        ' Companies come from MainData with MFrmValue=6, matching the 6 passed to LoadTreeGroup
        ' for the company filter.
        Clsmain.filldataset(CmbCompany, dataset, SqlString, "1")
        CmbCompany.SelectedValue = 0

        SqlString = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, dataset, SqlString, "1")
        CmbNameSalesman.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, dataset, SqlString, "2")
        CmbCostCenter.SelectedValue = 0
        ' When a point-of-sale cost center is configured, the combo is locked to it, so every
        ' query here filters on that cost center.
        If CostCenterPosID <> "0" Then
            Me.CmbCostCenter.Enabled = False
            Me.CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        SqlString = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(CmbEmpName, dataset, SqlString, "1")
        CmbEmpName.SelectedValue = "0"
        ' Likewise, a configured point-of-sale salesman locks the salesman combo, which also
        ' forces the commission section of ADDTotal to appear.
        If SalesmanPosID <> "0" Then
            Me.CmbNameSalesman.Enabled = False
            Me.CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub

    ''' <summary>
    ''' Selects the whole clicked row; clicking a header gives RowIndex -1, and the resulting
    ''' exception is swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            DGVINVOICE.Rows(e.RowIndex).Selected = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums column F over the loaded rows with DataTable.Compute. T is "Ca" for PayType=0, "Cr" for
    ''' PayType=1 and "Al" for no filter. An empty sum turns into "" and then into 0 through Val,
    ''' and any exception returns 0. For example, Profit rows of 10 (PayType 0) and 4.75 (PayType 1)
    ''' give Ca 10, Cr 4.75 and Al 14.75. An unrecognised T returns an unset value.
    ''' </summary>
    Function SumTotal(ByVal F As String, ByVal T As String)
        Dim DgvResult As Object
        Try
            If T = "Ca" Then
                DgvResult = Math.Round(Val(Tb.Tables("ViewProfitISalesman").Compute("Sum(" & F & ")", "PayType=0").ToString), 2)
            ElseIf T = "Cr" Then
                DgvResult = Math.Round(Val(Tb.Tables("ViewProfitISalesman").Compute("Sum(" & F & ")", "PayType=1").ToString), 2)
            ElseIf T = "Al" Then
                DgvResult = Math.Round(Val(Tb.Tables("ViewProfitISalesman").Compute("Sum(" & F & ")", "").ToString), 2)
            End If
        Catch ex As Exception
            DgvResult = 0
        End Try
        Return DgvResult
    End Function
    ''' <summary>
    ''' Loads the chosen salesman's targets, commission type, rates and account into Obj. All six
    ''' slots are reset to 0 first, so having no salesman selected or no matching row leaves zero
    ''' targets and rates. An exception part-way through keeps whatever values were already read.
    ''' </summary>
    Public Sub GetSalesmanData()
        Try
            Obj(0) = 0 'TargetIncomeRequired
            Obj(1) = 0 'TargetSalesMonthly
            Obj(2) = 0 'CommissionType
            Obj(3) = 0 'CommissionRateSales
            Obj(4) = 0 'CommissionRateRevenue
            Obj(5) = 0 'AccID
            If CmbNameSalesman.SelectedValue <> "0" Then
                Dim cn As New SqlClient.SqlConnection
                cn.ConnectionString = SqlConstring
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = cn
                cn.Open()
                ' Only the first row returned is used.
                cmd.CommandText = "SELECT * FROM SalesManInfo where SalesManCode=" & CmbNameSalesman.SelectedValue & " "
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If DR.Read Then
                    Obj(0) = Val(DR("TargetIncomeRequired").ToString)
                    Obj(1) = Val(DR("TargetSalesMonthly").ToString)
                    Obj(2) = Val(DR("CommissionType").ToString)
                    Obj(3) = Val(DR("CommissionValue").ToString)
                    Obj(4) = Val(DR("CommissionOthersValue").ToString)
                    Obj(5) = DR("AccID").ToString
                End If
                cmd.Dispose()
                DR.Close()
                cn.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the total DebitLocal of posted (Done='True') entries on the salesman's account
    ''' Obj(5) for this branch and financial year between the two date boxes, optionally limited to
    ''' the cost center list. It returns 0 when no salesman is selected or on any error. Only the
    ''' date parts are sent as parameters; the time boxes are not used here.
    ''' </summary>
    Public Function GetPaymentSalesman() As Object
        Dim DgvResult As Object
        Try
            DgvResult = 0
            Dim Str As String = ""
            If CmbNameSalesman.SelectedValue <> "0" Then
                If CmbCostCenter.SelectedValue = "0" Then
                Else
                    ' Clsmain.LoadTreeCostCenter returns a list for the selected cost center that
                    ' is placed directly inside an IN clause.
                    Dim List As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                    Str += " And CostCenterID  in (" & List & ") "
                End If

                Dim cn As New SqlClient.SqlConnection
                cn.ConnectionString = SqlConstring
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = cn
                cn.Open()
                cmd.CommandText = "SELECT isnull(sum(DebitLocal),0) FROM ViewMovementsEntry WHERE AccID ='" & Obj(5) & "'  And BranchID= " & BranchID & " and FinancialID=" & FinancialID & " and DateGrD  BETWEEN @DateFrom AND @DateTo And Done='True' " & Str & ""
                cmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
                cmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
                Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
                If DR.Read Then
                    DgvResult = Math.Round(Val(DR(0).ToString), 2)
                End If
                DR.Close()
                cn.Close()
            End If
        Catch ex As Exception
        End Try
        Return DgvResult
    End Function
    ''' <summary>
    ''' Sums VoucherAmount of vouchers with FrmValueVoucher=1 for this branch and year. It filters
    ''' by the chosen salesman, or by any non-zero salesman code when none is chosen, plus the
    ''' optional cost center list. With Ty "A" the voucher date must fall inside the date range.
    ''' With Ty "D" it must be on or before the due date of its linked credit invoice (PayType=1)
    ''' dated in range. Any other Ty adds no date condition. Errors return 0.
    ''' </summary>
    Public Function GetRevenuesSalesman(ByVal Ty As String) As Object
        Dim DgvResult As Object
        Try
            DgvResult = 0
            Dim Str As String = ""
            If CmbNameSalesman.SelectedValue <> "0" Then
                Str = Str & " And  SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            Else
                Str = Str & " And  SalesManCode<>0"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim List As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Str += " And CostCenterID  in (" & List & ") "
            End If
            If Ty = "A" Then

                Str = Str & " And DateGr BETWEEN @DateFrom AND @DateTo "
            ElseIf Ty = "D" Then


                ' The salesman and cost center conditions already in Str are embedded in this
                ' subquery as well as the outer query. A voucher with no matching credit invoice
                ' compares against NULL and is left out of the total.
                Str = Str & " And DateGr <=(Select DueDate from AllInvoices where FrmValue=9  And FinancialID=" & FinancialID & " And BranchID =" & BranchID & " And DateGr BETWEEN @DateFrom AND @DateTo and PayType=1 and InvoiceID=ViewAllVouchers_VouchersDetails.InvoiceNo " & Str & ")"
            End If
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select isnull(Sum(VoucherAmount),0) from ViewAllVouchers_VouchersDetails where FrmValueVoucher=1  And FinancialID=" & FinancialID & " And BranchID =" & BranchID & "" & Str & ""
            cmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            cmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
            If DR.Read Then
                DgvResult = Math.Round(Val(DR(0).ToString), 2)
            End If
            DR.Close()
            cn.Close()
        Catch ex As Exception
        End Try
        Return DgvResult
    End Function
    ''' <summary>
    ''' Returns the sum of ComissCard from ViewAllInvoice for invoices matching the current filters,
    ''' but only when ChCom is checked; otherwise it returns 0 without querying. A NULL sum becomes
    ''' 0 through Val.
    ''' </summary>
    Public Function GetComiisInvoice() As Object
        Dim DgvResult As Object

        Try
            DgvResult = 0
            If ChCom.Checked = False Then Return DgvResult
            Dim StrrCommiss As String = ""
            Dim DateF As String = ""
            Dim Datet As String = ""
            ' Date and time boxes are combined into "yyyy/MM/dd HH:mm" text. The range test
            ' compares this text against DateGr + ' ' + TimeIN, so both sides must use the same
            ' text layout for BETWEEN to order them correctly.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DateF = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")

            If IsDate(DTTo.Text & " " & ToTime.Text) Then Datet = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            ' The blank date mask "/  /" in either box drops the date filter entirely.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                StrrCommiss += " And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo"
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' Group, item, warehouse and employee filters each keep only invoices that have at
                ' least one matching detail line, via InvoiceCode IN subqueries.
                StrrCommiss += "  And InvoiceCode in (select InvoiceCode from  ViewAllInvoice_InvoiceDetails where MDCodeGroup='" & CmbGroups.SelectedValue & "' and FrmValue=9 and  BranchID=" & BranchID & " and FinancialID=" & FinancialID & ")"
            End If
            If CmbItemNo.Text = "" Then
            Else
                StrrCommiss += "  And InvoiceCode in (select InvoiceCode from  ViewAllInvoice_InvoiceDetails where ItemID=@ItemID and FrmValue=9 and  BranchID=" & BranchID & " and FinancialID=" & FinancialID & ")"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                StrrCommiss += "  And InvoiceCode in (select InvoiceCode from  ViewAllInvoice_InvoiceDetails where WarehouseID=" & CmbWarehouse.SelectedValue & " and FrmValue=9 and  BranchID=" & BranchID & " and FinancialID=" & FinancialID & ")"
            End If
            If CmbEmpName.SelectedValue = "0" Then
            Else
                StrrCommiss += "  And InvoiceCode in (select InvoiceCode from  ViewAllInvoice_InvoiceDetails where EmployeeID=" & CmbEmpName.SelectedValue & " and FrmValue=9 and  BranchID=" & BranchID & " and FinancialID=" & FinancialID & ")"
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                StrrCommiss += "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            ' Invoice-type index 1 keeps PayType=0 and index 2 keeps PayType=1; index 0 applies no
            ' pay-type filter.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                StrrCommiss += "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                StrrCommiss += "  And PayType=1"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim List As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                StrrCommiss += " And CostCenterID  in (" & List & ") "
            End If
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "SELECT Sum(ComissCard) AS C FROM ViewAllInvoice where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 " & StrrCommiss & " "
            ' All three parameters are added every time, whether or not the filters built above
            ' refer to them.
            cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@DateFrom", DateF)
            cmd.Parameters.AddWithValue("@DateTo", Datet)
            Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
            If DR.Read Then
                DgvResult = Math.Round(Val(DR("C").ToString), 2)
            End If
            cmd.Dispose()
            DR.Close()
            cn.Close()
        Catch ex As Exception
        End Try
        Return DgvResult
    End Function
    ''' <summary>
    ''' Returns the sum of Amount from View_ExpenssInvoice with TypeFrm=9, but only when
    ''' ChKStartBalance is checked; otherwise 0. Filters follow GetComiisInvoice, except that the
    ''' cost center is applied before the group filter and the invoice-type index maps to TypeExp
    ''' rather than PayType.
    ''' </summary>
    Public Function GetExpressInvoice() As Object
        Dim DgvResult As Object

        Try
            DgvResult = 0
            If ChKStartBalance.Checked = False Then Return DgvResult
            Dim StrrCommiss As String = ""
            Dim DateF As String = ""
            Dim Datet As String = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DateF = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")

            If IsDate(DTTo.Text & " " & ToTime.Text) Then Datet = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                StrrCommiss += " And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim List As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                StrrCommiss += " And CostCenterID  in (" & List & ") "
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else
                StrrCommiss += "  And InvoiceCode in (select InvoiceCode from  ViewAllInvoice_InvoiceDetails where MDCodeGroup='" & CmbGroups.SelectedValue & "' and FrmValue=9 and  BranchID=" & BranchID & " and FinancialID=" & FinancialID & ")"
            End If
            If CmbItemNo.Text = "" Then
            Else
                StrrCommiss += "  And InvoiceCode in (select InvoiceCode from  ViewAllInvoice_InvoiceDetails where ItemID=@ItemID and FrmValue=9 and  BranchID=" & BranchID & " and FinancialID=" & FinancialID & ")"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                StrrCommiss += "  And InvoiceCode in (select InvoiceCode from  ViewAllInvoice_InvoiceDetails where WarehouseID=" & CmbWarehouse.SelectedValue & " and FrmValue=9 and  BranchID=" & BranchID & " and FinancialID=" & FinancialID & ")"
            End If
            If CmbEmpName.SelectedValue = "0" Then
            Else
                StrrCommiss += "  And InvoiceCode in (select InvoiceCode from  ViewAllInvoice_InvoiceDetails where EmployeeID=" & CmbEmpName.SelectedValue & " and FrmValue=9 and  BranchID=" & BranchID & " and FinancialID=" & FinancialID & ")"
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                StrrCommiss += "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbTypeInvoice.SelectedIndex = 1 Then
                StrrCommiss += "  And TypeExp=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                StrrCommiss += "  And TypeExp=1"
            End If
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "SELECT Sum(Amount) AS E FROM View_ExpenssInvoice where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and TypeFrm=9 " & StrrCommiss & " "
            cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@DateFrom", DateF)
            cmd.Parameters.AddWithValue("@DateTo", Datet)
            Dim DR As SqlClient.SqlDataReader = cmd.ExecuteReader
            If DR.Read Then
                DgvResult = Math.Round(Val(DR("E").ToString), 2)
            End If
            cmd.Dispose()
            DR.Close()
            cn.Close()
        Catch ex As Exception
        End Try
        Return DgvResult
    End Function
    ''' <summary>
    ''' Appends the summary block to the loaded table. It must read every total before it adds any
    ''' rows. The appended rows leave PayType empty and would otherwise be counted by the "Al" sums.
    ''' Order: cash, credit and overall totals; then the scalar queries; then a separator; cash and
    ''' credit rows; revenues; optional expenses and card commission; net totals; and, with a
    ''' salesman chosen, the commission section. Any exception stops appending and is ignored.
    ''' </summary>
    Private Sub ADDTotal()
        Dim CommissInvoice As String
        Dim ExpressInvoice As String
        Dim CostPriceTotalCash As String
        Dim CostPriceTotalCredit As String
        Dim CostPriceTotal As String
        Dim ProfitTotalCash As String
        Dim ProfitTotalCredit As String
        Dim ProfitTotal As String
        Dim DgvNet As String
        Dim DgvNetTotalCash As String
        Dim DgvNetTotalCredit As String
        Dim DgvNetTotal As String
        Dim DgvNetCash As String
        Dim DgvNetCredit As String

        Dim dataRowrr As DataRow
        Dim TotalRate As String
        Dim TotalPay As String
        Dim NetTotalRevenues As String
        Dim NetTotalRevenuesDue As String
        Try
            ' Must run first because GetPaymentSalesman uses Obj(5) and the commission section
            ' reads Obj(0) to Obj(4).
            GetSalesmanData()

            ProfitTotalCash = SumTotal("Profit", "Ca")
            ProfitTotalCredit = SumTotal("Profit", "Cr")
            ProfitTotal = SumTotal("Profit", "Al")

            CostPriceTotalCash = SumTotal("NetCostPriceTotal", "Ca")
            CostPriceTotalCredit = SumTotal("NetCostPriceTotal", "Cr")
            CostPriceTotal = SumTotal("NetCostPriceTotal", "Al")

            DgvNetTotalCash = SumTotal("NetTotal", "Ca")
            DgvNetTotalCredit = SumTotal("NetTotal", "Cr")
            DgvNetTotal = SumTotal("NetTotal", "Al")

            DgvNetCash = SumTotal("NetQuantity", "Ca")
            DgvNetCredit = SumTotal("NetQuantity", "Cr")
            DgvNet = SumTotal("NetQuantity", "Al")

            ExpressInvoice = GetExpressInvoice()
            TotalPay = GetPaymentSalesman()
            CommissInvoice = GetComiisInvoice()

            NetTotalRevenues = GetRevenuesSalesman("A")
            NetTotalRevenuesDue = GetRevenuesSalesman("D")
            ' Starts empty so an unrecognised commission type gives Val("") = 0 in the
            ' remaining-balance row.
            TotalRate = ""

            dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
            dataRowrr("ItemID") = "-"
            dataRowrr("ItemName") = "==========="
            Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

            dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
            dataRowrr("ItemID") = "-"
            dataRowrr("ItemName") = Clsmain.GetMsg("NetSalesCash")
            dataRowrr("Profit") = Val(ProfitTotalCash)
            dataRowrr("NetCostPriceTotal") = Val(CostPriceTotalCash)
            dataRowrr("NetTotal") = Val(DgvNetTotalCash)
            dataRowrr("NetQuantity") = Val(DgvNetCash)
            Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

            dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
            dataRowrr("ItemID") = "-"
            dataRowrr("ItemName") = Clsmain.GetMsg("NetSalesCredit")
            dataRowrr("Profit") = Val(ProfitTotalCredit)
            dataRowrr("NetCostPriceTotal") = Val(CostPriceTotalCredit)
            dataRowrr("NetTotal") = Val(DgvNetTotalCredit)
            dataRowrr("NetQuantity") = Val(DgvNetCredit)
            Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

            dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
            dataRowrr("ItemID") = "-"
            dataRowrr("ItemName") = Clsmain.GetMsg("NetSalesReve")
            dataRowrr("NetTotal") = Val(NetTotalRevenues)
            Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

            If ChKStartBalance.Checked = True Then
                dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                dataRowrr("ItemID") = "-"
                dataRowrr("ItemName") = Clsmain.GetMsg("TotalExpress")
                dataRowrr("NetTotal") = Val(ExpressInvoice)
                Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)
            Else
                ' Zeroing keeps the subtractions below neutral when expenses are not shown.
                ExpressInvoice = 0
            End If

            If ChCom.Checked = True Then
                dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                dataRowrr("ItemID") = "-"
                dataRowrr("ItemName") = Clsmain.GetMsg("TotalCommiss")
                dataRowrr("NetTotal") = Val(CommissInvoice)

                Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)
            Else
                CommissInvoice = 0
            End If

            dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
            dataRowrr("ItemID") = "-"
            dataRowrr("ItemName") = Clsmain.GetMsg("NetSalesInvoice")
            ' Net profit is total profit minus expenses minus card commission. For example, 500 -
            ' 40 - 10 gives 450; net sales are reduced the same way.
            dataRowrr("Profit") = Math.Round(Val(ProfitTotal) - Val(ExpressInvoice) - Val(CommissInvoice), 2)
            dataRowrr("NetCostPriceTotal") = Val(CostPriceTotal)
            dataRowrr("NetTotal") = Math.Round(Val(DgvNetTotal) - Val(ExpressInvoice) - Val(CommissInvoice), 2)

            Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

            ' The commission section appears only when a specific salesman is selected.
            If CmbNameSalesman.SelectedValue <> "0" Then

                dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                dataRowrr("ItemID") = "-"
                dataRowrr("ItemName") = "==========="
                Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

                ' Commission type 0 pays on cash sales and on revenues, each with its own target.
                If Val(Obj(2)) = 0 Then
                    Dim SalesCommission As String = ""
                    Dim RevenueCommission As String = ""

                    dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                    dataRowrr("ItemID") = "-"
                    dataRowrr("ItemName") = Clsmain.GetMsg("RateSalesCash")
                    ' Cash-sales commission = (cash net total - expenses - card commission) x rate
                    ' / 100. For example, (12000 - 500 - 100) x 2 / 100 = 228.
                    SalesCommission = Math.Round((Val(DgvNetTotalCash) - Val(ExpressInvoice) - Val(CommissInvoice)) * Val(Obj(3)) / 100, 2)
                    ' A positive target Obj(0) cancels the sales commission when cash net sales
                    ' before deductions fall short. With a target of 15000, the 228 above becomes
                    ' 0; a target of 0 means no threshold.
                    If Val(Obj(0)) > 0 Then
                        If Val(DgvNetTotalCash) < Val(Obj(0)) Then
                            SalesCommission = 0
                        End If
                    End If
                    dataRowrr("Profit") = Math.Round(Val(SalesCommission), 2)
                    ' The DateGr column is reused to print the rate as text, such as "(2 %)".
                    dataRowrr("DateGr") = "(" & Obj(3) & " %)"
                    Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

                    dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                    dataRowrr("ItemID") = "-"
                    dataRowrr("ItemName") = Clsmain.GetMsg("RateSalesReve")
                    ' Revenue commission = revenues in range x Obj(4) / 100, set to 0 when a
                    ' positive Obj(1) target is not reached by those revenues.
                    RevenueCommission = Math.Round(Val(NetTotalRevenues) * Val(Obj(4)) / 100, 2)
                    If Val(Obj(1)) > 0 Then
                        If Val(NetTotalRevenues) < Val(Obj(1)) Then
                            RevenueCommission = 0
                        End If
                    End If
                    dataRowrr("Profit") = Math.Round(Val(RevenueCommission), 2)
                    dataRowrr("DateGr") = "(" & Obj(4) & " %)"
                    Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

                    dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                    dataRowrr("ItemID") = "-"
                    dataRowrr("ItemName") = Clsmain.GetMsg("RateSales")
                    ' The total commission row is the sum of the two parts, for example 228 + 50 =
                    ' 278.
                    TotalRate = Math.Round(Val(SalesCommission) + Val(RevenueCommission), 2)
                    dataRowrr("Profit") = Math.Round(Val(TotalRate), 2)
                    dataRowrr("DateGr") = "(" & Obj(3) & " %/" & Obj(4) & " %)"
                    Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)
                ElseIf Obj(2) = 1 Then
                    dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                    dataRowrr("ItemID") = "-"
                    dataRowrr("ItemName") = Clsmain.GetMsg("RateSales")
                    TotalRate = Math.Round((Val(ProfitTotal) - Val(ExpressInvoice) - Val(CommissInvoice)) * Val(Obj(3)) / 100, 2)
                    If Val(Obj(0)) > 0 Then
                        If Val(DgvNetTotal) < Val(Obj(0)) Then
                            TotalRate = 0
                        End If
                    End If
                    dataRowrr("Profit") = Math.Round(Val(TotalRate), 2)
                    dataRowrr("DateGr") = "(" & Obj(3) & " %)"
                    Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)
                ElseIf Obj(2) = 2 Then

                    Dim SalesCommission As String = ""
                    Dim RevenueCommission As String = ""
                    dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                    dataRowrr("ItemID") = "-"
                    dataRowrr("ItemName") = Clsmain.GetMsg("RateSalesCash")
                    SalesCommission = Math.Round((Val(DgvNetTotalCash) - Val(ExpressInvoice) - Val(CommissInvoice)) * Val(Obj(3)) / 100, 2)
                    dataRowrr("Profit") = Math.Round(Val(SalesCommission), 2)
                    dataRowrr("DateGr") = "(" & Obj(3) & " %)"
                    Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

                    dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                    dataRowrr("ItemID") = "-"
                    dataRowrr("ItemName") = Clsmain.GetMsg("RateSalesReve")
                    RevenueCommission = Math.Round(Val(NetTotalRevenuesDue) * Val(Obj(4)) / 100, 2)
                    dataRowrr("Profit") = Math.Round(Val(RevenueCommission), 2)
                    dataRowrr("DateGr") = "(" & Obj(4) & " %)"
                    Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

                    dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                    dataRowrr("ItemID") = "-"
                    dataRowrr("ItemName") = Clsmain.GetMsg("RateSales")
                    TotalRate = Math.Round(Val(SalesCommission) + Val(RevenueCommission), 2)
                    dataRowrr("Profit") = Math.Round(Val(TotalRate), 2)
                    dataRowrr("DateGr") = "(" & Obj(3) & " %/" & Obj(4) & " %)"
                    Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

                End If

                dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                dataRowrr("ItemID") = "-"
                dataRowrr("ItemName") = Clsmain.GetMsg("Totalexchange")

                ' The payments row shows the posted debits to the salesman's account from
                ' GetPaymentSalesman.
                dataRowrr("Profit") = Math.Round(Val(TotalPay), 2)

                Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)

                dataRowrr = Tb.Tables("ViewProfitISalesman").NewRow()
                dataRowrr("ItemID") = "-"
                dataRowrr("ItemName") = Clsmain.GetMsg("RemainSales")
                ' The remaining balance is total commission minus payments. For example, 278 - 120
                ' = 158; a negative result means payments exceed the commission earned.
                dataRowrr("Profit") = Math.Round(Val(TotalRate) - Val(TotalPay), 2)

                Tb.Tables("ViewProfitISalesman").Rows.Add(dataRowrr)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handles form-wide shortcuts whichever control has focus: F7 reloads, F4 prints only while
    ''' the print button is enabled, and Escape closes. The key is then passed to the base handler
    ''' as usual.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            LoadDispaySearchAddItem()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Opens the double-clicked invoice: rows with FrmValue 9 open in FrmSalesInvoices and all
    ''' others in FrmReturnSalesInvoices, under the same MDI parent. Summary rows have an empty
    ''' InvoiceID and are skipped.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                If DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 9 Then
                    Dim Frm As New FrmSalesInvoices

                    ' A stored width other than "0" for "Sales" is applied to the opened form.
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then Frm.Width = Clsmain.GetSizeWForm("Sales")

                    ' The grid shows InvNo as InvoiceID; that value is passed through
                    ' Clsmain.GetInvoiceRef before it reaches the invoice form.
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                Else
                    Dim Frm As New FrmReturnSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then Frm.Width = Clsmain.GetSizeWForm("Sales")

                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Colours rows with FrmValue 10 turquoise in the invoice and date cells. The Profit cell turns
    ''' pink when positive and yellow when negative. An exception for a row, such as one from an
    ''' empty cell, is swallowed so painting continues.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            If DGVINVOICE.Rows(e.RowIndex).Cells("FrmValue").Value = 10 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("InvoiceID").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleTurquoise
                DGVINVOICE.Item(DGVINVOICE.Columns("DateGr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleTurquoise
            End If

            If DGVINVOICE.Rows(e.RowIndex).Cells("Profit").Value > 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("Profit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("Profit").Value < 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("Profit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the report. It shows a wait form, builds the WHERE filters and sort order from the
    ''' controls, and refills Tb. It then binds the grid, appends the summary rows and moves to the
    ''' last row. StrAdd carries filters plus the ORDER BY; StrOrder carries only the ORDER BY used
    ''' inside ROW_NUMBER for the Sr column.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        Dim FrmPleaseWait As New Classes.FrmPleaseWait
        FrmPleaseWait.Show()
        ' Lets the wait form paint before the blocking query runs on the UI thread.
        Application.DoEvents()
        Try
            Dim StrAdd As String = ""
            Dim StrOrder As String = ""
            Dim DateFrom As String = ""
            Dim DateTo As String = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DateFrom = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then DateTo = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                StrAdd += " And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo"
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' Group and company selections are expanded through LoadTreeGroup, with the same
                ' MFrmValue codes used to fill those combos, into IN lists on MDCodeGroup and
                ' MDCodeGroup1.
                Dim List As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                StrAdd = StrAdd & " And MDCodeGroup  in (" & List & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim List As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                StrAdd = StrAdd & " And MDCodeGroup1  in (" & List & ") "
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim List As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                StrAdd += " And CostCenterID  in (" & List & ") "
            End If
            ' The item number must match exactly, while the item name matches as a substring of
            ' either the Arabic or English name.
            If CmbItemNo.Text.Trim <> "" Then
                StrAdd = StrAdd & " And ItemID = @ItemID "
            End If
            If CmbItemName.Text.Trim <> "" Then
                StrAdd = StrAdd & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                StrAdd = StrAdd & "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                StrAdd = StrAdd & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbEmpName.SelectedValue = "0" Then
            Else
                StrAdd = StrAdd & "  And EmployeeID= " & CmbEmpName.SelectedValue & ""
            End If
            If CmbTypeInvoice.SelectedIndex = 1 Then
                StrAdd += "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                StrAdd += "  And PayType=1"
            End If
            ' Only rows with FrmValue 9 or 10 are loaded; CellFormatting and the double-click
            ' handler tell these two apart.
            StrAdd += "  And FrmValue in (9,10)"
            If DUOrder.SelectedIndex = 0 Then
                If currentLanguage = "ar-Sa" Then
                    StrAdd += " Order By PCName"
                    StrOrder += " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    StrAdd += " Order By PCNameEng"
                    StrOrder += " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 1 Then
                ' For invoice-number order the outer query sorts on a cast to int while the Sr
                ' numbering sorts on InvoiceID as stored.
                StrAdd += " Order By Cast(InvoiceID as int)"
                StrOrder += " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 2 Then
                StrAdd += " Order By DateGr"
                StrOrder += " Order By DateGr"
            ElseIf DUOrder.SelectedIndex = 3 Then
                StrAdd += " Order By NetTotal  DESC"
                StrOrder += " Order By NetTotal  DESC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                StrAdd += " ORDER BY NetTotal ASC "
                StrOrder += " Order By NetTotal ASC"
            ElseIf DUOrder.SelectedIndex = 5 Then
                StrAdd += " Order By NetCostPriceTotal  DESC"
                StrOrder += " Order By NetCostPriceTotal  DESC"
            ElseIf DUOrder.SelectedIndex = 6 Then
                StrAdd += " Order By NetCostPriceTotal  ASC"
                StrOrder += " Order By NetCostPriceTotal  ASC"
            ElseIf DUOrder.SelectedIndex = 7 Then
                StrAdd += " ORDER BY Profit DESC "
                StrOrder += " Order By Profit DESC"
            ElseIf DUOrder.SelectedIndex = 8 Then
                StrAdd += " Order By Profit  ASC"
                StrOrder += " Order By Profit  ASC"
            ElseIf DUOrder.SelectedIndex = 9 Then
                StrAdd += " Order By NetQuantity  DESC"
                StrOrder += " Order By NetQuantity  DESC"
            ElseIf DUOrder.SelectedIndex = 10 Then
                StrAdd += " Order By NetQuantity  ASC"
                StrOrder += " Order By NetQuantity  ASC"

            End If
            Dim ItemN As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemN = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemN = "ItemNameEng"
            End If
            ' The columns are aliased to the names used by SumTotal, ADDTotal, the grid handlers
            ' and the report. Profit comes from ProfitSalesman, NetCostPriceTotal from
            ' NetOtherPriceTotal, and NetQuantity is multiplied by QuantityFull.
            Ad = New SqlClient.SqlDataAdapter("SELECT ROW_NUMBER() OVER(" & StrOrder & ") as Sr,FrmValue,ItemID," & ItemN & " as ItemName,InvNo as InvoiceID,DateGr,NetQuantity*QuantityFull as NetQuantity,NetTotal,NetOtherPriceTotal as NetCostPriceTotal, ProfitSalesman as Profit ,PayType FROM ViewProfitItems where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & StrAdd & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DateFrom)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DateTo)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing removes the previous detail and summary rows while keeping the table, so a
            ' reload never stacks old totals.
            Tb.Clear()
            Ad.Fill(Tb, "ViewProfitISalesman")
            DGVINVOICE.DataSource = Tb.Tables("ViewProfitISalesman")
            ' ADDTotal runs after binding, and its rows appear in the grid because they go into
            ' the bound table.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            ' Unlike the helper methods, a load failure here is reported to the user.
            MsgBox(ex.Message)
        End Try
        ' Runs after the load whether it succeeded or failed, before the wait form closes.
        Clsmain.DBOperation()
        FrmPleaseWait.Close()
    End Sub
    ''' <summary>
    ''' Makes the last row current so the grid scrolls to the summary block; an empty grid is left
    ''' alone.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints whatever Tb currently holds, summary rows included, using ProfitSalesman.rpt or
    ''' ProfitSalesmanEng.rpt from the startup folder according to language. The title embeds the
    ''' date boxes' raw text. The salesman's display name and the branch name from
    ''' BranchsAndWarehouse are passed to FrmMainReport through GetValue5. Errors are ignored.
    ''' </summary>
    Public Function BTNPRINTED() As Object
        Try
            Dim StrReport As String = ""
            Dim StTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                StrReport = Application.StartupPath & "\ProfitSalesman.rpt"
                ' Arabic report title, the counterpart of the English title below, with the from
                ' and to date text inserted.
                StTitle = " تقرير حركة مبيعات وعمولة مندوب  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                StrReport = Application.StartupPath & "\ProfitSalesmanEng.rpt"
                StTitle = " Report Of Movement Sales & Commission Salesman From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Cr As New Reports.ClsReport
            Cr.SetvaluesForReport("", Tb, StrReport, "ViewProfitISalesman")
            Dim FrmRpt As New Reports.FrmMainReport
            If currentLanguage = "ar-Sa" Then
                FrmRpt.GetValue5(9, StTitle, CmbNameSalesman.Text, Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWType", "0", "BWCode", BranchID), "")
            ElseIf currentLanguage = "en-Us" Then
                FrmRpt.GetValue5(9, StTitle, CmbNameSalesman.Text, Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWType", "0", "BWCode", BranchID), "")
            End If
            FrmRpt.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Loads the report automatically once the form is visible, using the defaults set in Load and
    ''' FillComboBoxes.
    ''' </summary>
    Private Sub FrmCommissarySalesmanSales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        LoadDispaySearchAddItem()
    End Sub

    ''' <summary>
    ''' On leaving the item-number box, looks up the item's name in Items in the current language.
    ''' GetEnter4 takes the table, the column to return, the key column and the key value.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        If currentLanguage = "ar-Sa" Then
            Me.CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", Me.CmbItemNo.Text)
        ElseIf currentLanguage = "en-Us" Then
            Me.CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", Me.CmbItemNo.Text)
        End If
    End Sub

    ''' <summary>
    ''' The reverse lookup finds the item number by exact name in the current language.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        If currentLanguage = "ar-Sa" Then
            Me.CmbItemNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemName", Me.CmbItemName.Text)
        ElseIf currentLanguage = "en-Us" Then
            Me.CmbItemNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", Me.CmbItemName.Text)
        End If
    End Sub

    Private Sub CmbItemName_TextChanged(sender As Object, e As EventArgs) Handles CmbItemName.TextChanged
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
