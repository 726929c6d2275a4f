''' <summary>
''' Lists sales invoices from the view dbo.ViewAllInvoice for the current branch and financial year,
''' filtered by the user's choices, and hands the loaded rows to report viewers. On load it reads
''' the user's permission string and fills the filter combo boxes, locking some of them to the
''' logged-in user, salesman or cost center. When the form is first shown it sets button permissions
''' and runs a search if allowed. FillGridSearch builds a filter tail and an ordering, fills the
''' shared DataSet Tb, then appends a separator row and a totals row. The print functions pass that
''' same Tb, totals rows included, to the report classes, so a search must run first for a report to
''' hold current data.
''' </summary>
Public Class FrmReportOfSalesInvoices
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Shared result set: cleared and refilled by each search, then read by both print functions
    ''' and by SumTotal.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Recreated on every search with the newly built query text.
    ''' </summary>
    Private Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Written only by GetTypeAddjR.
    ''' </summary>
    Dim adjuR As String = ""
    Private Sub FrmReportOfSalesInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The permission string must be loaded before FillComboBoxes, which reads it to decide
        ' whether the user combo is locked.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' The start date defaults to a stored setting read with key "D".
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbStatus.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0
        ' Index 5 makes FillGridSearch order by DateGr, then TimeIN.
        DUOrder.SelectedIndex = 5
        FillComboBoxes()
    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Any error in the dialog or in the selection assignment is skipped silently.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ShowF As New BasicData.FrmSearchData
                ShowF.Frm = "1"
                ShowF.ShowDialog()
                ' A returned NOR of "0" means nothing was picked, so the current selection is
                ' kept.
                If ShowF.NOR <> "0" Then CmbCostCenter.SelectedValue = ShowF.NOR
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbNameSalesman.SelectedValue = Frm.NOR
        End Select
    End Sub
    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "8"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbCarName.SelectedValue = Frm.NOR
        End Select
    End Sub
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "24"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbUserName.SelectedValue = Frm.NOR
        End Select
    End Sub
    Sub FillComboBoxes()
        ' One DataSet is reused to fill every combo box.
        Dim Ds As DataSet = New DataSet
        Dim Sql As String
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, Ds, Sql, "1")
        ' For every combo, a selected value of 0 is what FillGridSearch reads as "no filter".
        CmbFund.SelectedValue = 0


        Sql = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCusomerBranch, Ds, Sql, "1")
        CmbCusomerBranch.SelectedValue = 0

        Sql = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, Ds, Sql, "1")
        CmbCarName.SelectedValue = 0

        Sql = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, Ds, Sql, "1")
        CmbUserName.SelectedValue = 0
        ' Without the ViewAllInvoiceSales permission the user combo is locked to the logged-in
        ' user, so every search then lists only that user's invoices.
        If ClsPer.HasPermission(PermissionString, PermissionsEnumInterface.ViewAllInvoiceSales) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If

        Sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Ds, Sql, "1")
        CmbNameSalesman.SelectedValue = 0
        ' A nonzero SalesmanPosID locks the salesman filter to that salesman; the cost-center
        ' block below does the same with CostCenterPosID.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, Sql, "1")
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Show also guards F7 and the first search on Shown, and Print guards F4, so these two
        ' lines decide what the keyboard can trigger too.
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, PermissionsEnumInterface.ShowScreen)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, PermissionsEnumInterface.ReportSalesInvoice)
    End Sub
    ''' <summary>
    ''' A value that parses as a date becomes zero-padded year/month/day hour:minute text; anything
    ''' else, such as an unfilled date mask, is returned unchanged.
    ''' </summary>
    Private Function FormatBound(ByVal S As String) As String
        If IsDate(S) Then Return Format(CDate(S), "yyyy/MM/dd HH:mm")
        Return S
    End Function
    ''' <summary>
    ''' Only stores the argument in adjuR.
    ''' </summary>
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim F As New Classes.FrmPleaseWait
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        F.Show()
        Application.DoEvents()
        Try
            Dim Qry As String = ""
            Dim orderby As String = ""
            Dim Prms As New List(Of SqlClient.SqlParameter)

            Dim Fr As String = ""
            Dim TO_DGR As String = ""

            ' Each bound joins the date and time boxes, so the range covers time of day as well as
            ' the day.
            Fr = FormatBound(DTFrom.Text & " " & FromTime.Text)
            TO_DGR = FormatBound(DTTo.Text & " " & ToTime.Text)

            ' Both numbers give a BETWEEN range, only From gives an exact match, and only To adds
            ' no number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Qry = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
                Prms.Add(New SqlClient.SqlParameter("@FromNo", TxtFromNo.Text))
                Prms.Add(New SqlClient.SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                Qry = " And InvoiceID  =CAST(@FromNo AS bigint)"
                Prms.Add(New SqlClient.SqlParameter("@FromNo", TxtFromNo.Text))
            End If
            If Not DTFrom.Text.Trim = "/  /" And Not DTTo.Text.Trim = "/  /" Then
                ' The comparison is on text, so it holds only as far as the stored DateGr and
                ' TimeIN text sort the same way as the formatted bounds.
                Qry = Qry & " And DateGr +' '+ TimeIN  BETWEEN '" & Fr & "' AND '" & TO_DGR & "'"


            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The returned string is placed inside IN (...), so it has to be a comma-separated
                ' list of IDs.
                Dim MA As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Qry = Qry + " And CostCenterID  in (" & MA & ") "
            End If
            ' Always appended, so only rows with FrmValue 9 are ever listed.
            Qry = Qry & "  And FrmValue=9"
            If TxtCustomerName.Text.Trim = "" Then
            Else
                ' The text is passed between wildcards, so LIKE matches any name that holds it.
                Qry = Qry & "  And (PCName like @CustName OR PCNameEng like @CustName)"
                Prms.Add(New SqlClient.SqlParameter("@CustName", "%" & TxtCustomerName.Text & "%"))
            End If
            If CmbCusomerBranch.SelectedValue = 0 Then
            Else
                ' The customer-branch filter is matched against the QutationID column.
                Qry = Qry & "  And QutationID =" & CmbCusomerBranch.SelectedValue & ""
            End If
            If CmbFund.SelectedValue = 0 Then
            Else
                ' A fund matches when it is any of the four account columns of the invoice.
                Qry = Qry & "  And (AccCheckID =" & CmbFund.SelectedValue & " or AccCashID=" & CmbFund.SelectedValue & " or CashierID =" & CmbFund.SelectedValue & " or AccChangeID=" & CmbFund.SelectedValue & ")"
            End If
            If CmbCarName.SelectedValue = 0 Then
            Else
                Qry = Qry & "  And CarID = " & CmbCarName.SelectedValue & ""
            End If
            If CmbUserName.SelectedValue = 0 Then
            Else
                Qry = Qry & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            ' Index 0 adds no filter, 1 keeps PayType 0 and 2 keeps PayType 1, the same mapping
            ' the query uses for the Cash and Credit labels.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Qry = Qry & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Qry = Qry & "  And PayType=1"
            End If

            ' Index 0 leaves the status open; 1 and 2 keep bookmarked or unbookmarked invoices.
            If CmbStatus.SelectedIndex = 0 Then
                Qry = Qry
            ElseIf CmbStatus.SelectedIndex = 1 Then
                Qry = Qry & "  And BookMark='True'"
            ElseIf CmbStatus.SelectedIndex = 2 Then
                Qry = Qry & "  And BookMark='False'"
            End If
            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                Qry = Qry & "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If
            If TxtMobileCustomer.Text.Trim <> "" Then
                Qry = Qry & "  And (MobileCustomer =@Mobile OR Mobile=@Mobile)"
                Prms.Add(New SqlClient.SqlParameter("@Mobile", TxtMobileCustomer.Text))
            End If

            If TxtCardNo.Text.Trim <> "" Then
                Qry = Qry & "  And CardNoCustomer  LIKE @CardNo"
                Prms.Add(New SqlClient.SqlParameter("@CardNo", "%" & TxtCardNo.Text & "%"))
            End If
            If TxtWaybillNo.Text.Trim <> "" Then
                Qry = Qry & "  And WaybillNo  LIKE @WaybillNo"
                Prms.Add(New SqlClient.SqlParameter("@WaybillNo", "%" & TxtWaybillNo.Text & "%"))
            End If


            ' Each ordering is written twice: appended to Qry for the final sort and kept in
            ' orderby for ROW_NUMBER, so the Sr column counts rows in the order they are shown.
            If DUOrder.SelectedIndex = 0 Then
                Qry = Qry + " Order By PrCuID"
                orderby = " Order By PrCuID"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Qry = Qry + " Order By PCName"
                    orderby = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    Qry = Qry + " Order By PCNameEng"
                    orderby = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                Qry = Qry + " ORDER BY NetInv  DESC "
                orderby = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                Qry = Qry + " Order By NetInv ASC"
                orderby = " Order By NetInv ASC"

            ElseIf DUOrder.SelectedIndex = 4 Then
                ' Casting sorts numerically, so invoice 10 comes after 9 rather than after 1.
                Qry = Qry + " Order By Cast(InvoiceID as int)"
                orderby = " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 5 Then
                Qry = Qry + " Order By DateGr,TimeIN"

                orderby = " Order By DateGr,TimeIN"
            ElseIf DUOrder.SelectedIndex = 6 Then
                Qry = Qry + " Order By ProvInvNo"
                orderby = " Order By ProvInvNo"
            ElseIf DUOrder.SelectedIndex = 7 Then
                Qry = Qry + " Order By ProvInvDate"
                orderby = " Order By ProvInvDate"
            End If


            Dim PC As String = ""
            Dim SA As String = ""

            ' The customer and salesman name columns follow the interface language.
            If currentLanguage = "ar-Sa" Then
                PC = "PCName"
                SA = "SalName"
            ElseIf currentLanguage = "en-Us" Then
                PC = "PCNameEng"
                SA = "SalNameEng"
            End If

            ' Branch and financial year are always fixed here, and the filters and ordering in Qry
            ' follow; the Type column turns PayType into the localized Cash or Credit message.
            Ad = New SqlClient.SqlDataAdapter("" & _
                                              "Select  ROW_NUMBER() OVER(" & orderby & ") as Sr," & _
                                              "InvoiceCode,InvNo as InvoiceID,Case When Customer ='' then " & PC & " else " & PC & " + ' | ' + Customer End as PCName," & _
                                              " PayType,Note,Case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type ,Customer," & _
                                              "" & SA & " as SalName,DateGr,TotalInv,DiscountInv,TaxAmount,NetInv,TimeIN from dbo.ViewAllInvoice where BranchID =" & BranchID & " " & _
                                              "And FinancialID= " & FinancialID & " " & _
                                              "" & Qry & " ", sqlconstring)
            ' Only the number, customer name, mobile, card and waybill filters travel as
            ' parameters, all gathered in Prms above.
            Ad.SelectCommand.Parameters.AddRange(Prms.ToArray())

            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first removes the previous search's rows, including its separator and
            ' totals rows, before the new fill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' The grid is already bound, so the rows ADDTotal adds appear at its bottom.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Placed after the Try so the wait form closes even when the search throws. Errors are
        ' shown, and a failed search lists nothing.
        Clsmain.DBOperation()
        F.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' After ADDTotal the last row is the totals row, so this puts the cursor on the
                ' totals; failures are ignored.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums one column of the loaded table and rounds to two places, e.g. NetInv values 10.004 and
    ''' 20.5 give 30.5; any error gives 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Dim x As Object

        Try
            ' On an empty table the sum is DBNull, whose text is empty, and Val of that is 0.
            x = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            x = 0
        End Try

        Return (x)
    End Function
    Private Sub ADDTotal()
        Try
            Dim dr As DataRow
            ' The separator row keeps InvoiceID null, so a double click on it opens nothing.
            dr = Tb.Tables("ViewAllInvoice").NewRow
            dr("InvoiceID") = DBNull.Value
            dr("DateGr") = "========"
            dr("PCName") = "====================="
            dr("Type") = "======="
            dr("Customer") = "=========="
            dr("SalName") = "=========="
            dr("InvoiceID") = DBNull.Value
            Tb.Tables("ViewAllInvoice").Rows.Add(dr)
            dr = Tb.Tables("ViewAllInvoice").NewRow
            ' The sums are computed before this row is added, and the separator's null amounts add
            ' nothing to them.
            dr("PCName") = Clsmain.GetMsg("TotalN")
            dr("TaxAmount") = SumTotal("TaxAmount")
            dr("NetInv") = SumTotal("NetInv")
            dr("DiscountInv") = SumTotal("DiscountInv")
            dr("TotalInv") = SumTotal("TotalInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(dr)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 and F4 act only while their buttons are enabled, so the keys follow the same
        ' permissions as the buttons; Escape always closes.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = (Keys.Escape) Then Me.Close()
    End Function
    ''' <summary>
    ''' Looks for an MDI child whose name matches case-insensitively, shows and raises the first
    ''' match, and reports whether one was found.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        Dim ff As Boolean = False
        For Each f As Form In Me.MdiChildren
            If UCase(f.Name) = UCase(frm) Then
                ff = True
                f.Show()
                f.BringToFront()
                Exit For
            End If
        Next
        Return ff
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim ShowF As FrmSalesInvoices
        Try
            ' The separator and totals rows have null InvoiceID, whose text is empty, so double
            ' clicks on them are ignored.
            If Not DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then
                ShowF = New FrmSalesInvoices

                ' A stored width of "0" keeps the invoice form's own width.
                If Clsmain.GetSizeWForm("Sales") <> "0" Then ShowF.Width = Clsmain.GetSizeWForm("Sales")
                ' The number shown in the grid is mapped through GetInvoiceRef to the reference
                ' the invoice form is opened with.
                ShowF.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                ShowF.MdiParent = Me.MdiParent
                ShowF.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' With this handler attached, grid data errors are swallowed instead of raising the grid's
    ''' default error dialog.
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
    ''' Prints whatever Tb holds from the last search, while the header bounds are re-read from the
    ''' date boxes, so the header can differ from the data if the dates changed since that search.
    ''' </summary>
    Public Function BTNPRINTED()
        Try


            Dim str As String
            Dim Fr As String = ""
            Dim TO_DGR As String = ""

            Fr = FormatBound(DTFrom.Text & " " & FromTime.Text)
            TO_DGR = FormatBound(DTTo.Text & " " & ToTime.Text)
            str = ""
            Dim RptName As String = ""
            Dim HDR As String = ""

            If currentLanguage = "ar-Sa" Then
                ' The report file is picked by language from the application's startup folder.
                RptName = Application.StartupPath & "\ReportOfSalesInvoice.rpt"
                HDR = "كشف فواتير المبيعات من تاريخ : " & Fr & " إلى تاريخ : " & TO_DGR & ""
            ElseIf currentLanguage = "en-Us" Then
                RptName = Application.StartupPath & "\ReportOfSalesInvoiceEng.rpt"
                HDR = "Report Of Sales Invoice From Date : " & Fr & " To Date : " & TO_DGR & ""
            End If
            Dim Rpt As New Reports.ClsReport
            Rpt.SetvaluesForReport(str, Tb, RptName, "ViewAllInvoice")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.GetValue(2, HDR)
            FrmRpt.Show()
        Catch ex As Exception
        End Try

    End Function
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtMobileCustomer.KeyPress
        ' Allows Enter, a null character, Backspace and digits; every other key is blocked in the
        ' three number boxes.
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = Keys.Back OrElse IsNumeric(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub FrmReportOfSalesInvoices_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The buttons are enabled or disabled first, so the first search depends on permission
        ' 244.
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then FillGridSearch()
    End Sub
    Private Sub btnPrintCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCashier.Click
        BTNPRINTEDC()
    End Sub
    ''' <summary>
    ''' Same flow as BTNPRINTED, with a second header line that carries the company and branch
    ''' names.
    ''' </summary>
    Public Function BTNPRINTEDC()
        Try


            Dim str As String
            Dim Fr As String = ""
            Dim TO_DGR As String = ""

            Fr = FormatBound(DTFrom.Text & " " & FromTime.Text)
            TO_DGR = FormatBound(DTTo.Text & " " & ToTime.Text)
            str = ""
            Dim RptName As String = ""
            Dim SalesUnits As String = ""
            Dim HDR As String = ""

            If currentLanguage = "ar-Sa" Then
                RptName = Application.StartupPath & "\SalesInvoicesCashAll.rpt"
                HDR = "كشف فواتير المبيعات من  : " & vbNewLine & Fr & " إلى : " & TO_DGR & ""
                ' The company name and the branch name, looked up by BWCode equal to BranchID, are
                ' joined on two lines.
                SalesUnits = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbNewLine & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)

            ElseIf currentLanguage = "en-Us" Then
                RptName = Application.StartupPath & "\SalesInvoicesCashAllEng.rpt"
                HDR = " Report Of Sales Invoice From : " & vbNewLine & Fr & " To : " & TO_DGR & ""
                SalesUnits = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbNewLine & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", BranchID)

            End If
            Dim Rpt As New Reports.ClsReport
            Rpt.SetvaluesForReport(str, Tb, RptName, "ViewAllInvoice")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.GetValue3(11, SalesUnits, HDR)
            FrmRpt.Show()
        Catch ex As Exception
        End Try

    End Function
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub
    ''' <summary>
    ''' On leaving the box, the customer-branch list is narrowed to branches of customers whose name
    ''' matches the typed text exactly, with quotes doubled; an empty box restores all branches of
    ''' the current branch.
    ''' </summary>
    Private Sub TxtCustomerName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerName.Leave
        Try
            Dim Ds As DataSet = New DataSet
            Dim Sql As String
            If TxtCustomerName.Text.Trim <> "" Then
                Sql = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & " and CustomerID in (Select ProviderCustomerID from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0 and PCName=N'" & Replace(TxtCustomerName.Text, "'", "''") & "')"
                Clsmain.filldataset(CmbCusomerBranch, Ds, Sql, "1")
                ' The selection returns to 0 so the customer-branch filter is off until the user
                ' picks again.
                CmbCusomerBranch.SelectedValue = 0
            Else
                Sql = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & ""
                Clsmain.filldataset(CmbCusomerBranch, Ds, Sql, "1")
                CmbCusomerBranch.SelectedValue = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtCustomerName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerName.Load
    End Sub
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Digits, a dot and Backspace pass; any other key is blocked, and more than one dot is not
        ' stopped.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        ElseIf (Asc(e.KeyChar) = Asc(".")) Or Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCarName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCarName.SelectedIndexChanged

    End Sub

End Class
