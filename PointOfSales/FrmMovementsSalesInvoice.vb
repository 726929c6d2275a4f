' Builds a sales movement report for a date range split into periods and shows it in a grid, a
' printed report or a chart. One run clears the shared DataSet Tb and fills it from
' ViewMovementsItems to get its columns. InsertDate then appends one row per period, ForEachItems
' fills each row by running invoice queries through SumNet and SumQuantity, and ADDTotal appends a
' separator and a totals row. The steps must run in that order, because each reads the rows the
' previous one wrote. The filter combo boxes filled in FillComboBoxes are read afresh by every
' query, so a value of "0" means that filter is off.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Imports Classes
Imports BasicData
Imports Reports
Public Class FrmMovementsSalesInvoice
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Single DataSet shared by the grid, BTNPRINTED and BTNPRINTCHART. Each rebuild clears its
    ''' rows, so whichever path ran last decides what the grid and the next print show.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' State for InsertDate's walk. D is the running offset from DtFrom, kept as a string and
    ''' converted by Val or by arithmetic. DL and DE are the current period's start and end as
    ''' "yyyy/MM/dd" text. Add is the DateAdd interval code and day is the step size.
    ''' </summary>
    Dim D, DL, DE, Add As String
    Dim day As Integer

    ''' <summary>
    ''' Index 3 is the monthly step in InsertDate ("M", 1). A customer ID left in CuID, for example
    ''' by Account, preselects that customer's name in the active language. Only "ar-Sa" and "en-Us"
    ''' are handled.
    ''' </summary>
    Private Sub FrmMovementsSalesInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DtFrom.Text = Clsmain.GetSetting("D") : FillComboBoxes() : DUPeriod.SelectedIndex = 3
        If CuID <> "" Then
            If currentLanguage = "ar-Sa" Then CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", CuID, "FrmValueCust", "0", "BranchID", BranchID)
            If currentLanguage = "en-Us" Then CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", CuID, "FrmValueCust", "0", "BranchID", BranchID)
        End If
    End Sub

    ''' <summary>
    ''' The Ctrl key opens the search dialog in mode "4" and copies the chosen item number back,
    ''' even if it is empty. On Error Resume Next hides any failure in the dialog.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemFromNo.Text = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemToNo.Text = FrmSearchData.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same search as the item number boxes, but this one takes the item name (NAMER) instead of
    ''' the number.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemName.Text = FrmSearchData.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' A result of "0" leaves the current selection alone, so closing the dialog without choosing
    ''' keeps the existing group filter. The combos below repeat this pattern with their own search
    ''' modes.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "10"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then CmbGroups.SelectedValue = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "11"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then CmbClass.SelectedValue = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "13"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then CmbCompany.SelectedValue = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "26"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then CmbNameSalesman.SelectedValue = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "1"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then CmbCostCenter.SelectedValue = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "20"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then CmbCustomerName.SelectedValue = FrmSearchData.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Only stores the customer ID in the shared CuID, which Load reads.
    ''' FrmMovementsSalesInvoice_Shown clears it after the first report, so the preselection applies
    ''' to one opening. The function returns nothing.
    ''' </summary>
    Public Function Account(ByVal AccR As String)
        CuID = AccR
    End Function

    ''' <summary>
    ''' Each combo is filled with an ID column and Arabic and English name columns, and set to 0.
    ''' SumNet and SumQuantity treat that as "no filter".
    ''' </summary>
    Sub FillComboBoxes()
        Dim dt As New DataSet, str As String

        ' The item number and name boxes get autocomplete lists instead of being bound to a table.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, dt, str, "1") : CmbCustomerName.SelectedValue = 0
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, dt, str, "1") : CmbCompany.SelectedValue = 0
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, dt, str, "1") : CmbClass.SelectedValue = 0
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, dt, str, "1") : CmbGroups.SelectedValue = 0
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, dt, str, "2") : CmbCostCenter.SelectedValue = 0
        ' A fixed POS cost center locks the combo on that value. Every query is then always
        ' limited to that cost center's tree.
        If CostCenterPosID <> "0" Then CmbCostCenter.Enabled = False : CmbCostCenter.SelectedValue = CostCenterPosID
        str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, dt, str, "1") : CmbNameSalesman.SelectedValue = 0
        ' A fixed salesman is handled the same way: the combo is disabled and every query filters
        ' on that salesman.
        If SalesmanPosID <> "0" Then CmbNameSalesman.Enabled = False : CmbNameSalesman.SelectedValue = SalesmanPosID

    End Sub

    ''' <summary>
    ''' Permission codes 248 and 249 gate the Show and Print buttons. The F7 and F4 shortcuts check
    ''' the same Enabled flags, while F1 and BtnChart call BTNPRINTCHART without this check.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Perm As New ClsPermissions

        BtnShow.Enabled = Perm.HasPermission(PermissionString, 248)
        BtnPrint.Enabled = Perm.HasPermission(PermissionString, 249)

    End Sub

    ''' <summary>
    ''' No return value is set, so the function returns False and each key also goes on to normal
    ''' processing after its action runs.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.F7 Then If BtnShow.Enabled = True Then LoadDispaySearchAddItem() '------------------------> F7 
        If keyData = Keys.F1 Then BTNPRINTCHART() '------------------------> F1 
        If keyData = Keys.F4 Then If BtnPrint.Enabled = True Then BTNPRINTED() '------------------------> F4 
        If keyData = Keys.Escape Then Me.Close() '------------------------>  ESC 
    End Function

    ''' <summary>
    ''' DoEvents lets the wait form paint before the long run of queries blocks the UI thread. Any
    ''' exception from the chain is shown once in a message box.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        Dim Frmw As New FrmPleaseWait : Frmw.Show() : Application.DoEvents()
        Try
            ' The query gives Tb its column layout. NETTotal is a literal 0.00 column that
            ' ForEachItems fills, and any rows the query returns stay ahead of the period rows.
            Ad = New SqlDataAdapter("SELECT  FromDate,ToDate , CASIN, CRSIN, CSRSIN, CRRSIN,  NCACIN ,  NCRCIN,0.00 NETTotal, Quantity  FROM ViewMovementsItems where BranchID=0", SqlConstring)
            ' Clear empties every table in Tb but keeps its columns, so Fill and the later rows
            ' start from a clean table.
            cmd = New SqlCommandBuilder(Ad) : Tb.Clear() : Ad.Fill(Tb, "ViewMovementsItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewMovementsItems")
            InsertDate()
            ' ForEachItems reads the period rows InsertDate just wrote. ADDTotal must come after
            ' it, because its sums read the computed values.
            ForEachItems()
            ADDTotal() : MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Clsmain.DBOperation()
        ' The wait form is closed whether or not the build succeeded, because the Catch does not
        ' rethrow.
        Frmw.Close()
    End Sub

    ''' <summary>
    ''' Puts the current cell on the last row, the totals row after ADDTotal, so the grid scrolls to
    ''' it. An empty grid is skipped, and any other failure is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE.Item("FromDate", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sums column T over every row of the table and rounds to 2 places. Example: values 10.5 and
    ''' 20.25 give 30.75. Any failure, such as a missing column, yields 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovementsItems").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception : SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' Adds a separator row, then a totals row. The separator's zeros don't change the sums, and
    ''' the totals row is built before it is added, so it isn't counted in itself. Failures are
    ''' swallowed.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim dr As DataRow : dr = Tb.Tables("ViewMovementsItems").NewRow()
            dr("FromDate") = "=========" : dr("ToDate") = "=========" : dr("Quantity") = 0
            dr("CASIN") = 0 : dr("CRSIN") = 0 : dr("CSRSIN") = 0 : dr("CRRSIN") = 0 : dr("NCACIN") = 0 : dr("NCRCIN") = 0 : dr("NETTotal") = 0
            Tb.Tables("ViewMovementsItems").Rows.Add(dr)

            dr = Tb.Tables("ViewMovementsItems").NewRow()
            dr("ToDate") = Clsmain.GetMsg("TotalN") : dr("CASIN") = SumTotal("CASIN") : dr("CRSIN") = SumTotal("CRSIN") : dr("CSRSIN") = SumTotal("CSRSIN")
            dr("CRRSIN") = SumTotal("CRRSIN") : dr("NCACIN") = SumTotal("NCACIN") : dr("NCRCIN") = SumTotal("NCRCIN") : dr("NETTotal") = SumTotal("NETTotal")
            dr("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewMovementsItems").Rows.Add(dr)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Dates are compared as "yyyy/MM/dd" text, and that text order matches date order. This only
    ''' holds while DTTo.Text uses the same format. If DTTo is before DtFrom, no period rows are
    ''' added.
    ''' </summary>
    Private Sub InsertDate()
        Try
            D = 0
            If DUPeriod.SelectedIndex = 0 Then

                ' Daily mode adds one row per day with FromDate equal to ToDate. Example: from day
                ' 1 to day 3 gives three rows.
                While DTTo.Text >= Format(DateAdd("D", Val(D), DtFrom.Text), "yyyy/MM/dd")
                    DL = Format(DateAdd("D", Val(D), DtFrom.Text), "yyyy/MM/dd")
                    Dim dr As DataRow : dr = Tb.Tables("ViewMovementsItems").NewRow()
                    dr("FromDate") = DL : dr("ToDate") = DL : dr("CASIN") = 0 : dr("CRSIN") = 0 : dr("CSRSIN") = 0 : dr("CRRSIN") = 0 : dr("NCACIN") = 0 : dr("NCRCIN") = 0 : dr("NETTotal") = 0
                    Tb.Tables("ViewMovementsItems").Rows.Add(dr) : D = D + 1
                End While

            Else

                ' Maps the period index to a DateAdd step: 1 is 7 days, 2 is 15 days, 3 is 1
                ' month, 4 is 3 months, 5 is 6 months, 6 is 9 months, and 7 is 1 year. Any other
                ' index leaves Add and day as they were from the last run.
                If DUPeriod.SelectedIndex = 1 Then
                    Add = "D" : day = 7
                ElseIf DUPeriod.SelectedIndex = 2 Then
                    Add = "D" : day = 15
                ElseIf DUPeriod.SelectedIndex = 3 Then
                    Add = "M" : day = 1
                ElseIf DUPeriod.SelectedIndex = 4 Then
                    Add = "M" : day = 3
                ElseIf DUPeriod.SelectedIndex = 5 Then
                    Add = "M" : day = 6
                ElseIf DUPeriod.SelectedIndex = 6 Then
                    Add = "M" : day = 9
                ElseIf DUPeriod.SelectedIndex = 7 Then
                    Add = "yyyy" : day = 1
                End If

            End If
            If DUPeriod.SelectedIndex <> 0 Then
                ' Every bound is DtFrom plus a multiple of the step, never the previous bound plus
                ' one step. Month-end starts therefore don't drift: a start on the 31st gives
                ' later starts on the 31st, or on the last day of shorter months.
                DL = Format(DateAdd("" & Add & "", Val(D), DtFrom.Text), "yyyy/MM/dd")
                DE = Format(DateAdd("" & Add & "", D + day, DtFrom.Text), "yyyy/MM/dd")
                While DTTo.Text >= DL
                    ' DE here is the start of the next period, not yet reduced by a day. While
                    ' DTTo lies on or beyond it, a full period row is written. Otherwise the final row
                    ' is cut at DTTo and the loop ends. Example, weekly from day 1 to day 20: rows
                    ' 1–7, 8–14, 15–20.
                    If DTTo.Text >= DE Then
                        ' One day is taken from the next period's start, so periods don't overlap.
                        ' A monthly row starting on the 1st ends on that month's last day.
                        DL = Format(DateAdd("" & Add & "", Val(D), DtFrom.Text), "yyyy/MM/dd")
                        DE = Format(DateAdd("" & Add & "", D + day, DtFrom.Text), "yyyy/MM/dd")
                        DE = Format(DateAdd("D", -1, DE), "yyyy/MM/dd")
                        Dim dr As DataRow
                        dr = Tb.Tables("ViewMovementsItems").NewRow()
                        dr("FromDate") = DL : dr("ToDate") = DE : dr("CASIN") = 0 : dr("CRSIN") = 0 : dr("CSRSIN") = 0 : dr("CRRSIN") = 0 : dr("NCACIN") = 0
                        dr("NCRCIN") = 0 : dr("NETTotal") = 0
                        Tb.Tables("ViewMovementsItems").Rows.Add(dr)

                        ' D moves forward one step, and DL and DE become the next period's start
                        ' and the start of the period after it. Example, weekly from day 1 to day
                        ' 8: the first row is 1–7. DL then becomes 8 and DE 15, so the final row
                        ' is 8–8.
                        DL = Format(DateAdd("" & Add & "", D + day, DtFrom.Text), "yyyy/MM/dd") : D = D + day
                        DE = Format(DateAdd("" & Add & "", D + day, DtFrom.Text), "yyyy/MM/dd")

                    ElseIf DTTo.Text < DE Then
                        Dim dr As DataRow = Tb.Tables("ViewMovementsItems").NewRow()
                        ' The last row is cut at DTTo. Exit Sub ends the whole routine, not just
                        ' the loop.
                        dr("FromDate") = Format(DateAdd("" & Add & "", Val(D), DtFrom.Text), "yyyy/MM/dd") : dr("ToDate") = DTTo.Text : dr("CASIN") = 0 : dr("CRSIN") = 0
                        dr("CSRSIN") = 0 : dr("CRRSIN") = 0 : dr("NCACIN") = 0 : dr("NCRCIN") = 0 : dr("NETTotal") = 0
                        Tb.Tables("ViewMovementsItems").Rows.Add(dr)
                        Exit Sub
                    End If
                End While
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs over every row in the table at call time, so it must run before ADDTotal adds the
    ''' separator and totals rows. Each row costs six queries, and each query opens its own
    ''' connection. Errors from the queries are not caught here.
    ''' </summary>
    Sub ForEachItems()
        For x As Integer = 0 To Tb.Tables("ViewMovementsItems").Rows.Count - 1
            ' FrmValue 9 figures are split by PayType 0 and 1 into CASIN and CRSIN. FrmValue 10
            ' figures go into CSRSIN and CRRSIN the same way.
            SumNet(9, x, "CASIN", Tb.Tables("ViewMovementsItems").Rows(x).Item("FromDate"), Tb.Tables("ViewMovementsItems").Rows(x).Item("ToDate"), 0)
            SumNet(9, x, "CRSIN", Tb.Tables("ViewMovementsItems").Rows(x).Item("FromDate"), Tb.Tables("ViewMovementsItems").Rows(x).Item("ToDate"), 1)
            SumNet(10, x, "CSRSIN", Tb.Tables("ViewMovementsItems").Rows(x).Item("FromDate"), Tb.Tables("ViewMovementsItems").Rows(x).Item("ToDate"), 0)
            SumNet(10, x, "CRRSIN", Tb.Tables("ViewMovementsItems").Rows(x).Item("FromDate"), Tb.Tables("ViewMovementsItems").Rows(x).Item("ToDate"), 1)
            ' Each net takes the FrmValue 10 figure from the FrmValue 9 figure of the same
            ' PayType, and NETTotal adds both. Example: CASIN 500, CSRSIN 50, CRSIN 300 and CRRSIN
            ' 0 give NCACIN 450, NCRCIN 300 and NETTotal 750.
            Tb.Tables("ViewMovementsItems").Rows(x).Item("NCACIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("CASIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("CSRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(x).Item("NCRCIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("CRSIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("CRRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(x).Item("NETTotal") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("NCACIN")) + Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("NCRCIN")), 2)
            ' The quantity is the FrmValue 9 quantity minus the FrmValue 10 quantity for the
            ' period, rounded to 2 places.
            Tb.Tables("ViewMovementsItems").Rows(x).Item("Quantity") = Math.Round(Val(SumQuantity(9, Tb.Tables("ViewMovementsItems").Rows(x).Item("FromDate"), Tb.Tables("ViewMovementsItems").Rows(x).Item("ToDate"))) - Val(SumQuantity(10, Tb.Tables("ViewMovementsItems").Rows(x).Item("FromDate"), Tb.Tables("ViewMovementsItems").Rows(x).Item("ToDate"))), 2)

        Next
    End Sub

    ''' <summary>
    ''' Writes its result straight into row I, column Net, of Tb and returns nothing. If the query
    ''' fails, the error is passed on to the caller. Frm selects the FrmValue of the
    ''' invoices and Type their PayType.
    ''' </summary>
    Function SumNet(ByVal Frm As String, ByVal I As Integer, ByVal Net As String, ByVal FromDate As String, ByVal ToDate As String, ByVal Type As String)
        Dim Con As SqlConnection = Nothing : Dim Dr As SqlDataReader = Nothing
        Try
            Dim cmd As SqlCommand
            Dim GText As String = "", Str As String = ""

            Dim LG1 As String, CC As String, LG2 As String = "" : Dim T As String

            ' Group and company filters are expanded by LoadTreeGroup into a list for an IN
            ' clause, so a chosen node also takes in the codes it returns.
            If Me.CmbGroups.SelectedValue = "0" Then
            Else : LG1 = Clsmain.LoadTreeGroup(Me.CmbGroups.SelectedValue, "", 2) : Str = Str & " And  MDCodeGroup  in (" & LG1 & ")" : End If
            If Me.CmbCompany.SelectedValue = "0" Then
            Else : LG2 = Clsmain.LoadTreeGroup(Me.CmbCompany.SelectedValue, "", 6) : Str = Str & " And MDCodeGroup1  in (" & LG2 & ") " : End If
            If Me.CmbClass.SelectedValue = 0 Then
            Else : Str = Str & "  And MDCodeGroup2=" & Me.CmbClass.SelectedValue & "" : End If

            ' Both item numbers filled gives a BETWEEN range. If only one is filled, the filter
            ' matches that single item number.
            If Trim(CmbItemFromNo.Text) <> "" And Trim(CmbItemToNo.Text) <> "" Then : Str = Str & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf Trim(CmbItemFromNo.Text) <> "" And Trim(CmbItemToNo.Text) = "" Then : Str = Str & " And ItemID = @ItemFromNo"
            ElseIf Trim(CmbItemFromNo.Text) = "" And Trim(CmbItemToNo.Text) <> "" Then : Str = Str & " And ItemID = @ItemToNo" : End If

            ' The name matches as a substring of either the Arabic or the English name column,
            ' passed through a parameter.
            If Trim(CmbItemName.Text) <> "" Then : Str = Str & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')" : End If
            ' All item-level conditions go into one subquery on Items. "ID<>0" gives the clauses a
            ' WHERE to attach to, since each one starts with "And".
            If Str <> "" Then Str = " And ItemID in (Select ItemID from Items where ID<>0" & Str & ") "

            ' Customer, salesman and cost center conditions (GText) apply to the invoice headers
            ' inside the AllInvoices subquery. The item conditions apply to the detail lines.
            If Me.CmbCustomerName.SelectedValue = "0" Then
            Else : GText = GText & "  And PrCuID=" & Me.CmbCustomerName.SelectedValue & "" : End If
            If Me.CmbNameSalesman.SelectedValue = "0" Then
            Else : GText = GText & "  And SalesManCode=" & Me.CmbNameSalesman.SelectedValue & "" : End If

            If Me.CmbCostCenter.SelectedValue = "0" Then
            Else
                CC = Clsmain.LoadTreeCostCenter(Me.CmbCostCenter.SelectedValue, "")
                T = " And CostCenterID  in (" & CC & ") " : GText = GText & T
            End If

            con = New SqlConnection : con.ConnectionString = SqlConstring : cmd = New SqlCommand : cmd.Connection = con
            If con.State = ConnectionState.Closed Then con.Open()

            ' When ChAddTax is checked, line nets include tax. Otherwise TaxDetails is taken off
            ' each line. isnull turns "no matching lines" into 0, so the reader always has a row.
            If ChAddTax.Checked = True Then
                cmd.CommandText = "SELECT isnull(sum(NetDetails),0) As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from  AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " and PayType=" & Type & "" & GText & ") " & Str & ""
            Else
                cmd.CommandText = "SELECT isnull(sum(NetDetails-TaxDetails),0) As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from  AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " and PayType=" & Type & "" & GText & ") " & Str & ""
            End If
            ' All five parameters are added on every call, whether or not the built text uses
            ' them. Dates come as the row's FromDate and ToDate values, and BETWEEN includes both
            ' ends.
            cmd.Parameters.AddWithValue("@FromDate", FromDate) : cmd.Parameters.AddWithValue("@ToDate", ToDate)
            cmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text) : cmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Dr = cmd.ExecuteReader

            If Dr.Read Then Tb.Tables("ViewMovementsItems").Rows(I).Item("" & Net & "") = Val(Dr.Item("Net").ToString)
            Dr.Close() : con.Close()
        Catch ex As Exception
            ' Throw rethrows the exception as-is. LoadDispaySearchAddItem shows it in a message
            ' box, while BTNPRINTCHART swallows it.
            Throw
        Finally
            ' Finally closes the reader and connection again if the Try exits early. Closing an
            ' already closed reader or connection does not raise an error.
            If Dr IsNot Nothing Then Dr.Close()
            If Con IsNot Nothing Then Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Uses the same filters as SumNet but has no PayType condition, so both pay types count. Each
    ''' line adds (Quantity + QuantityBouns) × QuantityFull. Example: 2 units plus 1 bonus with
    ''' QuantityFull 12 gives 36. The total is returned, not written into Tb.
    ''' </summary>
    Function SumQuantity(ByVal Frm As String, ByVal FromDate As String, ByVal ToDate As String)
        Dim Con As SqlConnection = Nothing : Dim Dr As SqlDataReader = Nothing
        Try
            Dim cmd As SqlCommand
            Dim GText As String = "", Str As String = ""

            Dim LG1 As String, CC As String, LG2 As String = "" : Dim T As String

            If Me.CmbGroups.SelectedValue = "0" Then
            Else : LG1 = Clsmain.LoadTreeGroup(Me.CmbGroups.SelectedValue, "", 2) : Str = Str & " And  MDCodeGroup  in (" & LG1 & ")" : End If
            If Me.CmbCompany.SelectedValue = "0" Then
            Else : LG2 = Clsmain.LoadTreeGroup(Me.CmbCompany.SelectedValue, "", 6) : Str = Str & " And MDCodeGroup1  in (" & LG2 & ") " : End If
            If Me.CmbClass.SelectedValue = 0 Then
            Else : Str = Str & "  And MDCodeGroup2=" & Me.CmbClass.SelectedValue & "" : End If

            If Trim(CmbItemFromNo.Text) <> "" And Trim(CmbItemToNo.Text) <> "" Then : Str = Str & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf Trim(CmbItemFromNo.Text) <> "" And Trim(CmbItemToNo.Text) = "" Then : Str = Str & " And ItemID = @ItemFromNo"
            ElseIf Trim(CmbItemFromNo.Text) = "" And Trim(CmbItemToNo.Text) <> "" Then : Str = Str & " And ItemID = @ItemToNo" : End If

            If Trim(CmbItemName.Text) <> "" Then : Str = Str & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')" : End If
            If Str <> "" Then Str = " And ItemID in (Select ItemID from Items where ID<>0" & Str & ") "

            If Me.CmbCustomerName.SelectedValue = "0" Then
            Else : GText = GText & "  And PrCuID=" & Me.CmbCustomerName.SelectedValue & "" : End If
            If Me.CmbNameSalesman.SelectedValue = "0" Then
            Else : GText = GText & "  And SalesManCode=" & Me.CmbNameSalesman.SelectedValue & "" : End If

            If Me.CmbCostCenter.SelectedValue = "0" Then
            Else
                CC = Clsmain.LoadTreeCostCenter(Me.CmbCostCenter.SelectedValue, "")
                T = " And CostCenterID  in (" & CC & ") " : GText = GText & T
            End If

            con = New SqlConnection : con.ConnectionString = SqlConstring : cmd = New SqlCommand : cmd.Connection = con
            If con.State = ConnectionState.Closed Then con.Open()

            ' Unlike SumNet, there is no ChAddTax choice here, because only quantities are summed.
            cmd.CommandText = "SELECT isnull(sum((Quantity+QuantityBouns)*(QuantityFull)),0) As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " " & GText & ")" & Str & ""
            cmd.Parameters.AddWithValue("@FromDate", FromDate) : cmd.Parameters.AddWithValue("@ToDate", ToDate)
            cmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text) : cmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Dr = cmd.ExecuteReader

            If Dr.Read Then SumQuantity = Val(Dr.Item("Net").ToString)
            Dr.Close() : con.Close()
        Catch ex As Exception
            Throw
        Finally
            If Dr IsNot Nothing Then Dr.Close()
            If Con IsNot Nothing Then Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Handling this event stops the grid's default error dialog, for example when a separator text
    ''' can't be shown in a column.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception : ex.ToString() : End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints Tb as it stands, including the separator and totals rows if the last build was from
    ''' Show. The report file and header follow the UI language. If the language is neither one, FN
    ''' stays empty. Errors are swallowed silently.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Header As String = "" : Dim FN As String = ""
            If currentLanguage = "ar-Sa" Then
                FN = Application.StartupPath & "\ReportSalesMovement.rpt"
                Header = "كشف حركة المبيعات من تاريخ : " & DtFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                FN = Application.StartupPath & "\ReportSalesMovementEng.rpt"
                Header = "Report Of Movement Sales From Date : " & DtFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim ClsReport As New ClsReport
            ClsReport.SetvaluesForReport("", Tb, FN, "ViewMovementsItems")
            Dim Frm As New FrmMainReport : Frm.GetValue(2, Header) : Frm.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds Tb without calling ADDTotal, so the chart gets period rows only. The grid is bound
    ''' to this same table, so it shows the chart data afterwards. Errors, including query errors
    ''' from ForEachItems, are swallowed silently.
    ''' </summary>
    Function BTNPRINTCHART()
        Try
            Dim Header As String = ""

            If currentLanguage = "ar-Sa" Then
                ' Only indices 0, 3, 4, 5 and 7 set a title. For the others the header holds just the date
                ' range.
                If DUPeriod.SelectedIndex = 0 Then
                    Header = " تقرير حركة المبيعات اليوميه"
                ElseIf DUPeriod.SelectedIndex = 3 Then
                    Header = " تقرير حركة المبيعات الشهريه"
                ElseIf DUPeriod.SelectedIndex = 4 Then
                    Header = " تقرير حركة المبيعات الربع"
                ElseIf DUPeriod.SelectedIndex = 5 Then
                    Header = " تقرير حركة المبيعات النصف سنويه"
                ElseIf DUPeriod.SelectedIndex = 7 Then
                    Header = " تقرير حركة المبيعات السنويه"
                End If
                Header = Header & " من : " & DtFrom.Text & " إلى : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                If DUPeriod.SelectedIndex = 0 Then
                    Header = " Report Of Sales Movement Daliy"
                ElseIf DUPeriod.SelectedIndex = 3 Then
                    Header = " Report Of Sales Movement Monthly"
                ElseIf DUPeriod.SelectedIndex = 4 Then
                    Header = " Report Of Sales Movement Quarterly"
                ElseIf DUPeriod.SelectedIndex = 5 Then
                    Header = " Report Of Sales Movement Half Year"
                ElseIf DUPeriod.SelectedIndex = 7 Then
                    Header = " Report Of Sales Movement Yearly"
                End If
                Header = Header & " From : " & DtFrom.Text & " To : " & DTTo.Text & ""

            End If
            ' Unlike the Show path, this query does not select Quantity. ForEachItems writes
            ' Quantity on each row, so that column must be in Tb for the chart path to work.
            Ad = New SqlDataAdapter("SELECT  FromDate,ToDate , CASIN, CRSIN, CSRSIN, CRRSIN, NCACIN , NCRCIN,0.00 NETTotal  FROM ViewMovementsItems where BranchID=0 ", SqlConstring)
            cmd = New SqlCommandBuilder(Ad) : Tb.Clear() : Ad.Fill(Tb, "ViewMovementsItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewMovementsItems")
            InsertDate()
            ForEachItems()

            Dim FN As String = ""

            If currentLanguage = "ar-Sa" Then
                FN = Application.StartupPath & "\MovementSalesChart.rpt"
            ElseIf currentLanguage = "en-Us" Then
                FN = Application.StartupPath & "\MovementSalesChartEng.rpt"
            End If

            Dim ClsReport As New ClsReport
            ClsReport.SetvaluesForReport("", Tb, FN, "ViewMovementsItems")
            Dim Frm As New FrmMainReport : Frm.GetValue(2, Header) : Frm.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub BtnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChart.Click
        BTNPRINTCHART()
    End Sub

    Private Sub FrmMovementsSalesInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The first report is built after SetThisFormPermissions runs, only with the show permission. CuID is cleared
        ' afterwards, so a customer passed through Account preselects only this one opening.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then LoadDispaySearchAddItem()
        CuID = ""
    End Sub

    ''' <summary>
    ''' Item number boxes switch the keyboard to English while they have focus. Failures are
    ''' ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The name box switches the keyboard to match the UI language, because names are matched
    ''' against both the Arabic and the English name columns.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

End Class
