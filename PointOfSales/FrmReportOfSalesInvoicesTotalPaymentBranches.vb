' Builds a per-branch cash-sales summary: each sales branch (BWType 0, code not 0) gets one row,
' and each money column is filled by its own aggregate query in SumTotalInvoice. Those queries are
' limited by the date/time range and, when set, the chosen user. FillGrid then derives NetInv and
' ADDTotal appends a separator row and a totals row summed from the grid. The class-level dataset
' Tb carries the "ViewAllInvoice" table from FillGrid to ADDTotal and on to the printed report.
' Load fills the combos and reads PermissionString, and Shown applies permissions before the first
' fill.
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Imports BasicData

Public Class FrmReportOfSalesInvoicesTotalPaymentBranches
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Holds only the "ViewAllInvoice" report table; it is refilled by FillGrid, extended by
    ''' ADDTotal and handed unchanged to the report in BTNPRINTED.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private WithEvents SmtpServer As New System.Net.Mail.SmtpClient

    Private Sub FrmReportOfSalesInvoicesTotalPaymentBranches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillComboBoxes()

        ' Reads the permission string for the logged-in user and the branch preselected by
        ' FillComboBoxes, so it must follow that call; SetThisFormPermissions depends on it when
        ' the form is shown.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
    End Sub

    Sub FillComboBoxes()
        ' This local dataset shadows the class field, so combo data never mixes with the report
        ' table.
        Dim Tb As New DataSet
        Dim sql As String
        sql = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, Tb, sql, "1")
        ' A selected value of 0 means every user: FillGrid's queries add no user filter for it.
        CmbUserName.SelectedValue = 0
        sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Tb, sql, "1")
        ' Starts on the current session branch; SetThisFormPermissions may lock the combo on this
        ' choice.
        CmbBranchName.SelectedValue = CInt(BranchID)

    End Sub

    Private Sub FillGrid()
        Dim MyFrm As New FrmPleaseWait
        MyFrm.Show()
        ' Lets the wait form paint before the blocking queries run on the UI thread.
        Application.DoEvents()
        Dim CWhere As String = ""
        Try
            Dim BranchNameColumn As String = ""
            ' Any other language leaves the column name empty, the SELECT becomes invalid, and the
            ' Catch shows the SQL error.
            If currentLanguage = "ar-Sa" Then
                BranchNameColumn = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                BranchNameColumn = "BWBrWaNameEng"
            End If
            ' Branch 0 means all branches, so no code filter is added.
            If CmbBranchName.SelectedValue = 0 Then
            Else
                CWhere = " And BWCode=@BWCode"
            End If


            ' The money columns start as 0.00 placeholders that the loop below overwrites per row;
            ' Sr numbers rows by BWCode even though rows are ordered by BwCodeID.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY BWCode) as Sr,BWCode," & BranchNameColumn & " as MName,0.00 as AmountCash,0.00 as ReturnAmountCash,0.00 as RoundAmount,0.00 as AmountVBank,0.00 as ChangeAmount,0.00 as PointAmount,0.00 as RemainInv,0.00 as NetInv from BranchsAndWarehouse where BWCode <>0 and BWType=0 " & CWhere & " Order By BwCodeID", SqlConstring)
            ' The parameter is always supplied, but the query only references it when CWhere holds
            ' the branch filter.
            Ad.SelectCommand.Parameters.AddWithValue("@BWCode", If(CmbBranchName.SelectedValue, DBNull.Value))

            cmd = New SqlCommandBuilder(Ad)
            ' Clearing drops the previous rows, including the separator and totals rows, so a
            ' refresh does not stack totals.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")

            ' Each branch costs ten SumTotalInvoice calls, each opening its own connection, so run
            ' time grows with the branch count.
            For I As Integer = 0 To Tb.Tables("ViewAllInvoice").Rows.Count - 1
                ' Cash figure is cash-invoice amounts plus voucher payments against those invoices
                ' whose TypeDoc is not 4.
                Tb.Tables("ViewAllInvoice").Rows(I).Item("AmountCash") = Math.Round(Val(SumTotalInvoice("CashSal", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))) + Val(SumTotalInvoice("CashSalPay", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))), 2)
                Tb.Tables("ViewAllInvoice").Rows(I).Item("ReturnAmountCash") = Math.Round(Val(SumTotalInvoice("CashRet", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))), 2)
                Tb.Tables("ViewAllInvoice").Rows(I).Item("ChangeAmount") = Math.Round(Val(SumTotalInvoice("CashRepl", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))), 2)
                ' Bank figure adds invoice bank amounts to the TypeDoc 4 voucher payments on the
                ' same invoices.
                Tb.Tables("ViewAllInvoice").Rows(I).Item("AmountVBank") = Math.Round(Val(SumTotalInvoice("CashBank", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))) + Val(SumTotalInvoice("CashBankPay", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))), 2)
                Tb.Tables("ViewAllInvoice").Rows(I).Item("RoundAmount") = Math.Round(Val(SumTotalInvoice("RoundAmount", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))), 2)
                Tb.Tables("ViewAllInvoice").Rows(I).Item("PointAmount") = Math.Round(Val(SumTotalInvoice("CashPoint", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))), 2)

                ' Unpaid balance is the invoices' RemainInv minus every voucher payment made on
                ' them, whatever the TypeDoc.
                Tb.Tables("ViewAllInvoice").Rows(I).Item("RemainInv") = Math.Round(Val(SumTotalInvoice("CashRemain", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))) - Val(SumTotalInvoice("CashAllPay", Tb.Tables("ViewAllInvoice").Rows(I).Item("BWCode"))), 2)
                ' Only returns are subtracted. Example: cash 100, returns 20, change 5, points 3,
                ' rounding 0.5, bank 50, remain 10 gives 100-20+5+3+0.5+50+10 = 148.5.
                Tb.Tables("ViewAllInvoice").Rows(I).Item("NetInv") = Math.Round((Val(Tb.Tables("ViewAllInvoice").Rows(I).Item("AmountCash")) - Val(Tb.Tables("ViewAllInvoice").Rows(I).Item("ReturnAmountCash")) + Val(Tb.Tables("ViewAllInvoice").Rows(I).Item("ChangeAmount")) + Val(Tb.Tables("ViewAllInvoice").Rows(I).Item("PointAmount")) + Val(Tb.Tables("ViewAllInvoice").Rows(I).Item("RoundAmount")) + Val(Tb.Tables("ViewAllInvoice").Rows(I).Item("AmountVBank")) + Val(Tb.Tables("ViewAllInvoice").Rows(I).Item("RemainInv"))), 2)

            Next
            ' Binding must come before ADDTotal, because SUMTotal reads the grid rows rather than
            ' the table.
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            Call ADDTotal()
            ' MoveRow lands on the last row, the totals row ADDTotal just added.
            Call MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Clsmain.DBOperation()
        MyFrm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("MName", DGVINVOICE.Rows.Count - 1)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ADDTotal()
        Try
            Dim AddRowData As DataRow
            AddRowData = Tb.Tables("ViewAllInvoice").NewRow
            ' The separator row carries zeros, so it adds nothing when the totals row is summed
            ' next.
            AddRowData("MName") = "================"
            AddRowData("AmountCash") = 0
            AddRowData("ReturnAmountCash") = 0

            AddRowData("ChangeAmount") = 0
            AddRowData("AmountVBank") = 0
            AddRowData("RoundAmount") = 0
            AddRowData("PointAmount") = 0

            AddRowData("RemainInv") = 0
            AddRowData("NetInv") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(AddRowData)

            AddRowData = Tb.Tables("ViewAllInvoice").NewRow
            AddRowData("MName") = Clsmain.GetMsg("TotalN")
            ' When this runs, the grid holds the branch rows and the zero separator, so each sum
            ' covers only branch figures.
            AddRowData("AmountCash") = SUMTotal(0, "AmountCash")
            AddRowData("ReturnAmountCash") = SUMTotal(0, "ReturnAmountCash")

            AddRowData("ChangeAmount") = SUMTotal(0, "ChangeAmount")
            AddRowData("AmountVBank") = SUMTotal(0, "AmountVBank")
            AddRowData("RoundAmount") = SUMTotal(0, "RoundAmount")
            AddRowData("PointAmount") = SUMTotal(0, "PointAmount")

            AddRowData("RemainInv") = SUMTotal(0, "RemainInv")

            AddRowData("NetInv") = SUMTotal(0, "NetInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(AddRowData)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the sum for one figure kind T for branch BraID. A NULL sum gives 0. An unrecognised
    ''' T leaves CommandText empty, the reader call throws, the error is shown and 0 is returned.
    ''' </summary>
    Function SumTotalInvoice(ByVal T As String, ByVal BraID As String)
        Dim CnCB As SqlConnection = Nothing
        Try
            SumTotalInvoice = 0
            Dim CWhere As String = ""
            Dim SqlCmd As SqlCommand
            Dim Dr As SqlDataReader
            Dim DateFrom As String = "", datetto As String = ""
            ' A date that does not parse leaves its string empty; the format matches the text
            ' compared in the SQL filter.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DateFrom = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then datetto = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            ' The filter is added only when neither masked date box is blank ("/  /"). BETWEEN
            ' compares text here, so ordering follows the characters of the formatted strings.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                CWhere += " And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo"
            End If

            If CmbUserName.SelectedValue = 0 Then
            Else
                CWhere += "  And UserID = @UserID"
            End If

            CnCB = New SqlConnection
            CnCB.ConnectionString = SqlConstring
            CnCB.Open()
            SqlCmd = New SqlCommand
            SqlCmd.Connection = CnCB
            ' All four parameters are attached on every call, including ones the chosen command
            ' text does not use.
            SqlCmd.Parameters.AddWithValue("@BraID", BraID)
            SqlCmd.Parameters.AddWithValue("@DateFrom", DateFrom)
            SqlCmd.Parameters.AddWithValue("@DateTo", datetto)
            SqlCmd.Parameters.AddWithValue("@UserID", If(CmbUserName.SelectedValue, DBNull.Value))

            If T = "CashSal" Then
                ' FrmValue 9 rows use AmountCash when UpdatePrice is 3 and NetInv otherwise;
                ' FrmValue 30 rows always use AmountCash. Only PayType 0 invoices count.
                SqlCmd.CommandText = "Select sum(Case When FrmValue=9 then (Case When UpdatePrice=3 then isnull((AmountCash),0) else NetInv End) else AmountCash end) as N  from ViewAllInvoice where  FrmValue in (9,30) And PayType=0 and BranchID =@BraID " & CWhere & ""
            ElseIf T = "CashRet" Then
                ' FrmValue 10 rows count NetInv only when TypeReturn is 0; FrmValue 31 rows count
                ' DiscountInv.
                SqlCmd.CommandText = "Select sum(Case When FrmValue=10  then (Case When TypeReturn=0 then  NetInv else 0 End) else DiscountInv end) as N from ViewAllInvoice where  FrmValue in (10,31) And PayType=0 and BranchID =@BraID " & CWhere & ""
            ElseIf T = "CashBank" Then
                SqlCmd.CommandText = "Select sum(AmountVBank) from ViewAllInvoice where  FrmValue in (9,30) And PayType=0 and BranchID =@BraID " & CWhere & ""
            ElseIf T = "CashRepl" Then
                ' A FrmValue 10 row with TypeReturn 1 counts as negative NetInv; every other row
                ' adds its ChangeAmount. Example: change 5 plus such a return of 20 gives -15.
                SqlCmd.CommandText = "Select sum(Case When FrmValue=10 and TypeReturn=1 then -1*NetInv else ChangeAmount End) from ViewAllInvoice where  FrmValue in (9,10) And PayType=0 and BranchID =@BraID " & CWhere & ""
            ElseIf T = "CashPoint" Then
                SqlCmd.CommandText = "Select sum(PointAmount) from ViewAllInvoice where  FrmValue=9 And PayType=0 and BranchID =@BraID " & CWhere & ""
            ElseIf T = "CashRemain" Then
                SqlCmd.CommandText = "Select sum(RemainInv) from ViewAllInvoice where  FrmValue=9 And PayType=0 and BranchID =@BraID " & CWhere & ""
            ElseIf T = "RoundAmount" Then
                SqlCmd.CommandText = "Select sum(RoundAmount) from ViewAllInvoice where  FrmValue=9 And PayType=0 and BranchID =@BraID " & CWhere & ""

            ElseIf T = "CashSalPay" Then
                ' The date and user filters apply to the invoices in the subquery, not to the
                ' vouchers, so a payment counts when its invoice falls in range.
                SqlCmd.CommandText = "Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  FrmValueVoucher=1 and TypeDoc <>4 and BranchID =@BraID and InvoiceNo in (Select InvoiceID from ViewAllInvoice where  FrmValue=9 And PayType=0 and BranchID =@BraID " & CWhere & ")"
            ElseIf T = "CashBankPay" Then
                SqlCmd.CommandText = "Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  FrmValueVoucher=1 and TypeDoc =4 and BranchID =@BraID and InvoiceNo in (Select InvoiceID from ViewAllInvoice where  FrmValue=9 And PayType=0 and BranchID =@BraID " & CWhere & ")"
            ElseIf T = "CashAllPay" Then
                ' Without a TypeDoc condition, this equals CashSalPay plus CashBankPay for the
                ' same filters.
                SqlCmd.CommandText = "Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  FrmValueVoucher=1 and BranchID =@BraID and InvoiceNo in (Select InvoiceID from ViewAllInvoice where  FrmValue=9 And PayType=0 and BranchID =@BraID " & CWhere & ")"

            End If
            Dr = SqlCmd.ExecuteReader
            If Dr.Read() Then
                ' A NULL sum turns into an empty string, which Val reads as 0.
                SumTotalInvoice = Val(Dr(0).ToString)
            End If
            Dr.Close()
            CnCB.Close()
            Return SumTotalInvoice
        Catch ex As Exception
            ' Closing here keeps a failed query from leaving its connection open; the caller still
            ' gets the 0 set at the start.
            If CnCB IsNot Nothing Then CnCB.Close()
            MsgBox(ex.Message)
            GoTo Gd
        End Try
Gd:
    End Function
    ''' <summary>
    ''' TN seeds the running total as text and each cell goes through Val. Example: cells 10.25, 2.5
    ''' and DBNull with seed 0 give 12.75.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String, ByVal G As String)
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            ' Skipping DBNull cells keeps empty values out of the total.
            If IsDBNull(row.Cells("" & G & "").Value) Then
                Continue For
            End If
            TN = Val(row.Cells("" & G & "").Value) + Val(TN)
        Next
        Return Math.Round(Val(TN), 2)
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' No value is returned, so the result is False and each key still gets normal handling after
    ''' the shortcut runs; F7 and F4 act only while their buttons are enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGrid()
            Else
            End If
        End If

        If keyData = Keys.F4 Then
            If btnPrintCashier.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for cell value
    ''' problems.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
            Exit Sub
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGrid()
    End Sub

    ''' <summary>
    ''' Permissions are applied before the first fill, so it uses the selections made in
    ''' FillComboBoxes as restricted by SetThisFormPermissions.
    ''' </summary>
    Private Sub FrmReportOfSalesInvoicesTotalPaymentBranches_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        SetThisFormPermissions()
        FillGrid()
    End Sub
    Private Sub SetThisFormPermissions()
        ' Without permission 814, the branch stays fixed at the one set in FillComboBoxes.
        CmbBranchName.Enabled = ClsPer.HasPermission(PermissionString, 814)

        If Not ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) Then
            CmbUserName.Enabled = False
            ' Locking the combo on the logged-in user makes every query carry the @UserID filter.
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If

    End Sub

    Private Sub btnPrintCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCashier.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints whatever Tb holds from the last FillGrid, including the separator and totals rows.
    ''' The title repeats the formatted dates, which stay blank when a date did not parse.
    ''' </summary>
    Function BTNPRINTED()

        Try
            Dim DateFrom As String = ""
            Dim DateTo As String = ""

            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DateFrom = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then DateTo = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            Dim F As String = ""
            Dim RptFileName As String = ""
            Dim RpHTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                ' Report layout and title follow the UI language; any other language leaves the
                ' file name empty, and the failure is swallowed by the empty Catch.
                RptFileName = Application.StartupPath + "\ReportOfSalesInvoicePaymentsBranch.rpt"
                RpHTitle = "كشف فواتير مجمع الكاشير تحليلي من تاريخ : " & DateFrom & " إلى تاريخ : " & DateTo & ""
            ElseIf currentLanguage = "en-Us" Then
                RptFileName = Application.StartupPath + "\ReportOfSalesInvoicePaymentsBranchEng.rpt"
                RpHTitle = "Report Cash Sales Invoice Analytical From Date : " & DateFrom & " To Date : " & DateTo & ""

            End If
            Dim T As New ClsReport
            Call T.SetvaluesForReport(F, Tb, RptFileName, "ViewAllInvoice")
            Dim R As New FrmMainReport
            R.GetValue(2, RpHTitle)
            R.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub CmbUserName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        ' Any error in the search flow is ignored and the current selection stays.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchDataObj As New FrmSearchData
                FrmSearchDataObj.Frm = "24"
                FrmSearchDataObj.ShowDialog()
                ' A returned NOR of "0" means no user was picked, so the selection is left alone.
                If FrmSearchDataObj.NOR <> "0" Then

                    CmbUserName.SelectedValue = FrmSearchDataObj.NOR
                End If
        End Select
    End Sub

    Private Sub CmbUserName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUserName.SelectedIndexChanged
    End Sub

End Class
