Imports System.Data.SqlClient
Imports System.Math
Imports System.Data
Imports System.Windows.Forms
Imports Accounting.StringNumber


''' <summary>
''' Builds a sales movement summary, totalled per group, class, company, item, warehouse or
''' customer, and shows it in a grid that can be printed or charted. Load fills the filter combos
''' and applies the preset report type and customer. Shown reads the user's permissions and runs the
''' query once. LoadDispaySearchAddItem turns the filters into one grouped SQL query over
''' ViewAllInvoice_InvoiceDetails and fills the shared Tb dataset. It then fills the net columns and
''' adds a separator row and a totals row. Both print routines hand that same Tb to the report
''' layer, so the printout matches whatever the grid last showed, totals rows included.
''' </summary>
Public Class FrmMovementsSalesInvoiceClasses
    ''' <summary>
    ''' One shared helper instance serves settings lookups, combo filling, tree expansion and report
    ''' messages for the whole form.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses

    ''' <summary>
    ''' Holds the result table "ViewMovementsItems", which the grid, the total helpers and both
    ''' report routines all read.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Kept at class level so the parameters added after the query text is chosen land on whichever
    ''' adapter the report-type branch built.
    ''' </summary>
    Dim Ad As SqlDataAdapter

    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Starting index for CmbType, set by the caller before the form is shown; Load applies it
    ''' after the combos are filled.
    ''' </summary>
    Public TR As Integer = 0

    Private Sub FrmMovementsSalesInvoiceClasses_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The start date comes from a stored setting; the end date and both times keep their
        ' designer values.
        DtFrom.Text = Clsmain.GetSetting("D")

        ' Combos must be bound before the customer name is set below, or the text would have no
        ' list to match against.
        Call FillComboBoxes()
        CmbType.SelectedIndex = TR
        ' CuID is a shared value, set beforehand through Account; when present, the customer combo
        ' is preset to that customer's name in the current UI language, limited to this branch.
        If CuID <> "" Then


            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", CuID, "FrmValueCust", "0", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", CuID, "FrmValueCust", "0", "BranchID", BranchID)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Pressing Ctrl opens the shared search dialog and copies the chosen number back as plain
    ''' text. Any error in the dialog is swallowed by On Error Resume Next, leaving the text
    ''' unchanged.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "4"
                frmSearch.ShowDialog()
                CmbItemFromNo.Text = frmSearch.NOR
        End Select

    End Sub

    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "4"
                frmSearch.ShowDialog()
                CmbItemToNo.Text = frmSearch.NOR
        End Select


    End Sub

    ''' <summary>
    ''' Unlike the number boxes, this one takes the NAMER result, so the item name filter gets a
    ''' name rather than a code.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "4"
                frmSearch.ShowDialog()
                CmbItemName.Text = frmSearch.NAMER
        End Select

    End Sub

    ''' <summary>
    ''' The lookup handlers from here down set SelectedValue rather than Text. A result of "0" is
    ''' skipped so the current selection stays; the Frm code passed only picks which list the search
    ''' dialog shows.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "10"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then
                    CmbGroups.SelectedValue = frmSearch.NOR
                End If
        End Select

    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "11"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then
                    CmbClass.SelectedValue = frmSearch.NOR
                End If
        End Select

    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "13"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then
                    CmbCompany.SelectedValue = frmSearch.NOR
                End If
        End Select

    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "26"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = frmSearch.NOR
                End If
        End Select

    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "1"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frmSearch.NOR
                End If
        End Select


    End Sub

    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "20"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = frmSearch.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Stores the given id in the shared CuID, which Load then uses to preselect the customer;
    ''' Shown clears it again after the first run.
    ''' </summary>
    Function Account(ByVal AccR As String)
        CuID = AccR
    End Function

    ''' <summary>
    ''' Binds every filter combo and then selects 0 in each. LoadDispaySearchAddItem reads a
    ''' selected value of 0 as "no filter" for that combo.
    ''' </summary>
    Sub FillComboBoxes()

        ' This local DataSet hides the class-level Tb, so filling the combos never touches the
        ' report table.
        Dim Tb As New DataSet
        Dim SelectComm As String

        ' Sets up autocomplete on the item from, to and name boxes from one call.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        ' Customers are limited to the current branch and to FrmValueCust=0; groups, companies and
        ' classes share MainData and differ only by MFrmValue.
        SelectComm = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, Tb, SelectComm, 1)
        CmbCustomerName.SelectedValue = 0

        SelectComm = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb, SelectComm, 1)
        CmbCompany.SelectedValue = 0

        SelectComm = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb, SelectComm, 1)
        CmbClass.SelectedValue = 0

        SelectComm = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, SelectComm, 1)
        CmbGroups.SelectedValue = 0

        SelectComm = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        ' The cost center combo is the only one filled with mode 2 instead of 1.
        Clsmain.filldataset(CmbCostCenter, Tb, SelectComm, 2)
        CmbCostCenter.SelectedValue = 0
        ' When a fixed cost center is configured, the combo is locked to it, so every query for
        ' this user is filtered to that cost center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        SelectComm = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Tb, SelectComm, 1)
        CmbNameSalesman.SelectedValue = 0
        ' Same lock as the cost center: a fixed salesman disables the combo and forces its filter.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub

    ''' <summary>
    ''' Reads both flags from PermissionString, which Shown must load first. The F7 and F4 shortcuts
    ''' check these Enabled states too, so a disabled button also blocks its key.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim UserPermissions As New Classes.ClsPermissions

        'can show records ?
        BtnShow.Enabled = UserPermissions.HasPermission(PermissionString, 248)
        'print record ?
        BtnPrint.Enabled = UserPermissions.HasPermission(PermissionString, 249)
    End Sub

    ''' <summary>
    ''' Handles the form-wide shortcuts. Because no return value is assigned, the function returns
    ''' False, so every key still goes on to normal handling after these checks.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.F7) And BtnShow.Enabled = True Then
            Call LoadDispaySearchAddItem()
        End If

        ' F1 opens the chart without any permission check, unlike F7 and F4.
        If (keyData = Keys.F1) Then
            Call BTNPRINTCHART()
        End If

        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If (keyData = Keys.Escape) Then
            Call Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Runs the report. It builds extra WHERE clauses into ITEMSTRR from the filters and picks one
    ''' of twelve query texts (six groupings, with or without tax). It adds the parameters, fills
    ''' Tb, then computes net columns, appends totals and scrolls to the end. A wait form is shown
    ''' first, and DoEvents lets it paint before the query blocks the UI thread.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()

        Dim FrmPlease As New Classes.FrmPleaseWait
        FrmPlease.Show()
        Application.DoEvents()

        Try

            Dim Str, StrDate1, StrDate2, StrCRSIN, StrCSRSIN, StrCRRSIN As String

            Dim CostCenterStr, SortType, GroupStr, GroupStr1, GroupStr2, ITEMSTRR, CUSTSTR, SALESMSTR, NYPE1, SortStr1, M0 As String

            Str = "" : ITEMSTRR = ""

            StrDate1 = "" : StrDate2 = ""

            ' Date and time boxes are joined and reformatted as text; if the pair is not a valid
            ' date, the bound stays empty. The SQL compares this text against DateGr + ' ' +
            ' TimeIN, so the match is textual and relies on those columns using the same layout.
            If IsDate(DtFrom.Text & " " & FromTime.Text) Then StrDate1 = Format(CDate(DtFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then StrDate2 = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")


            ' Group and company selections are expanded by LoadTreeGroup, whose result is placed
            ' inside IN (...). Selecting a parent therefore also includes the codes the helper
            ' returns with it.
            If CmbGroups.SelectedValue = "0" Then

            Else
                GroupStr1 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                ITEMSTRR = ITEMSTRR + " And  MDCodeGroup  in (" & GroupStr1 & ")"

            End If

            If CmbCompany.SelectedValue = "0" Then

            Else
                GroupStr2 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                ITEMSTRR = ITEMSTRR + " And MDCodeGroup1  in (" & GroupStr2 & ") "

            End If

            ' Class is matched on one code with no tree expansion. Unlike the other combos, it is
            ' compared with the number 0 rather than the string "0".
            If CmbClass.SelectedValue = 0 Then

            Else
                ITEMSTRR = ITEMSTRR + "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            ' Item number filter. With both boxes filled it uses BETWEEN. With only one filled it
            ' matches that one number exactly, so From 100 and To empty gives ItemID =
            ' @ItemFromNo.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                ITEMSTRR = ITEMSTRR + " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                ITEMSTRR = ITEMSTRR + " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                ITEMSTRR = ITEMSTRR + " And ItemID = @ItemToNo"
            End If


            ' The name filter searches both the Arabic and the English item name columns with a
            ' contains match, whichever UI language is active.
            If CmbItemName.Text.Trim <> "" Then
                ITEMSTRR = ITEMSTRR + "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            If CmbCustomerName.SelectedValue = "0" Then

            Else
                ITEMSTRR = ITEMSTRR + "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If

            If CmbNameSalesman.SelectedValue = "0" Then

            Else
                ITEMSTRR = ITEMSTRR + "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If

            ' The cost center is expanded through LoadTreeCostCenter in the same way as groups, so
            ' a parent center pulls in the ids the helper returns with it.
            If CmbCostCenter.SelectedValue = "0" Then

            Else

                CostCenterStr = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")

                M0 = " And CostCenterID  in (" & CostCenterStr & ") "

                ITEMSTRR = ITEMSTRR + M0

            End If

            SortStr1 = "" : SortType = "" : NYPE1 = ""

            CUSTSTR = ""
            ' Picks the name column for the ToDate label in each grouping: MainData, Items,
            ' warehouse or customer, Arabic or English to match the UI.
            If currentLanguage = "ar-Sa" Then
                SortStr1 = "MName" : SortType = "ItemName" : NYPE1 = "BWBrWaName" : CUSTSTR = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                SortStr1 = "MNameEng" : SortType = "ItemNameEng" : NYPE1 = "BWBrWaNameEng" : CUSTSTR = "PCNameEng"
            End If

            ' CmbType index picks the GROUP BY key: 0 MDCodeGroup, 1 MDCodeGroup2, 2 MDCodeGroup1,
            ' 3 ItemID, 4 WarehouseID, 5 PrCuID. Each query returns the same column set, so the
            ' grid, the total helpers and the reports work for every type. FromDate is always
            ' blank, and ToDate carries the group's display name from a subquery.
            If CmbType.SelectedIndex = 0 Then

                If ChAddTax.Checked = True Then
                    ' With tax included, amounts are NetDetails. Rows are split by FrmValue 9 or
                    ' 10 and PayType 0 or 1 into CASIN, CRSIN, CSRSIN and CRRSIN. NCACIN, NCRCIN
                    ' and NETTotal are placeholders for ForEachItems. Quantity counts FrmValue 10
                    ' rows as negative: a 9 row with 2+1 units at QuantityFull 12 gives 36, and a
                    ' 10 row with 1 unit at 12 gives -12, for a total of 24.
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & SortStr1 & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By MDCodeGroup", SqlConstring)
                Else
                    ' Same query without tax: each amount becomes NetDetails-TaxDetails, so a line
                    ' with 115 net and 15 tax adds 100.
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & SortStr1 & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By MDCodeGroup", SqlConstring)

                End If

            ElseIf CmbType.SelectedIndex = 1 Then

                If ChAddTax.Checked = True Then
                    ' Grouped by MDCodeGroup2, the column the class filter uses.
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & SortStr1 & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup2) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By MDCodeGroup2", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & SortStr1 & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup2) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By MDCodeGroup2", SqlConstring)

                End If

            ElseIf CmbType.SelectedIndex = 2 Then

                If ChAddTax.Checked = True Then
                    ' Grouped by MDCodeGroup1, the column the company filter uses.
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & SortStr1 & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup1) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By MDCodeGroup1", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & SortStr1 & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup1) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By MDCodeGroup1", SqlConstring)
                End If
            ElseIf CmbType.SelectedIndex = 3 Then


                If ChAddTax.Checked = True Then
                    ' Per-item grouping. The label comes from Items in the language picked above
                    ' (SortType), not from MainData.
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & SortType & "  from Items where ItemID=ViewAllInvoice_InvoiceDetails.ItemID) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By ItemID", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & SortType & "  from Items where ItemID=ViewAllInvoice_InvoiceDetails.ItemID) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By ItemID", SqlConstring)
                End If

            ElseIf CmbType.SelectedIndex = 4 Then

                If ChAddTax.Checked = True Then
                    ' Per-warehouse grouping, labelled from BranchsAndWarehouse.
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & NYPE1 & "  from BranchsAndWarehouse where BWCode=ViewAllInvoice_InvoiceDetails.WarehouseID) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By WarehouseID", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & NYPE1 & "  from BranchsAndWarehouse where BWCode=ViewAllInvoice_InvoiceDetails.WarehouseID) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By WarehouseID", SqlConstring)
                End If

            ElseIf CmbType.SelectedIndex = 5 Then


                If ChAddTax.Checked = True Then
                    ' Per-customer grouping, labelled from ProviderCustomers.
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & CUSTSTR & "  from ProviderCustomers where ProviderCustomerID=ViewAllInvoice_InvoiceDetails.PrCuID) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By PrCuID", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & CUSTSTR & "  from ProviderCustomers where ProviderCustomerID=ViewAllInvoice_InvoiceDetails.PrCuID) as ToDate ,Round(sum(Case when FrmValue=9 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=9 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=10 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=10 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 10 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & ITEMSTRR & " Group By PrCuID", SqlConstring)
                End If

            End If

            ' All five parameters are added every time, even when the chosen filters don't use
            ' some of them in the query text.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", StrDate1)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", StrDate2)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)

            cmd = New SqlCommandBuilder(Ad)

            ' Clear removes the old rows first, so repeated runs don't add to the previous result.
            Tb.Clear()
            Ad.Fill(Tb, "ViewMovementsItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewMovementsItems")

            ' The order matters: net columns must be filled before ADDTotal sums them, and MoveRow
            ' needs the totals row to exist.
            Call ForEachItems()

            Call ADDTotal()

            Call MoveRow()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

        ' Placed after the Try, so this cleanup and closing the wait form happen whether or not
        ' the query failed.
        Clsmain.DBOperation()
        FrmPlease.Close()

    End Sub

    ''' <summary>
    ''' Fills the placeholder columns on each row. For example, CASIN 100 and CSRSIN 20 give NCACIN
    ''' 80, CRSIN 50 and CRRSIN 5 give NCRCIN 45, and NETTotal is 125.
    ''' </summary>
    Sub ForEachItems()
        For R As Integer = 0 To Tb.Tables("ViewMovementsItems").Rows.Count - 1
            Tb.Tables("ViewMovementsItems").Rows(R).Item("NCACIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(R).Item("CASIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(R).Item("CSRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(R).Item("NCRCIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(R).Item("CRSIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(R).Item("CRRSIN")), 2)
            ' NETTotal reads the NCACIN and NCRCIN values just written on the same row, so the two
            ' lines above must run first.
            Tb.Tables("ViewMovementsItems").Rows(R).Item("NETTotal") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(R).Item("NCACIN")) + Val(Tb.Tables("ViewMovementsItems").Rows(R).Item("NCRCIN")), 2)
        Next
    End Sub

    ''' <summary>
    ''' Moves the current cell to the FromDate cell of the last row, which after ADDTotal is the
    ''' totals row, so the grid scrolls to the end. Errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE.Item("FromDate", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sums a column with DataTable.Compute and rounds to 2 places. Any failure returns 0, and an
    ''' empty table also gives 0 through Val.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovementsItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function

    ''' <summary>
    ''' Adds a separator row of zeros and then a totals row. The separator is added before the sums
    ''' are taken, and its zeros leave them unchanged. The totals row's FromDate is left unset and
    ''' its label goes in ToDate.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim dr As DataRow
            dr = Tb.Tables("ViewMovementsItems").NewRow
            dr("FromDate") = "========="
            dr("ToDate") = "========="
            dr("Quantity") = 0
            dr("CASIN") = 0
            dr("CRSIN") = 0
            dr("CSRSIN") = 0
            dr("CRRSIN") = 0
            dr("NCACIN") = 0
            dr("NCRCIN") = 0
            dr("NETTotal") = 0
            Tb.Tables("ViewMovementsItems").Rows.Add(dr)

            ' Each sum covers every row present at that moment, including the separator but not
            ' the totals row itself.
            dr = Tb.Tables("ViewMovementsItems").NewRow
            dr("ToDate") = Clsmain.GetMsg("TotalN")
            dr("CASIN") = SumTotal("CASIN")
            dr("CRSIN") = SumTotal("CRSIN")
            dr("CSRSIN") = SumTotal("CSRSIN")
            dr("CRRSIN") = SumTotal("CRRSIN")
            dr("NCACIN") = SumTotal("NCACIN")
            dr("NCRCIN") = SumTotal("NCRCIN")
            dr("NETTotal") = SumTotal("NETTotal")
            dr("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewMovementsItems").Rows.Add(dr)


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog for bad cell values;
    ''' nothing else is done.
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

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call LoadDispaySearchAddItem()

    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints the current Tb through the language-specific report file, with a title built from the
    ''' report type and date range. The report shows whatever the last run loaded, even if the
    ''' filters have changed since.
    ''' </summary>
    Function BTNPRINTED()
        Try

            Dim FilePath, Str, Filter As String

            FilePath = "" : Filter = ""
            If currentLanguage = "ar-Sa" Then
                FilePath = Application.StartupPath & "\ReportSalesMovementClass.rpt"
                Filter = "كشف حركة المبيعات " & CmbType.Text & " من تاريخ : " & DtFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                FilePath = Application.StartupPath & "\ReportSalesMovementClassEng.rpt"
                Filter = "Report Of Movement Sales " & CmbType.Text & " From Date : " & DtFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim RE As New Reports.ClsReport

            ' The table name passed must match the one LoadDispaySearchAddItem fills, or the
            ' report gets no rows.
            Call RE.SetvaluesForReport("", Tb, FilePath, "ViewMovementsItems")

            Dim ShowReport As New Reports.FrmMainReport

            ' The first argument is 2, the same value the chart routine passes.
            Call ShowReport.GetValue(2, Filter)

            ShowReport.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Sends the same Tb and title to the chart report files. Unlike BTNPRINTED, errors here are
    ''' silently ignored.
    ''' </summary>
    Function BTNPRINTCHART()
        Try


            Dim Filter, FilePath, StrGroup, StrItems, Str, SORT, STR1, STR2 As String

            Filter = ""
            If currentLanguage = "ar-Sa" Then
                Filter = "كشف حركة المبيعات " & CmbType.Text & " من تاريخ : " & DtFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Filter = "Report Of Movement Sales " & CmbType.Text & " From Date : " & DtFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            StrGroup = "" : StrItems = ""
            FilePath = ""
            If currentLanguage = "ar-Sa" Then
                FilePath = Application.StartupPath & "\MovementSalesChart.rpt"
            ElseIf currentLanguage = "en-Us" Then
                FilePath = Application.StartupPath & "\MovementSalesChartEng.rpt"

            End If

            Dim RE As New Reports.ClsReport

            Call RE.SetvaluesForReport("", Tb, FilePath, "ViewMovementsItems")

            Dim ShowReport As New Reports.FrmMainReport

            Call ShowReport.GetValue(2, Filter)

            ShowReport.Show()
        Catch ex As Exception

        End Try

    End Function

    Private Sub BtnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChart.Click
        Call BTNPRINTCHART()
    End Sub


    ''' <summary>
    ''' Permissions are loaded here rather than in Load, so they exist before SetThisFormPermissions
    ''' reads them. The report runs automatically only if the user may view it. CuID is cleared
    ''' afterwards so the preset customer doesn't carry over to the next opening.
    ''' </summary>
    Private Sub FrmMovementsSalesInvoiceClasses_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then
            Call LoadDispaySearchAddItem()
        End If
        CuID = ""
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Switches the keyboard to match the UI language when the user enters an item name.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Item numbers are always typed with the English layout; errors from the switch are ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the window title in step with the chosen report type; this also runs when Load sets
    ''' the index from TR.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        If currentLanguage = "ar-Sa" Then
            Me.Text = " كشف حركة مبيعات الاصناف " & CmbType.Text
        ElseIf currentLanguage = "en-Us" Then
            Me.Text = " Report Of Movement Sales Items " & CmbType.Text
        End If
    End Sub
End Class
