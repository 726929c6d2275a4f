' Lists the units of items that appear on invoices of the current branch and financial period, and
' writes prices from that list back onto those invoice detail lines. Loading sets defaults and
' reads decimal and price-column settings. Showing the form loads the user's permissions and runs
' the first search. FillGridSearch builds the query from the filter controls and fills the shared
' Tb table bound to DGVINVOICE. EditCostPrice, from the button or F9, walks every grid row into
' UpdateCostPrice, which rebuilds the invoice, date and document-type filters from the same
' controls, so the update reaches the listed invoices only while those controls are left unchanged
' after the search.
Imports System.Data.SqlClient
Imports System.Globalization
Imports Classes
Public Class FrmMantenPriceItems


    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared result table, bound to the grid and cleared and refilled by every search.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Chooses which unit price column fills PriceSales; it stays 2 (UnitPriceAverage) unless
    ''' GetSetting reads another value.
    ''' </summary>
    Dim PriceSalesman As Integer = 2

    ''' <summary>
    ''' FillComboBoxes must run before any search, because FillGridSearch reads the combo
    ''' SelectedValues; CmbTypePrice index 1 means updates touch CostPrice only by default.
    ''' </summary>
    Private Sub FrmMantenPriceItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypePrice.SelectedIndex = 1
        CmbOrderDoc.SelectedIndex = 0
        FillComboBoxes()
        GetSetting()

    End Sub
    Sub GetSetting()
        Try
            Dim sSQL As String
            Using ConOF As New SqlConnection
            ConOF.ConnectionString = SqlConstring
            Dim cmdOF As New SqlCommand
            cmdOF.Connection = ConOF
            ConOF.Open()
            sSQL = "SELECT SalesmanPrice,PriceDeci,QtyDeci FROM  SettingSystem"
            cmdOF.CommandText = sSQL
            Dim rowOF As SqlDataReader
            rowOF = cmdOF.ExecuteReader()
            If rowOF.Read = True Then
                Price3 = rowOF("PriceDeci")
                ' Decimal places are taken as the length of Price3 less two, so a five-character
                ' text such as 0.000 gives 3 and the grid format N3.
                Price3D = Val(Len(Price3)) - 2
                PriceSalesman = rowOF("SalesmanPrice")
            End If
            cmdOF.Dispose()
            rowOF.Close()
            ConOF.Close()
            End Using
            ' If the settings read throws, these format lines are skipped by the empty Catch, and
            ' PriceSalesman keeps its default.
            DGVINVOICE.Columns("PriceCost").DefaultCellStyle.Format() = "N" & Price3D
            DGVINVOICE.Columns("PriceAverage").DefaultCellStyle.Format() = "N" & Price3D
            DGVINVOICE.Columns("PriceSales").DefaultCellStyle.Format() = "N" & Price3D
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog in mode "4" and copies the chosen number into the
    ''' box; any error is ignored by On Error Resume Next.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New BasicData.FrmSearchData
                Search.Frm = "4"
                Search.ShowDialog()
                CmbItemFromNo.Text = Search.NOR
                Search.Dispose()
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New BasicData.FrmSearchData
                Search.Frm = "4"
                Search.ShowDialog()
                CmbItemToNo.Text = Search.NOR
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New BasicData.FrmSearchData
                Search.Frm = "4"
                Search.ShowDialog()
                CmbItemName.Text = Search.NAMER
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New BasicData.FrmSearchData
                Search.Frm = "10"
                Search.ShowDialog()
                ' A result of "0" leaves the current selection unchanged, so closing the dialog
                ' without a choice keeps the existing filter.
                If Search.NOR <> "0" Then CmbGroups.SelectedValue = Search.NOR
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New BasicData.FrmSearchData
                Search.Frm = "11"
                Search.ShowDialog()
                If Search.NOR <> "0" Then CmbClass.SelectedValue = Search.NOR
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New BasicData.FrmSearchData
                Search.Frm = "13"
                Search.ShowDialog()
                If Search.NOR <> "0" Then CmbCompany.SelectedValue = Search.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Each list is filled from MainData by a different MFrmValue (2 for groups, 17 for class, 6
    ''' for company); SelectedValue 0 is the "no filter" value that FillGridSearch tests for.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim tb As New DataSet
        Dim sSql As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, tb, sSql, "1")
        CmbGroups.SelectedValue = 0
        Dim ta1 As New DataSet
        sSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, tb, sSql, "1")
        CmbClass.SelectedValue = 0
        Dim ta3 As New DataSet
        sSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ta3, sSql, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Permission 141 gates the update button, and ProcessCmdKey checks that same Enabled state
    ''' before F9 runs an update.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim ClsPer As New ClsPermissions
        BtnManten.Enabled = ClsPer.HasPermission(PermissionString, 141)
    End Sub

    Private Sub FillGridSearch()

        ' The wait form is shown and DoEvents is called so it paints before the blocking query
        ' starts.
        Dim PleaseWait As New FrmPleaseWait
        PleaseWait.Show()
        Application.DoEvents()

        Try

            Dim Str As String = ""
            Dim PriceColumn As String = ""
            Dim StrInvoiceNum As String = ""
            Dim Strdetails As String = ""

            Dim DateFrom As String = ""
            Dim DateTo As String = ""

            ' Date and time are joined and, when they parse, rewritten in an invariant yyyy/MM/dd
            ' HH:mm form; unparsable text is passed on as typed. The SQL compares them as text
            ' against DateGr + ' ' + TimeIN, so the stored values must sort the same way.
            DateFrom = DTFrom.Text & " " & FromTime.Text
            If IsDate(DateFrom) Then DateFrom = CDate(DateFrom).ToString("yyyy/MM/dd HH:mm", CultureInfo.InvariantCulture)
            DateTo = DTTo.Text & " " & ToTime.Text
            If IsDate(DateTo) Then DateTo = CDate(DateTo).ToString("yyyy/MM/dd HH:mm", CultureInfo.InvariantCulture)

            If CmbGroups.SelectedValue = "0" Then
            Else
                ' LoadTreeGroup's result is placed directly inside an IN list, so it must be a
                ' comma-separated list of codes.
                Dim GroupLoad As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Str &= " And MDCodeGroup in (" & GroupLoad & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim GroupLoad As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Str &= " And MDCodeGroup1 in (" & GroupLoad & ") "
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                Str &= " And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            ' Both item numbers give a BETWEEN range; if only one is filled, an exact match on
            ' that one is used.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Str &= " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Str &= " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Str &= " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                Str &= "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If Str <> "" Then
                ' All item filters are wrapped in one subquery on Items; ID<>0 gives it a base
                ' condition so each appended "And" clause stays valid.
                Str = " And ItemID in (Select ItemID from Items Where ID<>0 " & Str & ")"
            End If

            ' Unlike the item range, a To number alone adds no invoice filter; only From alone
            ' gives an exact match.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                StrInvoiceNum = " And InvoiceID  BETWEEN @InvoiceFrom AND @InvoiceTo"
            ElseIf TxtFromNo.Text <> "" Then
                StrInvoiceNum = " And InvoiceID  =@InvoiceFrom"
            End If

            ' The date range is always applied, whatever the other filters.
            Strdetails = StrInvoiceNum & " And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo"

            ' Index 0 takes all three FrmValue kinds 9, 10 and 5; indexes 1 to 3 take one each,
            ' and any other index adds no document-type filter.
            If CmbOrderDoc.SelectedIndex = 0 Then
                Strdetails &= "  And FrmValue in (9,10,5) "
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                Strdetails &= "  And FrmValue in (9) "
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                Strdetails &= "  And FrmValue in (10) "
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                Strdetails &= "  And FrmValue in (5) "
            End If

            ' A unit row is kept only when its item appears, with the same UnitID, in detail lines
            ' of invoices of this BranchID and FinancialID that match the invoice filters; the
            ' item subquery is then appended inside the same parentheses.
            Str = " and ItemID in (Select ItemID from  AllInvoicesDetails  where UnitsItems.UnitID=AllInvoicesDetails.UnitID and  InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & Strdetails & ")" & Str & ")"

            Dim ItemNameSearch As String = ""
            Dim UnitsValue As String = ""
            ' The name columns follow the interface language, so item and unit names show in
            ' Arabic or English.
            If currentLanguage = "ar-Sa" Then
                ItemNameSearch = "ItemName"
                UnitsValue = "MName"
            ElseIf currentLanguage = "en-Us" Then
                ItemNameSearch = "ItemNameEng"
                UnitsValue = "MNameEng"
            End If


            ' Setting values 0 to 4 map to sales, cost, average, minimum sales and wholesale unit
            ' prices; the chosen one is shown as PriceSales and later written as OtherPrice.
            If PriceSalesman = 0 Then
                PriceColumn = "UnitSalesPrice"
            ElseIf PriceSalesman = 1 Then
                PriceColumn = "UnitPriceCost"
            ElseIf PriceSalesman = 2 Then
                PriceColumn = "UnitPriceAverage"
            ElseIf PriceSalesman = 3 Then
                PriceColumn = "UnitMinSalesPrice"
            ElseIf PriceSalesman = 4 Then
                PriceColumn = "UnitWholePrice"
            End If
            ' Sr numbers rows by ItemID; item and unit names come from correlated subqueries, with
            ' unit names read from MainData rows where MFrmValue is 1.
            Dim SelectCmd As New SqlCommand("Select  ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID,(Select " & ItemNameSearch & "  from Items where UnitsItems .ItemID =Items .ItemID ) as ItemName" & _
                ",(Select " & UnitsValue & "  from MainData where UnitsItems .UnitID  =MainData .MDCode and MainData.MFrmValue=1 ) as Units,UnitPriceCost as PriceCost" & _
                ",UnitPriceAverage as PriceAverage," & PriceColumn & " as PriceSales,UnitID from UnitsItems where  BranchID=" & BranchID & " " & Str & " Order By ItemID", New SqlConnection(SqlConstring))
            ' All seven parameters are always added, whether or not the built text refers to them,
            ' so every filter combination finds its placeholders.
            SelectCmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            SelectCmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            SelectCmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            SelectCmd.Parameters.AddWithValue("@InvoiceFrom", TxtFromNo.Text)
            SelectCmd.Parameters.AddWithValue("@InvoiceTo", TxtToNo.Text)
            SelectCmd.Parameters.AddWithValue("@DateFrom", DateFrom)
            SelectCmd.Parameters.AddWithValue("@DateTo", DateTo)
            Ad = New SqlDataAdapter(SelectCmd)

            cmd = New SqlCommandBuilder(Ad)

            ' Clearing first keeps repeated searches from appending rows to the previous result.
            Tb.Clear()

            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
            MoveRow()

        Catch ex As Exception
            ' The wait form is closed below, outside the Try, so it also closes after a failed
            ' query.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Clsmain.DBOperation()
        PleaseWait.Close()
    End Sub
    ''' <summary>
    ''' Only Enter (13), NUL (0), Backspace (8) and digits reach the invoice number boxes; every
    ''' other key is marked handled and dropped.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        If Not (Asc(e.KeyChar) = 13 _
                    OrElse Asc(e.KeyChar) = 0 _
                    OrElse Asc(e.KeyChar) = 8 _
                    OrElse IsNumeric(e.KeyChar)) Then e.Handled = True
    End Sub
    Private Sub MoveRow()
        Try
            ' Moves the current cell to the last row's ItemID; with no rows nothing happens, and
            ' any error is ignored.
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab to move between fields; F9, F7 and Escape act only when their
    ''' buttons are enabled. The function returns False, so the keys are still processed normally
    ''' afterwards.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F9 Then If BtnManten.Enabled = True Then EditCostPrice() Else Exit Function
        If keyData = Keys.F7 Then If BtnShow.Enabled = True Then FillGridSearch() Else Exit Function
        If keyData = Keys.Escape Then If BtnExit.Enabled = True Then Me.Close() Else Exit Function
    End Function
    ''' <summary>
    ''' Handling the event stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub FrmMantenPriceItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The permission string must be loaded before SetThisFormPermissions reads it; the first
        ' search then runs without a button press.
        PermissionString = CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID))
        Call SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub BtnManten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnManten.Click
        EditCostPrice()
    End Sub
    Sub EditCostPrice()
        ' The dialog result is kept as text and compared with Yes; only a Yes answer starts the
        ' update.
        Dim Msg1 As String = MessageBox.Show(Clsmain.GetMsg("MantenPriceCost"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Msg1 = System.Windows.Forms.DialogResult.Yes Then
            Try
                InsertTrans()
                MessageBox.Show(Clsmain.GetMsg("MantenDoneCost"), Clsmain.GetMsg("HeaderRepN"))
            Catch ex As Exception
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each grid row passes PriceAverage as the cost value and PriceSales as the other price,
    ''' turned into invariant text through Val, so 12.5 becomes "12.5". An exception stops the loop,
    ''' and rows already written stay updated.
    ''' </summary>
    Private Sub InsertTrans()
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            UpdateCostPrice(Row.Cells("ItemID").Value, Row.Cells("UnitID").Value, Val(Row.Cells("PriceAverage").Value).ToString(CultureInfo.InvariantCulture), Val(Row.Cells("PriceSales").Value).ToString(CultureInfo.InvariantCulture))
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds only the invoice, date and document-type filters; item, group, company and class
    ''' filters are not needed because each call targets one ItemID and UnitID.
    ''' </summary>
    Function UpdateCostPrice(ByVal ItemID As String, ByVal UnitID As String, ByVal CostPrice As String, ByVal CostPriceSa As String)
        Try
            Dim Str As String = ""
            Dim DateFrom As String = ""
            Dim DateTo As String = ""

            DateFrom = DTFrom.Text & " " & FromTime.Text
            If IsDate(DateFrom) Then DateFrom = CDate(DateFrom).ToString("yyyy/MM/dd HH:mm", CultureInfo.InvariantCulture)
            DateTo = DTTo.Text & " " & ToTime.Text
            If IsDate(DateTo) Then DateTo = CDate(DateTo).ToString("yyyy/MM/dd HH:mm", CultureInfo.InvariantCulture)

            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Str = " And InvoiceID  BETWEEN @InvoiceFrom AND @InvoiceTo"
            ElseIf TxtFromNo.Text <> "" Then
                Str = " And InvoiceID  =@InvoiceFrom"
            End If
            Str &= " And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo"

            If CmbOrderDoc.SelectedIndex = 0 Then
                Str &= "  And FrmValue in (9,10,5) "
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                Str &= "  And FrmValue in (9) "
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                Str &= "  And FrmValue in (10) "
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                Str &= "  And FrmValue in (5) "
            End If

            Using ConOF As New SqlConnection
            ConOF.ConnectionString = SqlConstring
            Dim cmdOF As New SqlCommand
            cmdOF.Connection = ConOF
            ConOF.Open()
            ' Index 0 writes both CostPrice and OtherPrice, index 1 only CostPrice, index 2 only
            ' OtherPrice. Values are rounded to three places, so 1.23456 is stored as 1.235.
            If CmbTypePrice.SelectedIndex = 0 Then
                cmdOF.CommandText = "Update  AllInvoicesDetails set " & _
               " CostPrice=" & Math.Round(Val(CostPrice), 3).ToString(CultureInfo.InvariantCulture) & ",OtherPrice=" & Math.Round(Val(CostPriceSa), 3).ToString(CultureInfo.InvariantCulture) & " where ItemID=@ItemID and UnitID=" & UnitID & " and InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & Str & ")"
            ElseIf CmbTypePrice.SelectedIndex = 1 Then
                cmdOF.CommandText = "Update  AllInvoicesDetails set " & _
               " CostPrice=" & Math.Round(Val(CostPrice), 3).ToString(CultureInfo.InvariantCulture) & " where ItemID=@ItemID and UnitID=" & UnitID & " and InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & Str & ")"
            ElseIf CmbTypePrice.SelectedIndex = 2 Then
                cmdOF.CommandText = "Update  AllInvoicesDetails set " & _
              " OtherPrice=" & Math.Round(Val(CostPriceSa), 3).ToString(CultureInfo.InvariantCulture) & " where ItemID=@ItemID and UnitID=" & UnitID & " and InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & Str & ")"
            End If
            ' If(ItemID, "") passes an empty string instead of Nothing when the cell is empty.
            cmdOF.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            cmdOF.Parameters.AddWithValue("@InvoiceFrom", TxtFromNo.Text)
            cmdOF.Parameters.AddWithValue("@InvoiceTo", TxtToNo.Text)
            cmdOF.Parameters.AddWithValue("@DateFrom", DateFrom)
            cmdOF.Parameters.AddWithValue("@DateTo", DateTo)

            cmdOF.ExecuteNonQuery()
            cmdOF.Dispose()
            ConOF.Close()
            End Using
        Catch ex As Exception
            ' The exception is rethrown so EditCostPrice shows its message and skips the "done"
            ' message.
            Throw
        End Try
    End Function

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    ''' <summary>
    ''' Item number boxes switch the keyboard to English; errors while switching are ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The name box uses the keyboard that matches the interface language, so typed text matches
    ''' the searched name column.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
End Class
