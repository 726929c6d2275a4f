' Searches invoice rows in dbo.ViewAllInvoice for the current branch and financial year, shows
' them in a grid and can print the same data. FillGridSearch turns the on-screen filters into a
' parameterised WHERE fragment and a matching ORDER BY, then fills the shared DataSet Tb. ADDTotal
' then appends a separator row and a totals row, and MoveRow focuses the last row. BTNPRINTED
' passes that same Tb to the report, so a print reflects the last search, totals included. The
' shared DeliveryID, set through GetInvo and cleared on closing, narrows every search while it is
' set.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports BasicData.FrmSearchData
Imports Classes
Imports Reports

Public Class FrmReportOfDeliverySalesInvoices
    ''' <summary>
    ''' Tb is filled by FillGridSearch and read by SumTotal, ADDTotal and BTNPRINTED, so printing
    ''' depends on a prior search.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfDeliverySalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' FillGridSearch filters on DeliveryID whenever it is non-empty, so clearing it here keeps
        ' that filter from carrying over to the next form that reads it.
        DeliveryID = ""
    End Sub
    Private Sub FrmReportOfDeliverySalesInvoices_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the start date gets a default; the end date keeps whatever the control starts with.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        Try
            FillComboBoxes()
        Catch ex As Exception

        End Try

        ' Index 5 sorts by date and then time.
        DUOrder.SelectedIndex = 5
    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' The Control key opens the search dialog with code "26"; a result of "0" means
            ' nothing was picked, so the selection is left unchanged.
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub


    ''' <summary>
    ''' The stored value restricts later searches to rows whose ReturnInvoiceID equals it, so it
    ''' must be set before the search that should use it.
    ''' </summary>
    Public Function GetInvo(ByVal InvR As String)
        DeliveryID = InvR
    End Function
    Sub FillComboBoxes()
        Dim _TbCombo As New DataSet
        ' The salesman list covers the current branch only, and SelectedValue 0 stands for "no
        ' salesman filter".
        Clsmain.filldataset(CmbNameSalesman, _TbCombo, "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & "", "1")
        CmbNameSalesman.SelectedValue = 0

        ' When the user is tied to a salesman, the list is locked to that salesman, so every
        ' search is filtered by them.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub
    ''' <summary>
    ''' Sums the column in the loaded table, parses the result with Val and rounds to 2 places; for
    ''' example, rows of 10.25 and 4.5 give 14.75. Null cells are left out of the sum, and any
    ''' failure yields 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub SetThisFormPermissions()
        Dim ClsPermission As New ClsPermissions
        ' Codes 246 and 247 gate searching and printing; the F7 and F4 keys check these same
        ' button states.
        BtnShow.Enabled = ClsPermission.HasPermission(PermissionString, 246)
        BtnPrint.Enabled = ClsPermission.HasPermission(PermissionString, 247)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub ADDTotal()
        Try
            ' The separator row has a null InvoiceID, so a double-click on it opens nothing.
            Dim newRow1 As DataRow = Tb.Tables("ViewAllInvoice").NewRow()
            newRow1("InvoiceID") = DBNull.Value
            newRow1("DateGr") = "========"
            newRow1("PCName") = "=================="
            newRow1("ReturnInvoiceID") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(newRow1)
            ' The totals are computed before this row is added, so the sum does not include the
            ' totals row itself.
            Dim newRow As DataRow = Tb.Tables("ViewAllInvoice").NewRow()
            newRow("PCName") = Clsmain.GetMsg("TotalN")
            newRow("TaxAmount") = SumTotal("TaxAmount")
            newRow("TotalInv") = SumTotal("TotalInv")
            newRow("DiscountInv") = SumTotal("DiscountInv")
            newRow("NetInv") = SumTotal("NetInv")

            Tb.Tables("ViewAllInvoice").Rows.Add(newRow)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        Dim PWForm As New FrmPleaseWait
        PWForm.Show()
        Application.DoEvents()
        Try
            Dim NameField As String
            Dim Condition As String = ""
            Dim OrderBy As String = ""
            Dim Params As New List(Of SqlParameter)

            ' Both numbers give a range, and only "from" gives an exact match. A "to" number on
            ' its own is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then

                Condition = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                Params.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                Condition = " And InvoiceID  =@FromNo"
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
            End If
            ' "/  /" is the text of an empty masked date box, so both dates must be filled for the
            ' date range to apply.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then

                Condition = Condition & " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If

            Condition = Condition + "  And FrmValue=20"
            If TxtCustomerName.Text.Trim = "" Then
            Else
                ' The text is passed between wildcards, so LIKE matches any name that holds it.
                Condition = Condition & "  And (PCName like @CustomerName OR PCNameEng like @CustomerName)"
                Params.Add(New SqlParameter("@CustomerName", "%" & TxtCustomerName.Text & "%"))
            End If
            ' Index 0 applies no pay-type filter, index 1 selects PayType 0 and index 2 selects
            ' PayType 1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Condition = Condition & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Condition = Condition & "  And PayType=1"
            End If
            ' "0" is the "no salesman" value set in FillComboBoxes.
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                Condition = Condition & "  And SalesManCode= @SalesManCode"
                Params.Add(New SqlParameter("@SalesManCode", CmbNameSalesman.SelectedValue))
            End If
            If DeliveryID <> "" Then
                Condition = Condition & "  And ReturnInvoiceID= @DeliveryID"
                Params.Add(New SqlParameter("@DeliveryID", DeliveryID))
            End If



            ' Each ORDER BY goes at the end of Condition and is also kept in OrderBy, so the
            ' ROW_NUMBER serial Sr follows the same order as the rows.
            If DUOrder.SelectedIndex = 0 Then
                Condition = Condition & " Order By PrCuID"
                OrderBy = " Order By PrCuID"
            ElseIf DUOrder.SelectedIndex = 1 Then

                If currentLanguage = "ar-Sa" Then
                    Condition = Condition & " Order By PCName"
                    OrderBy = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    Condition = Condition & " Order By PCNameEng"
                    OrderBy = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                Condition = Condition & " ORDER BY NetInv  DESC "
                OrderBy = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                Condition = Condition & " Order By NetInv ASC"
                OrderBy = " Order By NetInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                Condition = Condition & " Order By Cast(InvoiceID as int)"
                OrderBy = " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 5 Then
                Condition = Condition & " Order By DateGr,TimeIN"
                OrderBy = " Order By DateGr,TimeIN"
            End If

            NameField = ""

            If currentLanguage = "ar-Sa" Then
                NameField = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                NameField = "PCNameEng"
            End If
            ' Condition starts with " And", so it follows the branch and year clauses directly.
            ' The name column is chosen by language but always aliased as PCName, which the grid,
            ' totals and report use.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & OrderBy & ") as Sr,InvoiceCode,InvNo as InvoiceID,DateGr,PayType," & NameField & " as PCName,RInvNo as ReturnInvoiceID,TotalInv,DiscountInv,TaxAmount,NetInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & Condition & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlCommandBuilder(Ad)

            ' Clear removes the old rows but keeps the table, so repeated searches don't pile up
            ' rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ADDTotal()

            ' The last row is the totals row, so focus lands on the totals.
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Clsmain.DBOperation()
        PWForm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' F7 and F4 act like the Show and Print buttons only while those buttons are enabled;
        ' Escape closes the form.
        Select Case keyData
            Case Keys.F7
                If BtnShow.Enabled = True Then
                    FillGridSearch()
                Else
                    Exit Function
                End If
            Case Keys.F4
                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                Else
                    Exit Function
                End If
            Case Keys.Escape
                Me.Close()
        End Select
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            ' Separator and totals rows have a null InvoiceID, which gives an empty string here,
            ' so they are skipped.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then

                Dim Frm As New FrmReceiptSalesInvoices

                ' Opens the receipt form on the reference found for the clicked invoice number,
                ' inside the same MDI parent.
                Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog when a cell value
    ''' can't be displayed.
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
    ''' The report is built from Tb exactly as last loaded, including the separator and totals rows.
    ''' The report file and the title language follow currentLanguage.
    ''' </summary>
    Public Function BTNPRINTED()

        Try
            Dim Header As String = ""
            Dim PrintDoc As String = ""
            Dim CrTitle As String = ""

            If currentLanguage = "ar-Sa" Then
                PrintDoc = Application.StartupPath & "\ReportOfDelverySalesInvoice.rpt"
                CrTitle = "كشف فسوحات فواتيرالمبيعات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                PrintDoc = Application.StartupPath & "\ReportOfDelverySalesInvoiceEng.rpt"
                CrTitle = "Report Of Sales Invoice Delivery From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim ClsReport As New ClsReport

            ClsReport.SetvaluesForReport(Header, Tb, PrintDoc, "ViewAllInvoice")
            Dim Frm As New FrmMainReport
            Frm.GetValue(2, CrTitle)
            Frm.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Only digits, Enter (13), Backspace (8) and character 0 get through to both number boxes.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub
    Private Sub FrmReportOfDeliverySalesInvoices_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' This first search runs after permissions are read, so the show permission gates it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            FillGridSearch()
        End If

    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub
End Class
