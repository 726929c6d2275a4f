' Searches the stock items of the current branch, shows them in a grid, prints them, and lets a
' permitted user save edited expiry dates. The filter combos are filled on load and can also be
' picked from a search dialog opened with Ctrl. FillGridSearch reads those filters, builds the
' query tail and loads the shared DataSet Tb, which printing later reads. BtnPrintMul rebuilds the
' same filters as literal SQL text for the barcode form. Permissions are loaded when the form is
' shown, and they decide whether saving and editing the ExpireDate column are allowed.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Public Class FrmInventoryPages
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
#Region "Varible"
    'Database variable
    Private Tb As New DataSet
    ''' <summary>
    ''' Adapter of the last search. It and the DataSet Tb above live as long as the form, so
    ''' BTNPRINTED prints whatever table the most recent FillGridSearch loaded.
    ''' </summary>
    Private Ad As SqlDataAdapter
    ''' <summary>
    ''' A new command builder is attached to each new adapter that FillGridSearch creates.
    ''' </summary>
    Private cmd As SqlCommandBuilder
#End Region

    ''' <summary>
    ''' Order index 1 sorts by item name in the UI language, and index 0 of type and status means no
    ''' filter on those fields. The combos are filled only after these indexes are set.
    ''' </summary>
    Private Sub FrmInventoryPages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        FillComboBoxes()
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog with Frm set to "4" and copies its NOR result into the
    ''' from-number box. On Error Resume Next lets a failing step be skipped, so the key press
    ''' raises no error.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "4"
                ClsFrm.ShowDialog()
                CmbItemFromNo.Text = ClsFrm.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "4"
                ClsFrm.ShowDialog()
                CmbItemToNo.Text = ClsFrm.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same dialog as the number boxes, but here the NAMER result fills the name box instead of
    ''' NOR.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "4"
                ClsFrm.ShowDialog()
                CmbItemName.Text = ClsFrm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' A NOR of "0" leaves the current selection unchanged. Any other value selects the group with
    ''' that code.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "10"
                ClsFrm.ShowDialog()
                If ClsFrm.NOR <> "0" Then CmbGroups.SelectedValue = ClsFrm.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same rule as the groups box, with dialog code "11". The model, company, warehouse and unit
    ''' boxes below follow it with codes 12 to 15.
    ''' </summary>
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "11"
                ClsFrm.ShowDialog()
                If ClsFrm.NOR <> "0" Then CmbClass.SelectedValue = ClsFrm.NOR
        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "12"
                ClsFrm.ShowDialog()
                If ClsFrm.NOR <> "0" Then CmbModelName.SelectedValue = ClsFrm.NOR
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "13"
                ClsFrm.ShowDialog()
                If ClsFrm.NOR <> "0" Then CmbCompany.SelectedValue = ClsFrm.NOR
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "14"
                ClsFrm.ShowDialog()
                If ClsFrm.NOR <> "0" Then CmbWarehouse.SelectedValue = ClsFrm.NOR
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ClsFrm As New FrmSearchData
                ClsFrm.Frm = "15"
                ClsFrm.ShowDialog()
                If ClsFrm.NOR <> "0" Then CmbUnitName.SelectedValue = ClsFrm.NOR
        End Select
    End Sub

    'Fill All Comboboxs
    Public Sub FillComboBoxes()

        Dim Tbcombo As New DataSet
        Dim SqlDr As String
        ' Gives the two item-number boxes and the name box their autocomplete lists.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        ' Each lookup combo reads the code and both names from MainData for one MFrmValue.
        ' SelectedValue is then set to 0, the value FillGridSearch treats as no filter. All six
        ' calls share the DataSet Tbcombo.
        SqlDr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tbcombo, SqlDr, "1")
        CmbGroups.SelectedValue = 0
        SqlDr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tbcombo, SqlDr, "1")
        CmbClass.SelectedValue = 0
        SqlDr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Tbcombo, SqlDr, "1")
        CmbModelName.SelectedValue = 0
        SqlDr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnitName, Tbcombo, SqlDr, "1")
        CmbUnitName.SelectedValue = 0
        SqlDr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tbcombo, SqlDr, "1")
        CmbCompany.SelectedValue = 0
        ' Warehouses come from a view, and only those of the current BranchID are listed.
        SqlDr = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, Tbcombo, SqlDr, "1")
        CmbWarehouse.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Permission 126 decides saving. Without it the ExpireDate cells are also made read-only, so
    ''' edits that could not be saved cannot be typed. PermissionString must be loaded first, as the
    ''' Shown handler does.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnSave.Enabled = ClsPer.HasPermission(PermissionString, 126)
        If BtnSave.Enabled = False Then
            DGVINVOICE.Columns("ExpireDate").ReadOnly = True
        End If
    End Sub
    Private Sub FillGridSearch()
        ' The wait form is shown, and DoEvents lets it paint before the query blocks the UI
        ' thread.
        Dim Fm As New FrmPleaseWait
        Fm.Show()
        Application.DoEvents()

        Try

            ' Delemter collects each filter as an " And ..." fragment, appended after the fixed
            ' BranchID condition, and finally the Order by clause.
            Dim Delemter As String
            Dim Order As String
            Dim Groups As String
            Dim warehouse As String
            Delemter = ""
            Order = ""
            Dim Tree As String
            Dim mCom As String
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' A chosen group is expanded by LoadTreeGroup (kind 2) into the list placed inside
                ' IN. The company below works the same way with kind 6.
                Tree = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Delemter = Delemter & " And MDCodeGroup  in (" & Tree & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                mCom = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Delemter = Delemter & " And MDCodeGroup1  in (" & mCom & ") "
            End If
            ' Both numbers give a range, and only one gives an exact match. Example: from "100"
            ' with an empty to box adds And ItemID = @ItemFromNo. The values travel as parameters,
            ' not as query text.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Delemter = Delemter & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Delemter = Delemter & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Delemter = Delemter & " And ItemID = @ItemToNo"
            End If

            ' The name is matched as a substring of either the Arabic or the English name, so a
            ' search typed in one language can still match the other field.
            If CmbItemName.Text.Trim <> "" Then
                Delemter = Delemter & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            ' Warehouse, unit, class and model ids are appended as values taken from
            ' SelectedValue, and 0 means no filter.
            If CmbWarehouse.SelectedValue = 0 Then

            Else
                Delemter = Delemter & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbUnitName.SelectedValue = 0 Then

            Else
                Delemter = Delemter & "  And UnitID=" & CmbUnitName.SelectedValue & ""
            End If
            If CmbClass.SelectedValue = 0 Then

            Else
                Delemter = Delemter & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then

            Else
                Delemter = Delemter & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            ' Status index 0 means all, index 1 selects StatsItems 0 and index 2 selects
            ' StatsItems 1.
            If CmbStats.SelectedIndex = 1 Then
                Delemter = Delemter & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Delemter = Delemter & "  And StatsItems = 1"
            End If
            ' The type index is shifted by one because index 0 means all. Example: index 2 gives
            ' TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                Delemter = Delemter & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If

            ' The sort column is also kept in Order because the query uses it for ROW_NUMBER, so
            ' the Sr numbers follow the displayed order.
            If CmbOrder.SelectedIndex = 0 Then
                Delemter = Delemter & " Order by ItemID"
                Order = "ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Delemter = Delemter & " Order by ItemName"
                    Order = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    Delemter = Delemter & " Order by ItemNameEng"
                    Order = "ItemNameEng"
                End If
            End If
            ' The four variables are reused to hold column names for the UI language. Groups holds
            ' the warehouse column and warehouse holds the units column, and the query maps each
            ' to its proper alias.
            mCom = ""
            Tree = ""
            Groups = ""
            warehouse = ""
            If currentLanguage = "ar-Sa" Then
                mCom = "ItemName"
                Tree = "Groups"
                Groups = "WarehouseName"
                warehouse = "Units"
            ElseIf currentLanguage = "en-Us" Then
                mCom = "ItemNameEng"
                Tree = "GroupsEng"
                Groups = "WarehouseNameEng"
                warehouse = "UnitsEng"
            End If
            ' When BatchNo is not empty it is appended to the name. Example: Pen with batch B7
            ' shows as Pen # B7. Delemter follows the BranchID condition, which is why each filter
            ' fragment begins with And.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY " & Order & ") as Sr,ItemID,Case When  BatchNo ='' then  " & mCom & "  else " & mCom & " +' # '+ BatchNo end  as ItemName," & _
                warehouse & " as Units," & Tree & " as Groups," & Groups & " as WareHouse,QuantityAv,PriceSales,PriceCost,PriceAverage,BatchNo,Location,ExpireDate,WareHouseID,Images,OtherData,FactoryNo from dbo.ViewItems where  BranchID=" & BranchID & " " & _
            Delemter & "", SqlConstring)
            ' All three parameters are added every time. Ones that Delemter does not reference are
            ' simply not used by the query.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlCommandBuilder(Ad)

            ' Clearing first drops the rows of the previous search. Fill then loads into the named
            ' table that both the grid and BTNPRINTED read.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = (Tb.Tables("ViewIndexOfItems"))
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' This runs even after a failed query, because the Catch above handles every error. The
        ' wait form is always closed.
        Clsmain.DBOperation()
        Fm.Close()
    End Sub
    ''' <summary>
    ''' Makes the ItemID cell of the last row current, which scrolls the grid to its end. Any error
    ''' here is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' No value is returned, so the function yields False and the key is not reported as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            ' Enter is turned into Tab, which moves focus to the next field.
            SendKeys.Send("{TAB}")
        End If
        ' F7, F5 and F4 act like the show, save and print buttons, but only while that button is
        ' enabled. The save shortcut therefore obeys the same permission as BtnSave.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                UPDATARECORDBALANCECARDACCOUNT()
            Else

            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Because this handler is empty, the grid does not show its default error dialog when a cell
    ''' value cannot be displayed or parsed.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        ' An item without a picture has a NULL Images field: the picture column shows no image.
        If e.ColumnIndex = Images.Index AndAlso IsDBNull(e.Value) Then e.Value = Nothing : e.FormattingApplied = True
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            Dim rpt As String
            rpt = ""
            ' The report file depends on the image check box and the UI language. The image
            ' variant matches the Images column that the same box reveals in the grid.
            If ChKImage.Checked = True Then
                If currentLanguage = "ar-Sa" Then
                    rpt = Application.StartupPath & "\InventoryPagesImages.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    rpt = Application.StartupPath & "\InventoryPagesImagesEng.rpt"
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    rpt = Application.StartupPath & "\InventoryPages.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    rpt = Application.StartupPath & "\InventoryPagesEng.rpt"
                End If
            End If
            Dim TBArray As New Reports.ClsReport
            ' The last search result in Tb, table ViewIndexOfItems, is handed to the report
            ' settings before the report form is opened.
            TBArray.SetvaluesForReport("", Tb, rpt, "ViewIndexOfItems")
            Dim Frm As New Reports.FrmMainReport()
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Private Sub FrmInventoryPages_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Permissions are read for the logged-in user and branch when the form first appears, and
        ' are then applied.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Repeats the filters of FillGridSearch, but writes item numbers and names straight into the
    ''' text with each single quote doubled, because the whole condition is handed to FrmBarCode as
    ''' a string. Example: O'Neil becomes N'%O''Neil%'.
    ''' </summary>
    Private Sub BtnPrintMul_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrintMul.Click
        Dim Delemter As String
        Dim Tree As String
        Dim mCom As String
        Delemter = ""
        If CmbGroups.SelectedValue = "0" Then
        Else
            Tree = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
            Delemter = Delemter & " And MDCodeGroup  in (" & Tree & ") "
        End If
        If CmbCompany.SelectedValue = "0" Then
        Else
            mCom = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
            Delemter = Delemter & " And MDCodeGroup1  in (" & mCom & ") "
        End If
        If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
            Delemter = Delemter & " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
        ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
            Delemter = Delemter & " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
        ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
            Delemter = Delemter & " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
        End If

        If CmbItemName.Text.Trim <> "" Then
            Delemter = Delemter & "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
        End If
        If CmbWarehouse.SelectedValue = 0 Then

        Else
            Delemter = Delemter & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
        End If
        If CmbUnitName.SelectedValue = 0 Then

        Else
            Delemter = Delemter & "  And UnitID=" & CmbUnitName.SelectedValue & ""
        End If
        If CmbClass.SelectedValue = 0 Then

        Else
            Delemter = Delemter & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
        End If
        If CmbModelName.SelectedValue = 0 Then

        Else
            Delemter = Delemter & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
        End If
        If CmbStats.SelectedIndex = 1 Then
            Delemter = Delemter & "  And StatsItems = 0"
        ElseIf CmbStats.SelectedIndex = 2 Then
            Delemter = Delemter & "  And StatsItems = 1"
        End If
        If CmbType.SelectedIndex = 0 Then
        Else
            Delemter = Delemter & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
        End If

        ' GetAllNo receives the conditions, the text "In" and the sort index. The new form then
        ' opens inside the same MDI parent as this one.
        Dim AccOrder As New FrmBarCode()
        AccOrder.GetAllNo(Delemter, "In", CmbOrder.SelectedIndex)
        AccOrder.MdiParent = Me.MdiParent
        AccOrder.Show()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        UPDATARECORDBALANCECARDACCOUNT()
    End Sub
    ''' <summary>
    ''' Writes each row's ExpireDate back to Quantity through one open connection and one reused
    ''' command.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        Dim srConnection As New SqlConnection
        srConnection.ConnectionString = SqlConstring
        If srConnection.State = ConnectionState.Closed Then
            srConnection.Open()
        End If
        Dim srCommand As New SqlCommand
        srCommand.Connection = srConnection
        srCommand.CommandType = CommandType.Text
        Try
            Dim BeginYear As String = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
            Dim EndYear As String = Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID)

            Dim Row As DataGridViewRow
            For Each Row In DGVINVOICE.Rows
                If Row.IsNewRow = False Then

                    ' The command is reused for every row, so the previous row's parameters are
                    ' cleared first.
                    srCommand.Parameters.Clear()
                    ' An untouched date mask reads as ____/__/__ and is treated as empty. Rows
                    ' without a date are skipped.
                    If Row.Cells("ExpireDate").Value.ToString = "____/__/__" Then Row.Cells("ExpireDate").Value = ""
                    If Row.Cells("ExpireDate").Value.ToString <> "" Then
                        ' A date before the start of the financial year stops the loop. The
                        ' message is shown, column 1 of that row becomes current and the method
                        ' returns. Rows before it have already been saved.
                        If Row.Cells("ExpireDate").Value < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                            MessageBox.Show(Clsmain.GetMsg("DateExpirNotInYear"), Clsmain.GetMsg("HeaderRepN"))
                            DGVINVOICE.CurrentCell = DGVINVOICE(1, Row.Cells("ExpireDate").RowIndex)
                            srCommand.Dispose()
                            srConnection.Close()
                            Exit Sub
                        Else

                            ' The row is matched by item and warehouse within the current branch.
                            srCommand.CommandText = "Update  Quantity set [ExpireDate]=@ExpireDate  where ItemID= @ItemID and WareHouseID= @WareHouseID and BranchID=" & BranchID & ""
                            srCommand.Parameters.AddWithValue("@ExpireDate", Row.Cells("ExpireDate").Value.ToString)
                            srCommand.Parameters.AddWithValue("@ItemID", Row.Cells("ItemID").Value.ToString)
                            srCommand.Parameters.AddWithValue("@WareHouseID", Row.Cells("WareHouseID").Value.ToString)
                            srCommand.ExecuteNonQuery()
                            ' Each saved row is also logged through SaveAllTransfer as an edit of
                            ' that item.
                            Clsmain.SaveAllTransfer("تحديث تاريخ الصلاحية", 14, EnumDoc.Edit, Row.Cells("ItemID").Value.ToString, BranchID)

                        End If
                    End If


                End If
            Next
            ' This is reached only when every row passed. On an error the message is skipped and
            ' the error is shown instead.
            MessageBox.Show(Clsmain.GetMsg("ExpiresDataUpdate"), Clsmain.GetMsg("HeaderRepN"))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Reached after the loop or after a caught error. The early return above closes these
        ' itself.
        srCommand.Dispose()
        srConnection.Close()
    End Sub
    ''' <summary>
    ''' The Images and ExpireDate columns swap visibility, so only one of them is shown at a time.
    ''' </summary>
    Private Sub ChKImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChKImage.CheckedChanged
        If ChKImage.Checked = True Then
            Me.DGVINVOICE.Columns("Images").Visible = True
            Me.DGVINVOICE.Columns("ExpireDate").Visible = False
        Else
            Me.DGVINVOICE.Columns("Images").Visible = False
            Me.DGVINVOICE.Columns("ExpireDate").Visible = True
        End If

    End Sub

    Private Sub CmbGroups_SelectedIndexChanged(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles _
                                     CmbGroups.SelectedIndexChanged
    End Sub


    Private Sub CmbUnitName_SelectedIndexChanged(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles _
                                    CmbUnitName.SelectedIndexChanged
    End Sub

    Private Sub CmbWarehouse_SelectedIndexChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles _
                                   CmbWarehouse.SelectedIndexChanged
    End Sub

    Private Sub CmbItemFromNo_GotFocus(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles _
                                   CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        ' Item numbers are typed with the English keyboard, and a failure to switch is ignored.
        Try
            SetKeyboardLanguage("en")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles _
                                   CmbItemName.GotFocus
        ' The name box switches to the keyboard of the UI language.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
