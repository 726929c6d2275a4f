' Builds a salesman document-movement report. The MovementSalesman stored procedure fills one
' table in the form-level DataSet Tb, which is bound to the grid, printed by BTNPRINTED and read
' back by the double-click handler. After each fill, SumTN writes a running balance into the Net
' column, ADDTotalD appends a separator row and a summary row, and MoveRow selects the last grid
' row. That order matters because the summary row copies a Net value that SumTN produced.
' Permissions are read when the form is first shown, and the report runs at once if showing is
' allowed.
Imports System.Data.SqlClient

Public Class FrmReportOfSalesmanDetails
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single "ViewalesmanBalance" table that the fill, totals, grid, print and
    ''' double-click code share; it is reused and cleared on every run.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmReportOfSalesmanDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default start date from setting "D"; FillComboBoxes may overwrite it right after, when a
        ' salesman was passed in through SalesmanID.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' The selected indexes of these two lists are sent straight to the stored procedure as
        ' @TypeDoc and @Order, so index 0 must be a meaningful choice.
        CmbTypeDocmnet.SelectedIndex = 0
        DUOrder.SelectedIndex = 0
    End Sub

    Sub FillComboBoxes()


        Dim da As New DataSet
        Dim Sql As String
        ' Only salesmen of the current branch are listed.
        Sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""

        Clsmain.filldataset(CmbNameSalesman, da, Sql, "1")

        ' SalesmanID, FromDateSalesman and TODateSalesman are shared values set outside this form;
        ' when SalesmanID holds a code, the form opens on that salesman and date range.
        If SalesmanID = "" Then
            CmbNameSalesman.SelectedValue = 0
        Else
            CmbNameSalesman.SelectedValue = CInt(SalesmanID)
            DTFrom.Text = FromDateSalesman
            DTTo.Text = TODateSalesman
        End If
        ' A SalesmanPosID other than "0" locks the combo to that salesman, overriding any
        ' selection made above.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
        ' Cleared so the passed-in salesman applies to this opening only, and later openings start
        ' from the defaults.
        SalesmanID = ""

    End Sub
    ''' <summary>
    ''' Walks the rows in order and keeps a running balance: each row adds NetSales minus
    ''' NetPayment, except rows with FrmValue 10 (opened as return invoices on double-click), whose
    ''' NetSales is subtracted instead. Example: row 1 with sales 100 and payment 30 gives Net 70;
    ''' row 2 with FrmValue 10 and sales 20 gives 50. The sum itself stays unrounded; only the
    ''' stored Net is rounded to 2 places. An error stops the walk silently and leaves later rows
    ''' unchanged.
    ''' </summary>
    Function SumTN()
        Try
            SumTN = 0
            Dim I As Integer
            For I = 0 To Tb.Tables("ViewalesmanBalance").Rows.Count - 1
                If Val(Tb.Tables("ViewalesmanBalance").Rows(I)("FrmValue")) = 10 Then
                    SumTN = (-1 * Val(Tb.Tables("ViewalesmanBalance").Rows(I)("NetSales"))) - Val(Tb.Tables("ViewalesmanBalance").Rows(I)("NetPayment")) + Val(SumTN)
                Else
                    SumTN = Val(Tb.Tables("ViewalesmanBalance").Rows(I)("NetSales")) - Val(Tb.Tables("ViewalesmanBalance").Rows(I)("NetPayment")) + Val(SumTN)
                End If
                Tb.Tables("ViewalesmanBalance").Rows(I)("Net") = Math.Round(Val(SumTN), 2)
            Next
        Catch ex As Exception
        End Try


    End Function

    ''' <summary>
    ''' Permission 311 governs showing the report (button and F7), and 312 governs printing (button
    ''' and F4).
    ''' </summary>
    Private Sub SetThisFormPermissions()

        Dim cPermissions As New Classes.ClsPermissions
        BtnShow.Enabled = cPermissions.HasPermission(PermissionString, 311)
        BtnPrint.Enabled = cPermissions.HasPermission(PermissionString, 312)


    End Sub
    Private Sub FillGridSearch()
        ' The wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
        Dim F As New Classes.FrmPleaseWait
        F.Show()
        Application.DoEvents()
        Dim Dad As SqlDataAdapter
        Dim Dcmd As SqlCommand
        Try

            Using Dcon As New SqlConnection
            Dcmd = New SqlCommand
            Dcon.ConnectionString = SqlConstring
            Dcon.Open()
            Dcmd = Dcon.CreateCommand
            Dcmd.CommandType = CommandType.StoredProcedure
            Dcmd.CommandText = "MovementSalesman"
            Dcmd.Parameters.AddWithValue("@SalesmanID", CmbNameSalesman.SelectedValue)
            Dcmd.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Dcmd.Parameters.AddWithValue("@ToDate", DTTo.Text)
            Dcmd.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Dcmd.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Dcmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dcmd.Parameters.AddWithValue("@FileYear", FinancialID)
            Dcmd.Parameters.AddWithValue("@Order", DUOrder.SelectedIndex)

            ' Val reads only the leading number of the text, so an entry such as "12.5.3" is sent
            ' as 12.5.
            Dcmd.Parameters.AddWithValue("@Amount", Val(TxtBalance.Text))
            Dcmd.Parameters.AddWithValue("@TypeDoc", CmbTypeDocmnet.SelectedIndex)
            ' @Ln is 0 for ar-Sa and 1 for en-Us.
            If currentLanguage = "ar-Sa" Then
                Dcmd.Parameters.AddWithValue("@Ln", 0)
            ElseIf currentLanguage = "en-Us" Then
                Dcmd.Parameters.AddWithValue("@Ln", 1)
            End If
            ' The adapter is created from the bare text and then given Dcmd as its select command,
            ' so the stored-procedure type and all the parameters above are what actually run.
            Dad = New SqlDataAdapter(Dcmd.CommandText, Dcon)
            Dad.SelectCommand = Dcmd

            ' Fill appends to an existing table, so clearing first stops rows from earlier runs,
            ' including their summary rows, from piling up.
            Tb.Clear()
            Dad.Fill(Tb, "ViewalesmanBalance")

            DGVINVOICE.DataSource = Tb.Tables("ViewalesmanBalance")

            Dcon.Close()
            ' SumTN must run before ADDTotalD, which copies a Net value, and before the summary
            ' rows exist, so that they stay out of the running balance.
            SumTN()
            ADDTotalD()

            MoveRow()



            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs whether or not the query failed, after the connection block has ended.
        Clsmain.DBOperation()
        F.Close()
    End Sub
    Private Sub MoveRow()
        Try



            ' Makes the last grid row current through its DocNo cell, which brings the summary row
            ' into view after a fill; any error is ignored.
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("DocNo", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ADDTotalD()
        Try
            ' Separator row marked "========" with zero amounts; DGVINVOICE_RowsAdded also stops
            ' its serial numbering at this marker.
            Dim DRow As DataRow : DRow = Tb.Tables("ViewalesmanBalance").NewRow()
            DRow("TypeNameGaid") = "========"
            DRow("Net") = 0
            DRow("NetPayment") = 0
            DRow("NetSales") = 0

            Tb.Tables("ViewalesmanBalance").Rows.Add(DRow)

            DRow = Tb.Tables("ViewalesmanBalance").NewRow()
            DRow("TypeNameGaid") = Clsmain.GetMsg("RemainN")
            Try
                ' Net is copied from the table row whose index is the grid row count minus two; if
                ' that index does not exist, the remaining-balance row shows 0.
                DRow("Net") = Tb.Tables("ViewalesmanBalance").Rows(DGVINVOICE.Rows.Count - 2)("Net")
            Catch ex As Exception
                DRow("Net") = 0
            End Try

            ' Totals are taken after the zero-valued separator is added and before this row is, so
            ' they cover the data rows. NetSales is summed as stored, without the sign flip SumTN
            ' applies to FrmValue 10.
            DRow("NetPayment") = SumTotal("NetPayment")
            DRow("NetSales") = SumTotal("NetSales")

            Tb.Tables("ViewalesmanBalance").Rows.Add(DRow)

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Sums the named column over all current table rows with DataTable.Compute and rounds to 2
    ''' places; any error, such as an unknown column, returns 0. The name is pasted into the
    ''' expression text, so it must be a plain column name.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try

            SumTotal = Math.Round(Val(Tb.Tables("ViewalesmanBalance").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Builds an opening-balance row whose NetSales is the salesman's starting account balance and
    ''' whose FrmValue is 9.
    ''' </summary>
    Private Sub ADDTotalDOpen()
        Try
            Dim DRow As DataRow : DRow = Tb.Tables("ViewalesmanBalance").NewRow()
            DRow("TypeNameGaid") = Clsmain.GetMsg("OpenBaN")
            DRow("NetSales") = GetStartBlance()
            DRow("NetPayment") = 0
            DRow("Net") = 0
            DRow("FrmValue") = 9
            Tb.Tables("ViewalesmanBalance").Rows.Add(DRow)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the salesman account's opening debit minus opening credit for the current branch and
    ''' financial year, matched through SalesManInfo.AccID. Only the first row read is used; no
    ''' match or an error leaves the result at 0.
    ''' </summary>
    Function GetStartBlance()
        Try
            GetStartBlance = "0"
            Dim cmd As SqlCommand
            Dim Cn As SqlConnection = New SqlConnection
            Cn.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = Cn
            Cn.Open()
            cmd.CommandText = "SELECT    dbo.AccountBalance.StartDebit-dbo.AccountBalance.StartCredit," & _
               "  dbo.AccountBalance.FinancialID" & _
               " FROM         dbo.AccountBalance INNER JOIN" & _
               "        dbo.SalesManInfo ON dbo.AccountBalance.AccID = dbo.SalesManInfo.AccID AND" & _
               " dbo.AccountBalance.BranchID = dbo.SalesManInfo.BranchID" & _
               " where  dbo.SalesManInfo.SalesManCode=@SalesManCode and  dbo.SalesManInfo.BranchID=" & _
               "@BranchID and dbo.AccountBalance.FinancialID=@FinancialID"
            cmd.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)

            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                GetStartBlance = Val(dr.Item(0).ToString)
            End If
            dr.Close()
            Cn.Close()

        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Colours only the Net cell: positive values get a light red background, negative values a
    ''' light yellow, and zero keeps the default. Exceptions raised while comparing are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            If DGVINVOICE.Rows(e.RowIndex).Cells("Net").Value > 0 Then

                DGVINVOICE(DGVINVOICE.Columns("Net").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("Net").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("Net").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)

            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On each add it walks every grid row and renumbers Sr from 1, stopping at the separator row
    ''' so the summary rows get no serial number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim SrNo As Integer = 1
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            If R.IsNewRow = False Then
                If R.Cells("TypeNameGaid").Value = "========" Then
                    Exit For
                End If
                R.Cells("Sr").Value = SrNo
                SrNo = SrNo + 1

            End If
        Next

    End Sub
    Private Sub ADDTotal()
        Try
            Dim DRow As DataRow : DRow = Tb.Tables("ViewalesmanBalance").NewRow()
            DRow("TypeNameGaid") = Clsmain.GetMsg("TotalN")

            DRow("Net") = SumTotal("NetSales") - SumTotal("NetPayment")
            DRow("NetSales") = SumTotal("NetSales")
            DRow("NetPayment") = SumTotal("NetPayment")
            Tb.Tables("ViewalesmanBalance").Rows.Add(DRow)

        Catch ex As Exception


        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The shortcuts follow the buttons' enabled state. The function never sets its result, so it
    ''' returns False and every key still goes through normal processing.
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
    ''' The current row's FrmValue chooses the form: 9 opens a sales invoice, 10 a return invoice,
    ''' 11 a receipt voucher and 13 a discount voucher; other values do nothing. Each form opens
    ''' under the same MDI parent and gets the row's InvoiceID through GetTypeAddj. A saved width is
    ''' applied only when GetSizeWForm does not return "0".
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try
            If IsDBNull(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) Then
            Else
                If DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 9 Then



                    Dim FrmSI As New FrmSalesInvoices


                    If Clsmain.GetSizeWForm("Sales") <> "0" Then FrmSI.Width = Clsmain.GetSizeWForm("Sales")

                    FrmSI.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    FrmSI.MdiParent = Me.MdiParent
                    FrmSI.Show()


                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 10 Then

                    Dim FrmSRI As New FrmReturnSalesInvoices


                    If Clsmain.GetSizeWForm("Sales") <> "0" Then FrmSRI.Width = Clsmain.GetSizeWForm("Sales")

                    FrmSRI.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    FrmSRI.MdiParent = Me.MdiParent
                    FrmSRI.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 11 Then
                    ' A count of 1 from the voucher view for this code, branch and year opens the
                    ' simple receipt form; any other count opens the composite one.
                    If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString, "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then

                        Dim FrmVR As New Accounting.FrmReceiptVouchers


                        If Clsmain.GetSizeWForm("Vou") <> "0" Then FrmVR.Width = Clsmain.GetSizeWForm("Vou")

                        FrmVR.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                        FrmVR.MdiParent = Me.MdiParent
                        FrmVR.Show()
                    Else
                        Dim FrmVR As New Accounting.FrmReceiptVouchersComposite


                        If Clsmain.GetSizeWForm("Vou") <> "0" Then FrmVR.Width = Clsmain.GetSizeWForm("Vou")

                        FrmVR.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                        FrmVR.MdiParent = Me.MdiParent
                        FrmVR.Show()
                    End If
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 13 Then
                    Dim FrmVR As New Accounting.FrmDiscountVouchers

                    If Clsmain.GetSizeWForm("Vou") <> "0" Then FrmVR.Width = Clsmain.GetSizeWForm("Vou")
                    FrmVR.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    FrmVR.MdiParent = Me.MdiParent
                    FrmVR.Show()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog when a bound value
    ''' cannot be displayed or parsed.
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
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Picks the Arabic or English report file and header by language. It then hands the whole
    ''' table, separator and summary rows included, to the report viewer along with the salesman
    ''' name. Errors are ignored silently.
    ''' </summary>
    Function BTNPRINTED()
        Try


            Dim ListOfselectedTypes As String = ""
            Dim Rptname As String = ""
            Dim header As String = ""
            If currentLanguage = "ar-Sa" Then
                Rptname = Application.StartupPath & "\SalesmanMovementDetails.rpt"
                header = " كشف حركة مستندات المندوبين : " & DTFrom.Text & " إلى تاريخ :" & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Rptname = Application.StartupPath & "\SalesmanMovementDetailsEng.rpt"
                header = " Report Of Movement Document Salesman From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Rp As New Reports.ClsReport
            Rp.SetvaluesForReport(ListOfselectedTypes, Tb, Rptname, "ViewalesmanBalance")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.GetValue3(3, header, CmbNameSalesman.Text)
            FrmRpt.Show()
        Catch ex As Exception

        End Try
    End Function
    Private Sub FrmReportOfSalesInvoices_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Loads the user's permission string for this branch, applies it to the buttons, and then
        ' runs the report at once if showing is allowed.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then FillGridSearch()

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' Pressing Ctrl in the salesman box opens search dialog "26", and a result other than "0"
    ''' becomes the selected salesman. On Error Resume Next hides any failure.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim R As New BasicData.FrmSearchData
                R.Frm = "26"
                R.ShowDialog()
                If R.NOR <> "0" Then
                    Me.CmbNameSalesman.SelectedValue = R.NOR
                End If

        End Select

    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Both number boxes accept only digits, Enter (13), backspace (8) and code 0; every other
        ' key is dropped.
        If Not (Asc(e.KeyChar) = 13) AndAlso Not (Asc(e.KeyChar) = 0) AndAlso Not (Asc(e.KeyChar) = 8) AndAlso Not (IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalance.KeyPress
        ' Accepts digits, "." and backspace only. More than one dot can be typed, and Val then
        ' reads only up to the second dot.
        If Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9") Then
            Exit Sub
        Else
            If Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = 8 Then
                Exit Sub

            Else
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub TxtBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBalance.TextChanged

    End Sub
End Class
