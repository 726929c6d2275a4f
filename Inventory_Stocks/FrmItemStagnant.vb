' Lists items with no movement: rows from Items that appear in no invoice line of the chosen
' document types between the two dates for the current branch and financial ID. The user can also
' filter by group, company, class, model, status, type, item-number range and name. The form-level
' DataSet Tb is shared by all steps: LoadDispaySearchAddItem fills it, SumQty fills each row's
' Net, ADDTotal appends a separator row and a totals row, the grid binds to it, and BTNPRINTED
' passes the same table to the report. Shown loads the user's permissions into CostHide before the
' first load, and CostHide decides whether cost and Net cells are masked. F7 reloads, F4 prints
' and Escape closes.
Imports BasicData
Imports Classes
Imports Reports

Public Class FrmItemStagnant

    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Tb holds the single table "ViewSumQuantityItems" that is shown, totalled, printed and read
    ''' on double-click; the grid binds to this table directly, so the appended total rows belong to
    ''' the same table.
    ''' </summary>
    Dim Tb As New DataSet, Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Holds the result of the CostOfPriceIvoices permission check; it starts True, so no cells are
    ''' masked until Shown sets it.
    ''' </summary>
    Dim CostHide As Boolean = True

    ''' <summary>
    ''' FillComboBoxes runs before the SelectedIndex assignments so the lookup combos are already
    ''' bound, and GetSetting runs last, addressing grid columns by name before any data is bound.
    ''' </summary>
    Private Sub FrmItemStagnant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        CmbDocType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        GetSetting()
    End Sub

    ''' <summary>
    ''' Reads the price decimal setting and turns it into a numeric format for the cost and Net
    ''' columns; if SettingSystem has no row, Price3D keeps whatever value it already had.
    ''' </summary>
    Sub GetSetting()
        Dim ConSetting As New SqlClient.SqlConnection
        ConSetting.ConnectionString = SqlConstring
        Dim SqlSetting As New SqlClient.SqlCommand
        SqlSetting.Connection = ConSetting
        ConSetting.Open()
        SqlSetting.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
        Dim dr As SqlClient.SqlDataReader = SqlSetting.ExecuteReader
        If dr.Read Then
            Price3 = dr.Item("PriceDeci")
            ' The precision is taken from the text length minus two for "0.": if the stored value
            ' reads as 0.000, its length of 5 gives 3 and the format becomes "N3".
            Price3D = Val(Len(Price3)) - 2
        End If
        SqlSetting.Dispose()
        dr.Close()
        ConSetting.Close()

        DGVINVOICE.Columns("PriceCost").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("Net").DefaultCellStyle.Format = "N" & Price3D
    End Sub

    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout; any failure to switch layouts is
    ''' ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog and copies the chosen number into the box; On
    ''' Error Resume Next lets any failure pass silently. The text is overwritten with NOR even when
    ''' nothing was picked.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "4"
                SearchData.ShowDialog()
                Me.CmbItemFromNo.Text = SearchData.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "4"
                SearchData.ShowDialog()
                Me.CmbItemToNo.Text = SearchData.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "4"
                SearchData.ShowDialog()
                Me.CmbItemName.Text = SearchData.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' For the lookup combos, the value is applied only when the search returns something other
    ''' than "0", so the current selection stays when the dialog is left without a pick.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "10"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then Me.CmbGroups.SelectedValue = SearchData.NOR
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "11"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then Me.CmbClass.SelectedValue = SearchData.NOR
        End Select
    End Sub

    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "12"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then Me.CmbModelName.SelectedValue = SearchData.NOR
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New FrmSearchData
                SearchData.Frm = "13"
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then Me.CmbCompany.SelectedValue = SearchData.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Masking changes only the displayed text, not the bound value, and applies only when CostHide
    ''' is False, that is when the permission check returned False.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If CostHide = False Then
                If ((DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceCost")) Or (DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Net"))) Then
                    If e.Value IsNot Nothing Then
                        ' Each character is replaced by an asterisk so the length stays the same,
                        ' for example "1,250.00" shows as eight asterisks.
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a cell selects its whole row; a header click gives RowIndex -1, and the exception
    ''' this raises is swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            Me.DGVINVOICE.Rows(e.RowIndex).Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each lookup combo is filled from MainData rows with a given MFrmValue and then set to 0,
    ''' which the filter code treats as "no filter". The local Tb here hides the form-level field,
    ''' so these lookups never land in the report table.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim SSQL As String
        Dim Tb As New DataSet
        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, SSQL, "1")
        Me.CmbGroups.SelectedValue = 0

        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb, SSQL, "1")
        Me.CmbClass.SelectedValue = 0

        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Tb, SSQL, "1")
        Me.CmbModelName.SelectedValue = 0

        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb, SSQL, "1")
        Me.CmbCompany.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' CostHide takes the permission result directly; it is called from Shown before the first load
    ''' so the first paint already follows it.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim P As New Classes.ClsPermissions
        CostHide = P.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)
    End Sub

    ''' <summary>
    ''' Sums one column of the result table and rounds to two places; DBNull cells, such as the
    ''' separator row's, are skipped by Compute, and any error makes the result 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewSumQuantityItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)

        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row and then a totals row labelled with the "TotalN" message. The sums
    ''' are computed before the totals row is added, so they cover only the data rows, for example
    ''' quantities 12 and 8 give 20. An exception part way leaves whatever rows were already added.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim r As DataRow = Tb.Tables("ViewSumQuantityItems").NewRow
            r("Units") = "======"
            r("ItemID") = "========"
            r("ItemName") = "========"
            r("Groups") = "========"
            Tb.Tables("ViewSumQuantityItems").Rows.Add(r)

            r = Tb.Tables("ViewSumQuantityItems").NewRow
            r("Units") = Clsmain.GetMsg("TotalN")
            r("Net") = SumTotal("Net")
            r("Quantity") = SumTotal("Quantity")
            r("PriceCost") = SumTotal("PriceCost")
            Tb.Tables("ViewSumQuantityItems").Rows.Add(r)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The function returns its default value of False, so every key, including the handled ones,
    ''' still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            LoadDispaySearchAddItem()

        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then Call BTNPRINTED()
        ElseIf keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Builds the WHERE text and its parameters from the filter controls, fills Tb, computes Net,
    ''' binds the grid, appends totals and moves to the last row. Any error is shown in a message
    ''' box, and the wait form is closed in either case.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        Dim frmplz As New FrmPleaseWait
        frmplz.Show()
        Application.DoEvents()
        Try


            Dim WhereString As String = ""
            Dim WGr1 As String
            Dim Params As New List(Of SqlClient.SqlParameter)

            Dim M As String = ""
            ' Index 0 covers all the listed document types; indexes 1 to 15 each narrow the list
            ' to one FrmValue, which is pasted into the NOT IN subquery below.
            If CmbDocType.SelectedIndex = 0 Then M = "(9,10,12,13,3,4,5,6,23,24,25,26,28,30,31)"
            If CmbDocType.SelectedIndex = 1 Then M = "(9)"
            If CmbDocType.SelectedIndex = 2 Then M = "(10)"
            If CmbDocType.SelectedIndex = 3 Then M = "(12)"
            If CmbDocType.SelectedIndex = 4 Then M = "(13)"

            If CmbDocType.SelectedIndex = 5 Then M = "(5)"
            If CmbDocType.SelectedIndex = 6 Then M = "(6)"
            If CmbDocType.SelectedIndex = 7 Then M = "(3)"
            If CmbDocType.SelectedIndex = 8 Then M = "(4)"

            If CmbDocType.SelectedIndex = 9 Then M = "(23)"
            If CmbDocType.SelectedIndex = 10 Then M = "(24)"
            If CmbDocType.SelectedIndex = 11 Then M = "(25)"
            If CmbDocType.SelectedIndex = 12 Then M = "(26)"
            If CmbDocType.SelectedIndex = 13 Then M = "(28)"
            If CmbDocType.SelectedIndex = 14 Then M = "(30)"
            If CmbDocType.SelectedIndex = 15 Then M = "(31)"


            If Me.CmbGroups.SelectedValue = "0" Then

            Else
                ' The text LoadTreeGroup returns is placed inside an IN list for MDCodeGroup; the
                ' company filter below does the same for MDCodeGroup1 with level 6.
                WGr1 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                WhereString = WhereString & " And MDCodeGroup  in (" & WGr1 & ") "
            End If
            If Me.CmbCompany.SelectedValue = "0" Then

            Else
                WGr1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                WhereString = WhereString & " And MDCodeGroup1  in (" & WGr1 & ") "
            End If

            ' Both ends filled gives an inclusive BETWEEN range; if only one end is filled, the
            ' match is exact on that number, whichever box was used.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                WhereString = WhereString & " And ItemID Between @ItemFrom and @ItemTo"
                Params.Add(New SqlClient.SqlParameter("@ItemFrom", CmbItemFromNo.Text))
                Params.Add(New SqlClient.SqlParameter("@ItemTo", CmbItemToNo.Text))
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                WhereString = WhereString & " And ItemID = @ItemFrom"
                Params.Add(New SqlClient.SqlParameter("@ItemFrom", CmbItemFromNo.Text))
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                WhereString = WhereString & " And ItemID = @ItemTo"
                Params.Add(New SqlClient.SqlParameter("@ItemTo", CmbItemToNo.Text))
            End If

            If Me.CmbItemName.Text.Trim <> "" Then
                ' The name matches as a substring of either the Arabic or the English name column,
                ' using the same parameter for both.
                WhereString = WhereString & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
                Params.Add(New SqlClient.SqlParameter("@ItemName", CmbItemName.Text))
            End If

            If Me.CmbClass.SelectedValue = 0 Then

            Else
                WhereString = WhereString & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If Me.CmbModelName.SelectedValue = 0 Then

            Else
                WhereString = WhereString & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If

            ' Status index 0 adds no filter, index 1 keeps StatsItems 0 and index 2 keeps
            ' StatsItems 1.
            If Me.CmbStats.SelectedIndex = 1 Then
                WhereString = WhereString & "  And StatsItems = 0"
            ElseIf Me.CmbStats.SelectedIndex = 2 Then
                WhereString = WhereString & "  And StatsItems = 1"
            End If
            If Me.CmbType.SelectedIndex = 0 Then
            Else
                ' The type index is shifted down by one, so index 1 selects TypeItems 0 and index
                ' 3 selects TypeItems 2.
                WhereString = WhereString & "  And TypeItems=" & Me.CmbType.SelectedIndex - 1 & ""
            End If

            ' This clause is what makes the list "no movement": items are dropped if any invoice
            ' line belongs to an invoice dated in the range, in this branch and financial ID, and
            ' of a type in M.
            WhereString = WhereString & " And  ItemID Not In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in " & _
                        "(Select  InvoiceCode from AllInvoices where  DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & _
                        " and FinancialID=" & FinancialID & " And FrmValue in " & M & "))"
            ' The dates are passed as the controls' text, so the server converts them to compare
            ' with DateGr.
            Params.Add(New SqlClient.SqlParameter("@DateFrom", Me.DTFrom.Text & ""))
            Params.Add(New SqlClient.SqlParameter("@DateTo", Me.DTTo.Text & ""))

            Dim SqlCustomer, SqlUnit, SqlGroup As String
            SqlGroup = "" : SqlCustomer = "" : SqlUnit = ""
            ' The language picks which name columns feed ItemName, Groups and Units; other
            ' language values leave the names empty.
            If currentLanguage = "ar-Sa" Then
                SqlGroup = "ItemName"
                SqlCustomer = "MName"
                SqlUnit = "MName"
            ElseIf currentLanguage = "en-Us" Then
                SqlGroup = "ItemNameEng"
                SqlCustomer = "MNameEng"
                SqlUnit = "MNameEng"
            End If
            ' Quantity is the branch's summed QuantityAv, or 0 when there are no rows; PriceCost
            ' is the highest average unit price for the item's own unit in the branch, or 0. Net
            ' starts at 0.00 and is filled by SumQty. S numbers the rows in ItemID order.
            Ad = New SqlClient.SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ItemID) as S,ItemID," & SqlGroup & " as ItemName" & _
                                              ",(Select " & SqlCustomer & " from  MainData where MDCode=Items.MDCodeGroup) as Groups" & _
                                              ",(Select " & SqlUnit & " from  MainData where  MDCode=Items.MDCodeUnit) as Units" & _
                                              ",isnull((Select sum(QuantityAv) from Quantity where ItemID=Items.ItemID and BranchID=" & BranchID & "),0) as Quantity" & _
                                              ",(isnull((Select max(UnitPriceAverage) from UnitsItems where ItemID=Items.ItemID and UnitID=Items.MDCodeUnit and UnitsItems.BranchID=" & BranchID & "),0)) as PriceCost" & _
                                              ", 0.00 as Net FROM Items where ID<>0" & WhereString & " Order By ItemID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first removes the previous result, including the separator and totals rows
            ' that ADDTotal added last time.
            Tb.Clear()
            Ad.Fill(Tb, "ViewSumQuantityItems")
            ' SumQty must run before ADDTotal so that only data rows get a computed Net and the
            ' separator and totals rows keep their own values.
            Call SumQty()
            DGVINVOICE.DataSource = Tb.Tables("ViewSumQuantityItems")

            Call ADDTotal()

            ' After ADDTotal the last grid row is the totals row, so the current cell moves there
            ' and the grid scrolls to the end.
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs whether the load succeeded or raised an error.
        Call Clsmain.DBOperation()
        frmplz.Close()
    End Sub

    Private Sub MoveRow()
        Try

            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Net is quantity times cost rounded to two places, for example 12 × 2.5 gives 30.
    ''' </summary>
    Sub SumQty()
        For i As Integer = 0 To Tb.Tables("ViewSumQuantityItems").Rows.Count - 1

            Tb.Tables("ViewSumQuantityItems").Rows(i).Item("Net") = Math.Round(Val(Tb.Tables("ViewSumQuantityItems").Rows(i).Item("Quantity")) * Val(Tb.Tables("ViewSumQuantityItems").Rows(i).Item("PriceCost")), 2)
        Next

    End Sub

    ''' <summary>
    ''' Handling this event with an empty body stops the grid from showing its default error dialog
    ''' when a cell value does not fit its column.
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
    ''' Chooses the Arabic or English report file and heading by language, then opens the report on
    ''' the current Tb. The printed table therefore includes the separator and totals rows, and
    ''' CostHide is passed on to the report form.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Code, Heading As String
            Dim mySubReportObject6 As Reports.FrmMainReport, mySR6 As ClsReport
            Dim MainReport As String = ""
            Code = "" : Heading = ""

            If currentLanguage = "ar-Sa" Then

                MainReport = Application.StartupPath & "\InventoryStagnant.rpt"
                Heading = " تقرير الاصناف الراكده  من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ : " & Me.DTTo.Text & ""

            ElseIf currentLanguage = "en-Us" Then

                MainReport = Application.StartupPath & "\InventoryStagnantEng.rpt"
                Heading = " Report Of Stagnant Items From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""
            End If
            mySR6 = New ClsReport
            mySR6.SetvaluesForReport(Code, Tb, MainReport, "ViewSumQuantityItems")
            mySubReportObject6 = New Reports.FrmMainReport
            mySubReportObject6.GetValueHi(2, Heading, CostHide)
            mySubReportObject6.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' The permission string is read for the logged-in user and branch before
    ''' SetThisFormPermissions, and both run before the first load so masking is correct from the
    ''' first display.
    ''' </summary>
    Private Sub FrmItemStagnant_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub

    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Opens the item form for the double-clicked row's ItemID. The separator row, marked by
    ''' "========", and the totals row, whose ItemID is DBNull, are skipped. The number is also
    ''' stored in the shared ItemNo.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If IsDBNull(Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value) OrElse Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value = "========" Then Exit Sub
        ItemNo = Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value
        Dim Item As New BasicData.FrmItems
        Item.MdiParent = Me.MdiParent
        Item.GetItemNo(ItemNo)
        Item.Show()
    End Sub
End Class
