' Lists quotations (rows of ViewAllInvoice with FrmValue=8) for the current branch and financial
' period. The list can be filtered by number range, date range, customer name, salesman and pay
' type, and sorted by the choice in DUOrder. When the form is shown, the user's permissions are
' loaded first, and then FillGridSearch runs. FillGridSearch builds a parameterised filter and
' sort, refills the shared DataSet Tb, appends a separator row and a totals row through ADDTotal,
' and selects the last row. Printing hands the same Tb to a Crystal report, so the printout
' reflects the last search, including the extra rows. Double-clicking a real row opens that
' quotation in FrmQuotations.
Imports Classes
Public Class FrmReportOfQuotation
    Dim Clsmain As New ClsClasses

    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED; each search clears and refills
    ''' its ViewAllInvoice table.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportOfQuotation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()
        ' Index 5 makes the default sort date then time (DateGr, TimeIN).
        DUOrder.SelectedIndex = 5
    End Sub
    Sub FillComboBoxes()
        Dim DTser As New DataSet
        Dim QUERYser As String = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Call Clsmain.filldataset(CmbNameSalesman, DTser, QUERYser, "1")
        ' Value 0 stands for all salesmen, because FillGridSearch adds no salesman filter when
        ' SelectedValue is 0.
        CmbNameSalesman.SelectedValue = 0
        ' A user tied to a salesman gets the combo locked to that salesman, so every search is
        ' filtered by that salesman.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        'Adjust permissions according to the specified User 
        Dim CPermissions As New ClsPermissions     'Instantiate the permissions class
        ' Permissions 242 and 243 gate Show and Print, and the F7 and F4 shortcuts check these
        ' same Enabled flags.
        BtnShow.Enabled = CPermissions.HasPermission(PermissionString, 242)
        BtnPrint.Enabled = CPermissions.HasPermission(PermissionString, 243)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the query blocks the UI thread; the form is
        ' closed after the Try block, so it also closes when the search fails.
        Dim Frm As New FrmPleaseWait
        Frm.Show()
        Application.DoEvents()
        Try
            Dim MainTitle As String
            Dim Addjcriteria As String = ""
            Dim AddjcriteriaPri As String = ""
            Dim SearchParams As New List(Of SqlClient.SqlParameter)


            ' With both numbers filled the filter is BETWEEN, with only From filled it is
            ' equality, and To alone is ignored; for example, From 10 and To 20 gives InvoiceID
            ' BETWEEN 10 AND 20.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then

                Addjcriteria = "And InvoiceID  BETWEEN @FromNo AND @ToNo "
                SearchParams.Add(New SqlClient.SqlParameter("@FromNo", CObj(CDec(TxtFromNo.Text))))
                SearchParams.Add(New SqlClient.SqlParameter("@ToNo", CObj(CDec(TxtToNo.Text))))
            ElseIf TxtFromNo.Text <> "" Then
                Addjcriteria = "And InvoiceID  =@FromNo "
                ' CDec throws on a non-numeric entry. The catch then clears the previous results
                ' from Tb.
                SearchParams.Add(New SqlClient.SqlParameter("@FromNo", CObj(CDec(TxtFromNo.Text))))
            End If

            ' "/  /" is the text of an empty masked date box, so the date filter applies only when
            ' both dates are filled, and it passes them as text.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Addjcriteria = Addjcriteria & "And DateGr  BETWEEN @DateFrom AND @DateTo "
                SearchParams.Add(New SqlClient.SqlParameter("@DateFrom", CObj(DTFrom.Text)))
                SearchParams.Add(New SqlClient.SqlParameter("@DateTo", CObj(DTTo.Text)))
            End If

            If TxtCustomerName.Text.Trim = "" Then
            Else
                Addjcriteria = Addjcriteria & "  And (PCName like @CustName OR PCNameEng like @CustName)"
                ' The % wrapping matches the text anywhere in the Arabic or English name; for
                ' example, "ali" becomes "%ali%".
                SearchParams.Add(New SqlClient.SqlParameter("@CustName", CObj("%" & TxtCustomerName.Text & "%")))


            End If

            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                Addjcriteria = Addjcriteria & "  And SalesManCode= @SalesMan"
                SearchParams.Add(New SqlClient.SqlParameter("@SalesMan", CmbNameSalesman.SelectedValue))

            End If

            ' Index 0 applies no pay filter, index 1 keeps PayType 0 and index 2 keeps PayType 1;
            ' the query's Type column labels 0 as Cash and anything else as Credit.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Addjcriteria &= "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Addjcriteria &= "  And PayType=1"
            End If

            ' The same ORDER BY text is appended to the filter and used inside ROW_NUMBER OVER, so
            ' the Sr numbers follow the displayed order; it must stay the last thing appended to
            ' Addjcriteria.
            If DUOrder.SelectedIndex = 0 Then
                Addjcriteria = Addjcriteria & " Order By PrCuID"
                AddjcriteriaPri = " Order By PrCuID"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Addjcriteria = Addjcriteria & " Order By PCName"
                    AddjcriteriaPri = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    Addjcriteria = Addjcriteria & " Order By PCNameEng"
                    AddjcriteriaPri = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                Addjcriteria = Addjcriteria & " ORDER BY NetInv  DESC "
                AddjcriteriaPri = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                Addjcriteria = Addjcriteria & " Order By NetInv ASC"
                AddjcriteriaPri = " Order By NetInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                ' Casting to int sorts numerically, so 9 comes before 10, unlike string order.
                Addjcriteria = Addjcriteria & " Order By Cast(InvoiceID as int)"
                AddjcriteriaPri = " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 5 Then
                Addjcriteria = Addjcriteria & " Order By DateGr,TimeIN"
                AddjcriteriaPri = " Order By DateGr,TimeIN"
            End If
            ' Picks the Arabic or English customer name column; it is aliased as PCName, so the
            ' grid and report columns keep one name.
            MainTitle = ""
            If currentLanguage = "ar-Sa" Then
                MainTitle = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                MainTitle = "PCNameEng"
            End If
            ' Addjcriteria begins with "And", so it follows FrmValue=8 directly; InvNo is aliased
            ' as InvoiceID, so the grid's InvoiceID column shows InvNo.
            Ad = New SqlClient.SqlDataAdapter("Select  ROW_NUMBER() OVER(" & AddjcriteriaPri & ") as Sr,InvoiceCode,InvNo as InvoiceID," & MainTitle & " as PCName,PayType,Note, case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type ,Customer,DateGr,DateEnd,TotalInv,DiscountInv,TaxAmount,NetInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & "  And FrmValue=8 " & Addjcriteria & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(SearchParams.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing drops the previous rows, including the old separator and totals rows,
            ' before the refill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")

            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' Totals are added after the fill so the sums cover only fetched rows; MoveRow then
            ' selects the totals row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

            Tb.Clear()
            MsgBox(ex.Message)
        End Try
        Clsmain.DBOperation()
        Frm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' After ADDTotal the last row is the totals row; any selection error is ignored.
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Function SumTotal(ByVal T As String)
        Try

            ' Val turns the text of a null or empty sum (no rows) into 0; the result is rounded to
            ' 2 decimals, and any exception returns 0.
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)

        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    Private Sub ADDTotal()
        Try

            Dim NewRow As DataRow
            NewRow = Tb.Tables("ViewAllInvoice").NewRow
            ' The separator row keeps a null InvoiceID, so a double-click ignores it; its text
            ' columns hold '=' characters to draw a line.
            NewRow("InvoiceID") = DBNull.Value
            NewRow("DateGr") = "========"
            NewRow("PCName") = "================"
            NewRow("Type") = "======="
            NewRow("Customer") = "=========="
            Tb.Tables("ViewAllInvoice").Rows.Add(NewRow)

            ' The totals row shows a label in PCName and sums of the four amount columns, taken
            ' before it is added so it does not count itself; errors are swallowed, leaving the
            ' grid without totals.
            NewRow = Tb.Tables("ViewAllInvoice").NewRow()
            NewRow("PCName") = Clsmain.GetMsg("TotalN")

            NewRow("NetInv") = SumTotal("NetInv")
            NewRow("DiscountInv") = SumTotal("DiscountInv")
            NewRow("TaxAmount") = SumTotal("TaxAmount")
            NewRow("TotalInv") = SumTotal("TotalInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(NewRow)

        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' F7 shows, F4 prints and Escape closes; the function returns False, so the keys still go
        ' through normal processing.
        If keyData = Windows.Forms.Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            End If

        End If


        If keyData = Windows.Forms.Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            End If

        End If



        If keyData = Windows.Forms.Keys.Escape Then
            Me.Close()
        End If

    End Function
    ''' <summary>
    ''' Searches this form's MDI children by name, ignoring case; if one matches, it is shown and
    ''' brought to the front and True is returned.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        Dim ffrm As Form
        NOtOpen = False

        For Each ffrm In Me.MdiChildren
            If UCase(ffrm.Name) = UCase(frm) Then
                NOtOpen = True
                ffrm.Show()
                ffrm.BringToFront()
                Exit For
            End If

        Next
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The separator and totals rows have a null InvoiceID whose text is empty, so only
            ' fetched rows open a quotation.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim FrmQuotations As New FrmQuotations
                FrmQuotations.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmQuotations.MdiParent = Me.MdiParent
                FrmQuotations.Show()
            End If
        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Having a handler stops the grid's default error dialog, for example when the '=' text meets
    ''' a typed column.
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
        Call BTNPRINTED()
    End Sub

    Function BTNPRINTED()
        Try

            ' MainTitle stays empty; the report file and subtitle follow the language, and the
            ' subtitle embeds the two date boxes as typed.
            Dim MainTitle As String = ""
            Dim SUBTitle As String = ""
            Dim CrystalPath As String = ""
            If currentLanguage = "ar-Sa" Then
                CrystalPath = System.Windows.Forms.Application.StartupPath() & "\ReportOfQuotation.rpt"
                SUBTitle = "كشف عروض الاسعار من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                CrystalPath = System.Windows.Forms.Application.StartupPath() & "\ReportOfQuotationEng.rpt"
                SUBTitle = "Report Of Quotations From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim Reportobj As New Reports.ClsReport
            ' The whole Tb goes to the report, so any separator and totals rows from the last
            ' search are printed too.
            Reportobj.SetvaluesForReport(MainTitle, Tb, CrystalPath, "ViewAllInvoice")
            Dim Frm As New Reports.FrmMainReport
            Frm.GetValue(2, SUBTitle)
            Frm.Show()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Keeps only Enter (13), Backspace (8), character 0 and digits, so the number boxes
        ' normally hold digits for CDec in FillGridSearch.
        If Not Asc(e.KeyChar) = 13 And Not Asc(e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 And Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub FrmReportOfQuotation_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Permissions are loaded first, so the first fill runs only with the show permission.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then FillGridSearch()
    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp

        ' Errors are ignored; the Ctrl key opens search form "26", and a result of "0" means
        ' nothing was chosen, so the current salesman is kept.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "26"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR = "0" Then
                Else
                    CmbNameSalesman.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub
End Class
