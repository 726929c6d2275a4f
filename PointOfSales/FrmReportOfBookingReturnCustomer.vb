' Lists and prints return job orders for the current branch and financial year. On load the form
' reads the user's permission string, sets a default start date and fills the user filter. On show
' it sets the Show and Print buttons, which F7 and F4 also follow, then fills the grid.
' FillGridSearch builds the filters from the controls and loads ViewAllInvoice into the shared
' dataset Tb. It then adds a separator row and a totals row and selects the last row. Printing
' passes that same Tb, extra rows included, to the report, so the printout always matches the last
' grid shown.
Imports System.Data.SqlClient

Public Class FrmReportOfBookingReturnCustomer
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Holds one table, "ViewAllInvoice", which FillGridSearch refills and SumTotal, ADDTotal and
    ''' BTNPRINTED all read.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportOfBookingReturnCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run before FillComboBoxes and SetThisFormPermissions, since both check
        ' PermissionString against it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()

        ' Index 5 orders rows by DateGr then TimeIN, so this is the default order for the first
        ' fill.
        DUOrder.SelectedIndex = 5
    End Sub
    Public Sub FillComboBoxes()
        Dim Tbl As New DataSet

        Dim Sql As String = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, Tbl, Sql, "1")
        ' A selected value of 0 means no user filter in FillGridSearch.
        CmbUserName.SelectedValue = 0

        ' Without the RUser right the combo is locked to the logged-in user, so the report only
        ' shows that user's rows.
        If Not ClsPer.HasPermission(PermissionString, FrmPermission.RUser) Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If

    End Sub
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim x As New BasicData.FrmSearchData
                x.Frm = "24"
                x.ShowDialog()
                ' A returned NOR of "0" means nothing was picked, so the current selection stays.
                If x.NOR <> "0" Then
                    CmbUserName.SelectedValue = x.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Only the Shown handler calls this; ProcessCmdKey reads the same Enabled states for F7 and
    ''' F4.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, FrmPermission.RShow)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, FrmPermission.RPrint)
    End Sub

    Function GetTypeAddjR(ByVal Addj As String)
        ' Only stores the argument; the function returns nothing.
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim Frmwait As New Classes.FrmPleaseWait
        Frmwait.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()

        Try

            Dim Wh As String = ""
            Dim orderString As String = ""
            ' A To number alone adds no number filter, while a From number alone matches that one
            ' invoice.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Wh = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Wh = "And InvoiceID  =@FromNo"
            End If

            ' The date filter needs both masked boxes filled; "/  /" is how an empty mask reads.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Wh = Wh & " And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If
            ' Always added, so only rows with FrmValue 31 are ever listed.
            Wh = Wh & "  And FrmValue=31"

            If TxtCustomerName.Text.Trim = "" Then
            Else
                Wh = Wh & "  And (PCName like @CustomerName OR PCNameEng like @CustomerName)"
            End If

            If CmbUserName.SelectedValue = 0 Then
            Else
                ' Example: user 3 with Arabic and order index 1 gives "... And FrmValue=31  And
                ' UserID = 3 Order By PCName".
                Wh = Wh & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Wh = Wh & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Wh = Wh & "  And PayType=1"
            End If

            ' ORDER BY must come last in Wh, so every filter has to be added above this block;
            ' orderString is also placed in ROW_NUMBER OVER so that Sr counts in the chosen order.
            If DUOrder.SelectedIndex = 0 Then
                Wh = Wh & " Order By PrCuID"
                orderString = " Order By PrCuID"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Wh = Wh & " Order By PCName"
                    orderString = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    Wh = Wh & " Order By PCNameEng"
                    orderString = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                Wh = Wh & " ORDER BY NetInv  DESC "
                orderString = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                Wh = Wh & " Order By NetInv ASC"
                orderString = " Order By NetInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                ' The cast sorts numerically, so 9 comes before 10.
                Wh = Wh & " Order By Cast(InvoiceID as int)"
                orderString = " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 5 Then
                Wh = Wh & " Order By DateGr,TimeIN"
                orderString = " Order By DateGr,TimeIN"
            End If
            ' Whichever name column is read, it is aliased as PCName, so the grid and ADDTotal use
            ' a single column name.
            Dim AS_PCName As String = ""
            If currentLanguage = "ar-Sa" Then
                AS_PCName = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                AS_PCName = "PCNameEng"
            End If
            ' InvNo is aliased as InvoiceID, and MoveRow and the double-click handler look cells
            ' up by that name.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & orderString & ") as Sr,InvoiceCode,InvNo as InvoiceID, RInvNo as ReturnInvoiceID," & AS_PCName & " as PCName,DateGr,TotalInv,TaxAmount,BonusPercent,DiscountInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & Wh & " ", SqlConstring)
            ' All five parameters are added even when Wh does not use them; SQL Server ignores the
            ' ones the query text never names.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            ' The name goes to LIKE as part of a name, so any customer whose name holds it matches.
            Ad.SelectCommand.Parameters.AddWithValue("@CustomerName", "%" & TxtCustomerName.Text & "%")
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing stops the rows of the last search, including its separator and total rows,
            ' from piling up.
            Tb.Clear()

            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' ADDTotal runs before MoveRow, so the row MoveRow selects is the totals row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        ' Runs whether the query worked or failed.
        Clsmain.DBOperation()
        Frmwait.Close()

    End Sub
    Private Sub MoveRow()
        Try
            If (DGVINVOICE.Rows.Count > 0) Then
                ' Selecting the last row scrolls the grid to the totals; any failure is ignored.
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Function SumTotal(ByVal T As String)
        Dim x As Object
        Try
            ' Compute sums the whole table, and ADDTotal calls it after the separator row is
            ' added. That row holds 0 in every summed column, so it adds nothing. Example:
            ' TotalInv values 100.456 and 50 give 150.456, rounded to 150.46. A null sum gives
            ' Val("") = 0, and an error also gives 0.
            x = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            x = 0
        End Try
        Return x
    End Function
    Private Sub ADDTotal()
        Try
            Dim ROW As DataRow = Tb.Tables("ViewAllInvoice").NewRow
            '-------------------EmptyRow---------------------------------------
            ROW("InvoiceID") = DBNull.Value
            ROW("DateGr") = "========"
            ROW("PCName") = "================"
            ROW("DiscountInv") = 0
            ROW("TotalInv") = 0
            ROW("BonusPercent") = 0
            ROW("TaxAmount") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(ROW)
            '-------------------TotalRow---------------------------------
            ROW = Tb.Tables("ViewAllInvoice").NewRow
            ' The label goes in PCName, which is the visible name column whatever the language.
            ROW("PCName") = Clsmain.GetMsg("TotalN")
            ROW("DiscountInv") = SumTotal("DiscountInv")
            ROW("TotalInv") = SumTotal("TotalInv")
            ROW("BonusPercent") = SumTotal("BonusPercent")
            ROW("TaxAmount") = SumTotal("TaxAmount")
            Tb.Tables("ViewAllInvoice").Rows.Add(ROW)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 and F4 do nothing while their buttons are disabled, so keys cannot get past the
        ' permission checks.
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
    Private Function NOtOpen(ByVal frm As String) As Boolean
        ' Returns True when an MDI child of that name exists, comparing without case, and brings
        ' that form to the front.
        NOtOpen = False
        Dim Fr As System.Windows.Forms.Form
        For Each Fr In Me.MdiChildren
            If UCase(Fr.Name) = UCase(frm) Then
                NOtOpen = True
                Fr.Show()
                Fr.BringToFront()
                Exit For
            End If
        Next

    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Rows with an empty InvoiceID, the separator and totals rows, open nothing.
            If Not DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then
                Dim Fr As New FrmReturnInvoiceJobOrder
                ' A stored width of "0" keeps the form's own width.
                If Clsmain.GetSizeWForm("RBook") <> "0" Then
                    Fr.Width = Clsmain.GetSizeWForm("RBook")
                End If

                ' The grid's invoice number is turned into a reference by GetInvoiceRef before it
                ' is passed with type 0.
                Fr.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Fr.MdiParent = Me.MdiParent
                Fr.Show()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        ' Handling this event stops the grid's default data error dialog from appearing.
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
    Function BTNPRINTED()
        Try
            ' Wh stays empty, so no extra filter reaches the report, and it prints Tb exactly as
            ' the grid shows it.
            Dim Wh As String = ""
            Dim RptTitle As String = ""
            Dim RPath As String = ""
            ' The language picks both the report file and the title; any other language leaves
            ' both empty.
            If currentLanguage = "ar-Sa" Then

                RPath = Application.StartupPath & "\ReportOfBookingInvoiceReturn.rpt"
                RptTitle = "كشف مرتجعات أوامر العمل من تاريخ  : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""

            ElseIf currentLanguage = "en-Us" Then
                RPath = Application.StartupPath & "\ReportOfBookingInvoiceReturnEng.rpt"
                RptTitle = "Report Of Return Job Order From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim ReportClass As New Reports.ClsReport
            ReportClass.SetvaluesForReport(Wh, Tb, RPath, "ViewAllInvoice")
            Dim frm As New Reports.FrmMainReport
            frm.GetValue(2, RptTitle)
            frm.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        ' Lets through Enter (13), 0, Backspace (8) and digits; every other key is swallowed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' The Show and Print buttons are set from permissions before the first fill, which runs only
    ''' with the show right.
    ''' </summary>
    Private Sub FrmReportOfBookingReturnCustomer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            FillGridSearch()
        End If
    End Sub
End Class
