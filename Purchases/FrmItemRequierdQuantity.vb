' Lists the items in the current branch whose available quantity has fallen to or below their
' request point while a request quantity is set, narrowed by group, company, item, class, model,
' warehouse, status and type filters. When the form is shown it loads the user's permission
' string, enables the buttons from it, and runs the search if Show is allowed. The search fills
' the shared DataSet Tb, binds the grid to it, and appends a separator row and a totals row.
' Printing passes that same DataSet to the report. Transfer rebuilds the same filters into
' SqlOrderQty and then opens a purchase-order form or a branch-shortage form.
Imports System.Data.SqlClient
Public Class FrmItemRequierdQuantity
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by the search, the totals, MoveRow's grid and printing; the table
    ''' "ViewItemsRequiredQuantity" inside it is refilled on every search. FillComboBoxes declares
    ''' its own local Tb, so it does not touch this one.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' A new adapter is created on every search, so it always reflects the latest filter text.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Index 0 of the type and status lists is the "no filter" choice in both the search and the
    ''' transfer methods, so the form starts unfiltered.
    ''' </summary>
    Private Sub FrmItemRequierdQuantity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
    End Sub

#Region "AutoComplete"
    ''' <summary>
    ''' Item numbers are typed in English, so the keyboard layout is switched; any failure is
    ''' ignored and leaves the layout as it was.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
         Try
             SetKeyboardLanguage("en")
         Catch ex As Exception

         End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the shared search dialog in mode "4" and copies both the number (NOR)
    ''' and the name (NAMER) back, keeping the two item boxes in step. With On Error Resume Next, a
    ''' failing step is skipped rather than raised.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmser As New BasicData.FrmSearchData
                frmser.Frm = "4"
                frmser.ShowDialog()
                CmbItemNo.Text = frmser.NOR
                CmbItemName.Text = frmser.NAMER
        End Select

    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmser As New BasicData.FrmSearchData
                frmser.Frm = "4"
                frmser.ShowDialog()
                CmbItemNo.Text = frmser.NOR
                CmbItemName.Text = frmser.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' The dialog returns a code as text in NOR; "0" means nothing was picked and the selection is
    ''' kept. Otherwise Val turns the text into a number (for example "12" becomes 12) and the combo
    ''' selects that value. The class, model, company and warehouse handlers below follow the same
    ''' pattern with modes 11 to 14.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmser As New BasicData.FrmSearchData
                frmser.Frm = "10"
                frmser.ShowDialog()
                If (frmser.NOR <> "0") Then
                    Me.CmbGroups.SelectedValue = CInt(Val(frmser.NOR))
                End If

        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmser As New BasicData.FrmSearchData
                frmser.Frm = "11"
                frmser.ShowDialog()
                If (frmser.NOR <> "0") Then
                    Me.CmbClass.SelectedValue = CInt(Val(frmser.NOR))
                End If

        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmser As New BasicData.FrmSearchData
                frmser.Frm = "12"
                frmser.ShowDialog()
                If (frmser.NOR <> "0") Then
                    Me.CmbModelName.SelectedValue = CInt(Val(frmser.NOR))
                End If

        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmser As New BasicData.FrmSearchData
                frmser.Frm = "13"
                frmser.ShowDialog()
                If (frmser.NOR <> "0") Then
                    Me.CmbCompany.SelectedValue = CInt(Val(frmser.NOR))
                End If
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmser As New BasicData.FrmSearchData
                frmser.Frm = "14"
                frmser.ShowDialog()
                If (frmser.NOR <> "0") Then
                    Me.CmbWarehouse.SelectedValue = CInt(Val(frmser.NOR))
                End If
        End Select
    End Sub
#End Region

#Region "Combobox"
    ''' <summary>
    ''' Each filter combo is loaded from MainData by its MFrmValue, or from BranchsAndWarehouse for
    ''' warehouses. It is then set to 0, the value that the search and transfer methods read as "no
    ''' filter".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Tb As New DataSet
        Dim RPTSQL As String
        Clsmain.SetAutoComplete(Me.CmbItemNo, Me.CmbItemName, "")
        RPTSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(Me.CmbGroups, Tb, RPTSQL, "1")
        Me.CmbGroups.SelectedValue = 0

        RPTSQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(Me.CmbWarehouse, Tb, RPTSQL, "1")
        Me.CmbWarehouse.SelectedValue = 0

        RPTSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(Me.CmbClass, Tb, RPTSQL, "1")
        Me.CmbClass.SelectedValue = 0

        RPTSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(Me.CmbModelName, Tb, RPTSQL, "1")
        Me.CmbModelName.SelectedValue = 0

        RPTSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(Me.CmbCompany, Tb, RPTSQL, "1")
        Me.CmbCompany.SelectedValue = 0

    End Sub

#End Region

#Region "Permissions"
    ''' <summary>
    ''' Must run after PermissionString has been loaded, which happens in the Shown handler. Each
    ''' button is enabled by its own permission number. The local Clsmain here is a permissions
    ''' object and hides the form's field of the same name.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        Dim Clsmain As New Classes.ClsPermissions
        Dim PermssisonBool As Boolean

        PermssisonBool = Clsmain.HasPermission(PermissionString, 234)
        Me.BtnShow.Enabled = PermssisonBool

        PermssisonBool = Clsmain.HasPermission(PermissionString, 235)
        Me.BtnPrint.Enabled = PermssisonBool

        PermssisonBool = Clsmain.HasPermission(PermissionString, 183)
        Me.BtnTransfer.Enabled = PermssisonBool

        PermssisonBool = Clsmain.HasPermission(PermissionString, 671)
        Me.BtnSubBranch.Enabled = PermssisonBool

    End Sub
#End Region

#Region "SumTotal"

    ''' <summary>
    ''' Uses DataTable.Compute to sum the named column over every row in the table. Val turns the
    ''' result text into a number, which is then rounded to 2 places: 3.456 plus 1.2 gives 4.656,
    ''' which becomes 4.66. An empty table gives DBNull, which turns into "" and then 0, and any
    ''' error also returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)

        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewItemsRequiredQuantity").Compute("Sum(" + T + ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function


    ''' <summary>
    ''' Adds two rows straight to the bound table, so they show in the grid and are also printed.
    ''' The separator row is added first, but its quantities are left null, so the sums that follow
    ''' skip it. The totals row puts its label in the Units column and the two quantity sums beside
    ''' it. Any error is swallowed, so a failed total just leaves the rows that were already added.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim RowN As DataRow

            RowN = Tb.Tables("ViewItemsRequiredQuantity").NewRow
            RowN("Units") = "====="
            Tb.Tables("ViewItemsRequiredQuantity").Rows.Add(RowN)

            RowN = Tb.Tables("ViewItemsRequiredQuantity").NewRow
            RowN("Units") = Clsmain.GetMsg("TotalN")
            RowN("RequestQuantity") = (Me.SumTotal("RequestQuantity"))
            RowN("Quantity") = (Me.SumTotal("Quantity"))

            Tb.Tables("ViewItemsRequiredQuantity").Rows.Add(RowN)




        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Search and Display"
    ''' <summary>
    ''' F7 searches and F4 prints, but only when the matching button is enabled, so the permission
    ''' check also covers the shortcuts. Escape closes the form. No result is assigned, so the
    ''' function returns False and the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then LoadDispaySearchAddItem()
        End If

        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            End If
        End If


        If (keyData = Keys.Escape) Then
            Me.Close()
        End If

    End Function

    ''' <summary>
    ''' The wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
    ''' Each filter adds a clause that starts with "And", so it can follow the fixed WHERE part of
    ''' the query. TrasferToOrder builds the same clauses.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()

        Dim DSFORM As New Classes.FrmPleaseWait
        DSFORM.Show()
        Application.DoEvents()

        Try
            Dim Criteria As String = ""
            Dim CriteriaUnit As String = ""


            Dim GroupPath As String

            Dim IQ As String
            If Me.CmbGroups.SelectedValue = "0" Then
            Else

                GroupPath = ""
                ' For group and company, LoadTreeGroup returns a code list that goes inside an IN
                ' (...) clause, so items filed under that tree entry are matched.
                IQ = Clsmain.LoadTreeGroup(Me.CmbGroups.SelectedValue, GroupPath, 2)
                Criteria += " And MDCodeGroup  in (" + IQ + ") "
            End If

            If Me.CmbCompany.SelectedValue = "0" Then
            Else
                GroupPath = ""
                IQ = Clsmain.LoadTreeGroup(Me.CmbCompany.SelectedValue, GroupPath, 6)
                Criteria += " And MDCodeGroup1  in (" + IQ + ") "
            End If


            If (Me.CmbItemNo.Text.Trim <> "") Then
                ' The item number must match exactly, while the name matches as a substring of
                ' either the Arabic or the English name. Single quotes are doubled so they stay
                ' inside the SQL string literal.
                Criteria += " And ItemID = N'" + Me.CmbItemNo.Text.Replace("'", "''") + "' "
            End If

            If (Me.CmbItemName.Text.Trim <> "") Then
                Criteria += "  And (ItemName like N'%" + Me.CmbItemName.Text.Replace("'", "''") + "%' or ItemNameEng like N'%" + Me.CmbItemName.Text.Replace("'", "''") + "%')"
            End If

            If Me.CmbClass.SelectedValue = "0" Then
            Else
                Criteria += "  And MDCodeGroup2=" & Me.CmbClass.SelectedValue & ""
            End If

            If Me.CmbModelName.SelectedValue = 0 Then
            Else
                Criteria += "  And MDCodeGroup5=" & Me.CmbModelName.SelectedValue & ""
            End If

            If Me.CmbWarehouse.SelectedValue = "0" Then
            Else
                Criteria += "  And WareHouseID=" & Me.CmbWarehouse.SelectedValue & ""
            End If

            ' Status index 1 keeps StatsItems = 0, index 2 keeps StatsItems = 1, and index 0 adds
            ' nothing.
            If Me.CmbStats.SelectedIndex = 1 Then
                Criteria += "  And StatsItems = 0"
            ElseIf Me.CmbStats.SelectedIndex = 2 Then
                Criteria += "  And StatsItems = 1"
            End If

            If Me.CmbType.SelectedIndex = 0 Then
            Else
                ' Type indexes are shifted down by one, so index 3 filters TypeItems = 2.
                Criteria += "  And TypeItems=" & Me.CmbType.SelectedIndex - 1 & ""
            End If


            Dim LVNameI As String = ""
            Dim LVNameW As String = ""
            Dim LVNameUnits As String = ""

            ' Only these two culture strings set the column names used by the query below.
            If currentLanguage = "ar-Sa" Then
                LVNameI = "ItemName"
                LVNameW = "WarehouseName"
                LVNameUnits = "Units"
            ElseIf currentLanguage = "en-Us" Then
                LVNameI = "ItemNameEng"
                LVNameW = "WarehouseNameEng"
                LVNameUnits = "UnitsEng"
            End If

            ' A row is listed only if it belongs to the current BranchID, has RequestQuantity
            ' above 0, and has QuantityAv at or below RequestPoint. With a request point of 10, an
            ' available 10 is listed but 11 is not. When BatchNo is non-empty it is appended to
            ' the name after " # ", and Sr numbers the rows in ItemID order.
            Me.Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(Order by ItemID) as Sr,ItemID,Case When  BatchNo ='' then " + LVNameI + " else " + LVNameI + " +' # '+ BatchNo end  as ItemName," + LVNameUnits + " as Units," + LVNameW + " as WarehouseName,RequestQuantity,RequestPoint, QuantityAv as Quantity from ViewItems   where BranchID=" & BranchID & " and RequestQuantity>0 and QuantityAv<=RequestPoint " + Criteria + " Order by ItemID", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing removes the previous results together with their separator and totals rows,
            ' so the totals are not counted twice.
            Tb.Clear()
            Ad.Fill(Tb, "ViewItemsRequiredQuantity")
            DGVINVOICE.DataSource = Tb.Tables("ViewItemsRequiredQuantity")
            ' The totals are added after the table is bound so the grid shows them. MoveRow then
            ' jumps to the last row.
            Call ADDTotal()
            Call MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Runs after the Try block whether or not the query failed, so the wait form is always
        ' closed.
        Clsmain.DBOperation()
        DSFORM.Close()
    End Sub

    ''' <summary>
    ''' After ADDTotal the last row is the totals row, so this scrolls the grid down to the totals.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", (Me.DGVINVOICE.Rows.Count - 1))
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Opens the item card for the row's ItemID inside the same MDI parent. On the separator or
    ''' totals row ItemID is empty, and any error from that is ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            Dim Frmserach As New BasicData.FrmItems()
            Frmserach.MdiParent = Me.MdiParent
            Frmserach.GetItemNo(Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value)
            Frmserach.Show()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Handling the event stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError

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


    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The report file is chosen by language from the application's startup folder. The whole
    ''' DataSet is passed under the grid table's name, so the printout includes the separator and
    ''' totals rows. The subtitle is empty, and any error is ignored.
    ''' </summary>
    Function BTNPRINTED()

        Try

            Dim SupTitles As String = ""
            Dim RptName As String = ""
            If currentLanguage = "ar-Sa" Then
                RptName = Application.StartupPath & "\ItemsRequiredQuantity.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RptName = Application.StartupPath & "\ItemsRequiredQuantityEng.rpt"
            End If

            Dim Clsreport As New Reports.ClsReport
            Clsreport.SetvaluesForReport(SupTitles, Me.Tb, RptName, "ViewItemsRequiredQuantity")

            Dim FrmRreport As New Reports.FrmMainReport
            FrmRreport.Show()

        Catch ex As Exception

        End Try


    End Function


#End Region

    ''' <summary>
    ''' Order matters here: permissions are read for the logged-in user and branch, the buttons are
    ''' enabled from them, and only then does the automatic search run if Show is allowed.
    ''' </summary>
    Private Sub FrmItemRequierdQuantity_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If Me.BtnShow.Enabled = True Then LoadDispaySearchAddItem()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTransfer.Click
        Call TrasferToOrder("O")

    End Sub


    ''' <summary>
    ''' T selects the target form: "O" opens a purchase order, "S" opens a branch-shortage order,
    ''' and any other value builds the query but opens nothing.
    ''' </summary>
    Function TrasferToOrder(ByVal T As String)
        Try

            Dim Bufrr As String
            Dim Criteria As String = ""

            ' ADDTotal always adds two rows, so more than two rows means at least one real item is
            ' listed. The confirmation defaults to No, and any answer other than Yes leaves
            ' without building anything.
            If Me.DGVINVOICE.Rows.Count > 2 Then
                Bufrr = MessageBox.Show(Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If Bufrr = Windows.Forms.DialogResult.Yes Then
                Else
                    Exit Function
                End If

                Dim GroupPath As String

                Dim IQ As String
                If Me.CmbGroups.SelectedValue = "0" Then
                Else

                    GroupPath = ""
                    IQ = Clsmain.LoadTreeGroup(Me.CmbGroups.SelectedValue, GroupPath, 2)
                    Criteria += " And MDCodeGroup  in (" + IQ + ") "
                End If

                If Me.CmbCompany.SelectedValue = "0" Then
                Else
                    GroupPath = ""
                    IQ = Clsmain.LoadTreeGroup(Me.CmbCompany.SelectedValue, GroupPath, 6)
                    Criteria += " And MDCodeGroup1  in (" + IQ + ") "
                End If


                If (Me.CmbItemNo.Text.Trim <> "") Then
                    Criteria += " And ItemID = N'" + Me.CmbItemNo.Text.Replace("'", "''") + "' "
                End If

                If (Me.CmbItemName.Text.Trim <> "") Then
                    Criteria += "  And (ItemName like N'%" + Me.CmbItemName.Text.Replace("'", "''") + "%' or ItemNameEng like N'%" + Me.CmbItemName.Text.Replace("'", "''") + "%')"
                End If

                If Me.CmbClass.SelectedValue = "0" Then
                Else
                    Criteria += "  And MDCodeGroup2=" & Me.CmbClass.SelectedValue & ""
                End If

                If Me.CmbModelName.SelectedValue = 0 Then
                Else
                    Criteria += "  And MDCodeGroup5=" & Me.CmbModelName.SelectedValue & ""
                End If

                If Me.CmbWarehouse.SelectedValue = "0" Then
                Else
                    Criteria += "  And WareHouseID=" & Me.CmbWarehouse.SelectedValue & ""
                End If

                If Me.CmbStats.SelectedIndex = 1 Then
                    Criteria += "  And StatsItems = 0"
                ElseIf Me.CmbStats.SelectedIndex = 2 Then
                    Criteria += "  And StatsItems = 1"
                End If

                If Me.CmbType.SelectedIndex = 0 Then
                Else
                    Criteria += "  And TypeItems=" & Me.CmbType.SelectedIndex - 1 & ""
                End If


                ' Despite its name, this holds the item name column for the current language.
                Dim LVNameW As String = ""
                If currentLanguage = "ar-Sa" Then
                    LVNameW = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    LVNameW = "ItemNameEng"
                End If


                ' This uses the same WHERE clause and filters as the grid query, so it selects the
                ' same items the user sees. The order quantity is taken from RequestQuantity, and
                ' the money and tax columns start at zero: the order form prices the lines when it
                ' saves them. Any change to the filters must be made in both places.
                SqlOrderQty = "SELECT  ItemID,Case When  BatchNo ='' then " + LVNameW + " else " + LVNameW + " +' # '+ BatchNo end  as CmbItemNameD,MDCodeUnit as UnitID,WareHouseID,RequestQuantity as Quantity," & _
                            "PriceCost as Price,Qty as QuantityFull,0 as QuantityBouns,0 as TotalDetails,0 as DiscountDetails ,0 as TaxDetails ,0 as NetDetails,PriceAverage as CostPrice,0 as OtherPrice," & _
                            "0 as OfferItem,'' as SerialNo,'' as NotesItem,0 as ProductItem, AmountVan as TaxPerItem,StatsTax  from ViewItems   where BranchID=" & BranchID & " and RequestQuantity>0 and QuantityAv<=RequestPoint " + Criteria + " Order by ItemID"

                ' SqlOrderQty is filled before either form is created.
                If T = "O" Then

                    Dim FrmOrderPurchase As New FrmOrderPurchase()
                    FrmOrderPurchase.MdiParent = Me.MdiParent
                    FrmOrderPurchase.Show()
                ElseIf T = "S" Then
                    Dim FrmOrder As New FrmOrderShortagesBranches()
                    FrmOrder.MdiParent = Me.MdiParent
                    FrmOrder.Show()
                End If



            End If

        Catch ex As Exception

        End Try


    End Function

    Private Sub BtnSubBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubBranch.Click
        Call TrasferToOrder("S")
    End Sub

    ''' <summary>
    ''' The item name box switches the keyboard to Arabic or English to match the interface
    ''' language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus

        If currentLanguage = "ar-Sa" Then
            Call SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            Call SetKeyboardLanguage("en")
        End If
    End Sub
End Class
