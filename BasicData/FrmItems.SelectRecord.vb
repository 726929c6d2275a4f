' Shows one item record at a time on the items form and keeps navigation, permissions and closing
' in step with it. LisNo holds the item keys. Each navigation step moves its selected index, then
' GetAccShow puts the selected value in TxtID, and ShowItem reads that Items row and reloads every
' grid for the item number. RecordCount then refreshes the position label and the arrow buttons.
' GetSetting copies the system settings into shared fields and formats the price columns. ItemNo
' is a shared field that GetItemNo sets before the form is shown, so that Shown opens that item
' instead of the last one.
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the first row of SettingSystem into shared fields; if the table is empty, every
    ''' field keeps its previous value.
    ''' </summary>
    Sub GetSetting()
        Dim conSetting As New SqlClient.SqlConnection
        Dim ReadSet As SqlClient.SqlDataReader = Nothing
        Try
            conSetting.ConnectionString = SqlConstring
            Dim cmdset As New SqlClient.SqlCommand
            cmdset.Connection = conSetting
            conSetting.Open()
            cmdset.CommandText = "SELECT * FROM  SettingSystem"
            ReadSet = cmdset.ExecuteReader
            If ReadSet.Read Then

                ItemAuto = ReadSet("ItemSerail")
                ItemGroupAuto = ReadSet("ItemSerialGroup")
                ' Val turns a non-numeric or empty value into 0 rather than failing.
                TaxPer = Val(ReadSet("PerSalesTax"))
                ShowTax = ReadSet("ChPriceTaxAdd")
                ExDayNo = Val(ReadSet("ExpireDate"))
                ActiveBatchNo = ReadSet("ActiveBatchNo")
                SerialBatchNo = ReadSet("SerialBatchNo")
                ActiveExDate = ReadSet("ActiveExpired")
                RequstQty = ReadSet("ChRequsetQty")
                Price3 = ReadSet("PriceDeci")
                ' The decimal count is the pattern length minus two. For example, a PriceDeci of
                ' "0.000" has length 5, giving 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            cmdset.Dispose()
            ReadSet.Close()
            conSetting.Close()

            ' Any failure above skips these formats, and the Catch reports it.
            DataGridViewU.Columns("UnitPriceCostOpen").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitPriceCost").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitWholePrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitMinSalesPrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitPriceAverage").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitSalesPrice").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Repeats the closes from the Try so the reader and connection are also released when
            ' an exception skips them; closing an already closed SqlDataReader or SqlConnection
            ' does nothing.
            If ReadSet IsNot Nothing Then ReadSet.Close()
            conSetting.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Only stores the requested item number for FrmItems_Shown to pick up. It must be called
    ''' before the form is shown, and it always returns Nothing.
    ''' </summary>
    Function GetItemNo(ByVal ItemNoR As String)
        ItemNo = ItemNoR
        Return Nothing
    End Function
#Region "Select Record"
    Private Sub FrmItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()

        ' Fills LisNo from Items, with ItemID as the displayed text and ID as the value, so
        ' LisNo.Text can be matched against an item number below.
        Clsmain.FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, ItemNo, PermissionString)
        ' Opens on the last record by default; a pending ItemNo then replaces that selection.
        BTNLASTRECORD()
        If ItemNo <> "" Then
            LisNo.Text = ItemNo
            GetAccShow()
            ' Cleared so that a later showing of the form does not jump to the same item again.
            ItemNo = ""
        End If
    End Sub

    ''' <summary>
    ''' Any failure while loading or counting is dropped here without a message, so navigation stays
    ''' usable.
    ''' </summary>
    Sub GetAccShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            ShowItem()
            RecordCount()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BTNFIRSTRECORD()
        ' Index 0 needs at least one item in LisNo. RecordCount disables BtnFirst when the list is
        ' empty or already at the start.
        LisNo.SelectedIndex = 0
        GetAccShow()
    End Sub

    Private Sub BTNPREVIETRECORD()
        ' RecordCount enables BtnPrevious only when the index is above 0, so the result stays at 0
        ' or more.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetAccShow()
    End Sub

    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetAccShow()
    End Sub

    Private Sub BTNLASTRECORD()
        ' On an empty list this is -1, which clears the selection instead of failing.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetAccShow()
    End Sub

    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub

    ''' <summary>
    ''' Worked case: with 5 items and index 4, the label reads position 5 of 5, and Next and Last
    ''' are disabled. With an empty list the index is -1, so the label shows 0 of 0, all four
    ''' buttons are disabled and the fields are cleared.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim EN As Boolean = False
            Dim NX As Boolean = False
            Dim LastE As Integer
            Dim LastN As Integer
            LastE = LisNo.Items.Count
            LastN = LisNo.SelectedIndex + 1

            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & LastN.ToString & Clsmain.GetMsg("ToN") & LastE.ToString
            If LisNo.SelectedIndex > 0 Then
                EN = True
            End If

            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                NX = True
            End If

            BtnFirst.Enabled = EN
            BtnPrevious.Enabled = EN
            BtnNext.Enabled = NX
            BtnLast.Enabled = NX
            If LastE = 0 Then
                CLEARDATA()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub

    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub

    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
#End Region
#Region "Form Closing"
    Private Sub FrmItems_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The confirmation is asked only while BtnSave is enabled; otherwise the form closes at
        ' once.
        If BtnSave.Enabled = True Then
            Dim resultj As String
            ' Button2 makes No the default answer. Any answer other than Yes cancels the close.
            resultj = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If resultj = vbYes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub
#End Region
#Region "Guard First Year"
    ''' <summary>
    ''' Only disables the editing buttons and never re-enables them, so it must run after any code
    ''' that enables them for them to stay off.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            BtnDeleteAll.Enabled = False
        End If

    End Sub

#End Region
#Region "SetThisFormPermissions"
    Private Sub SetThisFormPermissions()
        BtnRepetItem.Enabled = ClsPer.HasPermission(PermissionString, 125)
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 125)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 126)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 127)
        BtnDeleteAll.Enabled = ClsPer.HasPermission(PermissionString, 127)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 128)
        ' This read-only check and the masking check below use separate permissions. A user can
        ' hold one without the other.
        If Not ClsPer.HasPermission(PermissionString, 286) Then
            TxtUAvaragePrice.ReadOnly = True
            TxtUCostSales.ReadOnly = True
        End If
        If Not ClsPer.HasPermission(PermissionString, ePermissions.EditDeleteProductCost) Then
            TxtCostOpen.PasswordChar = "*"
            TxtUAvaragePrice.PasswordChar = "*"
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Picks the unit-name column by UI language; the column name is built into the SQL from fixed
    ''' strings, while the item and branch use parameters.
    ''' </summary>
    Private Sub FillGridUnit()
        Dim Mname As String = ""

        If currentLanguage = "ar-Sa" Then
            Mname = "MName"
        ElseIf currentLanguage = "en-Us" Then
            Mname = "MNameEng"
        End If
        ' While TxtItemNo is editable, the grid loads the branch's units stored under ItemID '-'
        ' instead of a saved item's units.
        If TxtItemNo.ReadOnly = False Then
            Ad1 = New SqlClient.SqlDataAdapter("Select UnitID," & Mname & " as CmbUnit,Qty,UnitPriceCostOpen,UnitPriceCost,UnitPriceAverage,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice,UnitBarcode,UnitDefaut " & _
            " from ViewUnits where ItemID=N'-' and BranchID=@BranchID order by Qty", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Else
            Ad1 = New SqlClient.SqlDataAdapter("Select UnitID," & Mname & " as CmbUnit,Qty,UnitPriceCostOpen,UnitPriceCost,UnitPriceAverage,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice,UnitBarcode,UnitDefaut from ViewUnits where ItemID=@ItemID and BranchID=@BranchID order by Qty", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        End If
        ' The command builder derives insert, update and delete commands from this single-view
        ' select, so Ad1 can later write back Tb1 changes.
        cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
        ' Clearing Tb1 first stops the rows of the previous item from accumulating with each Fill.
        Tb1.Clear()
        Ad1.Fill(Tb1)
        DataGridViewU.DataSource = Tb1
    End Sub


    Private Sub FillGridJoin()
        Try
            Dim Name As String = ""
            Dim Mname As String = ""
            If currentLanguage = "ar-Sa" Then
                Name = "ItemName"
                Mname = "MName"

            ElseIf currentLanguage = "en-Us" Then
                Name = "ItemNameEng"
                Mname = "MNameEng"
            End If
            ' Correlated subqueries add the localized item name and unit name for each ItemsJoin
            ' row whose JoinItem is the current item number.
            AdJ = New SqlClient.SqlDataAdapter("Select ItemID as ItemIDJ,(select " & Name & " from items where items.ItemID=ItemsJoin.ItemID) as CmbItemNameD,UnitID as UnitIDJ" & _
            ",(select " & Mname & " from MainData where MainData.MDCode=ItemsJoin.UnitID) as CmbUnitD,BatchNo as BatchNoJ,Quantity,HidePriceJoin,HidePriceMain from ItemsJoin where JoinItem =@JoinItem", SqlConstring)
            AdJ.SelectCommand.Parameters.AddWithValue("@JoinItem", TxtItemNo.Text)
            cmdJ = New SqlClient.SqlCommandBuilder(AdJ)
            TbJ.Clear()
            AdJ.Fill(TbJ)
            DGVINVOICEJ.DataSource = TbJ
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FillGridAlter()
        Try

            Dim Name As String = ""
            If currentLanguage = "ar-Sa" Then
                Name = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                Name = "ItemNameEng"
            End If
            ' Lists the items recorded as alternatives of the current item, each with its
            ' localized name and notes.
            AdA = New SqlClient.SqlDataAdapter("Select ItemID as ItemIDA,(select " & Name & " from items where items.ItemID=ItemsAlternative.ItemID) as CmbItemNameAlter,AlterNotes from ItemsAlternative where AlterItem =@AlterItem", SqlConstring)
            AdA.SelectCommand.Parameters.AddWithValue("@AlterItem", TxtItemNo.Text)
            cmdA = New SqlClient.SqlCommandBuilder(AdA)
            TbA.Clear()
            AdA.Fill(TbA)
            DGVINVOICEALTER.DataSource = TbA
        Catch ex As Exception
        End Try
    End Sub


    Private Sub FillData()
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' The new-row placeholder is skipped because it holds no saved ColorID or SizeID to
            ' copy.
            If Not row.IsNewRow Then
                row.Cells("ColorName").Value = row.Cells("ColorID").Value
                row.Cells("SizeName").Value = row.Cells("SizeID").Value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors the controls inside each tab page found two levels below the form, left to right.
    ''' For example, on a page 500 wide, a control at left 20 and width 100 moves to left 380.
    ''' </summary>
    Sub flipflop()
        For Each ctrl As Control In Controls
            For Each ctrlType As Control In ctrl.Controls
                If TypeOf ctrlType Is TabPage Then
                    For Each c As Control In ctrlType.Controls
                        c.Location = New Point(Val(ctrlType.Width - (c.Left + c.Width)), c.Top)
                    Next
                End If

            Next
        Next
    End Sub

    Private Sub ShowItem()
        Dim conn As New SqlClient.SqlConnection
        Dim Read As SqlClient.SqlDataReader = Nothing
        Try
            conn.ConnectionString = SqlConstring

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            ' The lookup is by the numeric ID taken from LisNo, not by the item number.
            cmd.CommandText = "Select * from Items where  ID=@ID"
            cmd.Parameters.AddWithValue("@ID", TxtID.Text)
            Read = cmd.ExecuteReader
            If Read.Read() Then
                TxtItemNo.Text = Read("ItemID").ToString
                CmbUnitName.SelectedValue = Read("MDCodeUnit")
                TxtItemNameArb.Text = Read("ItemName").ToString
                TxtItemNameEng.Text = Read("ItemNameEng").ToString
                TxtManufactureNo.Text = Read("FactoryNo").ToString
                TxtExtraDate.Text = Read("OtherData").ToString
                TXTBarcode.Text = Read("Barcode").ToString
                ' A null column gives an empty string, so Val returns 0. Otherwise the profit is
                ' rounded to two places, for example 15.678 to 15.68.
                TxtProfit.Text = Math.Round(Val(Read("ProfitSales").ToString), 2)
                TxtLocation.Text = Read("Location").ToString
                TxtWeight.Text = Read("IteWeight").ToString
                CmbGruopName.SelectedValue = Read("MDCodeGroup")
                CmbCompany.SelectedValue = Read("MDCodeGroup1")
                CmbGruopNameS.SelectedValue = Read("MDCodeGroup2")
                CmbModeName.SelectedValue = Read("MDCodeGroup5")
                ' A null TypeItems also becomes index 0 through Val.
                CmbType.SelectedIndex = Val(Read("TypeItems").ToString)
                CmbStats.SelectedIndex = Val(Read("StatsItems").ToString)
                TxtTaxAmount.Text = Val(Read("AmountVan").ToString)
                CmbTax.SelectedIndex = Val(Read("StatsTax").ToString)
                ' The column text is converted to Boolean, so "True" selects the first note option
                ' and "False" selects the second.
                If Read("StatusSerialNo").ToString Then
                    CmbNotes.SelectedIndex = 0
                Else
                    CmbNotes.SelectedIndex = 1
                End If
                ChFav.Checked = Read("FavoritesItems").ToString
            Else
                CLEARDATA()
            End If
            cmd.Dispose()
            Read.Close()
            ' The reader is closed before the grid loaders run; they open their own connections.
            conn.Close()
            ' These loaders run after TxtItemNo is set above, because the grid queries filter on
            ' its text, and FillData runs last so that it copies values into rows that have
            ' already been loaded.
            SHOWPHOTO()
            FillGridUnit()
            FillGridWaBranch()
            FillGridJoin()
            FillGridAlter()
            ShowBarCode()
            ShowItemsMovement()
            FillData()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Read IsNot Nothing Then Read.Close()
            conn.Close()
        End Try

    End Sub
End Class
