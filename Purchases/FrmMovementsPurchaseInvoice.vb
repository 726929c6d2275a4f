' Builds a period-by-period table of purchase movement totals, then shows it in a grid, prints it,
' or charts it. A load clears the shared dataset Tb and fills the ViewMovementsItems columns from
' the database. InsertDate then adds one row for each day, month, quarter, half year or year
' between DTFrom and DTTo. ForEachItems asks SumNet and SumQuantity for each row's sums under the
' filters chosen in the combo boxes, and ADDTotal appends a separator row and a totals row. The
' grid and both reports read that same Tb, so printing shows whatever the last load left there,
' and Account must set ProID before Load runs.
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.IO.StringWriter
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Public Class FrmMovementsPurchaseInvoice
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the one ViewMovementsItems table that is bound to the grid and handed to the reports;
    ''' each load and each chart rebuilds it in place.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' DL and DE carry the current period's start and end as yyyy/MM/dd strings, Add is the DateAdd
    ''' interval, and D counts the intervals already stepped from DTFrom; InsertDate resets D on
    ''' each call.
    ''' </summary>
    Dim DL, DE, Add As String, D As Integer
    ''' <summary>
    ''' Period length in Add units: 1, 3 or 6 months, or 1 year.
    ''' </summary>
    Dim day As Integer
    Private Sub FrmMovementsPurchaseInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DUPeriod index 1 makes monthly periods the default, and CmbType index 0 means no
        ' item-type filter.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbType.SelectedIndex = 0
        DUPeriod.SelectedIndex = 1
        FillComboBoxes()
        ' When Account supplied a provider ID, its name is read from the column for the current
        ' language and placed in the customer combo before the first load.
        If ProID <> "" Then
            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            End If
        End If
    End Sub
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        ' Pressing Ctrl opens the search dialog in mode "4" and copies its NOR result into the
        ' box; On Error Resume Next skips any failing statement instead of raising it.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SH As New BasicData.FrmSearchData
                SH.Frm = "4"
                SH.ShowDialog()
                CmbItemFromNo.Text = SH.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SH As New BasicData.FrmSearchData
                SH.Frm = "4"
                SH.ShowDialog()
                CmbItemToNo.Text = SH.NOR
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        ' Same dialog as the number boxes, but this one takes NAMER, the name result, for the name
        ' filter.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SH As New BasicData.FrmSearchData
                SH.Frm = "4"
                SH.ShowDialog()
                CmbItemName.Text = SH.NAMER
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        ' A search result of "0" means nothing was picked, so the current selection stays; any
        ' other code becomes SelectedValue, which SumNet and SumQuantity read.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SH As New BasicData.FrmSearchData
                SH.Frm = "10"
                SH.ShowDialog()
                If SH.NOR <> "0" Then CmbGroups.SelectedValue = CInt(Val(SH.NOR))
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        ' Same pattern as the groups search, using dialog mode "11".
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SH As New BasicData.FrmSearchData
                SH.Frm = "11"
                SH.ShowDialog()
                If SH.NOR <> "0" Then CmbClass.SelectedValue = CInt(Val(SH.NOR))
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        ' Same pattern, using dialog mode "13".
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SH As New BasicData.FrmSearchData
                SH.Frm = "13"
                SH.ShowDialog()
                If SH.NOR <> "0" Then CmbCompany.SelectedValue = CInt(Val(SH.NOR))
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Same pattern, using dialog mode "1".
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SH As New BasicData.FrmSearchData
                SH.Frm = "1"
                SH.ShowDialog()
                If SH.NOR <> "0" Then CmbCostCenter.SelectedValue = CInt(Val(SH.NOR))
        End Select
    End Sub
    Private Sub CmbCustomerName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        ' Same pattern, using dialog mode "21" for customers.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SH As New BasicData.FrmSearchData
                SH.Frm = "21"
                SH.ShowDialog()
                If SH.NOR <> "0" Then CmbCustomerName.SelectedValue = CInt(Val(SH.NOR))
        End Select
    End Sub
    ''' <summary>
    ''' Each list's SelectedValue is set to 0, which SumNet and SumQuantity treat as "no filter". A
    ''' local Tb shadows the field, so filling the lists never touches the report dataset.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Str As String
        Dim Tb As New DataSet
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb, Str, "1")
        CmbCompany.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb, Str, "1")
        CmbClass.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, Str, "1")
        CmbGroups.SelectedValue = 0
        ' Customers are limited to this branch and FrmValueCust 1, the same criteria Load uses
        ' when it looks up ProID.
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbCustomerName, Tb, Str, "1")
        CmbCustomerName.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb, Str, "2")
        CmbCostCenter.SelectedValue = 0
        ' When CostCenterPosID is not "0", the cost center is fixed to that value and locked, so
        ' every query filters by it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim PermissionObject As New Classes.ClsPermissions

        ' Show and Print are enabled from two permission numbers in PermissionString; F7 and F4
        ' check these same Enabled flags.
        BtnShow.Enabled = PermissionObject.HasPermission(PermissionString, 256)
        BtnPrint.Enabled = PermissionObject.HasPermission(PermissionString, 257)
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 reloads and F4 prints only when their buttons are enabled, F1 builds the chart
        ' without a check, and Escape closes the form. The function never assigns its result, so
        ' it returns False for every key.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then LoadDispaySearchAddItem()
        ElseIf keyData = Keys.F1 Then
            BTNPRINTCHART()
        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED()
        ElseIf keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Order matters: Fill creates the columns, InsertDate the rows, ForEachItems the sums,
    ''' ADDTotal the totals over those sums, and MoveRow scrolls to them. An error in any step is
    ''' swallowed, and DBOperation and closing the wait window run either way.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        ' DoEvents lets the wait window paint before the blocking queries start.
        Dim W As New Classes.FrmPleaseWait : W.Show() : Application.DoEvents()
        Try
            Dim Str, Str1 As String
            Str = "" : Str1 = ""
            ' The 0.00 alias creates a NETTotal column, so ForEachItems and ADDTotal have
            ' somewhere to write net figures.
            Ad = New SqlClient.SqlDataAdapter("SELECT FromDate,ToDate , CASIN, CRSIN, CSRSIN, CRRSIN, NCACIN , NCRCIN,0.00 as NETTotal, Quantity  FROM ViewMovementsItems where BranchID=0 ", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clear empties the rows of every table in Tb but keeps the columns, so rows from an
            ' earlier load do not mix with new ones.
            Tb.Clear()
            Ad.Fill(Tb, ("ViewMovementsItems"))
            DGVINVOICE.DataSource = (Tb.Tables("ViewMovementsItems"))
            InsertDate()
            ForEachItems()
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        W.Close()
    End Sub
    Private Sub MoveRow()
        Try
            ' Puts the current cell on FromDate in the last grid row, so the grid scrolls to the
            ' end where the totals sit; any error is ignored.
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE.Item("FromDate", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Looks for the totals row by its ToDate text, then formats the cells of row Rows.Count - 2,
    ''' which is the totals row only when a single trailing new row follows it. With no digit
    ''' placeholders in the format, a numeric value in those cells is displayed as the equals signs
    ''' instead of the number.
    ''' </summary>
    Public Sub FormDG()
        For Each dgr As DataGridViewRow In DGVINVOICE.Rows
            If Not dgr.IsNewRow Then
                If dgr.Cells("ToDate").Value.ToString = Clsmain.GetMsg("TotalN") Then
                    DGVINVOICE(DGVINVOICE.Columns("CASIN").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "==========="
                    DGVINVOICE(DGVINVOICE.Columns("CRSIN").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "==========="
                    DGVINVOICE(DGVINVOICE.Columns("CSRSIN").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("CRRSIN").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("NCACIN").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("NCRCIN").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("NETTotal").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sums column T over every row now in the table through DataTable.Compute and rounds to 2
    ''' places; any failure, such as an unknown column name, yields 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val((Tb.Tables("ViewMovementsItems").Compute("Sum(" + T + ")", String.Empty)).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Must run after ForEachItems, because the totals are computed from the per-period figures it
    ''' wrote.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim mrow As DataRow = Tb.Tables("ViewMovementsItems").NewRow

            ' The separator row has zeros in its numeric columns, so the SumTotal calls below,
            ' which run after it is added, still return only the period sums.
            mrow("FromDate") = ("=========")
            mrow("ToDate") = ("=========")
            mrow("Quantity") = 0
            mrow("CASIN") = 0
            mrow("CRSIN") = 0
            mrow("CSRSIN") = 0
            mrow("CRRSIN") = 0
            mrow("NCACIN") = 0
            mrow("NCRCIN") = 0
            mrow("NETTotal") = 0
            Tb.Tables("ViewMovementsItems").Rows.Add(mrow)

            mrow = Tb.Tables("ViewMovementsItems").NewRow
            ' The TotalN message in ToDate marks this as the totals row; FormDG searches for that
            ' exact text. FromDate is left empty.
            mrow("ToDate") = Clsmain.GetMsg("TotalN")
            mrow("CASIN") = SumTotal("CASIN")
            mrow("CRSIN") = SumTotal("CRSIN")
            mrow("CSRSIN") = SumTotal("CSRSIN")
            mrow("CRRSIN") = SumTotal("CRRSIN")
            mrow("NCACIN") = SumTotal("NCACIN")
            mrow("NCRCIN") = SumTotal("NCRCIN")
            mrow("NETTotal") = SumTotal("NETTotal")
            mrow("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewMovementsItems").Rows.Add(mrow)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Dates are compared as yyyy/MM/dd strings, whose text order matches date order, so DTTo.Text
    ''' must use the same format. If DTTo is before DTFrom, no rows are added.
    ''' </summary>
    Private Sub InsertDate()
        Try
            D = 0
            ' Daily mode adds one row per day, with FromDate equal to ToDate, stepping D from
            ' DTFrom up to and including DTTo.
            If DUPeriod.SelectedIndex = 0 Then
                Do While DTTo.Text >= Format(DateAdd("D", D, DTFrom.Text), "yyyy/MM/dd")
                    DL = Format(DateAdd("D", D, DTFrom.Text), "yyyy/MM/dd")
                    Dim mrow As DataRow = Tb.Tables("ViewMovementsItems").NewRow

                    mrow("FromDate") = DL
                    mrow("ToDate") = DL
                    mrow("CASIN") = 0
                    mrow("CRSIN") = 0
                    mrow("CSRSIN") = 0
                    mrow("CRRSIN") = 0
                    mrow("NCACIN") = 0
                    mrow("NCRCIN") = 0
                    mrow("NETTotal") = 0
                    Tb.Tables("ViewMovementsItems").Rows.Add(mrow)
                    D = D + 1
                Loop
            Else
                ' Indices 1 to 4 choose monthly, quarterly, half-yearly or yearly steps; index 2,
                ' for example, steps 3 months at a time.
                If DUPeriod.SelectedIndex = 1 Then
                    Add = "M"
                    day = 1
                ElseIf DUPeriod.SelectedIndex = 2 Then
                    Add = "M"
                    day = 3
                ElseIf DUPeriod.SelectedIndex = 3 Then
                    Add = "M"
                    day = 6
                ElseIf DUPeriod.SelectedIndex = 4 Then
                    Add = "yyyy"
                    day = 1
                End If
            End If
            If DUPeriod.SelectedIndex <> 0 Then
                ' Example, monthly with From on the 10th and To on the 25th of the next month: DE
                ' is the next 10th, and To is later, so a row runs from the 10th to the 9th. D
                ' becomes 1, and the next pass finds To on or before DE and adds the last row,
                ' from the next 10th to the 25th.
                DL = Format(DateAdd("" & Add & "", D, DTFrom.Text), "yyyy/MM/dd")
                DE = Format(DateAdd("" & Add & "", (D + day), DTFrom.Text), "yyyy/MM/dd")
                Do While DTTo.Text >= DL
                    ' A full period ends one day before the next step starts. D then advances by
                    ' day, and DL and DE move to the next step.
                    If DTTo.Text > DE Then
                        DL = Format(DateAdd("" & Add & "", D, DTFrom.Text), "yyyy/MM/dd")
                        DE = Format(DateAdd("" & Add & "", (D + day), DTFrom.Text), "yyyy/MM/dd")
                        DE = Format(DateAdd("D", -1, DE), "yyyy/MM/dd")
                        Dim mrow As DataRow = Tb.Tables("ViewMovementsItems").NewRow
                        mrow("FromDate") = DL
                        mrow("ToDate") = DE
                        mrow("CASIN") = 0
                        mrow("CRSIN") = 0
                        mrow("CSRSIN") = 0
                        mrow("CRRSIN") = 0
                        mrow("NCACIN") = 0
                        mrow("NCRCIN") = 0
                        mrow("NETTotal") = 0
                        Tb.Tables("ViewMovementsItems").Rows.Add(mrow)
                        DL = Format(DateAdd("" & Add & "", (D + day), DTFrom.Text), "yyyy/MM/dd")
                        D = D + day
                        DE = Format(DateAdd("" & Add & "", (D + day), DTFrom.Text), "yyyy/MM/dd")
                    ElseIf DTTo.Text <= DE Then
                        Dim mrow As DataRow = Tb.Tables("ViewMovementsItems").NewRow
                        mrow("FromDate") = Format(DateAdd("" & Add & "", D, DTFrom.Text), "yyyy/MM/dd")
                        mrow("ToDate") = DTTo.Text
                        mrow("CASIN") = 0
                        mrow("CRSIN") = 0
                        mrow("CSRSIN") = 0
                        mrow("CRRSIN") = 0
                        mrow("NCACIN") = 0
                        mrow("NCRCIN") = 0
                        mrow("NETTotal") = 0
                        Tb.Tables("ViewMovementsItems").Rows.Add(mrow)
                        Exit Sub
                    End If
                Loop
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each row gets four SumNet calls and two SumQuantity calls, each a separate database query.
    ''' CASIN and CRSIN come from FrmValue 12 with PayType 0 and 1; CSRSIN and CRRSIN come from
    ''' FrmValue 13 with PayType 0 and 1.
    ''' </summary>
    Sub ForEachItems()
        Dim I As Integer
        For I = 0 To Tb.Tables("ViewMovementsItems").Rows.Count - 1
            SumNet(12, I, "CASIN", Tb.Tables("ViewMovementsItems").Rows(I)("FromDate"), Tb.Tables("ViewMovementsItems").Rows(I)("ToDate"), 0)
            SumNet(12, I, "CRSIN", Tb.Tables("ViewMovementsItems").Rows(I)("FromDate"), Tb.Tables("ViewMovementsItems").Rows(I)("ToDate"), 1)
            SumNet(13, I, "CSRSIN", Tb.Tables("ViewMovementsItems").Rows(I)("FromDate"), Tb.Tables("ViewMovementsItems").Rows(I)("ToDate"), 0)
            SumNet(13, I, "CRRSIN", Tb.Tables("ViewMovementsItems").Rows(I)("FromDate"), Tb.Tables("ViewMovementsItems").Rows(I)("ToDate"), 1)
            ' Example: CASIN 100, CSRSIN 20, CRSIN 50 and CRRSIN 5 give NCACIN 80, NCRCIN 45 and
            ' NETTotal 125.
            Tb.Tables("ViewMovementsItems").Rows(I)("NCACIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(I)("CASIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(I)("CSRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(I)("NCRCIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(I)("CRSIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(I)("CRRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(I)("NETTotal") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(I)("NCRCIN")) + Val(Tb.Tables("ViewMovementsItems").Rows(I)("NCACIN")), 2)
            ' Quantity is the FrmValue 12 quantity minus the FrmValue 13 quantity over the row's
            ' dates.
            Tb.Tables("ViewMovementsItems").Rows(I)("Quantity") = Math.Round(Val(SumQuantity(12, Tb.Tables("ViewMovementsItems").Rows(I)("FromDate"), Tb.Tables("ViewMovementsItems").Rows(I)("ToDate"))) - Val(SumQuantity(13, Tb.Tables("ViewMovementsItems").Rows(I)("FromDate"), Tb.Tables("ViewMovementsItems").Rows(I)("ToDate"))), 2)
        Next
    End Sub
    ''' <summary>
    ''' Returns the sum of (Quantity+QuantityBouns)*QuantityFull for detail lines of invoices in the
    ''' date range, branch, financial ID and FrmValue Frm; a line with 2 plus 1 bonus and
    ''' QuantityFull 12 adds 36. The isnull gives 0 when nothing matches, and on an error the result
    ''' is never set.
    ''' </summary>
    Function SumQuantity(ByVal Frm As String, ByVal FromDate As String, ByVal ToDate As String)
        Try
            Dim Str, Str1 As String
            Str = "" : Str1 = ""
            ' Item-level conditions collect in Str1 and invoice-level ones in Str; a SelectedValue
            ' of "0" adds no condition.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim MyGroups As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Str1 &= " And  MDCodeGroup  in (" & MyGroups & ")"
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim MyGroups As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Str1 &= " And MDCodeGroup1  in (" & MyGroups & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                Str1 &= "  And MDCodeGroup2=@MDCodeGroup2"
            End If
            ' When both item numbers are given, the filter is BETWEEN; when only one is given, it
            ' is an exact match.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Str1 &= " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Str1 &= " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Str1 &= " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then Str1 &= "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            ' Index 0 means all types; index n filters TypeItems n-1, so index 2 selects TypeItems
            ' 1.
            If CmbType.SelectedIndex = 0 Then
            Else
                Str1 &= "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' ID<>0 gives the subquery a first condition, so each collected " And ..." clause can
            ' follow it.
            If Str1 <> "" Then Str1 = " And ItemID in (Select ItemID from Items where ID<>0" & Str1 & ") "
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                Str &= "  And PrCuID=@PrCuID"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim MyGroups As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim MyStrH As String = " And CostCenterID  in (" & MyGroups & ") "
                Str &= MyStrH
            End If
            Using sqlConn As New SqlConnection
            sqlConn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            Dim DatRe As SqlDataReader
            cmd.Connection = sqlConn
            ' SqlCommand accepts parameters its text does not use, so the item parameters are
            ' always added; @MDCodeGroup2 and @PrCuID are added only together with the clauses
            ' that name them.
            cmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            cmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd.Parameters.AddWithValue("@FromDate", FromDate)
            cmd.Parameters.AddWithValue("@ToDate", ToDate)
            If CmbClass.SelectedValue <> 0 Then cmd.Parameters.AddWithValue("@MDCodeGroup2", CmbClass.SelectedValue)
            If CmbCustomerName.SelectedValue <> "0" Then cmd.Parameters.AddWithValue("@PrCuID", CmbCustomerName.SelectedValue)
            If sqlConn.State = ConnectionState.Closed Then sqlConn.Open()
            ' Str lands inside the AllInvoices subquery, which filters invoices, and Str1 lands
            ' outside it, on the detail lines.
            cmd.CommandText = "SELECT  isnull(sum((Quantity+QuantityBouns)*(QuantityFull)),0)" & " As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " " & Str & ") " & Str1 & ""
            DatRe = cmd.ExecuteReader
            If DatRe.Read Then SumQuantity = Val(DatRe("Net").ToString)
            DatRe.Close()
            sqlConn.Close()
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Writes its sum straight into row I, in the column named by Net, and never sets a return
    ''' value. Frm selects FrmValue, Type selects PayType, and the filters are built the same way as
    ''' in SumQuantity.
    ''' </summary>
    Function SumNet(ByVal Frm As String, ByVal I As Integer, ByVal Net As String, ByVal FromDate As String, ByVal ToDate As String, ByVal Type As String)
        Try
            Dim Str, Str1 As String
            Str = "" : Str1 = ""
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim MyGroups As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Str1 &= " And  MDCodeGroup  in (" & MyGroups & ")"
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim MyGroups As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Str1 &= " And MDCodeGroup1  in (" & MyGroups & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                Str1 &= "  And MDCodeGroup2=@MDCodeGroup2"
            End If
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Str1 &= " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Str1 &= " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Str1 &= " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then Str1 &= "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            If CmbType.SelectedIndex = 0 Then
            Else
                Str1 &= "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            If Str1 <> "" Then Str1 = " And ItemID in (Select ItemID from Items where ID<>0" & Str1 & ") "
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                Str &= "  And PrCuID=@PrCuID"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim MyGroups As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim MyStrH As String = " And CostCenterID  in (" & MyGroups & ") "
                Str &= MyStrH
            End If
            Using sqlConn As New SqlConnection
            sqlConn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            Dim DatRe As SqlDataReader
            cmd.Connection = sqlConn
            cmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            cmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd.Parameters.AddWithValue("@FromDate", FromDate)
            cmd.Parameters.AddWithValue("@ToDate", ToDate)
            If CmbClass.SelectedValue <> 0 Then cmd.Parameters.AddWithValue("@MDCodeGroup2", CmbClass.SelectedValue)
            If CmbCustomerName.SelectedValue <> "0" Then cmd.Parameters.AddWithValue("@PrCuID", CmbCustomerName.SelectedValue)
            If sqlConn.State = ConnectionState.Closed Then sqlConn.Open()
            ' When checked, NetDetails is summed as stored; when unchecked, TaxDetails is
            ' subtracted from each line first.
            If ChAddTax.Checked = True Then
                cmd.CommandText = "SELECT isnull(sum(NetDetails),0)" & " As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from  AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " and PayType=" & Type & "" & Str & ") " & Str1 & ""
            Else
                cmd.CommandText = "SELECT isnull(sum(NetDetails-TaxDetails),0)" & " As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from  AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " and PayType=" & Type & "" & Str & ") " & Str1 & ""
            End If
            DatRe = cmd.ExecuteReader
            If DatRe.Read Then Tb.Tables("ViewMovementsItems").Rows(I).Item("" & Net & "") = Val(DatRe("Net").ToString)
            DatRe.Close()
            sqlConn.Close()
            End Using
        Catch ex As Exception
        End Try
    End Function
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
    ''' Picks the report file and header by language and passes the current Tb, so it prints the
    ''' last loaded rows, including the separator and totals. Any other language leaves Location
    ''' empty.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Location, HH As String : Location = "" : HH = ""
            If currentLanguage = "ar-Sa" Then
                Location = Application.StartupPath & "\ReportPurchasesMovement.rpt"
                HH = " كشف حركة المشتريات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Location = Application.StartupPath & "\ReportPurchasesMovementEng.rpt"
                HH = "Report Of Movement Purchase From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim RP As New Reports.ClsReport
            RP.SetvaluesForReport("", Tb, Location, "ViewMovementsItems")
            Dim FR As New Reports.FrmMainReport
            FR.GetValue(2, HH)
            FR.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Builds a header for the period index, then rebuilds Tb like a load but without ADDTotal or
    ''' MoveRow, so the chart gets only period rows. The grid is rebound to that table and shows no
    ''' totals until the next load.
    ''' </summary>
    Function BTNPRINTCHART()
        Try
            Dim HH As String : HH = ""
            If currentLanguage = "ar-Sa" Then
                If DUPeriod.SelectedIndex = 0 Then
                    HH = " تقرير حركة المشتريات اليوميه"
                ElseIf DUPeriod.SelectedIndex = 1 Then
                    HH = " تقرير حركة المشتريات الشهريه"
                ElseIf DUPeriod.SelectedIndex = 2 Then
                    HH = " تقرير حركة المشتريات الربع"
                ElseIf DUPeriod.SelectedIndex = 3 Then
                    HH = " تقرير حركة المشتريات النصف سنويه"
                ElseIf DUPeriod.SelectedIndex = 4 Then
                    HH = " تقرير حركة المشتريات السنويه"
                End If
                HH = "" & HH & " من : " & DTFrom.Text & " إلى : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                If DUPeriod.SelectedIndex = 0 Then
                    HH = " Report Of Purchases Movement Daliy"
                ElseIf DUPeriod.SelectedIndex = 1 Then
                    HH = " Report Of Purchases Movement Monthly"
                ElseIf DUPeriod.SelectedIndex = 2 Then
                    HH = " Report Of Purchases Movement Quarterly"
                ElseIf DUPeriod.SelectedIndex = 3 Then
                    HH = " Report Of Purchases Movement Half Year"
                ElseIf DUPeriod.SelectedIndex = 4 Then
                    HH = " Report Of Purchases Movement Yearly"
                End If
                HH = "" & HH & " From : " & DTFrom.Text & " To : " & DTTo.Text & ""
            End If
            Dim Location, Str, Str1 As String
            Str = "" : Str1 = ""
            ' This select omits NETTotal and Quantity, but ForEachItems writes them. They are
            ' present only after a load by Shown, Show or F7, because Clear keeps its columns.
            Ad = New SqlClient.SqlDataAdapter("SELECT  FromDate,ToDate , CASIN, CRSIN, CSRSIN, CRRSIN, NCACIN , NCRCIN  FROM ViewMovementsItems where BranchID=0 ", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, ("ViewMovementsItems"))
            DGVINVOICE.DataSource = (Tb.Tables("ViewMovementsItems"))
            InsertDate()
            ForEachItems()
            Location = ""
            If currentLanguage = "ar-Sa" Then
                Location = Application.StartupPath & "\MovementSalesChart.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Location = Application.StartupPath & "\MovementSalesChartEng.rpt"
            End If
            Dim RP As New Reports.ClsReport
            RP.SetvaluesForReport("", Tb, Location, "ViewMovementsItems")
            Dim FR As New Reports.FrmMainReport
            FR.GetValue(2, HH)
            FR.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChart.Click
        BTNPRINTCHART()
    End Sub
    Private Sub FrmMovementsPurchaseInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Permissions are read before the first automatic load; ProID is cleared afterwards, so
        ' the customer preset applies only to this opening.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then LoadDispaySearchAddItem()
        ProID = ""
    End Sub
    ''' <summary>
    ''' Stores the provider ID that Load reads, so it must be called before the form is shown.
    ''' </summary>
    Public Function Account(ByVal AccR As String)
        ProID = AccR
    End Function
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' The name box switches the keyboard to the current language, while the item-number boxes
    ''' below always switch to English.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub
End Class
