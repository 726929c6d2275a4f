' Builds a per-item movement report of salesman invoices for one branch, financial period and date
' range, shows it in a grid, and can write the computed remaining quantities back as the
' salesman's stock. FillGridAccount turns the filter controls into SQL: GetSum supplies one
' correlated subquery per invoice kind, SumQty derives the remaining quantity and value on the
' client, and ADDTotal appends a separator row and a totals row to the same table. The dataset Tb
' is shared by the grid, the totals, printing and saving. BtnSave_Click reloads the grid, reads
' rows until the separator, and calls UpdateBalance for each.
Imports Classes
Imports BasicData
Public Class FrmMovementSalesman
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Set to False when a load starts and to True only after the whole load succeeds;
    ''' BtnSave_Click checks it so that nothing is saved from a grid whose load failed.
    ''' </summary>
    Dim GridLoadOk As Boolean
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub FillGridAccount()
        Dim P As New FrmPleaseWait
        P.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()
        GridLoadOk = False
        Try
            ' WhereClauses filters the Items table, while WhereClausesG filters invoice headers
            ' inside the AllInvoices subquery; the two are kept apart because they apply to
            ' different tables.
            Dim WhereClauses, WhereClausesG As String
            Dim GroupsItemsText, CompanyText, GroupMixText, NewWhereGroup As String
            WhereClauses = ""
            WhereClausesG = ""
            ' A selected value of "0" means "all", so no condition is added.
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' LoadTreeGroup returns text that is placed directly inside an IN (...) list,
                ' which lets one selected group also match the codes that helper returns with it.
                GroupsItemsText = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                WhereClauses = WhereClauses & " And MDCodeGroup  in (" & GroupsItemsText & ") "
            End If
            '-----------------------------------
            If CmbCompany.SelectedValue = "0" Then
            Else
                CompanyText = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                WhereClauses = WhereClauses & " And MDCodeGroup1  in (" & CompanyText & ") "
            End If
            '-----------------------------------
            If CmbClass.SelectedValue = 0 Then
            Else
                WhereClauses = WhereClauses & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            '-----------------------------------
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                WhereClauses = WhereClauses & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                WhereClauses = WhereClauses & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                WhereClauses = WhereClauses & " And ItemID = @ItemToNo"
            End If
            '-----------------------------------
            If CmbItemName.Text.Trim <> "" Then WhereClauses = WhereClauses & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            '--------------------------------
            If CmbType.SelectedIndex = 0 Then
            Else
                ' Index 0 is "all", so each later index maps one lower: index 2 becomes
                ' TypeItems=1.
                WhereClauses = WhereClauses & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            '-----------------------------------
            If Not CmbTypeSalesman.SelectedIndex = "0" Then
                ' Same index shift as the item type: salesman type index 1 filters on SalType=0
                ' among this branch's salesmen.
                WhereClausesG = WhereClausesG & " And SalesManCode in (select SalesManCode from SalesManInfo where " & " SalType " & " = " & CmbTypeSalesman.SelectedIndex - 1 & " and BranchID=" & BranchID & ")"

            End If
            If CmbNameSalesman.SelectedValue <> 0 Then
                WhereClausesG = WhereClausesG & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                GroupMixText = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                NewWhereGroup = " And CostCenterID  in (" & GroupMixText & ") "
                WhereClausesG = WhereClausesG & NewWhereGroup
            End If
            '-----------------------------------
            WhereClauses = WhereClauses & " And  ItemID In (Select ItemID from  AllInvoicesDetails where " & _
   " InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "' and FinancialID=" & FinancialID & " and SalesManCode<>0 " & WhereClausesG & " and FrmValue in (9,10,3,4)))"

            Dim Filter As String = ""
            ' The item-name column follows the UI language and is aliased to ItemName, so the
            ' grid, totals row and report use one column name in either language.
            If currentLanguage = "ar-Sa" Then
                Filter = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                Filter = "ItemNameEng"
            End If
            ' Each GetSum subquery becomes one column: kind 4 feeds QtyOut, 3 feeds QtyIn, 9 feeds
            ' QtyS and 10 feeds QtySR. PriceSales is the highest unit sales price for the item's
            ' main unit in this branch, or 0. OtyRemain and NetRemain start at 0.00 and are filled
            ' in later by SumQty.
            Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(Order By ItemID) as S,ItemID," & Filter & " as ItemName," & _
                                              "Round(" & GetSum("4") & ",2) as QtyOut," & _
                                              "Round(" & GetSum("3") & ",2) as QtyIn," & _
                                              "Round(" & GetSum("9") & ",2) as QtyS ," & _
                                               "Round(" & GetSum("10") & ",2) as QtySR," & _
                                              "(isnull((select max(UnitSalesPrice) from UnitsItems where UnitsItems.ItemID=Items.ItemID " & _
                                              "and UnitsItems.UnitID=Items.MDCodeUnit and UnitsItems.BranchID=" & BranchID & "),0)) as PriceSales," & _
                                              " 0.00 as OtyRemain,0.00 as NetRemain " & _
                                              "from Items where  ID<>0" & WhereClauses & " group By ItemID," & Filter & ",MDCodeUnit Order By ItemID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first keeps repeated loads from adding rows to the previous result,
            ' including its old separator and totals rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewItemsMoveSalesman")
            ' Runs before the separator and totals rows exist, so it only computes real item rows.
            ' ADDTotal must follow it so the totals include the computed columns.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("ViewItemsMoveSalesman")
            ADDTotal()
            MoveRow()
            GridLoadOk = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' This runs and the wait form closes even when the query fails, because the catch handles
        ' the error.
        Clsmain.DBOperation()
        P.Close()
    End Sub
    ''' <summary>
    ''' Moves the current cell to the last row, which is the totals row after ADDTotal, so the grid
    ''' scrolls to it. Any error is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' For each row, remaining = QtyOut - QtyIn - QtyS + QtySR, and value = PriceSales * remaining,
    ''' each rounded to 2 places. Example: 50 - 5 - 30 + 2 = 17; at a price of 3.5 that is 59.5.
    ''' </summary>
    Sub SumQty()
        'Compute Differences-Diff:
        For i = 0 To Tb.Tables("ViewItemsMoveSalesman").Rows.Count - 1
            Tb.Tables("ViewItemsMoveSalesman").Rows(i)("OtyRemain") = Math.Round(Val(Tb.Tables("ViewItemsMoveSalesman").Rows(i)("QtyOut")) - Val(Tb.Tables("ViewItemsMoveSalesman").Rows(i)("QtyIn")) - Val(Tb.Tables("ViewItemsMoveSalesman").Rows(i)("QtyS")) + Val(Tb.Tables("ViewItemsMoveSalesman").Rows(i)("QtySR")), 2)
            Tb.Tables("ViewItemsMoveSalesman").Rows(i)("NetRemain") = Math.Round(Val(Tb.Tables("ViewItemsMoveSalesman").Rows(i)("PriceSales")) * Val(Tb.Tables("ViewItemsMoveSalesman").Rows(i)("OtyRemain")), 2)
        Next
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number: a correlated subquery that sums
    ''' (Quantity+QuantityBouns)*QuantityFull for the current Items row over invoices of kind NoR.
    ''' It applies the same date, period, salesman and cost-center filters as the outer query, so
    ''' the columns agree with the item list.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        Dim Filter As String = ""
        ' With no salesman selected it still requires a nonzero salesman code, so lines without a
        ' salesman are never counted.
        If CmbNameSalesman.SelectedValue = "0" Then
            Filter = Filter & "  And SalesManCode<>0"
        Else
            Filter = Filter & "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
        End If
        If Not CmbTypeSalesman.SelectedIndex = "0" Then
            Filter = Filter & " And SalesManCode in (select SalesManCode from SalesManInfo where " & " SalType " & " = " & CmbTypeSalesman.SelectedIndex - 1 & " and BranchID=" & BranchID & ")"
        End If
        Dim NewWhereGroupC, GroupMixTextC As String
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            GroupMixTextC = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            NewWhereGroupC = " And CostCenterID  in (" & GroupMixTextC & ") "
            Filter = Filter & NewWhereGroupC
        End If
        '-----------------------------------

        Return "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from " & _
  " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and " & _
      " AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & _
BranchID & " and FinancialID=" & FinancialID & " and " & _
" FrmValue =" & NoR & "  and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "' " & Filter & " ))"

    End Function
    ''' <summary>
    ''' Sums one column of the result with DataTable.Compute, skipping DBNull cells, and rounds to 2
    ''' places. Any error, such as a missing table, gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewItemsMoveSalesman").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row marked "=====" and then a totals row. BtnSave_Click stops at that
    ''' marker, so real rows must come before it. The separator's numeric cells are 0 or null, so
    ''' they do not change the sums taken afterwards. Any error leaves the rows added so far and is
    ''' ignored.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Rw As DataRow
            Rw = Tb.Tables("ViewItemsMoveSalesman").NewRow
            Rw("ItemID") = "====="
            Rw("ItemName") = "======="
            Rw("QtyS") = 0
            Rw("QtySR") = 0
            Rw("NetRemain") = 0
            Rw("OtyRemain") = 0

            Tb.Tables("ViewItemsMoveSalesman").Rows.Add(Rw)
            Rw = Tb.Tables("ViewItemsMoveSalesman").NewRow
            Rw("ItemName") = Clsmain.GetMsg("TotalN")
            Rw("QtyIn") = Math.Round(SumTotal("QtyIn"), 2)
            Rw("QtyOut") = Math.Round(SumTotal("QtyOut"), 2)
            Rw("QtyS") = Math.Round(SumTotal("QtyS"), 2)
            Rw("QtySR") = Math.Round(SumTotal("QtySR"), 2)
            Rw("NetRemain") = Math.Round(SumTotal("NetRemain"), 2)
            Rw("OtyRemain") = Math.Round(SumTotal("OtyRemain"), 2)
            Tb.Tables("ViewItemsMoveSalesman").Rows.Add(Rw)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout, whichever UI language is active.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search form. The chosen item number replaces the text, and errors
    ''' are ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "4"
                Call NewFrm.ShowDialog()
                Me.CmbItemFromNo.Text = NewFrm.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "4"
                Call NewFrm.ShowDialog()
                Me.CmbItemToNo.Text = NewFrm.NOR
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "4"
                Call NewFrm.ShowDialog()
                Me.CmbItemName.Text = NewFrm.NAMER
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "10"
                Call NewFrm.ShowDialog()
                ' A returned "0" means nothing was chosen, so the current selection is kept. The
                ' other lookup handlers follow the same rule.
                If NewFrm.NOR <> "0" Then
                    Me.CmbGroups.SelectedValue = NewFrm.NOR
                End If

        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "11"
                Call NewFrm.ShowDialog()
                If NewFrm.NOR <> "0" Then
                    Me.CmbClass.SelectedValue = NewFrm.NOR
                End If

        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "13"
                Call NewFrm.ShowDialog()
                If NewFrm.NOR <> "0" Then
                    Me.CmbCompany.SelectedValue = NewFrm.NOR
                End If

        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "26"
                Call NewFrm.ShowDialog()
                If NewFrm.NOR <> "0" Then
                    Me.CmbNameSalesman.SelectedValue = NewFrm.NOR
                End If

        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "1"
                Call NewFrm.ShowDialog()
                If NewFrm.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = NewFrm.NOR
                End If
                ' Focus is set back on the combo after the dialog closes.
                Me.CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' The item-name box follows the UI language layout, because names are matched in either
        ' the Arabic or the English name column.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' The start date comes from a stored setting. Index 0 of both type combos is the "all" entry
    ''' that FillGridAccount skips.
    ''' </summary>
    Private Sub FrmMovementSalesman_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        CmbTypeSalesman.SelectedIndex = 0
        CmbType.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Fills each lookup combo from MainData by its MFrmValue kind (cost centers and salesmen only
    ''' for this branch) and sets value 0, the "all" entry.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim SqlOrder As String
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        SqlOrder = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, SqlOrder, 1)
        CmbGroups.SelectedValue = 0
        SqlOrder = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds, SqlOrder, 1)
        CmbClass.SelectedValue = 0
        SqlOrder = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, SqlOrder, 1)
        CmbCompany.SelectedValue = 0
        SqlOrder = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, SqlOrder, 2)
        CmbCostCenter.SelectedValue = 0
        ' When a fixed cost center or salesman is configured, the combo is locked to it, so
        ' reports and saves use only that one.
        If CostCenterPosID <> "0" Then

            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        SqlOrder = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Ds, SqlOrder, 1)
        CmbNameSalesman.SelectedValue = 0
        If SalesmanPosID <> "0" Then

            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim Permsnew As New ClsPermissions
        BtnSave.Enabled = Permsnew.HasPermission(PermissionString, 667)
    End Sub
    ''' <summary>
    ''' Enter moves to the next control, F7 loads and F5 prints when those buttons are enabled, and
    ''' Escape closes. The function returns False, so key handling otherwise goes on as usual.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F7 Then If BtnShow.Enabled = True Then FillGridAccount() Else Exit Function
        If keyData = Keys.F5 Then If BtnPrint.Enabled = True Then BTNPRINTED() Else Exit Function
        If keyData = Keys.Escape Then Me.Close()
    End Function
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' The permission string must be loaded before SetThisFormPermissions reads it; then the grid
    ''' is filled once with the default filters.
    ''' </summary>
    Private Sub FrmMovementSalesman_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        SetThisFormPermissions()
        FillGridAccount()

    End Sub

    Private Sub BtnPrint_Click_1(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the Arabic or English report file and a header with the date range, then passes the
    ''' whole dataset, including the separator and totals rows, to the report window.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim H1, PathR, H2 As String
            H1 = ""
            PathR = ""
            H2 = ""
            If currentLanguage = "ar-Sa" Then
                PathR = Application.StartupPath & "\SalesMovementItemsSalesman.rpt"
                H2 = "تقرير حركة اصناف المندوبين" & " من تاريخ : " &
DTFrom.Text & " إلى تاريخ : " &
DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                PathR = Application.StartupPath & "\SalesMovementItemsSalesmanEng.rpt"
                H2 = "Report Of Movement Items Salesman" & " From Date : " &
 DTFrom.Text & " To Date : " &
  DTTo.Text & ""
            End If
            Dim Cls As New Reports.ClsReport
            Cls.SetvaluesForReport(H1, Tb, PathR, "ViewItemsMoveSalesman")
            Dim FRPT As New Reports.FrmMainReport
            FRPT.GetValue3(3, H2, CmbNameSalesman.Text)
            FRPT.Show()
        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Puts the selected salesman and the date range into shared variables, then opens the details
    ''' form as a child of the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        SalesmanID = CmbNameSalesman.SelectedValue
        FromDateSalesman = DTFrom.Text
        TODateSalesman = DTTo.Text
        Dim FrmN As New FrmReportOfSalesmanDetails
        FrmN.MdiParent = Me.MdiParent
        FrmN.Show()
    End Sub
    ''' <summary>
    ''' A specific salesman is required because UpdateBalance writes quantities for the selected
    ''' salesman.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If BtnSave.Enabled = True Then
            If CmbNameSalesman.SelectedValue = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim IDNO As Long
            ' Reloads the grid so the saved quantities match current data and filters; if the load
            ' failed, nothing is written.
            FillGridAccount()
            If Not GridLoadOk Then Exit Sub
            Dim row As DataGridViewRow
            IDNO = 0
            For Each row In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    ' Rows from the separator on are summary rows, not items, so the loop ends
                    ' there.
                    If row.Cells("ItemID").Value.ToString = "=====" Then Exit For
                    ' The first failed update stops the loop with no success message. Items
                    ' already updated stay updated.
                    If Not CBool(UpdateBalance(Val(row.Cells("OtyRemain").Value.ToString), row.Cells("ItemID").Value.ToString)) Then Exit Sub
                End If
            Next
            MessageBox.Show(Clsmain.GetMsg("FinEditN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    ''' <summary>
    ''' Sets the salesman's stored quantity for one item to the computed remainder. UPDATE changes
    ''' only existing rows, so an item with no SalesmanQuantity row gets none. It then deletes every
    ''' zero-quantity row of this salesman in the branch, not just this item's row. The result is
    ''' returned as a Boolean value for the caller to test.
    ''' </summary>
    Function UpdateBalance(ByVal CurrQty As String, ByVal ItemNo As String)
        ' Each item opens and closes its own connection. Errors inside the try are shown and
        ' reported to the caller, which stops the loop.
        Dim ConnSales As New SqlClient.SqlConnection
        ConnSales.ConnectionString = SqlConstring
        ' Open runs before the Try, so a connection failure reaches the caller instead of the
        ' message box below.
        If ConnSales.State = ConnectionState.Closed Then ConnSales.Open()
        Dim cmdSalesInvoices As New SqlClient.SqlCommand
        cmdSalesInvoices.Connection = ConnSales
        cmdSalesInvoices.CommandType = CommandType.Text
        Try
            cmdSalesInvoices.Parameters.Clear()
            cmdSalesInvoices.CommandText = "Update SalesmanQuantity " &
                                  " Set Quantity=" & Val(CurrQty) & "" &
                                  "  Where ItemID= @ItemID" &
                                  " and SalesmanID=" & Me.CmbNameSalesman.SelectedValue & "" &
                                  "  and BranchID=" & BranchID & ""
            cmdSalesInvoices.Parameters.AddWithValue("@ItemID", ItemNo)

            cmdSalesInvoices.ExecuteNonQuery()

            cmdSalesInvoices.Parameters.Clear()
            cmdSalesInvoices.CommandText = "Delete From SalesmanQuantity" &
                                         " Where SalesmanID=" & Me.CmbNameSalesman.SelectedValue & "" &
                                                        "  and BranchID=" & BranchID & "" &
                                          " and Quantity=0"
            cmdSalesInvoices.ExecuteNonQuery()
            UpdateBalance = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            UpdateBalance = False
        End Try
        cmdSalesInvoices.Dispose()
        ConnSales.Close()
    End Function


End Class
