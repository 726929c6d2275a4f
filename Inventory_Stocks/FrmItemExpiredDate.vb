' Lists in-stock items whose expiry date falls inside a date window, narrowed by item number
' range, name, group, company, class, model, warehouse, type and status. The rows go into a grid,
' followed by a separator row and a totals row. On Shown the form loads the user's permission
' string, sets the cost flag from it and runs the first search. Each search rebuilds the filter
' text, refills the shared DataSet Tb, then appends totals and moves to the last row. Printing
' hands that same Tb, totals included, to the report.
Imports System.Data.SqlClient
Imports PointOfSales.FrmSalesInvoice
Public Class FrmItemExpiredDate
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewSumQuantityItems", which is filled by the search, bound to the
    ''' grid, summed for totals and passed to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ' Permissions 
    Dim CostHide As Boolean = True

    ''' <summary>
    ''' Index 0 in CmbType and CmbStats is what the search treats as "no type or status filter".
    ''' </summary>
    Private Sub FrmItemExpiredDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        Try
            Dim QYear As Date
            ' The window starts at the begin date stored on the FinancialYear row for the current
            ' FinancialID.
            QYear = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", _
                                      "FinancialID", FinancialID)

            DTFrom.Text = QYear
            Dim ExpireDateNo As String
            ' The window ends the largest ExpireDayNo of this branch's Quantity rows after today.
            ' For example, 30 gives today plus 30 days, written as yyyy/MM/dd. If the value is
            ' empty, Val yields 0, so the end is today. Any error here is swallowed, so the
            ' pickers keep their defaults and the combos are still filled.
            ExpireDateNo = Clsmain.MaxAccount("Select Max(ExpireDayNo) from Quantity where BranchID=" & BranchID & "")
            DTTo.Text = Format(DateAdd("d", Val(ExpireDateNo), Now), "yyyy/MM/dd")
        Catch ex As Exception
        End Try
        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Reads PermissionString, so it must run after Shown has loaded that string.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Cls As New Classes.ClsPermissions
        CostHide = Cls.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)
    End Sub

    ''' <summary>
    ''' Masking happens only when CostHide is False, that is, when the permission check failed. A
    ''' cost or net value is replaced by as many asterisks as it has characters, so 1250.5 shows as
    ''' ******. The totals row is masked as well.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If Not CostHide Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceCost") _
                    Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Net") Then
                    If Not e.Value Is Nothing Then
                        e.Value = New String("*"c, e.Value.ToString.Length)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Item number boxes switch the keyboard to English on focus.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "4" and copies its NOR result into the From
    ''' box. On Error Resume Next leaves the text unchanged if anything fails.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim f5 As New BasicData.FrmSearchData
                f5.Frm = "4"
                f5.ShowDialog()
                CmbItemFromNo.Text = f5.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim f5 As New BasicData.FrmSearchData
                f5.Frm = "4"
                f5.ShowDialog()
                CmbItemToNo.Text = f5.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim f5 As New BasicData.FrmSearchData
                f5.Frm = "4"
                f5.ShowDialog()
                ' The name box takes NAMER, the name result, instead of the number result.
                CmbItemName.Text = f5.NAMER
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim f5 As New BasicData.FrmSearchData
                f5.Frm = "10"
                f5.ShowDialog()
                ' A NOR of "0" is treated as no choice, so the current selection is kept.
                If f5.NOR <> "0" Then
                    CmbGroups.SelectedValue = f5.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim f5 As New BasicData.FrmSearchData
                f5.Frm = "11"
                f5.ShowDialog()
                If f5.NOR <> "0" Then
                    CmbClass.SelectedValue = f5.NOR
                End If
        End Select
    End Sub

    Private Sub CmbModelName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim f5 As New BasicData.FrmSearchData
                f5.Frm = "12"
                f5.ShowDialog()
                If f5.NOR <> "0" Then
                    CmbModelName.SelectedValue = f5.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim f5 As New BasicData.FrmSearchData
                f5.Frm = "13"
                f5.ShowDialog()
                If f5.NOR <> "0" Then
                    CmbCompany.SelectedValue = f5.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim f5 As New BasicData.FrmSearchData
                f5.Frm = "14"
                f5.ShowDialog()
                If f5.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = f5.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Clicking a cell selects the whole row. Header clicks come with row index -1 and are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        If e.RowIndex >= 0 Then
            DGVINVOICE.Rows(e.RowIndex).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Every lookup combo is filled from the same DsCombo. Setting SelectedValue 0 afterwards
    ''' matches the search's test for "no filter".
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim DsCombo As New DataSet
        Dim S As String
        S = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, DsCombo, S, "1")
        CmbGroups.SelectedValue = 0

        S = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, DsCombo, S, "1")
        CmbClass.SelectedValue = 0

        S = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, DsCombo, S, "1")
        CmbModelName.SelectedValue = 0

        S = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, DsCombo, S, "1")
        CmbCompany.SelectedValue = 0

        S = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, DsCombo, S, "1")
        CmbWarehouse.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Uses DataTable.Compute to sum the named column, rounded to 2 decimals. On an empty table the
    ''' sum is DBNull, whose text Val turns into 0. Any failure also returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewSumQuantityItems").Compute("Sum(" + T + ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Adds a separator row and then a totals row. The separator leaves the numeric columns empty,
    ''' so the sums taken afterwards are unaffected. For example, quantities 3 and 5 give a total of
    ''' 8. This must run after Fill, and a new search clears Tb first, so totals rows do not pile
    ''' up.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim dr As DataRow = Tb.Tables("ViewSumQuantityItems").NewRow
            dr("Units") = "===="
            dr("ItemID") = "========"
            dr("ItemName") = "========"
            dr("Groups") = "========"

            Tb.Tables("ViewSumQuantityItems").Rows.Add(dr)
            dr = Tb.Tables("ViewSumQuantityItems").NewRow
            dr("Units") = Clsmain.GetMsg("TotalN")
            dr("Net") = SumTotal("Net")
            dr("Quantity") = SumTotal("Quantity")
            dr("PriceCost") = SumTotal("PriceCost")
            Tb.Tables("ViewSumQuantityItems").Rows.Add(dr)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F7 searches, F4 prints only while the print button is enabled, and Esc closes the form. No
    ''' value is returned, so the function yields False and the key is not marked as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            LoadDispaySearchAddItem()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub LoadDispaySearchAddItem()

        ' The wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
        Dim Continuing As New Classes.FrmPleaseWait
        Continuing.Show()

        Application.DoEvents()
        Try
            Dim AllGroupIDNO As String = ""
            Dim GroupTreeIDNO As String
            Dim AllCoIDNO As String
            ' A group value of "0" means no group filter. Otherwise LoadTreeGroup returns a list
            ' of codes that is used inside IN (...).
            If CmbGroups.SelectedValue = "0" Then
            Else
                GroupTreeIDNO = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                AllGroupIDNO += " And MDCodeGroup  in (" & GroupTreeIDNO & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                AllCoIDNO = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                AllGroupIDNO += " And MDCodeGroup1  in (" & AllCoIDNO & ") "
            End If
            ' With both bounds the range is inclusive. With only one bound, the filter becomes an
            ' equality on that bound.
            If Not CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                AllGroupIDNO += " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf Not CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim = "" Then
                AllGroupIDNO += " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                AllGroupIDNO += " And ItemID = @ItemToNo"
            End If
            If Not CmbItemName.Text.Trim = "" Then
                ' The name text is matched as a substring of both the Arabic and the English item
                ' name.
                AllGroupIDNO += "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                AllGroupIDNO += "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                AllGroupIDNO += "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            If CmbWarehouse.SelectedValue = 0 Then
            Else
                AllGroupIDNO += "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If Not CmbType.SelectedIndex = 0 Then
                ' The type index is shifted by one, so index 1 filters TypeItems=0 and index 2
                ' filters TypeItems=1.
                AllGroupIDNO += "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' The status index maps the same way: index 1 filters StatsItems 0 and index 2 filters
            ' StatsItems 1.
            If CmbStats.SelectedIndex = 1 Then
                AllGroupIDNO += "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                AllGroupIDNO += "  And StatsItems = 1"
            End If
            ' These conditions are always applied: the expiry date lies in the window, it is not
            ' empty, and available quantity is above zero.
            AllGroupIDNO += " And ExpireDate  BETWEEN @DateFrom AND @DateTo and ExpireDate<>'' and QuantityAv>0"
            Dim TransType As String = "", TransTypeItem As String = "", TransTypeGroup As String = ""
            ' The UI language picks the name, unit and group columns. A non-empty batch is
            ' appended, so item Milk with batch B12 shows as "Milk # B12".
            If currentLanguage = "ar-Sa" Then
                TransType = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                TransTypeItem = "Units"
                TransTypeGroup = "Groups"
            ElseIf currentLanguage = "en-Us" Then
                TransType = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                TransTypeItem = "UnitsEng"
                TransTypeGroup = "GroupsEng"
            End If
            ' Net is QuantityAv times PriceAverage, so 4 at 2.5 gives 10. Rows are ordered by
            ' ExpireDate, soonest first.
            Ad = New SqlDataAdapter("Select ItemID," & TransType & " as ItemName," & TransTypeItem & " as Units," & TransTypeGroup & " as Groups,ExpireDate,QuantityAv as Quantity,PriceAverage as PriceCost,(QuantityAv*PriceAverage) as Net from dbo.ViewItems where  BranchID=" & BranchID & " " & AllGroupIDNO & " Order By ExpireDate", SqlConstring)
            ' All five parameters are always added, even when the filter text does not refer to
            ' some of them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first removes the earlier results, including the old separator and totals
            ' rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewSumQuantityItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewSumQuantityItems")
            ADDTotal()
            ' Puts the current cell on the last row, which is the totals row when ADDTotal
            ' succeeded.
            MoveRow()
        Catch ex As Exception
            ' Search errors are shown to the user. The DBOperation call and the closing of the
            ' wait form still run afterwards.
            MsgBox(ex.Message)
        End Try
        Clsmain.DBOperation()
        Continuing.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An attached handler stops the grid's default error dialog, for example when a row holds text
    ''' like "====" in a typed cell.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the report file and title text by UI language, with the title showing both dates. It
    ''' then passes Tb, with its totals rows, and CostHide to the report.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim S As String = ""
            Dim StrReport As String = "", TypeReport As String = ""
            If currentLanguage = "ar-Sa" Then
                StrReport = Application.StartupPath & "\InventoryExpiredItems.rpt"
                TypeReport = " تقرير الاصناف المنتهية الصلاحية  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                StrReport = Application.StartupPath & "\InventoryExpiredItemsEng.rpt"
                TypeReport = " Report Of Expired Date Items From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim ClsRpt As New Reports.ClsReport
            ClsRpt.SetvaluesForReport(S, Tb, StrReport, "ViewSumQuantityItems")

            Dim Rpt As New Reports.FrmMainReport
            Rpt.GetValueHi(2, TypeReport, CostHide)
            Rpt.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Order matters here: the permission string is loaded first, then the cost flag is set, and
    ''' only then does the first search run, so masking is correct from the start.
    ''' </summary>
    Private Sub FrmItemExpiredDate_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", _
                                             "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim CellItemID As Object = DGVINVOICE.CurrentRow.Cells("ItemID").Value
        ' Skips the separator row, whose ItemID is "========", and the totals row, whose ItemID is
        ' empty.
        If CellItemID Is Nothing OrElse IsDBNull(CellItemID) OrElse CellItemID.ToString = "========" Then
            Exit Sub
        End If
        ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value

        ' Opens the item form for that item number as a child of the same MDI parent.
        Dim FItems As New BasicData.FrmItems
        FItems.MdiParent = Me.MdiParent
        FItems.GetItemNo(ItemNo)
        FItems.Show()

    End Sub
End Class
