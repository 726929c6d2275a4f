' Builds a sales profit report split into periods. The periods are days, months or years between
' two dates, and the data lives in the shared dataset Tb. LoadDispaySearchAddItem loads the
' table's columns, and InsertDate adds one zeroed row per period. ForEachItems then queries each
' row through SumNet (item sales and cost) and SumNetAmount (two company accounts from the trial
' balance), and works out NETTotal. ADDTotal appends a separator row and a totals row. The filter
' combo boxes filled in FillComboBoxes narrow the queries, where a selected value of "0" means no
' filter. The grid, SumTotal and the printed report all read the same table.
Imports Classes
Imports System.Data.SqlClient
Public Class FrmMovementsSalesInvoiceProfit
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared dataset whose table "ViewMovementsItemsProfit" is bound to the grid, summed by
    ''' SumTotal and handed to the report by BTNPRINTED.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Account IDs for the values 23 and 22, read on load. While either stays "0", SumNetAmount
    ''' skips its query and the matching column keeps the zero set by InsertDate.
    ''' </summary>
    Dim AccNo23 As String = "0"
    Dim AccNo22 As String = "0"
    ''' <summary>
    ''' D is the period offset counter, DL and DE are the current period's start and end strings,
    ''' Add is the DateAdd interval and day is the step; all are used by InsertDate.
    ''' </summary>
    Dim D As String
    Dim DL As String
    Dim DE As String
    Dim Add As String
    Dim day As Integer

    Private Sub FrmMovementsSalesInvoiceProfit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The start date comes from the stored setting "D", while the end date keeps the control's
        ' own value.
        DtFrom.Text = Clsmain.GetSetting("D")
        Call FillComboBoxes()
        ' Index 1 is the monthly grouping in InsertDate, so the first report is monthly.
        DUPeriod.SelectedIndex = 1
        CmbOrderDoc.SelectedIndex = 0
        ' CuID is set from outside through Account; when it is set, the customer name is shown
        ' from the column that matches the current language.
        If CuID <> "" Then
            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", CuID, "FrmValueCust", "0", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", CuID, "FrmValueCust", "0", "BranchID", BranchID)
            End If
        End If

        ' Both account IDs are looked up once per form load; SumNetAmount reads them for every
        ' period row.
        AccNo23 = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", "23")
        AccNo22 = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", "22")
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search form in mode "4" and copies the returned item number and name
    ''' back. On Error Resume Next hides any failure in the dialog.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode 'Verifica si la tecla que sea 
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode 'Verifica si la tecla que sea 
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Same Ctrl-search pattern in mode "26". The selection is applied only when the search returns
    ''' something other than "0", so an empty search keeps the current salesman.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode 'Verifica si la tecla que sea 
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
    ''' Ctrl-search in mode "1" for cost centers; a returned "0" leaves the selection unchanged.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode 'Verifica si la tecla que sea 
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If

        End Select


    End Sub
    ''' <summary>
    ''' Ctrl-search in mode "20" for customers; a returned "0" leaves the selection unchanged.
    ''' </summary>
    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode 'Verifica si la tecla que sea 
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "20"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl-search in mode "10" for item groups; a returned "0" leaves the selection unchanged.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode 'Verifica si la tecla que sea 
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl-search in mode "11" for classes; a returned "0" leaves the selection unchanged.
    ''' </summary>
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode 'Verifica si la tecla que sea 
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl-search in mode "13" for companies; a returned "0" leaves the selection unchanged.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode 'Verifica si la tecla que sea 
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Stores a customer ID in the shared CuID, which Load uses to preselect the customer and Shown
    ''' clears afterwards.
    ''' </summary>
    Public Function Account(ByVal AccR As String)
        CuID = AccR
    End Function
    ''' <summary>
    ''' Each combo is filled with an ID column and two name columns, one per language, and then set
    ''' to 0. SumNet and SumNetAmount read 0 as "no filter", so every report starts unfiltered
    ''' unless a salesman or cost center is fixed for the session.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim SQL As String
        Dim dss As New DataSet
        ' Links the item number and item name boxes for auto-complete before the other lookups are
        ' filled.
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        SQL = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers " & _
              "where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, dss, SQL, "1")
        CmbCustomerName.SelectedValue = 0
        ' The MFrmValue codes 2, 6 and 17 separate groups, companies and classes within MainData.
        ' The group and company codes 2 and 6 are passed again to LoadTreeGroup in SumNet.
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, dss, SQL, "1")
        CmbGroups.SelectedValue = 0
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, dss, SQL, "1")
        CmbCompany.SelectedValue = 0
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, dss, SQL, "1")
        CmbClass.SelectedValue = 0
        SQL = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, dss, SQL, "1")
        CmbNameSalesman.SelectedValue = 0
        ' When the session is tied to a salesman, the combo is locked to that value, so every
        ' report is filtered by that salesman.
        If SalesmanPosID <> "0" Then
            Me.CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, dss, SQL, "2")
        CmbCostCenter.SelectedValue = 0
        ' A fixed cost center is locked the same way and applies to both the item query and the
        ' account queries.
        If CostCenterPosID <> "0" Then
            Me.CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

    End Sub
    ''' <summary>
    ''' Permission numbers 238 and 239 gate the show and print buttons. ProcessCmdKey and Shown
    ''' check those buttons' Enabled state, so the keys and the automatic first run follow the same
    ''' permissions.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim P As New Classes.ClsPermissions()

        Me.BtnShow.Enabled = P.HasPermission(PermissionString, 238)

        Me.BtnPrint.Enabled = P.HasPermission(PermissionString, 239)


    End Sub
    ''' <summary>
    ''' F7 reruns the report and F4 prints, each only when its button is enabled, so permissions
    ''' still apply. Returning False lets the focused control still receive the key.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 And BtnShow.Enabled = True Then
            LoadDispaySearchAddItem()
        End If

        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return False
    End Function
    ''' <summary>
    ''' Sums one column over every row currently in the table and rounds it to 2 decimals; any error
    ''' returns 0. For example, CASIN values 100.456 and 50 sum to 150.456, which gives 150.46. It
    ''' is called after the separator row, whose zeros do not change the sum, and before the totals
    ''' row is added, so totals are not counted twice.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Dim ss As String
        Try
            ss = Tb.Tables("ViewMovementsItemsProfit").Compute("Sum(" & T & ")", String.Empty).ToString()
            SumTotal = Math.Round(Val(ss), 2)

        Catch ex As Exception

            Return (0)
        End Try
    End Function

    Private Sub LoadDispaySearchAddItem()
        Dim F As New FrmPleaseWait
        F.Show()
        Application.DoEvents()
        Try
            Dim timeStart As String = ""
            Dim timeEnd As String = ""
            ' The table's columns, including the constant NETTotal column, come from this query;
            ' InsertDate then appends the period rows.
            Ad = New SqlDataAdapter("SELECT  FromDate,ToDate ,Quantity, CASIN, CRSIN, CSRSIN, CRRSIN, 0.00 as NETTotal " & _
                                " FROM ViewMovementsItems where BranchID=0 ", sqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first keeps a rerun from stacking new period rows under the previous run's
            ' rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewMovementsItemsProfit")
            DGVINVOICE.DataSource = Tb.Tables("ViewMovementsItemsProfit")
            ' The order matters. Periods must exist before ForEachItems queries them, and ADDTotal
            ' runs last so the separator and totals rows are never queried. An exception rethrown
            ' from the queries skips ADDTotal and is shown in a message box.
            InsertDate()
            ForEachItems()
            ADDTotal()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reached even when an error in the steps above was caught, so the wait form is always
        ' closed.
        Clsmain.DBOperation()
        F.Close()
    End Sub
    ''' <summary>
    ''' Moves the grid's current cell to the FromDate column of the last row; any error is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("FromDate", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The first row's "=========" marker is what DGVINVOICE_RowsAdded stops numbering at. The
    ''' second row holds the localized total label in ToDate and the column sums from SumTotal.
    ''' Errors are swallowed, so the totals can be partly filled or missing.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NewRow As DataRow
            NewRow = Tb.Tables("ViewMovementsItemsProfit").NewRow
            NewRow.Item("FromDate") = "========="
            NewRow.Item("ToDate") = "========="
            NewRow.Item("Quantity") = 0
            NewRow.Item("CASIN") = 0
            NewRow.Item("CRSIN") = 0
            NewRow.Item("CSRSIN") = 0
            NewRow.Item("CRRSIN") = 0
            NewRow.Item("NETTotal") = 0
            Tb.Tables("ViewMovementsItemsProfit").Rows.Add(NewRow)
            NewRow = Tb.Tables("ViewMovementsItemsProfit").NewRow
            NewRow.Item("ToDate") = Clsmain.GetMsg("TotalN")
            NewRow.Item("CASIN") = SumTotal("CASIN")
            NewRow.Item("CRSIN") = SumTotal("CRSIN")
            NewRow.Item("CSRSIN") = SumTotal("CSRSIN")
            NewRow.Item("CRRSIN") = SumTotal("CRRSIN")
            NewRow.Item("NETTotal") = SumTotal("NETTotal")
            NewRow.Item("Quantity") = SumTotal("Quantity")

            Tb.Tables("ViewMovementsItemsProfit").Rows.Add(NewRow)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Dates are handled as "yyyy/MM/dd" strings, so comparing them as text follows calendar order.
    ''' If the start date is after the end date, no rows are added. An error ends the method
    ''' silently and keeps any rows already added.
    ''' </summary>
    Private Sub InsertDate()

        Dim newRow As DataRow
        Try
            ' Resets the offset left over from the previous run. D is a String, so Val(D) and D +
            ' day depend on VB converting its digits to a number.
            D = 0
            '1- Day
            If DUPeriod.SelectedIndex = 0 Then
                ' Daily mode adds one row per day from the start date up to and including the end
                ' date, with FromDate equal to ToDate. A three-day range gives three rows.
                While DTTo.Text >= Format(DateAdd("D", Val(D), DtFrom.Text), "yyyy/MM/dd")
                    '1- Day
                    DL = Format(DateAdd("D", Val(D), DtFrom.Text), "yyyy/MM/dd")

                    newRow = Tb.Tables("ViewMovementsItemsProfit").NewRow
                    newRow.Item("FromDate") = DL
                    newRow.Item("ToDate") = DL
                    newRow.Item("CASIN") = 0
                    newRow.Item("CRSIN") = 0
                    newRow.Item("CSRSIN") = 0
                    newRow.Item("CRRSIN") = 0
                    newRow.Item("NETTotal") = 0
                    Tb.Tables("ViewMovementsItemsProfit").Rows.Add(newRow)
                    D = D + 1
                End While
                '2-مجمع شهري
            ElseIf DUPeriod.SelectedIndex = 1 Then
                ' Monthly mode steps one month at a time, counted from the original start date
                ' rather than from the previous period's end.
                Add = "M"
                day = 1
                '3- سنة
            ElseIf DUPeriod.SelectedIndex = 2 Then
                Add = "yyyy"
                day = 1
            End If
            ' For months or years, DL is the period start and DE is the next period's start.
            ' Example: from day 15 of month 1 to day 10 of month 4 gives 15m1–14m2 and 15m2–14m3,
            ' then a final row 15m3–10m4 that ends at the chosen end date.
            If DUPeriod.SelectedIndex <> 0 Then
                DL = Format(DateAdd("" & Add & "", Val(D), DtFrom.Text), "yyyy/MM/dd")
                DE = Format(DateAdd("" & Add & "", D + day, DtFrom.Text), "yyyy/MM/dd")

                While DTTo.Text >= DL

                    ' While the end date lies beyond the next period start, a full period row is
                    ' added; otherwise the final, possibly partial, period is written and the
                    ' method ends.
                    If DTTo.Text > DE Then
                        DL = Format(DateAdd("" & Add & "", Val(D), DtFrom.Text), "yyyy/MM/dd")
                        DE = Format(DateAdd("" & Add & "", D + day, DtFrom.Text), "yyyy/MM/dd")

                        ' Subtracting one day makes a period end on the day before the next one
                        ' starts, so no day falls in two rows.
                        DE = Format(DateAdd("D", -1, DE), "yyyy/MM/dd")
                        newRow = Tb.Tables("ViewMovementsItemsProfit").NewRow
                        newRow.Item("FromDate") = DL
                        newRow.Item("ToDate") = DE
                        newRow.Item("CASIN") = 0
                        newRow.Item("CRSIN") = 0
                        newRow.Item("CSRSIN") = 0
                        newRow.Item("CRRSIN") = 0
                        newRow.Item("NETTotal") = 0
                        Tb.Tables("ViewMovementsItemsProfit").Rows.Add(newRow)
                        DL = Format(DateAdd("" & Add & "", D + day, DtFrom.Text), "yyyy/MM/dd")
                        D = D + day
                        DE = Format(DateAdd("" & Add & "", D + day, DtFrom.Text), "yyyy/MM/dd")

                    ElseIf DTTo.Text <= DE Then
                        newRow = Tb.Tables("ViewMovementsItemsProfit").NewRow
                        newRow.Item("FromDate") = Format(DateAdd("" & Add & "", Val(D), DtFrom.Text), "yyyy/MM/dd")
                        newRow.Item("ToDate") = DTTo.Text
                        newRow.Item("CASIN") = 0
                        newRow.Item("CRSIN") = 0
                        newRow.Item("CSRSIN") = 0
                        newRow.Item("CRRSIN") = 0
                        newRow.Item("NETTotal") = 0
                        Tb.Tables("ViewMovementsItemsProfit").Rows.Add(newRow)
                        ' Exit Sub also leaves the outer loop, since the last period has now been
                        ' written.
                        Exit Sub

                    End If

                End While
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' For each period row, SumNet fills Quantity, CASIN and CRSIN, and the two SumNetAmount calls
    ''' fill CSRSIN and CRRSIN. Then NETTotal = CASIN − CRSIN + CSRSIN − CRRSIN, rounded to 2
    ''' decimals. For example, 1000 − 700 + 50 − 20 = 330. Exceptions from either query are not
    ''' caught here, so they stop the loop.
    ''' </summary>
    Public Sub ForEachItems()

        For I1 As Integer = 0 To Tb.Tables("ViewMovementsItemsProfit").Rows.Count - 1 Step 1

            SumNet(I1, Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("FromDate"), Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("ToDate"))
            SumNetAmount(0, I1, "CSRSIN", Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("FromDate"), Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("ToDate"))
            SumNetAmount(1, I1, "CRRSIN", Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("FromDate"), Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("ToDate"))
            Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("NETTotal") = Math.Round(Val(Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("CASIN")) - Val(Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("CRSIN")) + Val(Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("CSRSIN")) - Val(Tb.Tables("ViewMovementsItemsProfit").Rows(I1).Item("CRRSIN")), 2)


        Next I1

    End Sub
    ''' <summary>
    ''' Type 0 uses account 23 as credit minus debit, and Type 1 uses account 22 as debit minus
    ''' credit. The result goes into the column named by Net. The dates are passed without a time
    ''' and compared to DateGr with BETWEEN. Type is a String but is compared to the numbers 0 and
    ''' 1.
    ''' </summary>
    Public Function SumNetAmount(ByVal Type As String, ByVal I As Integer, ByVal Net As String, ByVal FromDate As String, ByVal ToDate As String)
        Try
            Dim FromAcc As String = ""
            If Type = 0 Then '23
                FromAcc = AccNo23
            ElseIf Type = 1 Then
                FromAcc = AccNo22
            End If
            ' An unset account ("0") skips the query entirely, leaving the column at zero.
            If Not FromAcc = "0" Then
                Dim sqlstring4 As String = ""
                Dim cn As New SqlConnection

                cn.ConnectionString = sqlConstring
                Dim cmd As New SqlCommand
                Dim dra As SqlDataReader
                cmd.Connection = cn
                cmd.Parameters.AddWithValue("@FromDate", FromDate)
                cmd.Parameters.AddWithValue("@ToDate", ToDate)
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                cmd.Parameters.AddWithValue("@AccID", FromAcc)
                Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' The cost center filter matches the one in SumNet, so the account amounts cover
                ' the same cost centers as the item figures. The text returned by
                ' LoadTreeCostCenter is placed inside IN (...).
                If CmbCostCenter.SelectedValue = "0" Then
                Else
                    Dim StrCostCenter As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                    sqlstring4 = sqlstring4 & " And CostCenterID  in (" & StrCostCenter & ") "
                End If

                If Type = 0 Then
                    cmd.CommandText = "SELECT isnull(sum(Credit-Debit),0)" & _
                                            " As Net FROM TrialBal where DateGr  BETWEEN @FromDate AND @ToDate" & _
                                            " and  BranchID=@BranchID and FinancialID=@FinancialID and AccID =@AccID " & sqlstring4 & ""

                ElseIf Type = 1 Then

                    cmd.CommandText = "SELECT isnull(sum(Debit-Credit),0)" & _
                                           " As Net FROM TrialBal where DateGr  BETWEEN @FromDate AND @ToDate" & _
                                           " and  BranchID=@BranchID and FinancialID=@FinancialID and AccID =@AccID " & sqlstring4 & ""

                End If
                dra = cmd.ExecuteReader
                ' With SUM wrapped in isnull, the aggregate returns one row even when no entries
                ' match, so the column gets 0 rather than staying unchanged.
                If dra.Read Then
                    Tb.Tables("ViewMovementsItemsProfit").Rows(I)("" & Net & "") = Val(dra.Item("Net").ToString)
                End If
                dra.Close()
                Finally
                cmd.Dispose()
                cn.Close()
                End Try
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Builds extra WHERE clauses from every filter control, runs one aggregate over
    ''' ViewProfitItems for the row's period, and writes the net quantity, net sales total and net
    ''' cost total into row I.
    ''' </summary>
    Public Function SumNet(ByVal I As Integer, ByVal FromDate As String, ByVal ToDate As String)

        Try
            Dim sqlstring4 As String = ""
            Dim cmd As New SqlCommand
            ' Group and company filters use LoadTreeGroup with the same codes 2 and 6 used in
            ' FillComboBoxes, and the returned list goes into IN (...). Class is compared to 0 as
            ' a number, while the others are compared to "0".
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim StrGroups As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                sqlstring4 = sqlstring4 & " And MDCodeGroup  in (" & StrGroups & ") "
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                sqlstring4 = sqlstring4 & "  And MDCodeGroup2=@MDCodeGroup2"
                cmd.Parameters.AddWithValue("@MDCodeGroup2", CmbClass.SelectedValue)

            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim StrCompany As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                sqlstring4 = sqlstring4 & " And MDCodeGroup1  in (" & StrCompany & ") "
            End If

            ' The item number must match exactly, while the item name matches as a substring of
            ' either the Arabic or the English name column.
            If CmbItemNo.Text.Trim <> "" Then
                sqlstring4 = sqlstring4 & " And ItemID = @ItemID "
            End If
            If CmbItemName.Text.Trim <> "" Then
                sqlstring4 = sqlstring4 & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            If CmbCustomerName.SelectedValue = "0" Then
            Else
                sqlstring4 = sqlstring4 & "  And PrCuID=@PrCuID"
                cmd.Parameters.AddWithValue("@PrCuID", CmbCustomerName.SelectedValue)
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                sqlstring4 = sqlstring4 & "  And SalesManCode=@SalesManCode"
                cmd.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim StrCostCenter As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                sqlstring4 = sqlstring4 & " And CostCenterID  in (" & StrCostCenter & ") "
            End If

            ' Document type index 0 includes FrmValue 5, 9 and 10, index 1 includes only 9 and 10,
            ' and index 2 includes only 5.
            If CmbOrderDoc.SelectedIndex = 0 Then
                sqlstring4 = sqlstring4 & "  And FrmValue in (5,9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                sqlstring4 = sqlstring4 & "  And FrmValue in (9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                sqlstring4 = sqlstring4 & "  And FrmValue in (5)"
            End If
            Dim cn As New SqlConnection

            cn.ConnectionString = sqlConstring
            Dim dra As SqlDataReader

            cmd.Connection = cn
            ' @ItemID and @ItemName are always added; the query refers to them only when the
            ' matching text box is not blank.
            cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            ' Adding times lets the range cover the whole last day when compared against DateGr +
            ' ' ' + TimeIN. A one-day row therefore runs from 00:00 to 23:59 of that day.
            cmd.Parameters.AddWithValue("@FromDate", FromDate & " 00:00")
            cmd.Parameters.AddWithValue("@ToDate", ToDate & " 23:59")
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            ' Quantity is multiplied by QuantityFull before summing, and isnull makes empty
            ' periods return zeros instead of no value.
            cmd.CommandText = "SELECT isnull(sum(NetQuantity*QuantityFull),0) As NetQuantity,isnull(sum(NetCostPriceTotal),0) As NetCostPriceTotal,isnull(sum(NetTotal),0) As NetTotal FROM ViewProfitItems where DateGr +' '+ TimeIN   BETWEEN " & _
                "@FromDate AND @ToDate and BranchID=@BranchID and FinancialID=@FinancialID" & sqlstring4 & ""
            dra = cmd.ExecuteReader
            If dra.Read Then
                Tb.Tables("ViewMovementsItemsProfit").Rows(I)("Quantity") = Math.Round(Val(dra.Item("NetQuantity").ToString), 2)
                Tb.Tables("ViewMovementsItemsProfit").Rows(I)("CASIN") = Math.Round(Val(dra.Item("NetTotal").ToString), 2)
                Tb.Tables("ViewMovementsItemsProfit").Rows(I)("CRSIN") = Math.Round(Val(dra.Item("NetCostPriceTotal").ToString), 2)

            End If
            dra.Close()
            Finally
            cmd.Dispose()
            cn.Close()
            End Try
        Catch ex As Exception
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the Arabic or English report file and title from the current language, then passes
    ''' the whole Tb, including the separator and totals rows, to the report under the same table
    ''' name. Any error is swallowed, so nothing is shown when the report fails.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim PathRpt As String = ""
            Dim TextTitle As String = ""

            If currentLanguage = "ar-Sa" Then
                PathRpt = Application.StartupPath & "\ReportSalesMovementProfit.rpt"
                TextTitle = "تقرير حركة ألارباح الشهرية من تاريخ : " & DtFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                PathRpt = Application.StartupPath & "\ReportSalesMovementProfitEng.rpt"
                TextTitle = "Report Of Monthly Sales Profit From Date : " & DtFrom.Text & " To From : " & DTTo.Text & ""
            End If

            Dim ClsRpt As New Reports.ClsReport
            ClsRpt.SetvaluesForReport("", Tb, PathRpt, "ViewMovementsItemsProfit")
            Dim Fr2 As New Reports.FrmMainReport
            Fr2.GetValue(2, TextTitle)
            Fr2.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Permissions are loaded before the first automatic report, which runs only when the user may
    ''' show it.
    ''' </summary>
    Private Sub FrmMovementsSalesInvoiceProfit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        ' Clearing CuID keeps a later opening of the form from preselecting the same customer
        ' again.
        CuID = ""
        If BtnShow.Enabled = True Then LoadDispaySearchAddItem()
    End Sub


    ''' <summary>
    ''' Every time rows are added, all rows are renumbered in Sr starting at 1. Numbering stops at
    ''' the first "=========" row, so the separator and totals rows stay unnumbered.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim x As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If Not row.Cells.Item("ToDate").Value.ToString = "=========" Then
                        row.Cells("Sr").Value = x
                        x += 1
                    Else
                        Exit For
                    End If

                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language while the item name is being
    ''' typed.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Item numbers are always typed with the English layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

End Class
