' Reports sales profit summed per branch, filtered by date range, item, group, class, company,
' cost center, salesman, warehouse, payment type and document type, and can print the result to a
' report file. The Shown handler loads the user's permission string, applies button permissions
' and runs FillGridAccount if Show is allowed. FillGridAccount builds a WHERE clause from the
' filter controls and fills the shared table ViewProfitItems with one row per branch. SumQty then
' sets each row's percentage, the table is bound to the grid, and ADDTotal appends a separator row
' and a totals row. Printing hands that same table to the report, while grid events number the
' rows up to the separator and color the percentage cell.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Public Class FrmProfitItemsSumBranches
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the ViewProfitItems table. FillGridAccount fills it, the grid binds to it, SumQty and
    ''' ADDTotal change it and BTNPRINTED sends it to the report. It is cleared before each fill, so
    ''' separator and totals rows do not pile up.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter                                'adabter class 
    Dim cmd As SqlCommandBuilder
    Dim ClsPer As New ClsPermissions 'Permission class
#Region "Add,Del Empty Rows"
    ''' <summary>
    ''' Seeds the start date from a stored setting and selects index 0 of the document-type and
    ''' payment-type lists. FillGridAccount maps those to FrmValue 5, 9 and 10 and to no PayType
    ''' filter. Errors here are ignored so that FillComboBoxes still runs.
    ''' </summary>
    Private Sub FrmProfitItemsSumBranches_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            DTFrom.Text = Clsmain.GetSetting("D")

            CmbOrderDoc.SelectedIndex = 0
            CmbTypeInvoice.SelectedIndex = 0

        Catch ex As Exception

        End Try
        FillComboBoxes()
    End Sub

    ''' <summary>
    ''' The item number box always switches the keyboard to English, while the item name box follows
    ''' the current UI language.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            Call SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Call SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            Call SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search form in mode 4 and copies back both the number and the name
    ''' unconditionally. The other lookups instead ignore a result of "0".
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                CmbItemNo.Text = frm.NOR
                CmbItemName.Text = frm.NAMER
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                CmbItemNo.Text = frm.NOR
                CmbItemName.Text = frm.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl opens the search form in the mode for this list; a returned "0" leaves the current
    ''' selection as it was. Groups, classes, companies, warehouses and salesmen follow the same
    ''' pattern, each with its own mode number.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "10"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "11"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbClass.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "13"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "14"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Loads each filter list from the database into one local dataset and sets it to value 0,
    ''' which FillGridAccount treats as no filter for that list.
    ''' </summary>
    Public Sub FillComboBoxes()

        Dim Ts As New DataSet
        Dim sql As String

        'Branches
        sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, Ts, sql, "1")
        CmbWarehouse.SelectedValue = 0


        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

        'items groups
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ts, sql, "1")
        CmbGroups.SelectedValue = 0
        'items Class
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ts, sql, "1")
        CmbClass.SelectedValue = 0

        If currentLanguage = "ar-Sa" Then
            sql = "SELECT ItemName,ItemID,ItemID FROM Items"

        ElseIf currentLanguage = "en-Us" Then
            sql = "SELECT ItemNameEng,ItemID,ItemID FROM Items"
        End If

        'Account company
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ts, sql, "1")
        CmbCompany.SelectedValue = 0

        'Account SalesMan
        sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo "
        Clsmain.filldataset(CmbNameSalesman, Ts, sql, "1")
        CmbNameSalesman.SelectedValue = 0
        ' When the session has a salesman or cost center set, the matching list is disabled and
        ' fixed to it, so each run of FillGridAccount filters by that value.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
        'Cost Center
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5"
        Clsmain.filldataset(CmbCostCenter, Ts, sql, "2")
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole row of the clicked cell; a click on the header row gives index -1, and the
    ''' resulting exception is swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            DGVINVOICE.Rows(e.RowIndex).Selected = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' PermissionString must already be loaded, which the Shown handler does before calling this.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Me.BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 238)
        Me.BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 239)
    End Sub
    ''' <summary>
    ''' Sums one column of ViewProfitItems with DataTable.Compute and rounds to two decimals.
    ''' Summing no rows yields DBNull, whose text is empty and which Val turns into 0. Any error,
    ''' such as an unknown column name, also returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewProfitItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Appends a separator row and a totals row. The sums are taken before either row is added, so
    ''' neither row is counted in the totals. The total Per is recomputed from summed profit and
    ''' cost rather than averaged: profit 10 on cost 100 plus profit 30 on cost 50 gives 40*100/150
    ''' = 26.67, not 35.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Profit As String = SumTotal("Profit")

            Dim NetCostPriceTotal As String = SumTotal("NetCostPriceTotal")

            Dim NetTotal As String = SumTotal("NetTotal")

            Dim rowT As DataRow
            rowT = Tb.Tables("ViewProfitItems").NewRow()
            ' DGVINVOICE_RowsAdded stops numbering at this exact text, so the two must match.
            rowT("BranchName") = "=========="
            Tb.Tables("ViewProfitItems").Rows.Add(rowT)

            rowT = Tb.Tables("ViewProfitItems").NewRow()
            rowT("BranchName") = Clsmain.GetMsg("TotalN")
            rowT("Profit") = Val(Profit)
            rowT("NetCostPriceTotal") = Val(NetCostPriceTotal)
            rowT("NetTotal") = Val(NetTotal)
            rowT("NetQuantity") = SumTotal("NetQuantity")
            ' A zero total cost gives 0 instead of dividing by zero.
            If Val(NetCostPriceTotal) = 0 Then
                rowT("Per") = 0
            Else
                rowT("Per") = Math.Round((Val(Profit) * 100) / Val(NetCostPriceTotal), 2)
            End If
            Tb.Tables("ViewProfitItems").Rows.Add(rowT)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F7 reruns the query and F4 prints only while the matching button is enabled, so they follow
    ''' permissions 238 and 239 too. Escape closes the form. The function returns False, so keys still reach
    ''' the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            End If
        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        ElseIf keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Sets Per on each row to profit as a percentage of net cost, rounded to two places. For
    ''' example, profit 25 on cost 200 gives 12.5. Rows with zero cost get 0. The query returns Per
    ''' as 0.00 only so that the column exists to be set here.
    ''' </summary>
    Public Sub SumQty()
        For I As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
            If Val(Tb.Tables("ViewProfitItems").Rows(I).Item("NetCostPriceTotal")) = 0 Then
                Tb.Tables("ViewProfitItems").Rows(I).Item("Per") = 0
            Else
                Tb.Tables("ViewProfitItems").Rows(I).Item("Per") = Math.Round((Val(Tb.Tables("ViewProfitItems").Rows(I).Item("Profit")) * 100) / Val(Tb.Tables("ViewProfitItems").Rows(I).Item("NetCostPriceTotal")), 2)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

#Region "Show,Print,Update,class"
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints what ViewProfitItems holds from the last fill, including the separator and totals
    ''' rows. The dates in the title are read from the controls at print time, so they describe the
    ''' filters shown now, not necessarily the ones used for the data.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim FDT, fromdateTime, TDT, todateTime As String
            FDT = "" : TDT = ""

            ' Each date is joined with its time box and formatted as yyyy/MM/dd HH:mm for the
            ' title; an invalid date leaves its part of the title empty.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then FDT = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then TDT = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")

            Dim reportPath As String

            todateTime = ""
            reportPath = ""
            fromdateTime = ""

            ' The report file and the title follow the UI language; for any other language both
            ' stay empty.
            If currentLanguage = "ar-Sa" Then

                reportPath = Application.StartupPath() & "\ProfitItemsAllBranch.rpt"
                fromdateTime = " تقرير أرباح الاصناف تحليلي من تاريخ : " + FDT + " إلى تاريخ :" + TDT + ""
            ElseIf currentLanguage = "en-Us" Then
                reportPath = Application.StartupPath() & "\ProfitItemsAllBranchEng.rpt"
                fromdateTime = " Report Of Profit Items Analytical From Date : " + FDT + " To Date : " + TDT + ""
            End If

            Dim ObjRep As New Reports.ClsReport
            ' The first argument is always empty here; the title built above reaches the report
            ' form through GetValue instead.
            ObjRep.SetvaluesForReport(todateTime, Tb, reportPath, "ViewProfitItems")
            Dim frm As New Reports.FrmMainReport
            frm.GetValue(2, fromdateTime)
            frm.Show()
        Catch ex As Exception

        End Try
    End Function

#End Region
    ''' <summary>
    ''' Renumbers Sr from 1 in grid order on every add, which overwrites the query's ROW_NUMBER. It
    ''' stops at the separator row, so the totals row gets no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("BranchName").Value.ToString() <> "==========" Then
                        row.Cells("Sr").Value = i
                        i = i + 1

                    Else

                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Colors the Per cell green when positive and orange-red when negative; zero keeps the default
    ''' color.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If (DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value > 0) Then
                DGVINVOICE(DGVINVOICE.Columns("Per").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.GreenYellow

            ElseIf (DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value < 0) Then
                DGVINVOICE(DGVINVOICE.Columns("Per").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.OrangeRed


            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
    ''' <summary>
    ''' The permission string has to be loaded before SetThisFormPermissions runs and before
    ''' FillGridAccount checks permission 463, so the first query runs here rather than in Load.
    ''' </summary>
    Private Sub FrmProfitItemsSumBranches_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            FillGridAccount()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the result: gathers filters into Where, runs one query grouped by branch, sets
    ''' percentages, binds the grid and appends totals. DBOperation and closing the wait form come
    ''' after the Try, so they run even when the query fails.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim frm As New FrmPleaseWait
        frm.Show()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Application.DoEvents()

        Try
            Dim Where As String = ""
            Dim FDT, TDT, Groups2, Groups6, ItemCenterIN, CostCenterIDIN As String
            FDT = "" : TDT = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then FDT = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then TDT = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            ' The date range applies only when neither masked date box is blank. The bounds are
            ' sent as text in yyyy/MM/dd HH:mm form and compared with DateGr and TimeIN joined by
            ' a space.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Where &= " And DateGr +' '+ TimeIN  BETWEEN @FromDate AND @ToDate"
            End If



            ' A list at value 0 adds no condition. For groups and companies, the chosen code goes
            ' through LoadTreeGroup, and the returned list of codes becomes an IN clause.
            If CmbGroups.SelectedValue = "0" Then

            Else
                Groups2 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Where = Where & " And MDCodeGroup  in (" & Groups2 & ") "
            End If

            If CmbClass.SelectedValue = 0 Then

            Else
                Where = Where & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbCompany.SelectedValue = "0" Then

            Else
                Groups6 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)

                Where = Where & " And MDCodeGroup1  in (" & Groups6 & ") "
            End If
            ' The item number must match exactly. The name matches as a substring of either the
            ' Arabic or the English item name, so "Pen" matches "Blue Pen".
            If CmbItemNo.Text.Trim <> "" Then
                Where = Where & " And ItemID = @ItemNo "
            End If
            If CmbItemName.Text.Trim <> "" Then
                Where = Where & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbCostCenter.SelectedValue = "0" Then

            Else
                ItemCenterIN = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                CostCenterIDIN = " And CostCenterID  in (" & ItemCenterIN & ") "
                Where &= CostCenterIDIN

            End If

            If CmbNameSalesman.SelectedValue = "0" Then

            Else
                Where = Where & "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""

            End If


            ' Payment index 1 keeps PayType 0 and index 2 keeps PayType 1; index 0 adds no payment
            ' filter.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Where &= "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Where &= "  And PayType=1"
            End If
            If CmbWarehouse.SelectedValue = "0" Then

            Else
                Where = Where & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If

            ' Document index 0 takes FrmValue 5, 9 and 10, index 1 only 9 and 10, and index 2 only
            ' 5.
            If CmbOrderDoc.SelectedIndex = 0 Then
                Where &= " And FrmValue in (5,9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                Where &= " And FrmValue in (9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                Where &= " And FrmValue in (5)"
            End If

            Dim y1 As String = ""
            If currentLanguage = "ar-Sa" Then
                y1 = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                y1 = "BWBrWaNameEng"
            End If
            ' Permission 463 includes every branch with a nonzero BranchID; without it, only the
            ' login branch is queried. Either way, one summed row per branch comes back, and the
            ' ItemID and ItemName columns just echo the filter text through their parameters.
            If ClsPer.HasPermission(PermissionString, 463) Then
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(Order By BranchID) as Sr,BranchID as BranchIDR            ,(Select " & y1 & " from  BranchsAndWarehouse where BWCode=ViewProfitItems.BranchID) as BranchName,@ItemNo as ItemID,@ItemName as ItemName,Round(sum(NetQuantity),2) as NetQuantity,Round(sum(NetTotal),2) as NetTotal,Round(sum(NetCostPriceTotal),2) as NetCostPriceTotal, Round(sum(Profit),2) as Profit,0.00 as Per  FROM ViewProfitItems where BranchID<>0 " & Where & " Group By BranchID", SqlConstring)
            Else
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(Order By BranchID) as Sr,BranchID as BranchIDR            ,(Select " & y1 & " from  BranchsAndWarehouse where BWCode=ViewProfitItems.BranchID) as BranchName,@ItemNo as ItemID,@ItemName as ItemName,Round(sum(NetQuantity),2) as NetQuantity,Round(sum(NetTotal),2) as NetTotal,Round(sum(NetCostPriceTotal),2) as NetCostPriceTotal, Round(sum(Profit),2) as Profit,0.00 as Per  FROM ViewProfitItems where BranchID=" & BranchID & "" & Where & " Group By BranchID", SqlConstring)
            End If
            ' All four parameters are added every time, because @ItemNo and @ItemName also appear
            ' in the select list even when no item filter is set.
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", FDT)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", TDT)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemNo", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)

            Me.cmd = New SqlCommandBuilder(Ad)
            ' Clearing first removes the previous rows, including the old separator and totals
            ' rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewProfitItems")
            ' SumQty runs before ADDTotal, so its loop covers only the fetched branch rows.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("ViewProfitItems")

            ADDTotal()
            MoveRow()
            ItemNo = ""

            MoveRow()


        Catch ex As Exception

            ' Query failures are reported in a message box rather than raised.
            MessageBox.Show(ex.Message)
        End Try
        Clsmain.DBOperation()
        frm.Close()
    End Sub

    ''' <summary>
    ''' Puts the current cell on BranchName in the last grid row, which after ADDTotal is the totals
    ''' row unless the grid shows a new-row line. Errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("BranchName", DGVINVOICE.Rows.Count - 1)
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ctrl lookup in mode 26. When the list is locked to the session salesman it is disabled, so
    ''' it receives no keys and this lookup cannot run.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "26"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
End Class
