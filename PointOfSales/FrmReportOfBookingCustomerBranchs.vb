' Lists booking invoices (rows with FrmValue 30) from ViewAllInvoice in a grid, filtered by
' booking and delivery date ranges, customer name, mobile, branch, status and linked-document
' type. Load sets default choices and dates, then Shown reads the user's permission string and, if
' the show right is granted, runs FillGridSearch; the show button and F7 run it again.
' FillGridSearch builds a parameterised WHERE and ORDER BY fragment, refills the shared data set
' Tb, then calls ADDTotal and MoveRow. Double-clicking a row stores its branch and invoice
' reference in the public fields BrJOBID and InJOBID and closes the form.
Imports Classes

Public Class FrmReportOfBookingCustomerBranchs

    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal and ADDTotal; it is cleared and refilled on each search,
    ''' and the sums are computed over its "ViewAllInvoice" table.
    ''' </summary>
    Dim Tb As DataSet = New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Both keep "0" unless a grid row is double-clicked before the form closes.
    ''' </summary>
    Public BrJOBID As String = "0"
    Public InJOBID As String = "0"

    Private Sub FrmReportOfBookingCustomerBranchs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Status index 1 applies the "booked quantity exceeds FrmValue 9 quantity" filter in
        ' FillGridSearch, and DUOrder index 1 orders by InvoiceID cast to int.
        CmbStatsBooking.SelectedIndex = 1
        CmbBookingType.SelectedIndex = 0

        FillComboBoxes()

        DUOrder.SelectedIndex = 1
        Try
            DTFrom.Text = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)

            DTFromEnd.Text = DTFrom.Text

            Dim xx As String
            xx = Clsmain.GetEnter2("SettingSystem", "BookingDay")
            ' The delivery range ends a set number of days after today, e.g. a BookingDay setting
            ' of 7 ends it seven days ahead; Val of a non-numeric setting gives 0, so the range
            ' ends today.
            DTToEnd.Text = Format(DateAdd("d", Val(xx), Format(Now, "yyyy/MM/dd")), "yyyy/MM/dd")


        Catch ex As Exception

        End Try

    End Sub
#Region "FillComboBoxes"
    Sub FillComboBoxes()

        Dim db As New DataSet
        Dim qur As String

        qur = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where " & _
         "BWType=0"
        Clsmain.filldataset(CmbBranchName, db, qur, "1")
        ' The value 0 is the "all branches" choice that FillGridSearch tests for as "0" before
        ' adding a BranchID condition.
        CmbBranchName.SelectedValue = 0
    End Sub
#End Region
    Private Sub SetThisFormPermissions()
        Dim SpecificPermissions As New ClsPermissions
        ' BtnShow.Enabled is also the gate for F7 and for the automatic search in Shown, so this
        ' one flag controls every way to run the search.
        BtnShow.Enabled = SpecificPermissions.HasPermission(PermissionString, FrmPermission.RShow)
    End Sub
    Private Sub FillGridSearch()
        Dim Wclause As String
            Dim Oclause As String
            Dim ColumnName As String
            Dim SqlParams As New List(Of SqlClient.SqlParameter)
            ' DoEvents lets the wait form paint before the blocking query runs on the same thread.
            Dim FPleaseWait As New FrmPleaseWait
            FPleaseWait.Show()
            System.Windows.Forms.Application.DoEvents()
            Try

                Wclause = ""
                Oclause = ""
            ' "/  /" is what an empty date mask returns; a range is used only when both of its
            ' ends are filled.
            If DTFrom.Text.Trim <> ("/  /") And DTTo.Text.Trim <> ("/  /") Then
                Wclause = Wclause & " And DateGr  BETWEEN @DateGrFrom AND @DateGrTo"
                SqlParams.Add(New SqlClient.SqlParameter("@DateGrFrom", DTFrom.Text))
                SqlParams.Add(New SqlClient.SqlParameter("@DateGrTo", DTTo.Text))
            End If

            If DTFromEnd.Text.Trim <> ("/  /") And DTToEnd.Text.Trim <> ("/  /") Then
                Wclause = Wclause & " And DateDelivery  BETWEEN @DateDeliveryFrom AND @DateDeliveryTo"
                SqlParams.Add(New SqlClient.SqlParameter("@DateDeliveryFrom", DTFromEnd.Text))
                SqlParams.Add(New SqlClient.SqlParameter("@DateDeliveryTo", DTToEnd.Text))
            End If

            Wclause = Wclause & "  And FrmValue=30"
            If TxtCustomerName.Text.Trim = "" Then
            Else
                ' The text is passed between wildcards, so LIKE matches any name that holds it.
                Wclause = Wclause & "  And (PCName like @CustomerName OR PCNameEng like @CustomerName)"
                SqlParams.Add(New SqlClient.SqlParameter("@CustomerName", "%" & TxtCustomerName.Text & "%"))
            End If

            ' For any other branch, its code is appended to the SQL text itself rather than passed
            ' as a parameter.
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Wclause = Wclause & "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If

            If TxtMobileCustomer.Text.Trim <> "" Then
                Wclause = Wclause & "  And (MobileCustomer =@MobileCustomer OR Mobile=@MobileCustomer)"
                SqlParams.Add(New SqlClient.SqlParameter("@MobileCustomer", TxtMobileCustomer.Text))
            End If

            ' Index 1 keeps bookings whose sum of (Quantity - OtherPrice) * QuantityFull is
            ' greater than the sum of Quantity * QuantityFull over FrmValue 9 rows whose BookingID
            ' is this invoice, and that no FrmValue 31 row names as ReturnInvoiceID. Example: 10
            ' booked against 4 is kept; 10 against 10 fails the test and is listed under index 2
            ' instead. Index 3 lists only bookings named by a FrmValue 31 row, and index 0 adds no
            ' status filter.
            If CmbStatsBooking.SelectedIndex = 1 Then
                Wclause = Wclause & "  And (isnull((Select Sum((Quantity-OtherPrice)*(QuantityFull)) from ViewAllInvoice_InvoiceDetails where BranchID=ViewAllInvoice.BranchID and FinancialID=" & FinancialID & " and FrmValue=30 and InvoiceID=ViewAllInvoice.InvoiceID),0)>isnull((Select Sum(Quantity*QuantityFull) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and BookingID=ViewAllInvoice.InvoiceID),0))"
                Wclause = Wclause & "  And InvoiceID  not in  (select ReturnInvoiceID from AllInvoices where BranchID =ViewAllInvoice.BranchID And FinancialID= " & FinancialID & " and FrmValue=31) "
            ElseIf CmbStatsBooking.SelectedIndex = 2 Then
                Wclause = Wclause & "  And (isnull((Select Sum((Quantity-OtherPrice)*(QuantityFull)) from ViewAllInvoice_InvoiceDetails where BranchID =ViewAllInvoice.BranchID and FinancialID=" & FinancialID & " and FrmValue=30 and InvoiceID=ViewAllInvoice.InvoiceID),0)<=isnull((Select Sum(Quantity*QuantityFull) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and BookingID=ViewAllInvoice.InvoiceID),0))"
                Wclause = Wclause & "  And InvoiceID  not in  (select ReturnInvoiceID from AllInvoices where BranchID =ViewAllInvoice.BranchID And FinancialID= " & FinancialID & " and FrmValue=31) "
            ElseIf CmbStatsBooking.SelectedIndex = 3 Then
                Wclause = Wclause & "  And InvoiceID  in (select ReturnInvoiceID from AllInvoices where BranchID =ViewAllInvoice.BranchID And FinancialID= " & FinancialID & " and FrmValue=31) "
            End If


            ' Only index 1 of the status list enables this list, since its change handler resets
            ' it to 0 otherwise. Types 1 to 3 test links from FrmValue 23 documents (and their
            ' FrmValue 24 returns); types 4 and 5 test links from FrmValue 5 documents and whether
            ' a FrmValue 6 row names them.
            If CmbBookingType.SelectedIndex = 1 Then
                Wclause = Wclause & "  And InvoiceID  not in (select BookingID from AllInvoices where OrderPurchase =ViewAllInvoice.BranchID And FinancialID= " & FinancialID & " and FrmValue=23) "
            ElseIf CmbBookingType.SelectedIndex = 2 Then
                Wclause = Wclause & "  And InvoiceID  in     (select BookingID from AllInvoices where OrderPurchase =ViewAllInvoice.BranchID And FinancialID= " & FinancialID & " and FrmValue=23 and InvoiceID not in (Select ReturnInvoiceID   from AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=24 and AllInvoices1.BranchID=BranchID)) "
            ElseIf CmbBookingType.SelectedIndex = 3 Then
                Wclause = Wclause & "  And InvoiceID  in     (select BookingID from AllInvoices where OrderPurchase =ViewAllInvoice.BranchID And FinancialID= " & FinancialID & " and FrmValue=23 and InvoiceID in     (Select ReturnInvoiceID   from AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=24 and AllInvoices1.BranchID=BranchID))  And InvoiceID  not in (select BookingID from AllInvoices where QutationID =ViewAllInvoice.BranchID  And FinancialID= " & FinancialID & " and FrmValue=5) "
            ElseIf CmbBookingType.SelectedIndex = 4 Then
                Wclause = Wclause & "  And InvoiceID  in     (select BookingID from AllInvoices where QutationID =ViewAllInvoice.BranchID And FinancialID= " & FinancialID & " and FrmValue=5  and InvoiceID not in (Select ReturnInvoiceID   from AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=6  and AllInvoices1.BranchID=ViewAllInvoice.BranchID and AllInvoices1.QutationID=QutationID)) "
            ElseIf CmbBookingType.SelectedIndex = 5 Then
                Wclause = Wclause & "  And InvoiceID  in     (select BookingID from AllInvoices where QutationID =ViewAllInvoice.BranchID And FinancialID= " & FinancialID & " and FrmValue=5  and InvoiceID     in (Select ReturnInvoiceID   from AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=6  and AllInvoices1.BranchID=ViewAllInvoice.BranchID and AllInvoices1.QutationID=QutationID)) "
            End If


            ' The same ordering goes into Wclause for the final query and into Oclause for
            ' ROW_NUMBER, so the Sr numbers follow the displayed order.
            If DUOrder.SelectedIndex = 0 Then
                If currentLanguage = "ar-Sa" Then
                    Wclause = Wclause & " Order By PCName"
                    Oclause = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    Wclause = Wclause & " Order By PCNameEng"
                    Oclause = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 1 Then
                Wclause = Wclause & " Order By Cast(InvoiceID as int)"
                Oclause = " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Wclause = Wclause & " Order By DateGr,TimeIN"
                Oclause = " Order By DateGr,TimeIN"
            ElseIf DUOrder.SelectedIndex = 3 Then
                Wclause = Wclause & " Order By DateDelivery,TimeDelivery"
                Oclause = " Order By DateDelivery,TimeDelivery"
            End If

            ' The result column aliased PCName is filled from this branch-name column, so in the
            ' grid it shows the branch, not the customer name used as a filter.
            ColumnName = ""
                If currentLanguage = "ar-Sa" Then
                    ColumnName = "BWBrWaName"
                ElseIf currentLanguage = "en-Us" Then
                    ColumnName = "BWBrWaNameEng"
                End If


            ' Wclause begins with " And", so it can follow the FinancialID condition directly; its
            ' trailing ORDER BY sorts the whole result.
            Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(" & Oclause & ") as Sr,InvoiceCode,InvNo as InvoiceID,(Select " & ColumnName & " from BranchsAndWarehouse where BWCode=BranchID) as PCName,DateGr,DateDelivery,TimeDelivery,DiscountInv,NetInv,BranchID as BraID from dbo.ViewAllInvoice where  FinancialID= " & FinancialID & " " & Wclause & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(SqlParams.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)
                ' Clearing first drops the rows of the previous search, including any rows added
                ' by ADDTotal.
                Tb.Clear()
                Ad.Fill(Tb, "ViewAllInvoice")

                DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' ADDTotal runs before MoveRow, so MoveRow moves to whichever row is last after
            ' ADDTotal.
            ADDTotal()
                MoveRow()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ' Called after the Try, so it runs whether or not the query failed, and the wait form
            ' is closed in both cases.
            Clsmain.DBOperation()
            FPleaseWait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            ' Errors here, such as a missing InvoiceID column, are ignored so that a search never
            ' fails at this step.
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region "205-Sum Controls-Print Detail"
#Region "205-Sum Function"
    Function SumTotal(ByVal T As String)

        Try
            ' Compute sums the column over every row in the table; the result is passed through
            ' Val and rounded to 2 places, e.g. 10.5 and 20.25 give 30.75. A column absent from
            ' the table, or any other error, gives 0.
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    Private Sub ADDTotal()
        Try
            ' Each step runs in a Try whose Catch ignores failures, so an error on any assignment
            ' stops the remaining rows from being added without telling the user.
            Dim ro As DataRow = Tb.Tables("ViewAllInvoice").NewRow
            ro("InvoiceID") = DBNull.Value
            ro("DateGr") = "========"
            ro("PCName") = "================"
            ro("DiscountInv") = 0
            ro("TotalInv") = 0
            ro("NetInv") = 0
            ro("BonusPercent") = 0
            ro("TaxAmount") = 0

            Tb.Tables("ViewAllInvoice").Rows.Add(ro)

            ' This row's values come from SumTotal, which is computed after the first row was
            ' added; that row's zero amounts leave the sums unchanged.
            ro = Tb.Tables("ViewAllInvoice").NewRow
            ro("PCName") = Clsmain.GetMsg("TotalN")
            ro("NetInv") = SumTotal("NetInv")
            ro("DiscountInv") = SumTotal("DiscountInv")
            ro("TotalInv") = SumTotal("TotalInv")
            ro("BonusPercent") = SumTotal("BonusPercent")
            ro("TaxAmount") = SumTotal("TaxAmount")

            Tb.Tables("ViewAllInvoice").Rows.Add(ro)

        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' F7 obeys the same permission gate as the show button, and Escape closes the form.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Returns True after showing the first MDI child of this form whose name matches frm, ignoring
    ''' case, and bringing it to the front; returns False when no child matches.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        Dim fff As Form
        NOtOpen = False
        For Each fff In Me.MdiChildren
            If UCase(fff.Name) = UCase(frm) Then
                NOtOpen = True
                fff.Show()
                fff.BringToFront()
                Exit For
            End If
        Next
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The InvoiceID cell holds InvNo (aliased in the query), which GetInvoiceRef turns
            ' into the reference stored in InJOBID. If a cell value is Nothing, the Catch swallows
            ' the exception and the form stays open.
            BrJOBID = DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString
            InJOBID = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)

            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Having a handler for this event stops the grid from showing its own error dialog on bad cell
    ''' values.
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

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only Enter, NUL, Backspace and digits get through; every other key press is marked as
        ' handled and dropped.
        If Asc(e.KeyChar) <> System.Windows.Forms.Keys.Enter AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> System.Windows.Forms.Keys.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The permission string is read for the logged-in user and the current BranchID.
    ''' </summary>
    Private Sub FrmReportOfBookingCustomerBranchs_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Permissions load before the first search, which needs the show right like later ones.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled Then
            FillGridSearch()
        End If
    End Sub

    ''' <summary>
    ''' The type list is reset to index 0 in both branches, so its FrmValue 23 and FrmValue 5
    ''' filters apply only while status index 1 is chosen.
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


    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        ' With Resume Next, an error in the search dialog is skipped and the dialog is still
        ' disposed.
        On Error Resume Next
        Dim ABC As New BasicData.FrmSearchData

        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                ABC.Frm = "16"
                ABC.ShowDialog()
                ' NOR of "0" means nothing was picked in the search dialog, and the current branch
                ' stays selected.
                If ABC.NOR <> "0" Then
                    CmbBranchName.SelectedValue = ABC.NOR
                End If
        End Select
        ABC.Dispose()
    End Sub

    Private Sub CmbUserName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged
    End Sub
End Class
