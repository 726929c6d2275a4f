' Lets the user filter items, load one grid row per item unit with its prices from ViewUnits, edit
' those prices and write them back to UnitsItems. Load fills the lookup combos and decimal
' formats, and Shown loads permissions, runs the first search and puts the grid in view mode. Edit
' (button or F3) unlocks the price columns, and Save (button or F5) writes every row, then locks
' them again. BtnSave.Enabled doubles as the edit-mode flag that the cell handlers and function
' keys test. The dataset Tb is shared between the search, the grid binding and the printed report.
' CostHide decides whether cost columns are masked on screen and what the report form is told.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmEditPriceItems
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Holds the single table "ViewIndexOfItems" filled by FillGridSearch, bound to DGVINVOICE and
    ''' handed to the report in BTNPRINTED, so grid edits and the printout use the same rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Starts True so costs show until SetThisFormPermissions replaces it from the
    ''' CostOfPriceIvoices permission; when False, CellFormatting masks the three cost columns and
    ''' BTNPRINTED passes the flag to the report form.
    ''' </summary>
    Dim CostHide As Boolean = True
    ''' <summary>
    ''' When not empty, FillGridSearch keeps only items that appear under this code in
    ''' AllInvoicesDetails; being Public it can be set by the caller before the form loads.
    ''' </summary>
    Public InvoiceNo As String = ""

    ''' <summary>
    ''' Order matters here: the combos are filled before their defaults are chosen, and GetSetting
    ''' runs last to set the number formats of the price columns.
    ''' </summary>
    Private Sub FrmEditPriceItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        FillComboBoxes()
        ' Index 1 makes FillGridSearch sort by item name in the current language; index 0 for type
        ' and status means no filter on either.
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        ' A pending ItemNo pre-fills the from-number box and its name; it is cleared afterwards so
        ' the preset is used only once, and CellDoubleClick sets it again before opening an item
        ' card.
        If ItemNo <> "" Then
            CmbItemFromNo.Text = ItemNo
            ' The name comes from the Arabic or English column by currentLanguage; any other
            ' language value leaves the name box as it was.
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemFromNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemFromNo.Text)
            End If
        End If
        ItemNo = ""
        GetSetting()
    End Sub
    ''' <summary>
    ''' Reads PriceDeci from the first SettingSystem row and derives the decimal count as its text
    ''' length minus 2. For example, a value "0.000" has length 5, giving Price3D = 3 and format
    ''' "N3" on every price column.
    ''' </summary>
    Public Sub GetSetting()
        Try
            Dim Cnn As New SqlConnection
            Cnn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Cnn
            Cnn.Open()
            Cmd.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
            Dim DR As SqlDataReader = Cmd.ExecuteReader
            If DR.Read Then
                Price3 = DR("PriceDeci")
                Price3D = CInt(Val(Len(Price3)) - 2)
            End If
            Cmd.Dispose()
            DR.Close()
            Cnn.Close()
            ' These formats sit inside the Try, so any failure in the read above leaves all seven
            ' columns with their default format, and the error is swallowed.
            DGVINVOICE.Columns("UnitPriceCostOpen").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceCost").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("WholePrice").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("MinPrice").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceAverage").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceSales").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("SalesPriceTax").DefaultCellStyle.Format = "N" & Price3D


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The Control key opens the search dialog in mode "4" and copies its NOR result into the box
    ''' unconditionally, so whatever the dialog returns replaces the typed text; On Error Resume
    ''' Next ignores any failure in the dialog.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "4"
                FrmSD.ShowDialog()
                CmbItemFromNo.Text = FrmSD.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "4"
                FrmSD.ShowDialog()
                CmbItemToNo.Text = FrmSD.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Same dialog mode as the number boxes, but the name field takes NAMER instead of NOR.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "4"
                FrmSD.ShowDialog()
                CmbItemName.Text = FrmSD.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' In the lookup dialogs (modes 10 to 15) a returned "0" is treated as no choice, so the combo
    ''' keeps its current selection.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "10"
                FrmSD.ShowDialog()
                If FrmSD.NOR <> "0" Then
                    CmbGroups.SelectedValue = FrmSD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "11"
                FrmSD.ShowDialog()
                If FrmSD.NOR <> "0" Then
                    CmbClass.SelectedValue = FrmSD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "12"
                FrmSD.ShowDialog()
                If FrmSD.NOR <> "0" Then
                    CmbModelName.SelectedValue = FrmSD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "13"
                FrmSD.ShowDialog()
                If FrmSD.NOR <> "0" Then
                    CmbCompany.SelectedValue = FrmSD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "14"
                FrmSD.ShowDialog()
                If FrmSD.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = FrmSD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FrmSD As New BasicData.FrmSearchData
                FrmSD.Frm = "15"
                FrmSD.ShowDialog()
                If FrmSD.NOR <> "0" Then
                    CmbUnit.SelectedValue = FrmSD.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Each lookup loads one MainData category (by MFrmValue) into its combo through filldataset
    ''' with value MDCode. SelectedValue 0 is the value FillGridSearch treats as "no filter" for
    ''' every combo.
    ''' </summary>
    Sub FillComboBoxes()

        ' Wires auto-complete on the item number and name boxes through the shared helper.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        Dim TbBranch As New DataSet
        Dim MainDataSQL As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, TbBranch, MainDataSQL, "1")
        CmbUnit.SelectedValue = 0
        Dim TbGroups As New DataSet
        MainDataSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, TbGroups, MainDataSQL, "1")
        CmbGroups.SelectedValue = 0

        Dim TbCompany As New DataSet
        MainDataSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, TbCompany, MainDataSQL, "1")
        CmbCompany.SelectedValue = 0

        Dim Tbu As New DataSet
        MainDataSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, TbGroups, MainDataSQL, "1")
        CmbClass.SelectedValue = 0
        Dim TbModel As New DataSet
        MainDataSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, TbGroups, MainDataSQL, "1")
        CmbModelName.SelectedValue = 0

        Dim TbWarehouse As New DataSet
        ' Only warehouses related to the current BranchID are listed.
        MainDataSQL = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, TbWarehouse, MainDataSQL, "1")
        CmbWarehouse.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' PermissionString must already be loaded (done in Shown) before these checks. Permission 292
    ''' gates editing and CostOfPriceIvoices sets CostHide.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 292)
        CostHide = ClsPer.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices)
    End Sub
    ''' <summary>
    ''' Without permission 581 the user must confirm with a PIN; a P of 0 from the dialog means
    ''' refused and the form stays in view mode.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim FrmConfim As New Classes.FrmConfimPasswordPIN
            FrmConfim.ShowDialog()
            If FrmConfim.P = 0 Then
                Exit Sub
            End If
        End If
        BtnEnableFalse()
    End Sub
    ''' <summary>
    ''' Puts the form in view mode: Save disabled, Edit allowed only with permission 292 outside an
    ''' archived year (FYear), Print enabled, and every listed grid column read-only.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = False
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 292) And Not FYear
        BtnPrint.Enabled = True
        DGVINVOICE.Columns("Sr").ReadOnly = True
        DGVINVOICE.Columns("ItemID").ReadOnly = True
        DGVINVOICE.Columns("ItemName").ReadOnly = True
        DGVINVOICE.Columns("Units").ReadOnly = True

        DGVINVOICE.Columns("PriceAverage").ReadOnly = True
        DGVINVOICE.Columns("PriceCost").ReadOnly = True
        DGVINVOICE.Columns("PriceSales").ReadOnly = True
        DGVINVOICE.Columns("UnitPriceCostOpen").ReadOnly = True

        DGVINVOICE.Columns("MinPrice").ReadOnly = True
        DGVINVOICE.Columns("WholePrice").ReadOnly = True
        DGVINVOICE.Columns("UnitBarcode").ReadOnly = True
        DGVINVOICE.Columns("SalesPriceTax").ReadOnly = True

    End Sub
    ''' <summary>
    ''' Puts the form in edit mode. Identity columns stay read-only; opening cost, sale, minimum,
    ''' wholesale, tax-inclusive prices and barcode become editable. Average and last cost open only
    ''' with permission 286, otherwise they keep the read-only state set by BTNENABLEDTRUE.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnPrint.Enabled = False
        DGVINVOICE.Columns("Sr").ReadOnly = True
        DGVINVOICE.Columns("ItemID").ReadOnly = True
        DGVINVOICE.Columns("ItemName").ReadOnly = True
        DGVINVOICE.Columns("Units").ReadOnly = True

        DGVINVOICE.Columns("UnitPriceCostOpen").ReadOnly = False
        DGVINVOICE.Columns("PriceSales").ReadOnly = False
        DGVINVOICE.Columns("MinPrice").ReadOnly = False
        DGVINVOICE.Columns("WholePrice").ReadOnly = False
        DGVINVOICE.Columns("UnitBarcode").ReadOnly = False
        DGVINVOICE.Columns("SalesPriceTax").ReadOnly = False

        If ClsPer.HasPermission(PermissionString, 286) Then
            DGVINVOICE.Columns("PriceAverage").ReadOnly = False
            DGVINVOICE.Columns("PriceCost").ReadOnly = False
        End If
    End Sub
    ''' <summary>
    ''' Builds the WHERE fragments from the filters, runs one query on ViewUnits for the current
    ''' branch and binds the result. Values chosen by the user in text boxes go in as parameters,
    ''' while combo values and BranchID are joined into the text. A wait form stays shown throughout
    ''' and is closed whether or not the query fails.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmK As New FrmPleaseWait
        FrmK.Show()
        Application.DoEvents()
        Try
            Dim SqlTextSub As String = ""
            Dim SubSql As String = ""
            ' A group or company filter is replaced by the id list returned by LoadTreeGroup and
            ' placed in an IN clause; levels 2 and 6 are passed for groups and companies.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim ids As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                SqlTextSub = SqlTextSub & " And MDCodeGroup  in (" & ids & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim ids As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                SqlTextSub = SqlTextSub & " And MDCodeGroup1  in (" & ids & ") "
            End If
            ' With both bounds the item id must lie between them. With only one bound, that value
            ' may match the item id, any unit barcode of the item in this branch, or a batch
            ' number in Quantity for this branch.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                SqlTextSub = SqlTextSub & " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                SqlTextSub = SqlTextSub & " And (ItemID = @ItemFrom Or ItemID In (Select ItemID from UnitsItems where BranchID= " & BranchID & " and UnitBarcode=@ItemFrom) Or ItemID In (Select ItemID from Quantity where BranchID= " & BranchID & " and BatchNo=@ItemFrom))"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                SqlTextSub = SqlTextSub & " And (ItemID = @ItemTo   Or ItemID In (Select ItemID from UnitsItems where BranchID= " & BranchID & " and UnitBarcode=@ItemTo) " & _
                    "  Or ItemID In (Select ItemID from Quantity where BranchID= " & BranchID & " and BatchNo=@ItemTo))"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The name is wrapped in % on both sides (see the @ItemName parameter) and matched
                ' against both the Arabic and English names.
                SqlTextSub = SqlTextSub & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            If CmbUnit.SelectedValue = "0" Then
            Else
                SqlTextSub = SqlTextSub & "  And UnitID=" & CmbUnit.SelectedValue & ""
            End If
            If CmbType.SelectedIndex = 0 Then
            Else
                ' The type combo's first entry means all types, so index 1 maps to TypeItems 0,
                ' index 2 to 1, and so on.
                SqlTextSub = SqlTextSub & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Status index 0 adds no filter; 1 keeps StatsItems 0 and 2 keeps StatsItems 1.
            If CmbStats.SelectedIndex = 1 Then
                SqlTextSub = SqlTextSub & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                SqlTextSub = SqlTextSub & "  And StatsItems = 1"
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                SqlTextSub = SqlTextSub & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                SqlTextSub = SqlTextSub & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            If InvoiceNo <> "" Then
                SqlTextSub = SqlTextSub & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode=@InvoiceNo)"
            End If


            ' The same sort text is kept in SubSql so ROW_NUMBER numbers the Sr column in the
            ' order the rows are listed.
            If CmbOrder.SelectedIndex = 0 Then
                SqlTextSub = SqlTextSub & " Order by ItemID,Qty ASC"
                SubSql = "ItemID,Qty ASC"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    SqlTextSub = SqlTextSub & " Order by ItemName,Qty ASC"
                    SubSql = "ItemName,Qty ASC"
                ElseIf currentLanguage = "en-Us" Then
                    SqlTextSub = SqlTextSub & " Order by ItemNameEng,Qty ASC"
                    SubSql = "ItemNameEng,Qty ASC"
                End If
            End If

            Dim ItemName As String = ""
            Dim MName As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                MName = "MName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                MName = "MNameEng"
            End If


            ' SalesPriceTax is computed here as the sale price plus AmountVan percent, rounded to
            ' 3 places. For example, a price of 100 with AmountVan 15 gives 115. The E column is
            ' always 0.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY " & SubSql & ") as Sr,ItemID," & ItemName & " as ItemName," & MName & " as Units,UnitPriceCostOpen,UnitPriceCost as PriceCost,UnitPriceAverage as PriceAverage,UnitMinSalesPrice as MinPrice,UnitWholePrice as WholePrice,UnitSalesPrice as PriceSales,UnitID,0 as E,UnitBarcode,Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),3) as SalesPriceTax,AmountVan,Qty from ViewUnits where  BranchID=" & BranchID & " " & SqlTextSub & " ", SqlConstring)
            ' All four parameters are added on every run, even when the filters above did not use
            ' them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops rows from an earlier search remaining in the shared table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            MoveRow()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs after the Try, so it is called whether the search succeeded or failed.
        Clsmain.DBOperation()
        FrmK.Close()
    End Sub
    ''' <summary>
    ''' Makes the ItemID cell of the last row current so the grid shows the end of the list; any
    ''' error (for example with no usable cell) is ignored.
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
        Close()
    End Sub

    ''' <summary>
    ''' Opens the item card only in view mode and with permission 22. The item id goes through the
    ''' shared ItemNo, and the card opens in the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If Not BtnSave.Enabled Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value

                If ItemNo <> "" Then
                    Dim Frm As New BasicData.FrmItems
                    Frm.MdiParent = MdiParent
                    Frm.GetItemNo(ItemNo)
                    Frm.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps keys to the buttons, each only when its button is enabled: Enter moves to the next
    ''' field, F3 edit, F4 print, F5 save, F7 search, Escape close. The function returns no value,
    ''' so it yields False and the key still reaches normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNUPDATERECORD()
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                ' Focus is moved out of the grid first so a cell still being edited is ended
                ' before the rows are read for saving.
                Call BtnShow.Focus()
                Call UPDATARECORDBALANCECARDACCOUNT()
            End If
        End If

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Call Me.Close()

            End If
        End If
    End Function

    ''' <summary>
    ''' Handling this event stops the grid's default error dialog when a typed value does not fit
    ''' its column.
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

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the Arabic or English report file from the startup folder and hands it the current
    ''' Tb table. CostHide goes to the report form so costs follow the same rule as on screen. Any
    ''' error is swallowed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim DateFromString As String = ""
            Dim DsV As New Reports.DSReport
            Dim RPname As String = ""

            If currentLanguage = "ar-Sa" Then
                RPname = Application.StartupPath & "\EditPriceItems.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RPname = Application.StartupPath & "\EditPriceItemsEng.rpt"
            End If
            Dim RLCs As Reports.ClsReport = New Reports.ClsReport
            RLCs.SetvaluesForReport(DateFromString, Tb, RPname, "ViewIndexOfItems")
            Dim FrmRp As New Reports.FrmMainReport
            FrmRp.GetValueHi(2, "", CostHide)
            FrmRp.Show()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' PermissionString is loaded first because SetThisFormPermissions reads it. BTNENABLEDTRUE
    ''' runs last, after the search, and recomputes BtnEdit from permission 292 and FYear.
    ''' </summary>
    Private Sub FrmEditPriceItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        ArchiveFiles()
        FillGridSearch()
        BTNENABLEDTRUE()
    End Sub
    ''' <summary>
    ''' In an archived year (FYear) neither saving nor editing is allowed.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear Then
            BtnSave.Enabled = False
            BtnEdit.Enabled = False
        End If
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        UPDATARECORDBALANCECARDACCOUNT()
    End Sub

    ''' <summary>
    ''' Writes every non-new grid row back to UnitsItems, matched on ItemID and UnitID, and logs
    ''' each row through SaveAllTransfer as document 14, Edit. When the UpdateWarehouseAuto setting
    ''' is "True" the user is asked whether to apply the change to all branches.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        Dim UpdateWarehouseAuto As String = Clsmain.GetEnter2("SettingSystem", "UpdateWarehouseAuto")
        ' Holds the MessageBox result as text: Yes is 6 and No is 7. The default 7 means that when
        ' the setting is off, the update is limited to the current branch.
        Dim CopayBranches As String = 7
        If UpdateWarehouseAuto = "True" Then
            CopayBranches = MessageBox.Show(Clsmain.GetMsg("CopayBranches"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        End If
        Dim Cnn As New SqlConnection
        Cnn.ConnectionString = SqlConstring
        If Cnn.State = ConnectionState.Closed Then
            Cnn.Open()
        End If
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cnn
        Cmd.CommandType = CommandType.Text
        Try
            ' Yes updates the item and unit in every branch; the Else branch below adds a BranchID
            ' condition.
            If CopayBranches = 6 Then
                For Each RowQ As DataGridViewRow In DGVINVOICE.Rows
                    If Not RowQ.IsNewRow Then
                        Cmd.Parameters.Clear()
                        ' Each price is the leading number Val reads from the cell text, so an
                        ' empty cell writes 0. Barcode and ItemID go in as parameters.
                        Cmd.CommandText = "Update  UnitsItems set [UnitPriceCost]=" & Val(RowQ.Cells("PriceCost").Value.ToString) & " ,[UnitPriceCostOpen]=" & Val(RowQ.Cells("UnitPriceCostOpen").Value.ToString) & " ,[UnitPriceAverage]=" & Val(RowQ.Cells("PriceAverage").Value.ToString) & "" & _
                      " ,[UnitSalesPrice]=" & Val(RowQ.Cells("PriceSales").Value.ToString) & " ,[UnitMinSalesPrice]=" & Val(RowQ.Cells("MinPrice").Value.ToString) & ",[UnitWholePrice]=" & Val(RowQ.Cells("WholePrice").Value.ToString) & ",[UnitBarcode]=@UnitBarcode" & _
                      "  where ItemID= @ItemID and UnitID= " & RowQ.Cells("UnitID").Value.ToString & ""
                        Cmd.Parameters.AddWithValue("@UnitBarcode", RowQ.Cells("UnitBarcode").Value.ToString)
                        Cmd.Parameters.AddWithValue("@ItemID", RowQ.Cells("ItemID").Value.ToString)
                        Cmd.ExecuteNonQuery()
                        Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, EnumDoc.Edit, RowQ.Cells("ItemID").Value.ToString, BranchID)
                    End If
                Next
            Else
                For Each RowQ As DataGridViewRow In DGVINVOICE.Rows
                    If Not RowQ.IsNewRow Then
                        Cmd.Parameters.Clear()
                        Cmd.CommandText = "Update  UnitsItems set [UnitPriceCost]=" & Val(RowQ.Cells("PriceCost").Value.ToString) & " ,[UnitPriceCostOpen]=" & Val(RowQ.Cells("UnitPriceCostOpen").Value.ToString) & " ,[UnitPriceAverage]=" & Val(RowQ.Cells("PriceAverage").Value.ToString) & "" & _
                      " ,[UnitSalesPrice]=" & Val(RowQ.Cells("PriceSales").Value.ToString) & " ,[UnitMinSalesPrice]=" & Val(RowQ.Cells("MinPrice").Value.ToString) & ",[UnitWholePrice]=" & Val(RowQ.Cells("WholePrice").Value.ToString) & ",[UnitBarcode]=@UnitBarcode" & _
                      "  where ItemID= @ItemID and UnitID= " & RowQ.Cells("UnitID").Value.ToString & " and BranchID=" & BranchID & ""
                        Cmd.Parameters.AddWithValue("@UnitBarcode", RowQ.Cells("UnitBarcode").Value.ToString)
                        Cmd.Parameters.AddWithValue("@ItemID", RowQ.Cells("ItemID").Value.ToString)
                        Cmd.ExecuteNonQuery()
                        Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, EnumDoc.Edit, RowQ.Cells("ItemID").Value.ToString, BranchID)
                    End If
                Next
            End If
            ' Returns to view mode only when every row was written. Rows are not wrapped in a
            ' transaction, so after an error the rows already written stay changed and the form
            ' stays in edit mode.
            BTNENABLEDTRUE()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Cmd.Dispose()
        Cnn.Close()
    End Sub

    ''' <summary>
    ''' Shows or hides the barcode column; the column is still saved either way.
    ''' </summary>
    Private Sub ChKStartBalance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChKStartBalance.CheckedChanged
        If ChKStartBalance.Checked Then
            DGVINVOICE.Columns("UnitBarcode").Visible = True
        Else
            DGVINVOICE.Columns("UnitBarcode").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Flag set to 1 by EditUnitPrice while it writes other rows' cost cells, so the
    ''' CellValueChanged events those writes raise do not start another round of spreading.
    ''' </summary>
    Dim ind As Short = 0
    ''' <summary>
    ''' Acts only in edit mode. Editing the tax-inclusive price recomputes the sale price from it,
    ''' and editing one of the three cost columns spreads the new cost to the item's other units.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            If BtnSave.Enabled = True Then
                If e.ColumnIndex = DGVINVOICE.Columns("SalesPriceTax").Index Then
                    ' Inverse of the query's formula: 115 with AmountVan 15 gives 115 / 1.15 =
                    ' 100, rounded to 3 places.
                    DGVINVOICE.CurrentRow.Cells("PriceSales").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("SalesPriceTax").Value) / (Val(DGVINVOICE.CurrentRow.Cells("AmountVan").Value) * 0.01 + 1), 3)
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("UnitPriceCostOpen").Index Then
                    If ind = 0 Then
                        EditUnitPrice(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString, DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString, Val(DGVINVOICE.CurrentRow.Cells("UnitPriceCostOpen").Value), Val(DGVINVOICE.CurrentRow.Cells("Qty").Value), "UnitPriceCostOpen")
                    End If
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("PriceCost").Index Then
                    If ind = 0 Then
                        EditUnitPrice(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString, DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString, Val(DGVINVOICE.CurrentRow.Cells("PriceCost").Value), Val(DGVINVOICE.CurrentRow.Cells("Qty").Value), "PriceCost")
                    End If
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("PriceAverage").Index Then
                    If ind = 0 Then
                        EditUnitPrice(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString, DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString, Val(DGVINVOICE.CurrentRow.Cells("PriceAverage").Value), Val(DGVINVOICE.CurrentRow.Cells("Qty").Value), "PriceAverage")
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets the named price column on every other unit row of the same item to Price divided by the
    ''' edited row's Qty, times that row's Qty. For example, a price of 2 on a row with Qty 1 gives
    ''' a row with Qty 12 a price of 24. Nothing is spread when the edited row's Qty is 0, which
    ''' avoids a division by zero, and the function returns no value.
    ''' </summary>
    Public Function EditUnitPrice(ByVal ItemID As String, ByVal UnitID As String, ByVal Price As String, ByVal QtyF As String, ByVal PriceT As String) As String
        Try
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("ItemID").Value = ItemID Then
                    ' Rows of the same unit, including the edited row itself, are left untouched.
                    If Row.Cells("UnitID").Value <> UnitID Then
                        If Val(QtyF) <> 0 Then
                            ind = 1
                            Row.Cells("" & PriceT & "").Value = Val(Price) / Val(QtyF) * (Val(Row.Cells("Qty").Value))
                        End If
                    End If
                End If
            Next
            ind = 0
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' With CostHide False, the three cost columns show as many asterisks as the value's text has
    ''' characters. Only the displayed text changes, so saving still writes the real values.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If CostHide = False Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("UnitPriceCostOpen") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceAverage") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceCost") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Shows or hides the tax-inclusive price column; editing it still updates the sale price
    ''' whenever it is visible.
    ''' </summary>
    Private Sub ChPriceTax_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChPriceTax.CheckedChanged
        If ChPriceTax.Checked Then
            DGVINVOICE.Columns("SalesPriceTax").Visible = True
        Else
            DGVINVOICE.Columns("SalesPriceTax").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Item number boxes switch the keyboard to English input when they get focus.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The name box follows the interface language so names can be typed in the matching script.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub CmbWarehouse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehouse.SelectedIndexChanged

    End Sub
End Class
