' Item lookup dialog: Load fills the unit and group filters, copies the shared ItemNo into the
' item box and runs a search. FillGridSearch builds a filtered query on Items for DGVINVOICE, then
' loads the current row's warehouse and branch quantities into DataGridView1 and DataGridView2.
' GetDataSelected hands the chosen ItemID to a new instance of the form named by the shared
' NameFrmr, stores it in ItemNo and closes. Load reads ItemNo and GetDataSelected reads NameFrmr,
' so both must be set, for example through GETITEMSNO, before the form loads for the prefill and
' hand-off to take effect.
Imports Classes
Imports System.Data.SqlClient
Public Class FrmSearchItems
    Dim Clsmain As New ClsClasses
    Dim X As Boolean = True
    ''' <summary>
    ''' Tb, Ad and cmd serve the item grid, Tb1 and its adapter the warehouse grid, Tb2 and its
    ''' adapter the branch grid; the datasets live for the whole form so each refresh clears and
    ''' refills the same table bound to its grid.
    ''' </summary>
    Dim Tb As DataSet = New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim Tb1 As DataSet = New DataSet
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Dim Tb2 As DataSet = New DataSet
    Dim Ad2 As SqlDataAdapter
    Dim cmd2 As SqlCommandBuilder
    Dim adjuR As String = ""
    ''' <summary>
    ''' Combos are filled before the prefill and search so their SelectedValue is the "0" no-filter
    ''' value that FillGridSearch tests. The sync button stays disabled when GetCount5 finds no
    ''' Synchronization row for this branch and machine name.
    ''' </summary>
    Private Sub FrmSearchItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbItemNo.Text = ItemNo
        BtnShow_Click(sender, e)
        If Clsmain.GetCount5("Synchronization", "BranchID", BranchID, "PC_Name", My.Computer.Name) = 0 Then
            BtnSynQty.Enabled = False
        Else
            BtnSynQty.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the caller tag and starting item number in the shared NameFrmr and ItemNo; it returns
    ''' no value.
    ''' </summary>
    Public Function GETITEMSNO(ByVal NameF As String, ByVal ItemNoR As String)
        NameFrmr = NameF
        ItemNo = ItemNoR
    End Function

    ''' <summary>
    ''' Ctrl opens FrmSearchData in mode "10"; a returned NOR of "0" leaves the current group
    ''' selection untouched.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ss As New FrmSearchData
                ss.Frm = "10"
                ss.ShowDialog()
                If ss.NOR <> "0" Then
                    CmbGroups.SelectedValue = ss.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Item numbers are typed with the English layout; a failure to switch is ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter on an empty number moves on to the name box, otherwise to the Show button. Ctrl opens
    ''' the picker in mode "4" and copies NOR and NAMER with no check, so both boxes take whatever
    ''' the dialog returns.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemNo.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    BtnShow.Focus()
                End If
            Case Keys.ControlKey
                Dim s As New FrmSearchData
                s.Frm = "4"
                s.ShowDialog()
                CmbItemNo.Text = s.NOR
                CmbItemName.Text = s.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' The keyboard follows currentLanguage; any value other than the two tested leaves the layout
    ''' as it is.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnShow.Focus()
            Case Keys.ControlKey
                Dim s As New FrmSearchData
                s.Frm = "4"
                s.ShowDialog()
                CmbItemNo.Text = s.NOR
                CmbItemName.Text = s.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Both item boxes get autocomplete, then rows of MainData with MFrmValue 1 feed the unit combo
    ''' and rows with MFrmValue 2 feed the group combo, each reset to "0", which FillGridSearch
    ''' treats as "any". The local Tb1 and Tb hide the fields of the same name.
    ''' </summary>
    Public Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        Dim Tb1 As New DataSet
        Dim SQLstring As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, Tb1, SQLstring, "1")
        CmbUnit.SelectedValue = 0
        Dim Tb As New DataSet
        SQLstring = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, SQLstring, "1")
        CmbGroups.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Clicking a row reloads both quantity grids for the newly current item.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            FillGridSearchWare()
            FillGridSearchBra()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        GetDataSelected()
    End Sub
    ''' <summary>
    ''' Adds column TN over all grid rows with Val, so empty or non-numeric cells count as 0, then
    ''' rounds to two places; cells "3.456" and "" give 3.46.
    ''' </summary>
    Function SUMTotal(ByVal TN As String)
        Dim G As Object = 0
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            G = Val(r.Cells("" + TN + "").Value) + Val(G)
        Next
        SUMTotal = Math.Round(G, 2)
    End Function
    Dim ff As New DataSet
    ''' <summary>
    ''' Appends a totals row labelled by GetMsg("TotalN") to the ViewIndexOfItems table in ff;
    ''' QuantityAv is summed only when no unit filter is chosen. Any error is swallowed.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            If CmbUnit.SelectedValue = "0" Then
                Dim adjuRow As DataRow = ff.Tables("ViewIndexOfItems").NewRow
                adjuRow("WareHouse") = Clsmain.GetMsg("TotalN")
                adjuRow("PriceCost") = SUMTotal("PriceCost")
                adjuRow("QuantityAv") = SUMTotal("QuantityAv")
                adjuRow("Total") = SUMTotal("Total")
                ff.Tables("ViewIndexOfItems").Rows.Add(adjuRow)
            Else
                Dim adjuRow As DataRow = ff.Tables("ViewIndexOfItems").NewRow
                adjuRow("WareHouse") = Clsmain.GetMsg("TotalN")
                adjuRow("PriceCost") = SUMTotal("PriceCost")
                adjuRow("Total") = SUMTotal("Total")
                ff.Tables("ViewIndexOfItems").Rows.Add(adjuRow)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each chosen filter appends an " And ..." clause after the base condition ItemID &lt;&gt; ''.
    ''' A group uses the list LoadTreeGroup returns in an IN clause; an item number matches ItemID,
    ''' a unit barcode or a batch number in the current branch; a name matches either language
    ''' column as a substring.
    ''' </summary>
    Private Sub FillGridSearch()
        Try
            Dim StrSQLAdd As String = ""
            Dim strLoadTreeGroup As String = ""
            If CmbGroups.SelectedValue = "0" Then
            Else
                strLoadTreeGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                StrSQLAdd = StrSQLAdd & " And MDCodeGroup  in (" & strLoadTreeGroup & ") "
            End If
            If CmbUnit.SelectedValue = "0" Then
            Else
                StrSQLAdd = StrSQLAdd & "  And MDCodeUnit='" & CmbUnit.SelectedValue & "'"
            End If
            If Not CmbItemNo.Text.Trim = "" Then
                StrSQLAdd = StrSQLAdd & " And (ItemID = @ItemNo Or ItemID In (Select ItemID from UnitsItems where BranchID= " & BranchID & " and UnitBarcode=@ItemNo) Or ItemID In (Select ItemID from Quantity where BranchID= " & BranchID & " and BatchNo=@ItemNo))"
            End If
            If Not CmbItemName.Text.Trim = "" Then
                StrSQLAdd = StrSQLAdd & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            Dim strView As String = ""
            Dim strMname As String = ""
            ' The language picks which name columns are shown; both are aliased so the grid
            ' columns keep the same names.
            If currentLanguage = "ar-Sa" Then
                strView = "ItemName"
                strMname = "MName"
            ElseIf currentLanguage = "en-Us" Then
                strView = "ItemNameEng"
                strMname = "MNameEng"
            End If
            ' Sr numbers rows by ID. With no group or unit, item "A1" and an empty name, the WHERE
            ' reads ItemID <>'' And (ItemID = @ItemNo Or ...); both parameters are always added
            ' even when their clause is absent.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,ItemID," & strView & " as ItemName, (Select " & strMname & " from MainData  Where MDCode=Items.MDCodeGroup) AS Groups FROM Items Where  ItemID <>'' " & StrSQLAdd & " Order By ID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemNo", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first makes a new search replace the old rows instead of adding to them.
            Tb.Clear()
            Ad.Fill(Tb, "Items")
            DGVINVOICE.DataSource = Tb.Tables("Items")
            FillGridSearchWare()
            FillGridSearchBra()
            ' Runs after the detail grids so the cursor ends on the last item row.
            MoveRow()
        Catch ex As Exception
            ' On failure all three datasets are emptied so no grid shows rows from an earlier
            ' search, and the message is shown.
            Tb.Clear()
            Tb1.Clear()
            Tb2.Clear()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the current cell on the ItemID of the last row; an empty grid is left alone.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Rows(DGVINVOICE.Rows.Count - 1).Cells("ItemID")
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Loads warehouse quantities for the current row's ItemID within this branch; appending ""
    ''' turns a null cell into an empty string. With no current row the exception is swallowed
    ''' before Clear, so the grid keeps its earlier rows.
    ''' </summary>
    Private Sub FillGridSearchWare()
        Try
            Dim StrSQLAdd As String = ""
            Dim strView As String = ""
            If currentLanguage = "ar-Sa" Then
                strView = "BWBrWaName"

            ElseIf currentLanguage = "en-Us" Then
                strView = "BWBrWaNameEng"
            End If
            Ad1 = New SqlDataAdapter("Select " & strView & " as BWBrWaName,QuantityIn,QuantityAv" & " from ViewWarehouseItems where  ItemID =@ItemID  AND BranchID=" & BranchID & "", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@ItemID", DGVINVOICE.CurrentRow.Cells("ItemID").Value & "")
            cmd1 = New SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1, "W")
            DataGridView1.DataSource = Tb1.Tables("W")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the warehouse grid but from QuantityStocks across every branch, with no
    ''' branch condition.
    ''' </summary>
    Private Sub FillGridSearchBra()
        Try
            Dim StrSQLAdd As String = ""
            Dim strView As String = ""
            If currentLanguage = "ar-Sa" Then
                strView = "BranchName"
            ElseIf currentLanguage = "en-Us" Then
                strView = "BranchNameEng"
            End If
            Ad2 = New SqlDataAdapter("Select " & strView & " as  BranchName,QtyIn,QtyAv from  QuantityStocks where  ItemID =@ItemID ", SqlConstring)
            Ad2.SelectCommand.Parameters.AddWithValue("@ItemID", DGVINVOICE.CurrentRow.Cells("ItemID").Value & "")
            cmd2 = New SqlCommandBuilder(Ad2)
            Tb2.Clear()
            Ad2.Fill(Tb2, "B")
            DataGridView2.DataSource = Tb2.Tables("B")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F6 selects only while their buttons are enabled, Escape closes; returning
    ''' False lets each key still reach the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnOk.Enabled = True Then
                GetDataSelected()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return False
    End Function
    ''' <summary>
    ''' Handling the event keeps the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub FrmSearchItems_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

    ''' <summary>
    ''' Loads the user's permission string for this branch into the shared PermissionString once the
    ''' form is visible, then focuses the item box.
    ''' </summary>
    Private Sub FrmSearchItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        CmbItemNo.Focus()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' The NameFrmr tag picks the target form: "SIn", "RSIn", "PIn", "RPIn" and "TIn" each pass the
    ''' current ItemID to a new instance's GetItemR; "ItNo" only stores it. Any other tag does
    ''' nothing and the dialog stays open. An empty grid clears ItemNo and closes.
    ''' </summary>
    Private Sub GetDataSelected()
        If DGVINVOICE.Rows.Count > 0 Then
            If NameFrmr = "SIn" Then
                Dim s As New PointOfSales.FrmSalesInvoices
                s.GetItemR(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Me.Close()
            ElseIf NameFrmr = "RSIn" Then
                Dim s As New PointOfSales.FrmReturnSalesInvoices
                ' The return-sales form takes the stored "Sales" width unless GetSizeWForm reports
                ' "0".
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    s.Width = Clsmain.GetSizeWForm("Sales")
                End If
                s.GetItemR(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Me.Close()
            ElseIf NameFrmr = "PIn" Then
                Dim s As New Purchases.FrmPurchaseInvoices
                s.GetItemR(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Me.Close()
            ElseIf NameFrmr = "RPIn" Then
                Dim s As New Purchases.FrmReturnPurchasesInvoices
                s.GetItemR(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Me.Close()

            ElseIf NameFrmr = "TIn" Then
                Dim s As New Inventory_Stocks.FrmTransferBranches
                s.GetItemR(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Me.Close()
            ElseIf NameFrmr = "ItNo" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Me.Close()
            End If
        Else
            ItemNo = ""
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every painted row triggers a reload of both quantity grids for the current item.
    ''' </summary>
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        Try
            FillGridSearchWare()
            FillGridSearchBra()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter on Show moves focus to OK so the keyboard flow ends on selection.
    ''' </summary>
    Private Sub BtnShow_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnShow.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnOk.Focus()
        End Select
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        GetDataSelected()
    End Sub

    ''' <summary>
    ''' Sync needs a typed item number, which is passed twice along with fixed arguments to
    ''' SaveAllTransferItems; without one a message is shown and focus returns to the item box.
    ''' </summary>
    Private Sub BtnSynQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSynQty.Click
        If Not CmbItemNo.Text.Trim = "" Then
            Clsmain.SaveAllTransferItems("تزامن صنف", 5, 3, CmbItemNo.Text, 0, CmbItemNo.Text)
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
        End If
    End Sub

    Private Sub CmbItemNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.TextChanged

    End Sub

    Private Sub CmbItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.TextChanged

    End Sub
End Class
