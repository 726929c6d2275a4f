' Builds a filtered, ordered list of invoice expense rows from View_ExpenssInvoice for the current
' branch and financial year, and shows it in a grid with a separator row and a grand-total row.
' Load sets the defaults and fills the filter combos. Shown then runs the first search.
' FillGridSearch turns each filter control into a SQL fragment and fills the shared DataSet Tb. It
' then appends the totals and moves to the last row. Printing and double-click both work on what
' the last search left in Tb and in the grid.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class FrmReportOfPurchase_SalesInvoices_Details
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewAllInvoice". It is emptied before each search and passed as-is
    ''' to the report, so a printout always matches the last search, including its separator and
    ''' total rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Set by the caller before the form loads: "0" selects the first document type and "1" the
    ''' second. Any other value leaves CmbTypeDoc at its designer default.
    ''' </summary>
    Public adjuR As String = "0"
    Private Sub FrmReportOfPurchase_SalesInvoices_Details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")

        Me.CmbTypeInvoice.SelectedIndex = 0
        ' Must run before Shown fires FillGridSearch, because the search reads SelectedValue from
        ' these combos.
        FillComboBoxes()
        Me.DUOrder.SelectedIndex = 0

        If Me.adjuR = "0" Then
            Me.CmbTypeDoc.SelectedIndex = 0
        ElseIf Me.adjuR = "1" Then
            Me.CmbTypeDoc.SelectedIndex = 1
        End If
    End Sub

    Public Sub FillComboBoxes()
        Dim dt As New DataSet
        Dim sql = "SELECT MAccID,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, dt, sql, "1")
        ' A selected value of 0 is what FillGridSearch reads as "no filter" for this combo. The
        ' same holds for the expense and cost-center combos below.
        CmbFund.SelectedValue = 0

        sql = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID in (Select AccPurchasesID from MainAccPurExp) and AccID<>'0'"
        Clsmain.filldataset(CmbExp, dt, sql, "1")
        CmbExp.SelectedValue = "0"

        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, dt, sql, "1")
        CmbCostCenter.SelectedValue = 0

        ' When the user is tied to a cost center, the combo is locked to it, so every search from
        ' this user is restricted to that center.
        If CostCenterPosID <> "0" Then
            'البحث عن مركز التكلفة المرتبط بالمستخدم

            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID


        End If

    End Sub

    Private Sub FillGridSearch()
        Dim F As New Classes.FrmPleaseWait
        F.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()


        Try
            Dim WFromNo As String = ""
            Dim Monyexp As String = ""
            Dim Monyfund As String = ""
            Dim RowSer As String = ""
            ' Picks the Arabic or English name columns that the SELECT aliases to PCName,
            ' CustomerName and SalName.
            If currentLanguage = "ar-Sa" Then
                Monyexp = " AccExpName"
                Monyfund = " AccFund"
                RowSer = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                Monyexp = " AccExpNameEng"
                Monyfund = " AccFundEng"
                RowSer = "PCNameEng"
            End If

            ' Both numbers give a BETWEEN range. Only the first number gives an exact match. Only
            ' the second number adds no number filter at all.
            If Me.TxtFromNo.Text <> "" And Me.TxtToNo.Text <> "" Then
                WFromNo = " And InvoiceID  BETWEEN @FromNo AND @ToNo "
            ElseIf Me.TxtFromNo.Text <> "" Then
                WFromNo = " And InvoiceID  = @FromNo "
            End If
            '---------------
            If Me.DTFrom.Text.Trim <> "/  /" And Me.DTTo.Text.Trim <> "/  /" Then
                ' "/  /" is the text of an empty masked date box. If either date is empty, the
                ' date filter is dropped entirely.
                WFromNo = WFromNo & " And DateGr  BETWEEN @DateFrom AND @DateTo "
            End If
            ' Index 0 maps to FrmValue 12 and any other index to 9. The same index later decides
            ' which invoice form opens on double-click.
            If CmbTypeDoc.SelectedIndex = 0 Then

                WFromNo = WFromNo & "  And FrmValue=12"
            Else
                WFromNo = WFromNo & "  And FrmValue=9"
            End If
            If TxtCusProvName.Text.Trim = "" Then
            Else

                ' The name is matched as a substring in either language; the % wildcards are added
                ' when the parameter is set below.
                WFromNo = WFromNo & "  And (PCName like @CusProvName Or PCNameEng like @CusProvName)"

            End If


            If Me.CmbFund.SelectedValue = "0" Then
            Else
                WFromNo = WFromNo & "  And AccID =" & Me.CmbFund.SelectedValue & ""
            End If
            '------------
            If Me.CmbExp.SelectedValue = "0" Then
            Else
                WFromNo = WFromNo & "  And AccIDExp =" & Me.CmbExp.SelectedValue & ""
            End If
            '-------------------

            If Me.CmbTypeInvoice.SelectedIndex = 1 Then
                WFromNo = WFromNo & "  And PayType=0"
                'تحصليات كاش
            ElseIf Me.CmbTypeInvoice.SelectedIndex = 2 Then
                WFromNo = WFromNo & "  And PayType=1"
            End If
            '========================================================
            '===== Check Balance
            If Val(Me.TxtBalanceFrom.Text) = 0 Then

            Else
                ' Val turns empty or non-numeric text into 0, which means no filter. Otherwise
                ' Amount must match exactly; for example, "150.5" adds Amount = 150.5 even when
                ' the tax option is on.
                WFromNo = WFromNo & "  And Amount  = " & Val(Me.TxtBalanceFrom.Text) & ""

            End If
            '---------------------------------------------------
            'البحث عن مراكز التكلفة

            If Me.CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The returned list is placed inside IN (...), so it must be a comma-separated
                ' list of IDs that SQL can read.
                Dim StrValu As String = Clsmain.LoadTreeCostCenter(Me.CmbCostCenter.SelectedValue, "")

                Dim CostCenterWhere As String = " And CostCenterID  in (" & StrValu & ") "

                WFromNo = WFromNo & CostCenterWhere

            End If
            '--------------

            If DUOrder.SelectedIndex = 0 Then
                ' ORDER BY is appended after every WHERE fragment, so any new filter must be added
                ' above this block. Index 2 casts InvoiceID to int so that "10" sorts after "9".
                WFromNo = WFromNo & " ORDER BY Amount  DESC "
            ElseIf DUOrder.SelectedIndex = 1 Then
                WFromNo = WFromNo & " Order By Amount ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                WFromNo = WFromNo & " Order By Cast(InvoiceID as int)  "
            ElseIf DUOrder.SelectedIndex = 3 Then
                WFromNo = WFromNo & " Order By DateGr"
            End If
            If ChAddTax.Checked Then
                ' With the tax box checked, TotalInv adds TaxAmountExp: for example, Amount 100
                ' and tax 15 show 115.
                Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID, DateGr," & RowSer & " as PCName," & Monyfund & " as CustomerName ," & Monyexp & " as SalName,  Amount+TaxAmountExp As TotalInv from View_ExpenssInvoice where BranchID= " & BranchID & "  and FinancialID=" & FinancialID & "" & WFromNo & " ", SqlConstring)
            Else
                Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID, DateGr," & RowSer & " as PCName," & Monyfund & " as CustomerName ," & Monyexp & " as SalName,  Amount As TotalInv from View_ExpenssInvoice where BranchID= " & BranchID & "  and FinancialID=" & FinancialID & "" & WFromNo & " ", SqlConstring)

            End If
            ' All five parameters are always added, even when WFromNo does not use them; SQL
            ' Server ignores parameters that the query text does not reference.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", Me.TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", Me.TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", Me.DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", Me.DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@CusProvName", "%" & TxtCusProvName.Text & "%")

            cmd = New SqlCommandBuilder(Ad)

            ' Without clearing, Fill would add the new rows to the previous results and their old
            ' total rows.
            Tb.Clear()

            Ad.Fill(Tb, "ViewAllInvoice")

            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")

            ' Totals are appended after binding; because the table is already bound, the grid
            ' shows the added rows at once.
            Call ADDTotal()

            Call MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Runs after the Try block whether or not the search failed, and the wait form is closed
        ' in both cases.
        Call Clsmain.DBOperation()
        F.Close()
    End Sub
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Renumbers every row on each addition, so the separator and total rows also get an Sr
            ' number.
            Dim i As Integer = 1
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
    Private Sub MoveRow()
        Try

            ' Selects the last row, which is normally the total row, so that it scrolls into view.
            If Me.DGVINVOICE.Rows.Count > 0 Then ' move to the last row
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        ' Releasing Ctrl opens the search dialog. NOR "0" means nothing was picked, and the result
        ' is converted to an integer to match this combo's values.
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = CInt(Val(frm.NOR))
                End If

                Me.CmbCostCenter.Focus()

        End Select
    End Sub
    Function SumTotal(ByVal T As String) As Object
        Try
            ' Compute returns DBNull for an empty table; Val of its empty text gives 0. For
            ' example, 100 and 50.255 sum to 150.26 after rounding.
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()

        Try

            Dim newRow As System.Data.DataRow
            newRow = Tb.Tables("ViewAllInvoice").NewRow()
            ' TotalInv 0 keeps the separator row from changing the sum taken next. The null
            ' InvoiceID makes double-click ignore this row.
            newRow("PCName") = "======================="
            newRow("DateGr") = "=========="
            newRow("TotalInv") = 0
            newRow("InvoiceID") = DBNull.Value
            Me.Tb.Tables("ViewAllInvoice").Rows.Add(newRow)

            newRow = Tb.Tables("ViewAllInvoice").NewRow()
            ' This row also has no InvoiceID, so double-clicking it opens nothing.
            newRow("PCName") = Clsmain.GetMsg("TotalN")
            newRow("TotalInv") = SumTotal("TotalInv")


            Me.Tb.Tables("ViewAllInvoice").Rows.Add(newRow)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' The function never sets a return value, so it returns False and the keys still reach the
        ' focused control. F7 and F4 act only while their buttons are enabled.
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then FillGridSearch() Else Exit Function

        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then BTNPRINTED() Else Exit Function
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try


            ' The separator and total rows have an empty InvoiceID and are skipped here.
            If Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then Exit Sub
            If Me.CmbTypeDoc.SelectedIndex = 0 Then
                Dim Frm As New FrmPurchaseInvoices
                ' A stored width of "0" keeps the designer width.
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    Frm.Width = Clsmain.GetSizeWForm("Purch")
                End If
                Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            Else
                Dim Frm As New PointOfSales.FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    Frm.Width = Clsmain.GetSizeWForm("Sales")
                End If
                Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for cell values it
    ''' cannot display.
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

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints the current contents of Tb without querying again; the title takes whatever text the
    ''' date boxes show now.
    ''' </summary>
    Function BTNPRINTED()

        Try

            Dim WildCard As String = ""
            Dim RepName As String = ""
            Dim Title As String = ""
            If currentLanguage = "ar-Sa" Then
                RepName = Application.StartupPath & "\ReportOfSalesExpreeDetials.rpt"
                Title = " كشف مصروفات الفواتير تفصيلي من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ : " & Me.DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                RepName = Application.StartupPath & "\ReportOfSalesExpreeDetialsEng.rpt"
                Title = " Report Of Invoices Expenses From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""
            End If


            Dim CLSR As New Reports.ClsReport()
            CLSR.SetvaluesForReport(WildCard, Tb, RepName, "ViewAllInvoice")
            Dim Frm As New Reports.FrmMainReport()
            Frm.GetValue(2, Title)
            Frm.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Allows digits, Enter (13), Backspace (8) and character 0; every other key is discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmReportOfPurchase_SalesInvoices_Details_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs the first search with the defaults set during Load.
        FillGridSearch()

    End Sub

    Private Sub CmbExp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbExp.KeyUp

        On Error Resume Next


        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "2"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    ' Unlike the cost-center handler, NOR is assigned as a string here, matching
                    ' the string value "0" used for this combo in FillComboBoxes.
                    Me.CmbExp.SelectedValue = frm.NOR
                End If

        End Select

    End Sub

    Private Sub CmbExp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbExp.SelectedIndexChanged

    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtBalanceFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalanceFrom.KeyPress
        ' Accepts digits, "." and Backspace. Several dots can still be typed, and Val stops at the
        ' second one: for example, "1.2.3" filters on 1.2.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

        Else
            e.Handled = True

        End If

    End Sub

    Private Sub TxtBalanceFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBalanceFrom.TextChanged

    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
