' A dialog that creates one new stock item: it collects names, lookup codes, unit, prices and tax
' rate, then writes the item with its default unit and stock rows. Load fills the lookup combos
' and reads the first SettingSystem row, Shown loads the user's permission string, and saving
' (button or F5) runs Validations, then SAVERECORD, which calls the stored procedure,
' InsertUnitDefualet and InsertWareDefualet in that order. ItemAddNo is shared with the caller: it
' seeds the item number and is cleared on every cancel path. ItemGroupAuto turns on group-based
' auto numbering, and the tax rate links the net and gross sales price boxes.
Imports System.Data.SqlClient
Imports System.Globalization
Public Class FrmNewItems
    ''' <summary>
    ''' Shared helper for lookups, messages, counts and the SaveAllTransfer call; every database
    ''' helper below goes through it.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Filled and reused by InsertWareDefualet; it is cleared before each fill so rows from an
    ''' earlier call are not inserted twice.
    ''' </summary>
    Dim TbBR As New DataTable
    Dim AdBR As SqlDataAdapter
    Dim cmdBR As SqlCommandBuilder
    ''' <summary>
    ''' Holds the ItemSerialGroup setting as text; SerialGroupItems converts it to Boolean and
    ''' auto-numbers only when it reads True.
    ''' </summary>
    Dim ItemGroupAuto As String = ""
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' The caller can set this before showing the form to seed TxtItemNo; Escape, F6 and Undo set
    ''' it to "" and saving leaves it untouched.
    ''' </summary>
    Public ItemAddNo As String = ""
    ''' <summary>
    ''' No value is returned, so the default False lets every key, including Enter, F5, F6 and
    ''' Escape, carry on to normal handling after the actions below.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            ' Enter moves focus to the next control in tab order instead of confirming.
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F6 Then
            ' F6 closes only while BtnUndo is enabled, the same rule as clicking it.
            If BtnUndo.Enabled = True Then
                ItemAddNo = ""
                Me.Close()
            End If
        End If

        If keyData = Keys.F5 Then
            ' F5 saves only while BtnSave is enabled, so a disabled button also blocks the
            ' shortcut.
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            End If
        End If

        ' Escape always clears ItemAddNo and closes, whatever the button states.
        If keyData = Keys.Escape Then
            ItemAddNo = ""
            Me.Close()
        End If

    End Function
    Private Sub FrmNewItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The lookups use the Arabic or English name column by UI language; for any other language
        ' these three combos are not filled here.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "2", CmbGruopName)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "2", CmbGruopName)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
        End If

        ' The seeded number is shown first; SerialGroupItems may replace it later when a group is
        ' chosen.
        TxtItemNo.Text = ItemAddNo
        ' FillCom runs after the calls above and loads CmbGruopName again with its own query.
        FillCom()
        ' Both combos need design-time items; their indexes are saved as @TypeItems and
        ' @StatsItems.
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        ' Runs last so TxtTaxAmount gets the setting rate after the controls are filled; its
        ' TextChanged handler still caps it at 100.
        GetSetting()
    End Sub

    ''' <summary>
    ''' Called from Shown, after PermissionString has been read for this user and branch; each flag
    ''' only enables or disables the button that opens a lookup editor.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnClass.Enabled = ClsPer.HasPermission(PermissionString, 382)
        BtnModel.Enabled = ClsPer.HasPermission(PermissionString, 642)
        BtnCompny.Enabled = ClsPer.HasPermission(PermissionString, 582)
        BtnGruop.Enabled = ClsPer.HasPermission(PermissionString, 21)
    End Sub

    ''' <summary>
    ''' Only the first SettingSystem row is read. If this fails, the error is shown,
    ''' ItemGroupAuto stays "" and the tax rate stays empty.
    ''' </summary>
    Public Sub GetSetting()
        Dim MyConnection As New SqlConnection
        Try
            MyConnection.ConnectionString = SqlConstring
            Dim CMD As New SqlCommand
            CMD.Connection = MyConnection
            MyConnection.Open()
            CMD.CommandText = "SELECT * FROM  SettingSystem"
            Dim reader As SqlDataReader
            reader = CMD.ExecuteReader()
            If reader.Read Then
                ItemGroupAuto = reader("ItemSerialGroup").ToString
                ' Val turns a non-numeric or empty rate into 0, so "15" gives 15 and "" gives 0,
                ' which later saves the item with StatsTax 0.
                TxtTaxAmount.Text = Val(reader("PerSalesTax").ToString)

            End If
            CMD.Dispose()
            reader.Close()
            MyConnection.Close()
        Catch ex As Exception
            MyConnection.Close()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    ''' <summary>
    ''' Loads the company, equipment, model and class combos from MainData, one MFrmValue per combo.
    ''' </summary>
    Public Sub FillCom()
        Dim str As String = ""
        Dim DS As New DataSet

        ' The NOT IN filter drops any entry whose MDCode appears as another entry's PerNo under
        ' the same MFrmValue, so parent entries are left out of the list.
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
        Clsmain.filldataset(CmbCompany, DS, str, "2")
        ' Asks for the entry whose MDCode is 0, so the form starts without a user choice; the same
        ' pattern follows every fill below.
        CmbCompany.SelectedValue = 0
        'Equipment
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbGruopNameS, DS, str, "2")
        CmbGruopNameS.SelectedValue = 0

        'Model
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModeName, DS, str, "2")
        CmbModeName.SelectedValue = 0
        'Class 
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
        Clsmain.filldataset(CmbGruopName, DS, str, "2")
        CmbGruopName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Clears only TextBoxes placed directly on a TabPage two levels below the form (form,
    ''' container, TabPage); text boxes elsewhere keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl In Me.Controls
            With ctl
                For Each Cntrl As Control In ctl.Controls

                    If TypeOf Cntrl Is TabPage Then
                        For Each TxtField As Control In Cntrl.Controls
                            If TypeOf TxtField Is TextBox Then
                                With TxtField
                                    .Text = ""
                                End With
                            End If
                        Next
                    End If
                Next
            End With
        Next
    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            Call SAVERECORD()
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, showing its message and focusing
    ''' the field; falling through every check returns the True set at the start.
    ''' </summary>
    Function Validations() As Boolean
        Try
            Validations = True
            Dim Check As String
            ' Both empty and "0" count as no item number.
            If TxtItemNo.Text = "" Or TxtItemNo.Text = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
                TxtItemNo.Focus()
                Return False
            End If


            ' Only the name box for the current UI language is required; for any other language
            ' neither name is checked.
            If currentLanguage = "ar-Sa" Then
                If TxtItemNameArb.Text.Trim = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtItemNameArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtItemNameEng.Text.Trim = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtItemNameEng.Focus()
                    Return False
                End If

            End If


            ' The combo checks look at the typed text, not SelectedValue, so text that matches no
            ' list entry passes here.
            If Len(CmbGruopName.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameGroupN"), Clsmain.GetMsg("HeaderRepN"))
                CmbGruopName.Focus()
                Return False
            End If


            If Len(CmbUnitName.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameUnitN"), Clsmain.GetMsg("HeaderRepN"))
                CmbUnitName.Focus()
                Return False
            End If


            If Len(CmbWarehouseNAme.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
                CmbWarehouseNAme.Focus()
                Return False
            End If
            ' Continues only when GetCount3 returns "0" for this ItemID in Items; any other result
            ' rejects the number with the SelectNameN message.
            If Clsmain.GetCount3("Items", "ItemID", TxtItemNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))

                TxtItemNo.Focus()
                Return False
            End If
            If Not TxtUBarcode.Text.Trim = "" Then

                ' Quotes are doubled so the typed values stay inside their N'...' literals; the
                ' query asks for another item in this branch that already uses the barcode, and
                ' MaxAccount returning "0" means none was found.
                Check = Clsmain.MaxAccount("Select ItemID from UnitsItems where UnitBarcode =N'" & Replace(TxtUBarcode.Text, "'", "''") & "' and ItemID<>N'" & Replace(TxtItemNo.Text, "'", "''") & "' and BranchID=" & BranchID & "")
                If Not Check = "0" Then
                    ' The clashing item number returned by the query is shown so the user can find
                    ' it.
                    MessageBox.Show(Clsmain.GetMsg("UnitBarcodeFound") & vbNewLine & Clsmain.GetMsg("ItemNo") & Check, Clsmain.GetMsg("HeaderRepN"))
                    TxtUBarcode.Focus()
                    Return False
                End If
            End If


        Catch ex As Exception
            ' Any exception during checking is shown and blocks the save.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            Return False
        End Try
    End Function


    ''' <summary>
    ''' The item row comes first. The unit and stock rows are added only if the insert reports
    ''' affected rows, and then the form closes. On any error the message is shown and the form stays open.
    ''' </summary>
    Private Sub SAVERECORD()
        Try

            Dim MyConnection As SqlConnection
            MyConnection = New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            MyConnection.Open()
            Dim cmd As SqlCommand
            cmd = New SqlCommand
            cmd.Connection = MyConnection

            ' Values are set by position below, so the Add order of these parameters must match
            ' the indexes used afterwards.
            cmd.CommandType = CommandType.StoredProcedure
            Dim Nums2 As Integer
            Try
                cmd.Parameters.Clear()

                cmd.CommandText = "Insert_Items"

                cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeUnit", SqlDbType.Int).Direction = ParameterDirection.Input

                cmd.Parameters.Add("@ItemName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@FactoryNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@OtherData", SqlDbType.NText).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Barcode", SqlDbType.NText).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Images", SqlDbType.Image).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@BarcodeValue", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Location", SqlDbType.NText).Direction = ParameterDirection.Input

                cmd.Parameters.Add("@RequestQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@RequestPoint", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ProfitSales", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ShowItemNoBar", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ShowItemNameBar", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input

                ' Although named MDCodeGroup1, 2 and 5, these slots (16, 17 and 25) receive the
                ' company, equipment and model combos respectively.
                cmd.Parameters.Add("@MDCodeGroup1", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup2", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup3", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup4", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@TypeItems", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@StatsItems", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@AmountVan", SqlDbType.Money).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@StatsTax", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ItemNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup5", SqlDbType.Int).Direction = ParameterDirection.Input

                cmd.Parameters.Add("@IteWeight", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ProviderID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@StatusSerialNo", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@FavoritesItems", SqlDbType.Bit).Direction = ParameterDirection.Input


                cmd.Parameters(0).Value = TxtItemNo.Text
                cmd.Parameters(1).Value = CmbGruopName.SelectedValue

                cmd.Parameters(2).Value = CmbUnitName.SelectedValue

                cmd.Parameters(3).Value = TxtItemNameArb.Text

                cmd.Parameters(4).Value = TxtManufactureNo.Text
                ' Fields this form does not edit go in as fixed values: empty text, DBNull for the
                ' image, zero quantities and the fixed flags.
                cmd.Parameters(5).Value = ""
                cmd.Parameters(6).Value = ""
                cmd.Parameters(7).Value = System.DBNull.Value
                cmd.Parameters(8).Value = 15
                cmd.Parameters(9).Value = ""
                cmd.Parameters(10).Value = Val(0)
                cmd.Parameters(11).Value = Val(0)
                cmd.Parameters(12).Value = 0
                cmd.Parameters(13).Value = True
                cmd.Parameters(14).Value = True
                cmd.Parameters(15).Value = 1

                cmd.Parameters(16).Value = CmbCompany.SelectedValue
                cmd.Parameters(17).Value = CmbGruopNameS.SelectedValue
                cmd.Parameters(18).Value = 0
                cmd.Parameters(19).Value = 0

                cmd.Parameters(20).Value = CmbType.SelectedIndex
                cmd.Parameters(21).Value = CmbStats.SelectedIndex
                ' The tax rate is saved into @AmountVan, and @StatsTax becomes 1 for any positive
                ' rate, so 15 gives AmountVan 15 and StatsTax 1, while 0 gives 0 and 0.
                cmd.Parameters(22).Value = Val(TxtTaxAmount.Text)
                If Val(TxtTaxAmount.Text) > 0 Then

                    cmd.Parameters(23).Value = 1
                Else
                    cmd.Parameters(23).Value = 0

                End If
                cmd.Parameters(24).Value = TxtItemNameEng.Text
                cmd.Parameters(25).Value = CmbModeName.SelectedValue
                cmd.Parameters(26).Value = 0
                cmd.Parameters(27).Value = 0
                cmd.Parameters(28).Value = False
                cmd.Parameters(29).Value = False

                ' ExecuteNonQuery returns the rows affected, or -1 when the procedure reports
                ' none; only a positive count runs the follow-up inserts.
                Nums2 = cmd.ExecuteNonQuery()
                ' Called right after the insert, whether or not any row was reported.
                Clsmain.SaveAllTransfer("إضافة صنف", 5, 0, TxtItemNo.Text, 0)

                ' With no reported rows the form stays open and no message is shown.
                If Nums2 > 0 Then

                    ' The number is locked once the item row exists, before the follow-up inserts
                    ' run.
                    TxtItemNo.ReadOnly = True

                    '-------------------------Defualet--Unite------
                    Call InsertUnitDefualet()
                    '---------------------------------------------
                    Call InsertWareDefualet()
                    '---------------------------------------------
                    Me.Close()
                End If
            Catch ex As Exception
                ' Errors from the insert steps are shown here and the connection is still closed
                ' below; the outer catch covers failures while opening it.
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            End Try
            cmd.Dispose()
            MyConnection.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    ''' <summary>
    ''' Gives the new item a zero Quantity row in each warehouse the query returns.
    ''' </summary>
    Function InsertWareDefualet()
        ' With AddItemWare on, every warehouse in the view gets a row; otherwise only warehouses
        ' of the current branch do.
        If Clsmain.GetEnter2("SettingSystem", "AddItemWare") = True Then
            AdBR = New SqlDataAdapter("Select * from ViewWarwHouseRelted", SqlConstring)
        Else
            AdBR = New SqlDataAdapter("Select * from ViewWarwHouseRelted Where BranchID=" & BranchID & "", SqlConstring)
        End If
        cmdBR = New SqlCommandBuilder(AdBR)
        TbBR.Clear()
        AdBR.Fill(TbBR)
        Dim MyConnection As SqlConnection
        MyConnection = New SqlConnection
        MyConnection.ConnectionString = SqlConstring
        MyConnection.Open()
        Dim cmd As SqlCommand
        cmd = New SqlCommand
        cmd.Connection = MyConnection
        cmd.CommandType = CommandType.Text
        Dim Num As Integer
        ' Each warehouse is inserted on its own and a failure is ignored, so one bad row does not
        ' stop the rest and nothing is reported.
        For I = 0 To TbBR.Rows.Count - 1


            Try

                cmd.Parameters.Clear()
                ' Warehouse and branch IDs come from the loaded rows, while the item number goes
                ' in as a parameter; quantities, request values and IDs start at 0 and text fields
                ' as ''.
                cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) " & _
                                  "VALUES (" & TbBR.Rows(I)("WarehouseID").ToString & ",@ItemID," & TbBR.Rows(I)("BranchID").ToString & ",0,0,'','',0,0,0,'',0,0) "
                cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                Num = cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Next
        cmd.Dispose()
        MyConnection.Close()
    End Function

    ''' <summary>
    ''' Writes the item's default unit row for each branch the query returns, replacing any existing
    ''' row for that item and branch.
    ''' </summary>
    Function InsertUnitDefualet()
        Dim TbUnit As New DataTable
        Dim AdUnit As SqlDataAdapter
        Dim cmdUnit As SqlCommandBuilder
        ' With AddWarehouseAuto on, all BWType=0 rows are used; otherwise only the row whose
        ' BWCode is the current branch.
        If Clsmain.GetEnter2("SettingSystem", "AddWarehouseAuto") = True Then
            AdUnit = New SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0", SqlConstring)
        Else
            AdUnit = New SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0 and BWCode=" & BranchID & "", SqlConstring)

        End If
        cmdUnit = New SqlCommandBuilder(AdUnit)
        TbUnit.Clear()
        AdUnit.Fill(TbUnit)
        Dim MyConnection As SqlConnection
        MyConnection = New SqlConnection
        MyConnection.ConnectionString = SqlConstring
        MyConnection.Open()
        Dim cmd As SqlCommand
        cmd = New SqlCommand
        cmd.Connection = MyConnection
        cmd.CommandType = CommandType.Text
        Try
            For I = 0 To TbUnit.Rows.Count - 1


                Try

                    cmd.Parameters.Clear()
                    ' Deleting first means running this again for the same item and branch leaves
                    ' one unit row, not two.
                    cmd.CommandText = "DELETE FROM [UnitsItems]   WHERE [ItemID]=@ItemID and BranchID=" & TbUnit.Rows(I)("BWCode").ToString & " "
                    cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                    cmd.ExecuteNonQuery()

                    cmd.Parameters.Clear()
                    ' The unit gets Qty 1, UnitDefaut 'True' and UnitPriceCostOpen 0; each price
                    ' is Val of its box rounded to 3 places, so "12.34567" is stored as 12.346 and
                    ' an empty box as 0.
                    cmd.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) " & _
                                    "VALUES (@ItemID," & CmbUnitName.SelectedValue & "," & 1 & "," & Math.Round(Val(TxtSalesPrice.Text), 3) & "," & Math.Round(Val(TxtMinPrice.Text), 3) & "," & Math.Round(Val(TxtWolePrice.Text), 3) & ",@UnitBarcode," & Math.Round(Val(TxtCostSales.Text), 3) & "," & Math.Round(Val(TxtAvaragePrice.Text), 3) & "," & 0 & "," & TbUnit.Rows(I)("BWCode").ToString & ",'True') "
                    cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                    cmd.Parameters.AddWithValue("@UnitBarcode", TxtUBarcode.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        cmd.Dispose()
        MyConnection.Close()
    End Function

    Private Sub TxtCostSales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCostSales.GotFocus
        SetKeyboardLanguage("en")
    End Sub

    ''' <summary>
    ''' Allows digits, '.' and Backspace in the price and tax boxes; every other typed key is
    ''' swallowed.
    ''' </summary>
    Private Sub TxtRequestPoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTaxAmount.KeyPress, TxtSalesPrice.KeyPress, TxtAvaragePrice.KeyPress, TxtWolePrice.KeyPress, TxtCostSales.KeyPress, TxtMinPrice.KeyPress

        If ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57)) Then
            Exit Sub
        End If
        If (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8) Then
            Exit Sub
        End If

        e.Handled = True
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        ItemAddNo = ""
        Me.Close()
    End Sub

    Private Sub FrmNewItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Permissions are read here for the logged-in user and current branch, after the form is
        ' visible, and applied to the lookup buttons.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        ' Focusing the Arabic name also switches the keyboard to Arabic through its GotFocus
        ' handler.
        TxtItemNameArb.Focus()
    End Sub

    Private Sub TxtCostSales_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCostSales.TextChanged
        Try
            ' Keeps the average price equal to the cost as it is typed; an empty cost gives "0".
            TxtAvaragePrice.Text = Val(TxtCostSales.Text)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Switches the input language to the one installed for the given culture;
    ''' InputLanguage.FromCulture returns Nothing when no such language is installed.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal culName As String)

        Dim culInfo As New System.Globalization.CultureInfo(culName)
        Dim inputLang As InputLanguage

        inputLang = InputLanguage.FromCulture(culInfo)
        InputLanguage.CurrentInputLanguage = inputLang

    End Sub

    Private Sub TxtItemNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNameArb.GotFocus

        Call SetKeyboardLanguage("ar-SA")
    End Sub
    Private Sub TxtItemNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNameEng.GotFocus

        Call SetKeyboardLanguage("en")
    End Sub
    Private Sub TxtItemNameArb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNameArb.TextChanged

    End Sub

    Private Sub TxtAvaragePrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAvaragePrice.TextChanged

    End Sub

    Private Sub TxtItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNo.GotFocus
        SetKeyboardLanguage("en")
    End Sub
    Private Sub CmbGruopName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGruopName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Proposes the next item number in the selected group when ItemGroupAuto reads True and saving
    ''' is enabled.
    ''' </summary>
    Public Sub SerialGroupItems()

        If ItemGroupAuto <> "" AndAlso ItemGroupAuto = True Then
            If BtnSave.Enabled = True Then


                ' The highest numeric ItemID in the group plus one becomes the new number, so a
                ' group whose highest is 1045 proposes "1046".
                TxtItemNo.Text = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items where MDCodeGroup=" & CmbGruopName.SelectedValue & "") + 1
                ' A result of "1" means the group had no items and a lookup result of "0", so the
                ' box is left blank for the user to fill.
                If TxtItemNo.Text = "0" Or TxtItemNo.Text = "1" Then
                    TxtItemNo.Text = ""
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Only a user's choice raises this event, so reloading or setting the combo in code does not
    ''' renumber.
    ''' </summary>
    Private Sub CmbGruopName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGruopName.SelectionChangeCommitted
        SerialGroupItems()
    End Sub
    Private Sub TxtTaxAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxAmount.TextChanged
        ' Rates above 100 are reset to 0, so typing 150 leaves 0; a new rate does not update
        ' TxtSalesPriceTax until TxtSalesPrice changes.
        If Val(TxtTaxAmount.Text) > 100 Then
            TxtTaxAmount.Text = 0
        End If
    End Sub

    Private Sub TxtWolePrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtWolePrice.TextChanged

    End Sub
    Private Sub TxtItemNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNo.TextChanged

    End Sub

    Private Sub TxtSalesPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalesPrice.TextChanged
        ' Gross = net + net × rate / 100, rounded to 3 places; 100 at 15% gives 115.
        TxtSalesPriceTax.Text = Math.Round(Val(TxtSalesPrice.Text) + ((Val(TxtSalesPrice.Text) * Val(TxtTaxAmount.Text)) * 0.01), 3)

    End Sub

    Private Sub TxtSalesPriceTax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalesPriceTax.Leave
        ' Works back from the gross price: net = gross / (1 + rate / 100), so 115 at 15% gives
        ' 100. Setting TxtSalesPrice recomputes the gross, so 10 at 15% gives 8.696 and then a
        ' gross of 10.0004 rounded back to 10.
        TxtSalesPrice.Text = Math.Round(Val(TxtSalesPriceTax.Text) / ((Val(TxtTaxAmount.Text) * 0.01) + 1), 3)

    End Sub

    Private Sub TxtSalesPriceTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSalesPriceTax.TextChanged

    End Sub

    ''' <summary>
    ''' Wired to BtnCompny: after the modal company editor closes, the company list is reloaded with
    ''' FillCom's query so new entries appear, and the selection is reset.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCompny.Click
        Dim From As New BasicData.FrmCompanys
        From.ShowDialog()

        Dim str As String = ""
        Dim DS As New DataSet
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
        Clsmain.filldataset(CmbCompany, DS, str, "2")
        CmbCompany.SelectedValue = 0

    End Sub

    Private Sub BtnModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnModel.Click

    End Sub

    ''' <summary>
    ''' Reloads the group list after its editor closes; the reset selection does not raise
    ''' SelectionChangeCommitted, so no auto number is proposed until the user picks a group.
    ''' </summary>
    Private Sub BtnGruop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGruop.Click
        Dim From As New BasicData.FrmGroups
        From.ShowDialog()

        Dim str As String = ""
        Dim DS As New DataSet
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
        Clsmain.filldataset(CmbGruopName, DS, str, "2")
        CmbGruopName.SelectedValue = 0


    End Sub

    ''' <summary>
    ''' Reloads the equipment combo with the same MFrmValue=17 query after the modal editor closes.
    ''' </summary>
    Private Sub BtnClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClass.Click
        Dim From As New BasicData.FrmGroupsSub
        From.ShowDialog()

        Dim str As String = ""
        Dim DS As New DataSet
        'Equipment
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbGruopNameS, DS, str, "2")
        CmbGruopNameS.SelectedValue = 0
    End Sub

    Private Sub CmbGruopNameS_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGruopNameS.KeyUp

    End Sub

    Private Sub CmbGruopNameS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGruopNameS.SelectedIndexChanged

    End Sub
End Class
