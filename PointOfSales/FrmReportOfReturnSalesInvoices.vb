' Lists return sales invoices for the current branch and financial year in a grid, ends the list
' with a separator row and a totals row, and prints the loaded rows through report files. Load
' sets the filter defaults and fills the lookup lists. Shown applies permissions and runs a first
' search when Show is allowed. Show or F7 rebuilds the filter text and reloads. Both print methods
' pass the shared dataset Tb as it stands, so a printout holds the last search, totals rows
' included, and does not query again.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports
Public Class FrmReportOfReturnSalesInvoices
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Holds only the "ViewAllInvoice" table. FillGridSearch clears and refills it, ADDTotal and
    ''' SumTotal work on it, and both print methods hand it to ClsReport.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfReturnSalesInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before FillComboBoxes, which checks PermissionString to decide whether the user
        ' list is locked.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        CmbTypeReturn.SelectedIndex = 0
        CmbTypePay.SelectedIndex = 0
        CmbReplce.SelectedIndex = 0
        ' Index 5 makes FillGridSearch sort by DateGr, TimeIN.
        DUOrder.SelectedIndex = 5
        FillComboBoxes()

    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog; a result of "0" leaves the selection unchanged. On
    ''' Error Resume Next makes any error skip to the next statement, so a value that cannot be
    ''' selected is passed over silently.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmsearch As New FrmSearchData
                frmsearch.Frm = "1"
                frmsearch.ShowDialog()
                If frmsearch.NOR <> "0" Then CmbCostCenter.SelectedValue = frmsearch.NOR
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmsearch As New FrmSearchData
                frmsearch.Frm = "26"
                frmsearch.ShowDialog()
                If frmsearch.NOR <> "0" Then CmbNameSalesman.SelectedValue = frmsearch.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Despite its name, this handles key-ups on CmbCarName and puts the search result there.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmsearch As New FrmSearchData
                frmsearch.Frm = "8"
                frmsearch.ShowDialog()
                If frmsearch.NOR <> "0" Then CmbCarName.SelectedValue = frmsearch.NOR
        End Select
    End Sub
    Private Sub CmbUserName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmsearch As New FrmSearchData
                frmsearch.Frm = "24"
                frmsearch.ShowDialog()
                If frmsearch.NOR <> "0" Then CmbUserName.SelectedValue = frmsearch.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Every list is filled into the same ds and then set to 0, which FillGridSearch reads as "no
    ''' filter". Where a list is locked to a fixed value, the lock comes after the fill so the value
    ''' can be selected.
    ''' </summary>
    Sub FillComboBoxes()

        Dim ds As New DataSet
        Dim sql As String
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, ds, sql, "1")
        CmbFund.SelectedValue = 0
        sql = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCusomerBranch, ds, sql, "1")
        CmbCusomerBranch.SelectedValue = 0
        sql = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, ds, sql, "1")
        CmbCarName.SelectedValue = 0
        sql = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, ds, sql, "1")
        CmbUserName.SelectedValue = 0
        ' Without ViewAllInvoiceSales the user list is fixed to the logged-in user, so every
        ' search adds a UserID filter for that user.
        If ClsPer.HasPermission(PermissionString, PermissionsEnumInterface.ViewAllInvoiceSales) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, ds, sql, "1")
        CmbCostCenter.SelectedValue = 0
        ' A non-"0" CostCenterPosID locks the cost center, and FillGridSearch then always filters
        ' on it and its tree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID

        End If
        sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, sql, "1")
        CmbNameSalesman.SelectedValue = 0
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    ''' <summary>
    ''' Called from Shown. Buttons, F7 and F4 all depend on the Enabled state set here.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, PermissionsEnumInterface.ShowScreen)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, PermissionsEnumInterface.ReportSalesInvoice)
    End Sub
    Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    ''' <summary>
    ''' Sums column T over the loaded rows, passes the text through Val and rounds to 2 places. An
    ''' empty table gives DBNull, whose text is "", so Val returns 0. Any error, such as an unknown
    ''' column, also returns 0. Example: 3.333 + 1.111 gives 4.444, which becomes 4.44.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Dim s As Object
        Try
            s = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            s = 0
        End Try
        Return s
    End Function
    ''' <summary>
    ''' Runs after Fill on the bound table, so both added rows show at the bottom of the grid. Any
    ''' failure is swallowed, and the rows added before it stay.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            ' Separator row: InvoiceID is null, so double-clicking it opens nothing. Its amount
            ' cells stay null.
            Dim row As DataRow = Tb.Tables("ViewAllInvoice").NewRow()
            row("InvoiceID") = DBNull.Value
            row("DateGr") = "========"
            row("PCName") = "=================="
            row("Customer") = "=========="
            row("SalName") = "=========="
            row("ReturnInvoiceID") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(row)

            ' The sums are taken after the separator is added, but its amount cells are null and
            ' Compute's Sum skips them. The totals therefore cover only the fetched invoices.
            row = Tb.Tables("ViewAllInvoice").NewRow()
            row("PCName") = Clsmain.GetMsg("TotalN")
            row("TaxAmount") = SumTotal("TaxAmount")
            row("TotalInv") = SumTotal("TotalInv")
            row("DiscountInv") = SumTotal("DiscountInv")
            row("NetInv") = SumTotal("NetInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(row)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' FromID collects every extra condition and ends with the ORDER BY. FlagID keeps only the
    ''' ORDER BY so ROW_NUMBER can use it, which makes Sr follow the chosen sort.
    ''' </summary>
    Private Sub FillGridSearch()
        ' Show the wait form and let it paint before the query blocks the UI thread.
        Dim frmpl As New FrmPleaseWait
        frmpl.Show()
        Application.DoEvents()

        Try
            Dim FromID As String = ""
            Dim FlagID As String = ""
            Dim sear As String
            Dim sear1 As String
            sear = ""
            sear1 = ""


            ' Both numbers give a range, From alone gives an exact match, and To alone adds no
            ' number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                FromID = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                FromID = " And InvoiceID  =@FromNo"
            End If
            ' "/  /" is the text of an empty date mask, so the date filter needs both dates. Date
            ' and time are joined and compared as "yyyy/MM/dd HH:mm" text against DateGr + ' ' +
            ' TimeIN. The match depends on the stored values using the same text layout.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                sear = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
                sear1 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
                FromID = FromID & " And DateGr +' '+ TimeIN  BETWEEN '" & sear & "' AND '" & sear1 & "'"
            End If
            ' "0" means all cost centers. Otherwise the result of LoadTreeCostCenter goes inside
            ' IN (...), so it must be a comma-separated list of ids.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim HeadList As String
                Dim WhereinHead As String


                HeadList = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")

                WhereinHead = " And CostCenterID  in (" & HeadList & ") "
                FromID = FromID & WhereinHead
            End If
            ' Added on every search, so only rows with FrmValue=10 are listed.
            FromID = FromID & "  And FrmValue=10"
            If TxtCustomerName.Text.Trim = "" Then
            Else
                FromID = FromID & "  And PCName like N'%' + @CustomerName + N'%'"
            End If
            ' In this combo and the next two, index 0 adds no filter, index 1 matches the flag
            ' value 0 and index 2 matches 1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                FromID = FromID & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                FromID = FromID & "  And PayType=1"
            End If
            If CmbTypeReturn.SelectedIndex = 1 Then
                FromID = FromID & "  And UpdatePrice=0"
            ElseIf CmbTypeReturn.SelectedIndex = 2 Then
                FromID = FromID & "  And UpdatePrice=1"
            End If
            If CmbTypePay.SelectedIndex = 1 Then
                FromID = FromID & "  And TypeReturn=0"
            ElseIf CmbTypePay.SelectedIndex = 2 Then
                FromID = FromID & "  And TypeReturn=1"
            End If
            ' CmbReplce can be non-zero only while CmbTypePay is at index 2, so this filter always
            ' goes with TypeReturn=1. Index 1 keeps invoices listed as RetunChangeID in this
            ' branch's payment rows with FrmValue=1. Index 2 keeps the rest.
            If CmbReplce.SelectedIndex = 1 Then
                FromID = FromID & " And InvoiceID In (select RetunChangeID from AllInvoicesDetailsPayment  where BranchID=" & BranchID & " and FrmValue=1)"
            ElseIf CmbReplce.SelectedIndex = 2 Then
                FromID = FromID & " And InvoiceID Not In (select RetunChangeID from AllInvoicesDetailsPayment  where BranchID=" & BranchID & " and FrmValue=1)"
            End If
            If CmbCusomerBranch.SelectedValue = "0" Then
            Else
                FromID = FromID & "  And QutationID =" & CmbCusomerBranch.SelectedValue & ""
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                FromID = FromID & "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbFund.SelectedValue = 0 Then
            Else
                FromID = FromID & "  And  CashierID =" & CmbFund.SelectedValue & ""

            End If

            If CmbCarName.SelectedValue = 0 Then
            Else
                FromID = FromID & "  And CarID = " & CmbCarName.SelectedValue & ""

            End If
            If CmbUserName.SelectedValue = 0 Then
            Else
                FromID = FromID & "  And UserID = " & CmbUserName.SelectedValue & ""

            End If
            ' Must come last, because the ORDER BY text closes the WHERE clause built in FromID.
            If DUOrder.SelectedIndex = 0 Then
                FromID = FromID & " Order By PrCuID"
                FlagID = " Order By PrCuID"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    FromID = FromID & " Order By PCName"
                    FlagID = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    FromID = FromID & " Order By PCNameEng"
                    FlagID = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                FromID = FromID & " ORDER BY NetInv  DESC "
                FlagID = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                FromID = FromID & " Order By NetInv ASC"
                FlagID = " Order By NetInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                FromID = FromID & " Order By Cast(InvoiceID as int)"
                FlagID = " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 5 Then
                FromID = FromID & " Order By DateGr,TimeIN"
                FlagID = " Order By DateGr,TimeIN"
            End If



            ' Chooses the name columns by interface language. The same names are used in the
            ' SELECT below.
            Dim PCName As String = ""
            Dim SalName As String = ""
            If currentLanguage = "ar-Sa" Then
                PCName = "PCName"
                SalName = "SalName"
            ElseIf currentLanguage = "en-Us" Then
                PCName = "PCNameEng"
                SalName = "SalNameEng"
            End If

            ' InvNo and RInvNo are shown under the aliases InvoiceID and ReturnInvoiceID, and
            ' ADDTotal, MoveRow and the double-click handler rely on those aliases. When Customer
            ' is not empty it is added to the name: "A" with Customer "B" shows as "A | B".
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(" & FlagID & ") as Sr ,InvoiceCode,InvNo as InvoiceID,DateGr,Note,PayType,Case When Customer ='' then " & PCName & " else " & PCName & " + ' | ' + Customer End as PCName,Customer," & SalName & " as SalName,RInvNo as ReturnInvoiceID,TotalInv,DiscountInv,TaxAmount,NetInv,TimeIN from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & FromID & " ", SqlConstring)
            ' All three parameters are always added, even when the filter text does not use them.
            ' Unused parameters do no harm.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@CustomerName", TxtCustomerName.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first removes the previous rows, including the old separator and totals, so
            ' they are not counted again.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ADDTotal()
            ' Moves the current cell to the last row, which is the totals row.
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs after both success and failure, and the wait form is always closed.
        Clsmain.DBOperation()
        frmpl.Close()
    End Sub

    Private Sub MoveRow()

        Try

            If DGVINVOICE.Rows.Count > 0 Then
                ' Selects the InvoiceID cell in the last grid row. Errors, such as a hidden
                ' column, are ignored.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The function never assigns a return value, so it returns False and every key still goes on
    ''' to normal handling after F7, F4 or Escape has acted.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean


        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            ' A null InvoiceID gives "", so the separator and totals rows do not open a form.
            If DGVINVOICE.CurrentRow.Cells.Item("InvoiceID").Value.ToString <> "" Then
                Dim Fm As New FrmReturnSalesInvoices

                ' A stored "Sales" width other than "0" sets the width of the opened form.
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    Fm.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                End If
                ' The shown invoice number is converted through GetInvoiceRef before it is passed
                ' to the return form. The form opens as a child of this form's MDI parent.
                Fm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("InvoiceID").Value.ToString))
                Fm.MdiParent = Me.MdiParent
                Fm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog. Bad cell values are
    ''' ignored.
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

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints whatever Tb holds now and does not run the query again. A date or time that does not
    ''' parse leaves its part of the title blank. The report file is chosen by language from the
    ''' startup folder.
    ''' </summary>
    Function BTNPRINTED()
        Try

            Dim FromID As String = ""
            Dim search As String
            Dim search1 As String
            search = ""
            search1 = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then search = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then search1 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            Dim adds As String = ""
            Dim Repath As String = ""
            Dim COmp As String = ""
            If currentLanguage = "ar-Sa" Then
                Repath = Application.StartupPath & "\ReportOfReturnSalesInvoice.rpt"
                COmp = "كشف فواتير مرتجع المبيعات من تاريخ : " & search & " إلى تاريخ : " & search1 & ""
            ElseIf currentLanguage = "en-Us" Then
                Repath = Application.StartupPath & "\ReportOfReturnSalesInvoiceEng.rpt"
                COmp = "Report Of Return Sales Invoices From Date : " & search & " To Date : " & search1 & ""
            End If


            Dim r As New ClsReport
            r.SetvaluesForReport(adds, Tb, Repath, "ViewAllInvoice")


            Dim frm As New FrmMainReport

            frm.GetValue(2, COmp)
            frm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Lets through Enter, the NUL character, Backspace and anything IsNumeric accepts, so the
    ''' invoice number boxes take digits only. For example, "a" is marked Handled and dropped.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Asc(e.KeyChar) <> System.Windows.Forms.Keys.Enter Then
            If Asc(e.KeyChar) <> 0 Then
                If Asc(e.KeyChar) <> System.Windows.Forms.Keys.Back Then
                    If Not IsNumeric(e.KeyChar) Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list loads once when the form first appears, if the user may show it. After that, it
    ''' reloads only through Show or F7.
    ''' </summary>
    Private Sub FrmReportOfReturnSalesInvoices_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Permissions must be set before the check, because BtnShow.Enabled comes from them.
        SetThisFormPermissions()
        If BtnShow.Enabled Then
            FillGridSearch()
        End If
    End Sub

    Private Sub btnPrintCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCashier.Click
        BTNPRINTEDC()
    End Sub
    ''' <summary>
    ''' Same flow as BTNPRINTED but with the cashier report files. The title puts a line break
    ''' before the dates, and Comp1 holds the company name and the branch name for the chosen
    ''' language.
    ''' </summary>
    Function BTNPRINTEDC()
        Try

            Dim FromID As String = ""
            Dim search As String
            Dim search1 As String
            search = ""
            search1 = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then search = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then search1 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            Dim adds As String = ""
            Dim Repath As String = ""
            Dim COmp As String = ""
            Dim Comp1 As String = ""
            If currentLanguage = "ar-Sa" Then
                Repath = Application.StartupPath & "\SalesInvoicesCashAll.rpt"
                COmp = "كشف فواتير مرتجعات المبيعات من  : " & vbNewLine & search & " إلى : " & search1
                Comp1 = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbNewLine & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)

            ElseIf currentLanguage = "en-Us" Then
                Repath = Application.StartupPath & "\SalesInvoicesCashAllEng.rpt"
                COmp = " Report Of Return Sales Invoice From : " & vbNewLine & search & " To : " & search1
                Comp1 = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbNewLine & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", BranchID)

            End If


            Dim r As New ClsReport
            r.SetvaluesForReport(adds, Tb, Repath, "ViewAllInvoice")


            Dim frm As New FrmMainReport


            frm.GetValue3(11, Comp1, COmp)
            frm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' On leaving the customer name box, narrows the customer branch list to customers of this
    ''' branch whose name is exactly the typed text. Apostrophes are doubled so the text stays one
    ''' SQL literal. An empty box restores the full list. In both cases the selection goes back to
    ''' 0, meaning all.
    ''' </summary>
    Private Sub TxtCustomerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerName.Leave
        Try

            Dim ds As New DataSet
            Dim sql As String
            If TxtCustomerName.Text.Trim <> "" Then
                sql = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & " and CustomerID in (Select ProviderCustomerID from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0 and PCName=N'" & TxtCustomerName.Text.Replace("'", "''") & "')"
                Clsmain.filldataset(CmbCusomerBranch, ds, sql, "1")
                CmbCusomerBranch.SelectedValue = 0
            Else
                sql = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
                Clsmain.filldataset(CmbCusomerBranch, ds, sql, "1")
                CmbCusomerBranch.SelectedValue = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Accepts character codes equal to Keys.D0 through Keys.D9, Keys.Delete or Keys.Back. Any
    ''' other key is marked Handled.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Asc(e.KeyChar) >= Keys.D0 And Asc(e.KeyChar) <= Keys.D9) Then
            Exit Sub
        End If
        If (Asc(e.KeyChar) = Keys.Delete Or Asc(e.KeyChar) = Keys.Back) Then
            Exit Sub
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' CmbReplce is usable only when CmbTypePay is at index 2. In every other case it is reset to 0
    ''' so its filter is not applied.
    ''' </summary>
    Private Sub CmbTypePay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypePay.SelectedIndexChanged
        If CmbTypePay.SelectedIndex = 2 Then
            CmbReplce.Enabled = True
        Else
            CmbReplce.Enabled = False
            CmbReplce.SelectedIndex = 0
        End If

    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged

    End Sub
End Class
