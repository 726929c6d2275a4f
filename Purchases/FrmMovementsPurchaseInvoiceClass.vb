' Builds a purchase movement report. Load presets the dates, the grouping and the filter combos,
' and Shown reads the user's permissions and runs the first query. LoadDispaySearchAddItem turns
' the filter controls into a WHERE fragment and picks one of twelve aggregate queries by grouping
' (DUPeriod) and tax mode (ChAddTax). It fills the shared DataSet Tb, then ForEachItems derives
' the net columns and ADDTotal appends a separator row and a totals row. Tb is what the grid shows
' and what both report functions pass to the report viewer, so printing reflects the last query
' run. A caller can preset the customer filter through Account before the form loads; Shown clears
' that preset afterwards.
Imports Classes
Imports BasicData
Imports System.Data.SqlClient
Public Class FrmMovementsPurchaseInvoiceClass
    ''' <summary>
    ''' Helper used for settings, name lookups, combo filling, messages and the tree expansion of
    ''' group and cost-center codes.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the table "ViewMovementsItems" across calls. It is cleared and refilled on each Show
    ''' and read by ForEachItems, ADDTotal, SumTotal and both report functions.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Index that Load assigns to DUPeriod. A caller that sets it before showing the form chooses
    ''' the initial grouping, one of the six cases 0 to 5 handled in LoadDispaySearchAddItem.
    ''' </summary>
    Public TR As Integer = 0
    Private Sub FrmMovementsPurchaseInvoiceClass_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The start date comes from the stored setting; the end date keeps the control's own
        ' value.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbType.SelectedIndex = 0
        DUPeriod.SelectedIndex = TR
        Call FillComboBoxes()


        ' ProID is the preset stored by Account. When it is non-empty, the customer box shows that
        ' customer's name from the current language's column. The lookup uses the current branch
        ' and FrmValueCust 1, the same scope FillComboBoxes uses for the customer list.
        If ProID <> "" Then
            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Releasing Ctrl in the from-number box opens the search dialog in mode "4" and copies the
    ''' chosen number (NOR) into the box. Any error is skipped by On Error Resume Next.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                CmbItemFromNo.Text = FrmSearch.NOR
                Exit Select
        End Select
    End Sub
    ''' <summary>
    ''' Works like the from box, but fills the upper bound of the item range.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                CmbItemToNo.Text = FrmSearch.NOR
                Exit Select
        End Select
    End Sub
    ''' <summary>
    ''' Uses the same search mode, but copies NAMER, which then drives the LIKE match on both name
    ''' columns.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                CmbItemName.Text = FrmSearch.NAMER
                Exit Select
        End Select
    End Sub
    ''' <summary>
    ''' For lookup combos the dialog returns an id in NOR. "0" keeps the current selection; any
    ''' other value goes through Val and then CInt to become the integer bound to SelectedValue. The
    ''' codes "10", "11", "13", "1" and "21" choose which list the dialog searches.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "10"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbGroups.SelectedValue = CInt(Val(FrmSearch.NOR))
                End If
                Exit Select
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "11"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbClass.SelectedValue = CInt(Val(FrmSearch.NOR))
                End If
                Exit Select
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "13"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCompany.SelectedValue = CInt(Val(FrmSearch.NOR))
                End If
                Exit Select
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = CInt(Val(FrmSearch.NOR))
                End If
                Exit Select
        End Select
    End Sub
    ''' <summary>
    ''' The dialog object is created on every key release but only shown for the Ctrl key.
    ''' </summary>
    Private Sub CmbCustomerName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Dim FrmSearch As New FrmSearchData

        Select Case e.KeyCode
            Case Keys.ControlKey
                FrmSearch.Frm = "21"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = CInt(Val(FrmSearch.NOR))
                End If
                Exit Select
        End Select
    End Sub
    ''' <summary>
    ''' Each lookup combo is reset to SelectedValue 0, the value LoadDispaySearchAddItem reads as no
    ''' filter. The same DataSet Ds is passed to every fill call.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim Str As String

        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, Str, "1")
        CmbCompany.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds, Str, "1")
        CmbClass.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, Str, "1")
        CmbGroups.SelectedValue = 0

        ' Customers are limited to the current branch and FrmValueCust=1, matching the lookup in
        ' Load.
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbCustomerName, Ds, Str, "1")
        CmbCustomerName.SelectedValue = 0

        ' Cost centers are limited to the current branch, using MBranchID.
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, Str, "2")
        CmbCostCenter.SelectedValue = 0
        ' When CostCenterPosID is not "0", the combo is locked on that cost center, so every query
        ' goes through the cost-center filter.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

    End Sub
    ''' <summary>
    ''' Only Show and Print are gated here; BtnChart and the F1 key stay usable without a permission
    ''' check.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        Dim perms As New ClsPermissions
        BtnShow.Enabled = perms.HasPermission(PermissionString, FormPermissionType.Show)
        BtnPrint.Enabled = perms.HasPermission(PermissionString, FormPermissionType.Print)
    End Sub
    ''' <summary>
    ''' F1 opens the chart without checking button state; F7 checks BtnShow.Enabled and F4
    ''' BtnPrint.Enabled. No value is returned, so the result is False and the key still reaches the
    ''' focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F7 Then If BtnShow.Enabled Then LoadDispaySearchAddItem()
        If keyData = Keys.F1 Then BTNPRINTCHART()
        If keyData = Keys.F4 Then If BtnPrint.Enabled Then BTNPRINTED()
        ' Escape closes the form whichever control has focus.
        If keyData = Keys.Escape Then Close()

    End Function

    ''' <summary>
    ''' Each filter below appends a fragment starting with "And" to str. The fixed conditions of the
    ''' chosen query come first, so str can simply be concatenated after them.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()

        ' DoEvents lets the wait form paint before the blocking query. The form is closed after
        ' the Try block, whether or not the query failed.
        Dim FrmPleaseWait As New FrmPleaseWait
        FrmPleaseWait.Show()
        Application.DoEvents()

        Try
            Dim str As String = ""
            Dim strR As String = ""
            Dim strGroups As String
            Dim strCompany As String


            ' The group and company selections are expanded by LoadTreeGroup (levels 2 and 6) into
            ' a list for IN. An item filed under any code in that list matches, not only items
            ' under the exact selected code.
            If CmbGroups.SelectedValue = "0" Then
            Else
                strGroups = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                str = str & " And  MDCodeGroup  in (" & strGroups & ")"
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                strCompany = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                str = str & " And MDCodeGroup1  in (" & strCompany & ") "
            End If

            ' Class matches by plain equality on MDCodeGroup2, with no tree expansion.
            If CmbClass.SelectedValue = 0 Then
            Else
                str = str & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            ' With both bounds the filter uses BETWEEN; with only one bound it tests equality
            ' against that bound. For example, from "100" with an empty to-box gives ItemID =
            ' @ItemFrom. With both boxes blank no item filter is added.
            If (CmbItemFromNo.Text.Trim() <> "") And (CmbItemToNo.Text.Trim <> "") Then
                str = str & " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf (CmbItemFromNo.Text.Trim() <> "") And (CmbItemToNo.Text.Trim = "") Then
                str = str & " And ItemID = @ItemFrom"
            ElseIf (CmbItemFromNo.Text.Trim() = "") And (CmbItemToNo.Text.Trim <> "") Then
                str = str & " And ItemID = @ItemTo"
            End If

            ' One parameter is matched as a substring against both the Arabic and English item
            ' name columns.
            If CmbItemName.Text.Trim() <> "" Then
                str = str & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            ' PrCuID is filtered when a customer is chosen, and this also applies to the
            ' per-customer grouping.
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                str = str & "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If

            ' Index 0 means all types. Any other index n filters TypeItems = n - 1; for example,
            ' index 2 gives TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                str = str & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' The cost center is expanded through LoadTreeCostCenter into a list for IN, the same
            ' way groups are expanded.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostCenter As String
                Dim strCostCenter1 As String
                CostCenter = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                strCostCenter1 = " And CostCenterID  in (" & CostCenter & ") "
                str = str & strCostCenter1
            End If

            ' These four hold the column used for the ToDate name. Under ar-Sa they take the base
            ' columns and under en-Us the Eng columns; for any other language they stay empty.
            Dim ArabicName As String = ""
            Dim EnglishName As String = ""
            Dim ArbBrWaName As String = ""
            Dim EngBrWaName As String = ""
            If currentLanguage = "ar-Sa" Then
                ArabicName = "MName"
                EnglishName = "ItemName"
                ArbBrWaName = "BWBrWaName"
                EngBrWaName = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                ArabicName = "MNameEng"
                EnglishName = "ItemNameEng"
                ArbBrWaName = "BWBrWaNameEng"
                EngBrWaName = "PCNameEng"
            End If

            ' The DUPeriod index picks the grouping column. 0 groups by MDCodeGroup, 1 by
            ' MDCodeGroup2 and 2 by MDCodeGroup1, each named from MainData. 3 groups by ItemID, 4
            ' by WarehouseID and 5 by PrCuID. FromDate is always an empty string and ToDate
            ' carries the group's name.
            If DUPeriod.SelectedIndex = 0 Then
                ' Checked, the sums use NetDetails; unchecked, they use NetDetails - TaxDetails.
                ' FrmValue 12 rows go to CASIN (PayType 0) or CRSIN (PayType 1), and FrmValue 13
                ' rows go to CSRSIN or CRRSIN. Quantity is (Quantity + QuantityBouns) *
                ' QuantityFull, negated for FrmValue 13. For example, 3 plus 1 bonus with
                ' QuantityFull 12 gives 48, or -48 for FrmValue 13.
                If ChAddTax.Checked = True Then
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & ArabicName & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup) as ToDate," &
                                            "Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By MDCodeGroup", SqlConstring)
                Else
                    ' NCACIN, NCRCIN and NETTotal come back as 0.00 only so the columns exist in
                    ' the filled table; ForEachItems overwrites them.
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & ArabicName & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By MDCodeGroup", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 1 Then
                ' The same sums, grouped by MDCodeGroup2, the column the class filter tests.
                If ChAddTax.Checked = True Then
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & ArabicName & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup2) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By MDCodeGroup2", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & ArabicName & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup2) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By MDCodeGroup2", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 2 Then
                ' The same sums, grouped by MDCodeGroup1, the column the company filter tests.
                If ChAddTax.Checked = True Then
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & ArabicName & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup1) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By MDCodeGroup1", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select  " & ArabicName & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup1) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By MDCodeGroup1", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 3 Then
                ' The same sums per item, with the name read from Items through EnglishName, which
                ' holds ItemName or ItemNameEng depending on the language.
                If ChAddTax.Checked = True Then
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & EnglishName & "  from Items where ItemID=ViewAllInvoice_InvoiceDetails.ItemID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By ItemID", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & EnglishName & "  from Items where ItemID=ViewAllInvoice_InvoiceDetails.ItemID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By ItemID", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 4 Then
                ' The same sums per warehouse, with the name read from BranchsAndWarehouse through
                ' ArbBrWaName.
                If ChAddTax.Checked = True Then
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & ArbBrWaName & "  from BranchsAndWarehouse where BWCode=ViewAllInvoice_InvoiceDetails.WarehouseID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By WarehouseID", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & ArbBrWaName & "  from BranchsAndWarehouse where BWCode=ViewAllInvoice_InvoiceDetails.WarehouseID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By WarehouseID", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 5 Then
                ' The same sums per customer, with the name read from ProviderCustomers through
                ' EngBrWaName.
                If ChAddTax.Checked = True Then
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & EngBrWaName & "  from ProviderCustomers where ProviderCustomerID=ViewAllInvoice_InvoiceDetails.PrCuID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By PrCuID", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("SELECT '' as FromDate,(Select " & EngBrWaName & "  from ProviderCustomers where ProviderCustomerID=ViewAllInvoice_InvoiceDetails.PrCuID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, " &
                                            "0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  " &
                                            "FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & str & " Group By PrCuID", SqlConstring)
                End If

            End If

            ' All five parameters are added on every run, so whichever placeholders str contains
            ' are bound. The dates and item values are passed as the controls' text.
            Ad.SelectCommand.Parameters.Clear()
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)

            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops the refill from stacking onto the previous run's rows,
            ' including its separator and totals rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewMovementsItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewMovementsItems")


            ' Order matters here. The net columns must exist before ADDTotal sums them, and
            ' MoveRow runs last so it lands on the totals row.
            ForEachItems()
            ADDTotal()

            MoveRow()
        Catch ex As Exception

        End Try
        ' DBOperation runs after the query whether it succeeded or failed, because the Catch above
        ' is empty.
        Clsmain.DBOperation()

        FrmPleaseWait.Close()
    End Sub
    ''' <summary>
    ''' For each row, NCACIN = CASIN - CSRSIN and NCRCIN = CRSIN - CRRSIN, and NETTotal is their
    ''' sum, each rounded to 2. For example, 100, 20, 50 and 10 give 80, 40 and 120. NETTotal reads
    ''' the two values written just above in the same pass, so these lines must stay in this order.
    ''' </summary>
    Public Sub ForEachItems()
        Dim x As Integer
        For x = 0 To Tb.Tables("ViewMovementsItems").Rows.Count - 1
            Tb.Tables("ViewMovementsItems").Rows(x).Item("NCACIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("CASIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("CSRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(x).Item("NCRCIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("CRSIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("CRRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(x).Item("NETTotal") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("NCACIN")) + Val(Tb.Tables("ViewMovementsItems").Rows(x).Item("NCRCIN")), 2)
        Next
    End Sub
    ''' <summary>
    ''' Selects the FromDate cell of the last grid row, which after ADDTotal is the totals row, so
    ''' the grid scrolls to it. Any failure is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE.Item("FromDate", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' DataTable.Compute sums column T over every row with no filter, and the result is read
    ''' through Val and rounded to 2. Any exception, such as an unknown column name, yields 0.
    ''' </summary>
    Public Function SumTotal(T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovementsItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' The separator row is added first and carries zeros, so it is included in the sums below but
    ''' adds nothing. Each SumTotal call runs before the totals row is added, so the totals do not
    ''' count themselves. For example, CASIN rows of 80 and 40 give a total of 120.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim i As DataRow
            i = Tb.Tables("ViewMovementsItems").NewRow
            i.Item("FromDate") = "========="
            i.Item("ToDate") = "========="
            i.Item("Quantity") = 0
            i.Item("CASIN") = 0
            i.Item("CRSIN") = 0
            i.Item("CSRSIN") = 0
            i.Item("CRRSIN") = 0
            i.Item("NCACIN") = 0
            i.Item("NCRCIN") = 0
            i.Item("NETTotal") = 0

            Tb.Tables("ViewMovementsItems").Rows.Add(i)


            ' The totals row leaves FromDate unset and puts the localized "TotalN" message in
            ' ToDate.
            i = Tb.Tables("ViewMovementsItems").NewRow
            i.Item("ToDate") = Clsmain.GetMsg("TotalN")
            i.Item("CASIN") = SumTotal("CASIN")
            i.Item("CRSIN") = SumTotal("CRSIN")
            i.Item("CSRSIN") = SumTotal("CSRSIN")
            i.Item("CRRSIN") = SumTotal("CRRSIN")
            i.Item("NCACIN") = SumTotal("NCACIN")
            i.Item("NCRCIN") = SumTotal("NCRCIN")
            i.Item("NETTotal") = SumTotal("NETTotal")
            i.Item("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewMovementsItems").Rows.Add(i)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the report file in the startup folder and a title built from the grouping text and
    ''' both dates, by language. Tb is passed as it stands, separator and totals rows included, so
    ''' the printout shows the last result displayed. Any error is swallowed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim OrderID As String = ""
            Dim TitleR As String = ""
            If currentLanguage = "ar-Sa" Then
                OrderID = Application.StartupPath & "\ReportPurchasesMovementClass.rpt"
                TitleR = "كشف حركة المشتريات " & DUPeriod.Text & " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                OrderID = Application.StartupPath & "\ReportPurchasesMovementClassEng.rpt"
                TitleR = "Report Of Movement Purchases " & DUPeriod.Text & " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim Report As New Reports.ClsReport
            Report.SetvaluesForReport("", Tb, OrderID, "ViewMovementsItems")
            Dim frmMainReport As New Reports.FrmMainReport
            frmMainReport.GetValue(2, TitleR)
            frmMainReport.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Builds the same title as BTNPRINTED but loads the chart report file. It passes the same Tb,
    ''' so the chart also reflects the last Show.
    ''' </summary>
    Public Function BTNPRINTCHART()
        Try
            Dim TitleR = ""
            If currentLanguage = "ar-Sa" Then
                TitleR = "كشف حركة المشتريات " & DUPeriod.Text & " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                TitleR = "Report Of Movement Purchases " & DUPeriod.Text & " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Compny As String = ""
            Dim Frm As String = ""
            Dim PathReport As String = ""
            If currentLanguage = "ar-Sa" Then
                PathReport = Application.StartupPath & "\MovementSalesChart.rpt"
            ElseIf currentLanguage = "en-Us" Then
                PathReport = Application.StartupPath & "\MovementSalesChartEng.rpt"
            End If
            Dim Report As New Reports.ClsReport
            Report.SetvaluesForReport("", Tb, PathReport, "ViewMovementsItems")
            Dim frmMainReport As New Reports.FrmMainReport
            frmMainReport.GetValue(2, TitleR)
            frmMainReport.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnChart_Click(sender As System.Object, e As System.EventArgs) Handles BtnChart.Click
        BTNPRINTCHART()
    End Sub
    ''' <summary>
    ''' The permissions are read first, and the first query runs only when Show is enabled.
    ''' </summary>
    Private Sub FrmMovementsPurchaseInvoiceClass_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled Then LoadDispaySearchAddItem()
        ' ProID is cleared once Load has applied it and the first query has used it. A later load
        ' of this form starts without a preset unless Account is called again.
        ProID = ""
    End Sub
    ''' <summary>
    ''' Stores the customer preset in ProID. It only takes effect if called before the form loads,
    ''' since Load reads it and Shown clears it.
    ''' </summary>
    Public Function Account(AccR As String)
        ProID = AccR
    End Function

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Both item number boxes switch the keyboard to "en" on focus. A failure to switch is ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Call SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The name box keyboard follows the interface language, so either name column can be typed in.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Call SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            Call SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' The caption follows the chosen grouping. This also fires when Load assigns TR to DUPeriod.
    ''' </summary>
    Private Sub DUPeriod_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DUPeriod.SelectedIndexChanged
        If currentLanguage = "ar-Sa" Then
            Me.Text = " كشف حركة مشتريات الاصناف " & DUPeriod.Text
        ElseIf currentLanguage = "en-Us" Then
            Me.Text = " Report Of Movement Purchases Items " & DUPeriod.Text
        End If
    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub
End Class
