' Produces a searchable, printable list of invoice rows from ViewAllInvoice that have FrmValue 30
' in the current branch and financial year. Load sets default filters and dates, Shown applies
' button permissions and runs the first search, and BtnShow or F7 runs FillGridSearch again.
' FillGridSearch builds a WHERE and ORDER BY clause from the filter controls, fills the shared
' dataset Tb and binds it to the grid, then appends a separator row and a totals row. Printing
' hands that same Tb, totals rows included, to the report form, and double-clicking a row opens
' FrmInvoiceJobOrder for it.
Imports System.Data
Imports System.Data.SqlClient
Imports Classes
Imports BasicData

Public Class FrmReportOfBookingCustomer
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Holds one table, "ViewAllInvoice", which is refilled on each search and read by SumTotal,
    ''' ADDTotal and BTNPRINTED.
    ''' </summary>
    Dim Tb As New Data.DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportOfBookingCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PermissionString must be loaded here, before FillComboBoxes checks the RUser right and
        ' before Shown checks the show and print rights.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        CmbTypeInvoice.SelectedIndex = 0
        ' Status index 1 is the only one that leaves CmbBookingType enabled, because its
        ' SelectedIndexChanged handler disables the type filter for every other status.
        CmbStatsBooking.SelectedIndex = 1
        CmbBookingType.SelectedIndex = 0
        Me.FillComboBoxes()
        ' Index 5 sorts by DateGr then TimeIN.
        DUOrder.SelectedIndex = 5
     
        Try
            ' Any failure in these lookups is ignored, so the form still opens with whatever the
            ' date boxes already hold.
            DTFrom.Text = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
            DTFromEnd.Text = DTFrom.Text
            Dim Y As String = Clsmain.GetEnter2("SettingSystem", "BookingDay")
            ' The delivery upper bound is today plus the numeric setting: a value of 7 gives seven
            ' days after today, and a non-numeric value gives 0 through Val, so the bound is
            ' today.
            DTToEnd.Text = Format(DateAdd("d", Val(Y), Format(Now(), "yyyy/MM/dd")), "yyyy/MM/dd")
        Catch ex As Exception

        End Try

    End Sub
    Public Sub FillComboBoxes()
        Dim DSCMB As New DataSet
        Dim strCMB As String = "SELECT UserID,UserName,UserName FROM UsersData "

        ' A SelectedValue of 0 is the "any user" choice, because FillGridSearch adds no user
        ' filter when it sees 0.
        Clsmain.filldataset(Me.CmbUserName, DSCMB, strCMB, "1")
        CmbUserName.SelectedValue = 0
        ' Without the RUser right, the combo is locked to the logged-in user, so every search is
        ' limited to that user's rows.
        If ClsPer.HasPermission(PermissionString, FrmPermission.RUser) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)

        End If
    End Sub
    Private Sub SetThisFormPermissions()
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, FrmPermission.RShow)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, FrmPermission.RPrint)

    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim ddd As New FrmPleaseWait
        ddd.Show()
        Application.DoEvents()
        Try
            Dim StrName As String, StrSearch As String = "", StrReportOrder As String = ""
            Dim Params As New List(Of SqlParameter)
            ' Both numbers give a BETWEEN range, and a From number alone gives an exact match. A
            ' To number alone is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                StrSearch = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                Params.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                StrSearch = "And InvoiceID  =@FromNo"
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
            End If
            ' "/  /" is what an empty masked date box shows, so each date range applies only when
            ' both of its ends are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                StrSearch = StrSearch & " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If
            If DTFromEnd.Text.Trim <> "/  /" And DTToEnd.Text.Trim <> "/  /" Then
                StrSearch = StrSearch & " And DateDelivery  BETWEEN @DeliveryFrom AND @DeliveryTo"
                Params.Add(New SqlParameter("@DeliveryFrom", DTFromEnd.Text))
                Params.Add(New SqlParameter("@DeliveryTo", DTToEnd.Text))
            End If
            StrSearch = StrSearch & "  And FrmValue=30"
            If TxtCustomerName.Text.Trim = "" Then
            Else
                StrSearch = StrSearch & "  And (PCName like @CustomerName OR PCNameEng like @CustomerName)"
                ' The wildcards are put into the parameter value, so the name matches anywhere
                ' inside either the Arabic or the English name column.
                Params.Add(New SqlParameter("@CustomerName", "%" & TxtCustomerName.Text & "%"))
            End If
            ' 0 means no user filter (see FillComboBoxes).
            If CmbUserName.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            If TxtMobileCustomer.Text.Trim <> "" Then
                StrSearch = StrSearch & "  And (MobileCustomer =@Mobile OR Mobile=@Mobile)"
                Params.Add(New SqlParameter("@Mobile", TxtMobileCustomer.Text))
            End If


            ' Index 0 leaves the pay type unfiltered.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                StrSearch = StrSearch & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                StrSearch = StrSearch & "  And PayType=1"
            End If
            ' Index 1 keeps an invoice while its own detail total, sum of
            ' (Quantity-OtherPrice)*QuantityFull, exceeds the Quantity*QuantityFull total of
            ' FrmValue 9 details whose BookingID points to it. For example, 8 against 5 keeps it,
            ' and once the second total reaches 8 it moves to index 2. Indexes 1 and 2 exclude
            ' invoices named as ReturnInvoiceID by a FrmValue 31 row, and index 3 keeps only
            ' those.
            If CmbStatsBooking.SelectedIndex = 1 Then
                StrSearch = StrSearch & "  And (isnull((Select Sum((Quantity-OtherPrice)*(QuantityFull)) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=30 and InvoiceID=ViewAllInvoice.InvoiceID),0)>isnull((Select Sum(Quantity*QuantityFull) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and BookingID=ViewAllInvoice.InvoiceID),0))"
                StrSearch = StrSearch & "  And InvoiceID  not in  (select ReturnInvoiceID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " and FrmValue=31) "
            ElseIf CmbStatsBooking.SelectedIndex = 2 Then
                StrSearch = StrSearch & "  And (isnull((Select Sum((Quantity-OtherPrice)*(QuantityFull)) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=30 and InvoiceID=ViewAllInvoice.InvoiceID),0)<=isnull((Select Sum(Quantity*QuantityFull) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and BookingID=ViewAllInvoice.InvoiceID),0))"
                StrSearch = StrSearch & "  And InvoiceID  not in  (select ReturnInvoiceID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " and FrmValue=31) "
            ElseIf CmbStatsBooking.SelectedIndex = 3 Then
                StrSearch = StrSearch & "  And InvoiceID  in (select ReturnInvoiceID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " and FrmValue=31) "

            End If
            ' Indexes 1 to 5 match the invoice against AllInvoices rows whose BookingID is this
            ' invoice: indexes 1 to 3 use FrmValue 23 (and 24 for the return check), and indexes 4
            ' and 5 use FrmValue 5 (and 6). Index 0 adds nothing.
            If CmbBookingType.SelectedIndex = 1 Then
                StrSearch = StrSearch & "  And InvoiceID  not in (select BookingID from AllInvoices where OrderPurchase =" & BranchID & " And FinancialID= " & FinancialID & " and FrmValue=23) "
            ElseIf CmbBookingType.SelectedIndex = 2 Then
                StrSearch = StrSearch & "  And InvoiceID  in     (select BookingID from AllInvoices where OrderPurchase =" & BranchID & " And FinancialID= " & FinancialID & " and FrmValue=23 and InvoiceID not in (Select ReturnInvoiceID   from AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=24 and AllInvoices1.BranchID=BranchID)) "
            ElseIf CmbBookingType.SelectedIndex = 3 Then
                StrSearch = StrSearch & "  And InvoiceID  in     (select BookingID from AllInvoices where OrderPurchase =" & BranchID & " And FinancialID= " & FinancialID & " and FrmValue=23 and InvoiceID in     (Select ReturnInvoiceID   from AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=24 and AllInvoices1.BranchID=BranchID))  And InvoiceID  not in (select BookingID from AllInvoices where QutationID =" & BranchID & "  And FinancialID= " & FinancialID & " and FrmValue=5) "
            ElseIf CmbBookingType.SelectedIndex = 4 Then
                StrSearch = StrSearch & "  And InvoiceID  in     (select BookingID from AllInvoices where QutationID =" & BranchID & "    And FinancialID= " & FinancialID & " and FrmValue=5  and InvoiceID not in (Select ReturnInvoiceID   from AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=6  and AllInvoices1.BranchID=" & BranchID & " and AllInvoices1.QutationID=QutationID)) "
            ElseIf CmbBookingType.SelectedIndex = 5 Then
                StrSearch = StrSearch & "  And InvoiceID  in     (select BookingID from AllInvoices where QutationID =" & BranchID & "    And FinancialID= " & FinancialID & " and FrmValue=5  and InvoiceID     in (Select ReturnInvoiceID   from AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=6  and AllInvoices1.BranchID=" & BranchID & " and AllInvoices1.QutationID=QutationID)) "

            End If
            ' Each sort choice is written twice. StrSearch orders the returned rows, and
            ' StrReportOrder goes into ROW_NUMBER, so the Sr column counts in the same order as
            ' the rows.
            If DUOrder.SelectedIndex = 0 Then
                StrSearch = StrSearch & " Order By PrCuID"
                StrReportOrder = " Order By PrCuID"

            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    StrSearch = StrSearch & " Order By PCName"
                    StrReportOrder = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    StrSearch = StrSearch & " Order By PCNameEng"
                    StrReportOrder = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                StrSearch = StrSearch & " ORDER BY NetInv  DESC "
                StrReportOrder = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                StrSearch = StrSearch & " Order By NetInv ASC"
                StrReportOrder = " Order By NetInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                ' Casting sorts numerically in the main query, so 10 follows 9 instead of 1.
                StrSearch = StrSearch & " Order By Cast(InvoiceID as int)"
                StrReportOrder = " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 5 Then
                StrSearch = StrSearch & " Order By DateGr,TimeIN"
                StrReportOrder = " Order By DateGr,TimeIN"
            End If
            StrName = ""
            ' The chosen name column is aliased back to PCName, so the grid, ADDTotal and the
            ' report all read one column name in either language.
            If currentLanguage = "ar-Sa" Then
                StrName = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                StrName = "PCNameEng"
            End If
            ' InvNo is aliased as InvoiceID, so the grid's InvoiceID column, MoveRow and the
            ' double-click handler all work with InvNo values.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & StrReportOrder & ") as Sr,InvoiceCode,InvNo as InvoiceID," & StrName & " as PCName,DateGr,DateDelivery,TimeDelivery,TotalInv,TaxAmount,BonusPercent,DiscountInv,NetInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & StrSearch & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops rows from the previous search, including its separator and
            ' totals rows, from staying in the table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            Me.DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")

            ' The totals are added only after the fill, so they cover exactly the rows this search
            ' returned.
            ADDTotal()
            Me.MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' This runs whether the search succeeded or not, because the Catch above shows the error
        ' and goes on.
        Clsmain.DBOperation()
        ddd.Close()
    End Sub
    ''' <summary>
    ''' Puts the current cell on the last grid row, which after ADDTotal is the totals row, so the
    ''' grid scrolls to the bottom. Errors, such as a missing InvoiceID column, are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses DataTable.Compute to sum column T over every row in the table and rounds the result to
    ''' two places. For example, 12.5 and 7.25 give 19.75. An empty table gives DBNull, whose text
    ''' becomes 0 through Val, and any error also gives 0. The return type is Object because none is
    ''' declared.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function
    ''' <summary>
    ''' Adds a visual separator row and then a totals row. The separator's numeric cells are 0, so
    ''' the sums taken after it is added are unchanged. Both rows leave InvoiceID as DBNull, so
    ''' double-clicking them opens nothing.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NRow As DataRow

            NRow = Tb.Tables("ViewAllInvoice").NewRow
            NRow("InvoiceID") = DBNull.Value
            NRow("DateGr") = "========"
            NRow("PCName") = "================"
            NRow("DiscountInv") = 0
            NRow("TotalInv") = 0
            NRow("NetInv") = 0
            NRow("BonusPercent") = 0
            NRow("TaxAmount") = 0

            Tb.Tables("ViewAllInvoice").Rows.Add(NRow)
            NRow = Tb.Tables("ViewAllInvoice").NewRow
            ' The label comes from the shared message lookup, so it follows whatever GetMsg
            ' returns for "TotalN".
            NRow("PCName") = Clsmain.GetMsg("TotalN")
            NRow("NetInv") = Me.SumTotal("NetInv")
            NRow("DiscountInv") = Me.SumTotal("DiscountInv")
            NRow("TotalInv") = Me.SumTotal("TotalInv")
            NRow("BonusPercent") = Me.SumTotal("BonusPercent")
            NRow("TaxAmount") = Me.SumTotal("TaxAmount")
            Tb.Tables("ViewAllInvoice").Rows.Add(NRow)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 and F4 check whether their buttons are enabled, so the keyboard shortcuts obey the same
    ''' permissions as the buttons. The function never sets a return value, so it returns False and
    ''' the keys still go through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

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

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Looks through this form's MDI children by name, ignoring case. On a match it shows that
    ''' child, brings it to the front and returns True. Otherwise it returns False.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        Dim ChildForms As Form
        For Each ChildForms In Me.MdiChildren
            If UCase(ChildForms.Name) = UCase(frm) Then
                NOtOpen = True
                ChildForms.Show()
                ChildForms.BringToFront()
                Exit For
            End If
        Next

    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try
            ' The separator and totals rows hold DBNull, whose text is empty, so they are skipped
            ' here. Any exception, such as having no current row, is ignored.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then

                Dim frmTmp As New FrmInvoiceJobOrder()
                ' A saved width other than "0" overrides the opened form's default width.
                If Clsmain.GetSizeWForm("Book") <> "0" Then : frmTmp.Width = Clsmain.GetSizeWForm("Book") : End If
                frmTmp.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                ' The opened form shares this form's MDI parent instead of becoming its child.
                frmTmp.MdiParent = Me.MdiParent
                frmTmp.Show()
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Because a handler exists, the grid does not show its default error dialog for cell values it
    ''' cannot format or parse.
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
    ''' Picks the Arabic or English report file and a matching title built from the invoice date
    ''' range. It then passes Tb, including the separator and totals rows, to the report, so the
    ''' printout matches what the grid last showed. Any error is ignored.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim ConStr As String = "", ReportPath As String = "", RecordSelectionormula As String = ""

            If currentLanguage = "ar-Sa" Then
                ReportPath = Application.StartupPath & "\ReportOfBookingInvoice.rpt"
                ' The Arabic title text is shown to Arabic-language users and must stay in Arabic.
                RecordSelectionormula = "كشف فواتير أوامر العمل من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath & "\ReportOfBookingInvoiceEng.rpt"
                RecordSelectionormula = "Report Of Job Order Invoice From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim Cls As New Reports.ClsReport
            Cls.SetvaluesForReport(ConStr, Tb, ReportPath, "ViewAllInvoice")
            Dim FrmR As New Reports.FrmMainReport
            FrmR.GetValue(2, RecordSelectionormula)
            FrmR.Show()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Allows digits, Enter (13), Backspace (8) and code 0, and blocks every other typed character
    ''' in both invoice number boxes.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub FrmReportOfBookingCustomer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The button permissions are applied before the first search, which needs the show right.
        Me.SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            FillGridSearch()
        End If
    End Sub

    ''' <summary>
    ''' Any status other than index 1 disables the type filter and resets it to 0, so FillGridSearch
    ''' adds no type condition in that case.
    ''' </summary>
    Private Sub CmbStatsBooking_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStatsBooking.SelectedIndexChanged
        If CmbStatsBooking.SelectedIndex = 1 Then
            CmbBookingType.Enabled = True
            CmbBookingType.SelectedIndex = 0
        Else
            CmbBookingType.Enabled = False
            CmbBookingType.SelectedIndex = 0
        End If
    End Sub
    Private Sub CmbUserName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp

        ' Any error in the search dialog or in the selection is ignored.
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Ctrl opens the data search dialog with "24". A result other than "0"
            ' becomes the selected user.
            Case Keys.ControlKey
                Dim SerCh As New FrmSearchData
                SerCh.Frm = "24"
                SerCh.ShowDialog()

                If SerCh.NOR <> "0" Then

                    CmbUserName.SelectedValue = SerCh.NOR
                End If

        End Select


    End Sub

    Private Sub CmbUserName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUserName.SelectedIndexChanged

    End Sub
End Class
