' Imports item records from a semicolon-separated text file into the item, unit and stock tables.
' Browsing for a file checks the path, builds the "Items" table through FillDataIems, and then
' ReadFileSql adds one grid row for each data line after the header. Confirming runs Validations,
' then SAVERECORD, InsertUnitDefualet and InsertWareDefualet in that order. Each of the three
' opens its own connection and walks the same grid rows, so the group, unit, company and warehouse
' picked in the combo boxes apply to every imported item. The dataset Tb is shared by the loading
' and reading steps and backs the grid.
Imports System.Data.SqlClient
Imports System.IO
Public Class FrmImportItems
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the "Items" table that FillDataIems creates and ReadFileSql appends to; the grid is
    ''' bound to it, so clearing it also empties the grid.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmImportItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only these two exact language values fill the warehouse, unit and group lists; with any
        ' other value those three stay empty, while FillComboBoxes still runs.
        If currentLanguage = "ar-Sa" Then
            ' The warehouse list is queried with the current BranchID, while units and groups both
            ' come from MainData, told apart by the values "1" and "2" passed for MFrmValue.
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehouse)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6TREE("MainData", "MName", "MDCode", "MFrmValue", "2", CmbGruopName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehouse)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6TREE("MainData", "MNameEng", "MDCode", "MFrmValue", "2", CmbGruopName)
        End If
        FillComboBoxes()
    End Sub
    Public Sub FillComboBoxes()
        Dim DS As New DataSet
        ' Companies are the MainData rows with MFrmValue 6, and both name columns are fetched for
        ' the combo box.
        Dim sql As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, DS, sql, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "13"; any returned NOR other than "0" becomes
    ''' the selected company, and "0" leaves the selection as it was. On Error Resume Next makes any
    ''' failure here pass silently.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbCompany.SelectedValue = Frm.NOR
        End Select
    End Sub
    Private Sub FillDataIems()
        Try
            ' The rest of the form depends on the column layout this query produces. Each price
            ' alias and QuantityAv reuse an existing numeric column, so the table gets the names
            ' that ReadFileSql fills and the save methods read, and UnitBarcode starts as a text
            ' column.
            Ad = New SqlDataAdapter("Select ItemID,ItemName,ItemNameEng,AmountVan as PriceSales,AmountVan as PriceCost,AmountVan as WholePrice,AmountVan as MinPrice,RequestPoint as QuantityAv,'' as UnitBarcode   from Items Where ID=0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first means that browsing again replaces the previous import rather than
            ' adding to it; any error in this block is swallowed and leaves the grid as it was.
            Tb.Clear()
            Ad.Fill(Tb, "Items")
            DataGridView1.DataSource = Tb.Tables("Items")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbWarehouse.SelectedValue = Frm.NOR
        End Select
    End Sub
    Private Sub CmbGruopName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGruopName.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbGruopName.SelectedValue = Frm.NOR

        End Select
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab so it moves focus to the next control, and Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.Escape Then Me.Close()
    End Function
    Private Sub BtnBrowse_Click(sender As Object, e As System.EventArgs) Handles BtnBrowse.Click

        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.CSV)|*.CSV|All Files (*.*)|*.*"
        OpenFileDialog1.Title = "Import data from file CSV"

        ' On Cancel TxtPath keeps its old value, so the steps below re-import the previously
        ' chosen file, or show the "no file" message if none was chosen.
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim strFileName As String = OpenFileDialog1.FileName

            TxtPath.Text = OpenFileDialog1.FileName.ToString
        End If
        ' FillDataIems must run before ReadFileSql because it creates the "Items" table that the
        ' reader adds rows to.
        If Validations1() Then
            FillDataIems()
            ReadFileSql()
        End If
        If DataGridView1.Rows.Count > 0 Then BtnOkDevice.Enabled = True Else BtnOkDevice.Enabled = False
        MoveRow()
    End Sub

    ''' <summary>
    ''' Reads the file line by line and treats the first line as a header. Each later line is split
    ''' on ';' into fields in this order: ID, name, English name, sales price, cost, minimum price,
    ''' wholesale price, quantity and barcode. The minimum price is the sixth field and the
    ''' wholesale price the seventh, which is not the order of the grid columns. Example:
    ''' "A1;Pen;Pen;2.5;1.75;2;2.25;100;123" gives MinPrice 2, WholePrice 2.25 and QuantityAv 100.
    ''' </summary>
    Function ReadFileSql()
        Dim FrmPleseWait As New Classes.FrmPleaseWait
        FrmPleseWait.Show()
        ' DoEvents lets the wait form paint before the blocking file read starts.
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim myFile As StreamReader = File.OpenText(TxtPath.Text)
            Dim str As String
            Dim x As Integer
            Dim arr As String()
            x = 0
            Do
                str = myFile.ReadLine()
                If Not IsNothing(str) Then
                    ' A line with fewer than nine fields throws when a missing index is read, and
                    ' the inner Catch then skips it silently; no partial row is added, because
                    ' Rows.Add comes last.
                    arr = (str.Split(";"c))
                    If x <> 0 Then
                        Try
                            Dim row As DataRow = (Tb.Tables("Items").NewRow)
                            row("ItemID") = arr(0)
                            row("ItemName") = arr(1)
                            row("ItemNameEng") = arr(2)
                            ' Val reads only the leading number with '.' as the decimal point, so
                            ' "12.5kg" gives 12.5 and "abc" or "" gives 0.
                            row("PriceSales") = Val(arr(3))

                            row("PriceCost") = Val(arr(4))
                            row("MinPrice") = Val(arr(5))
                            row("WholePrice") = Val(arr(6))
                            row("QuantityAv") = Val(arr(7))
                            row("UnitBarcode") = arr(8)
                            Tb.Tables("Items").Rows.Add(row)
                        Catch ex As Exception

                        End Try


                    End If
                    ' Set after the first non-empty line, so only that first line is treated as a
                    ' header.
                    x = 1
                End If

            Loop Until str Is Nothing

            myFile.Close()

            FileClose(1)
            DataGridView1.DataSource = Tb.Tables("Items")

        Catch ex As Exception
            ' Errors that reach this Catch, such as a missing or locked file, are shown to the
            ' user; a bad line does not reach it, because the inner Catch swallows that.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Clsmain.DBOperation()
        FrmPleseWait.Close()
    End Function
    ''' <summary>
    ''' Checks only that a path was entered, not that the file exists; problems opening the file are
    ''' reported later by ReadFileSql.
    ''' </summary>
    Function Validations1() As Boolean
        Validations1 = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()
            Validations1 = False
            Exit Function
        Else
        End If
    End Function
    ''' <summary>
    ''' Moves the current cell to the last row so that the grid scrolls to the end of the import;
    ''' errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try


            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1("ItemID", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The warehouse is checked on its own, while group and unit are chained with ElseIf, so one
    ''' call can show at most two messages and the unit is only checked once a group has text. Only
    ''' the typed text is tested, not SelectedValue, and the company is not checked.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If CmbWarehouse.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("WareStockN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehouse.Focus()
            Validations = False
        End If
        If Len(CmbGruopName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameGroupN"), Clsmain.GetMsg("HeaderRepN"))
            CmbGruopName.Focus()
            Validations = False

        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Validations = False

        Else
        End If
    End Function
    Private Sub BbtCancelDevice_Click(sender As System.Object, e As System.EventArgs) Handles BbtCancelDevice.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The success message appears even if some rows failed in the insert methods, and the button
    ''' is then disabled, so the same grid cannot be saved twice until a new file is browsed.
    ''' </summary>
    Private Sub BtnOkDevice_Click(sender As System.Object, e As System.EventArgs) Handles BtnOkDevice.Click
        If DataGridView1.Rows.Count > 0 Then
            If Validations() Then
                SAVERECORD()
                InsertUnitDefualet()
                InsertWareDefualet()
                MessageBox.Show("تم نقل البيانات الى الملف الحالي", "نقل البيانات")
                BtnOkDevice.Enabled = False
            End If
        Else
            BtnOkDevice.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Inserts each grid row through the Insert_Items procedure with a single command reused for
    ''' every row. The values are assigned by index, so the order of the Add calls below must match
    ''' indexes 0 to 29. Group, unit and company come from the combo boxes, and most other fields
    ''' are constants shared by all items. Prices are not sent here; InsertUnitDefualet stores them.
    ''' </summary>
    Private Sub SAVERECORD()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim comm As New SqlCommand
        Dim r As Integer
        comm.Connection = Conn
        comm.CommandType = CommandType.StoredProcedure
        comm.Parameters.Clear()
        comm.CommandText = "Insert_Items"
        comm.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
        comm.Parameters.Add("@MDCodeGroup", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@MDCodeUnit", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@ItemName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
        comm.Parameters.Add("@FactoryNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
        comm.Parameters.Add("@OtherData", SqlDbType.NText).Direction = ParameterDirection.Input
        comm.Parameters.Add("@Barcode", SqlDbType.NText).Direction = ParameterDirection.Input
        comm.Parameters.Add("@Images", SqlDbType.Image).Direction = ParameterDirection.Input
        comm.Parameters.Add("@BarcodeValue", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@Location", SqlDbType.NText).Direction = ParameterDirection.Input
        comm.Parameters.Add("@RequestQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
        comm.Parameters.Add("@RequestPoint", SqlDbType.Float).Direction = ParameterDirection.Input
        comm.Parameters.Add("@ProfitSales", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@ShowItemNoBar", SqlDbType.Bit).Direction = ParameterDirection.Input
        comm.Parameters.Add("@ShowItemNameBar", SqlDbType.Bit).Direction = ParameterDirection.Input
        comm.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@MDCodeGroup1", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@MDCodeGroup2", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@MDCodeGroup3", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@MDCodeGroup4", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@TypeItems", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@StatsItems", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@AmountVan", SqlDbType.Money).Direction = ParameterDirection.Input
        comm.Parameters.Add("@StatsTax", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@ItemNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
        comm.Parameters.Add("@MDCodeGroup5", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@IteWeight", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
        comm.Parameters.Add("@ProviderID", SqlDbType.Int).Direction = ParameterDirection.Input
        comm.Parameters.Add("@StatusSerialNo", SqlDbType.Bit).Direction = ParameterDirection.Input
        comm.Parameters.Add("@FavoritesItems", SqlDbType.Bit).Direction = ParameterDirection.Input
        ' Grid rows are read instead of Tb, so edits the user made in the grid before confirming
        ' are saved.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not row.IsNewRow Then
                Try
                    ' A failing row is skipped with a message naming the item, and the remaining
                    ' rows are still inserted.
                    comm.Parameters(0).Value = row.Cells("ItemID").Value.ToString
                    comm.Parameters(1).Value = CmbGruopName.SelectedValue
                    comm.Parameters(2).Value = CmbUnitName.SelectedValue
                    comm.Parameters(3).Value = row.Cells("ItemName").Value.ToString
                    comm.Parameters(4).Value = ""
                    comm.Parameters(5).Value = ""
                    comm.Parameters(6).Value = ""
                    comm.Parameters(7).Value = DBNull.Value
                    comm.Parameters(8).Value = 19
                    comm.Parameters(9).Value = ""
                    comm.Parameters(10).Value = 0
                    comm.Parameters(11).Value = 0
                    comm.Parameters(12).Value = 0
                    comm.Parameters(13).Value = True
                    comm.Parameters(14).Value = True
                    comm.Parameters(15).Value = 0
                    ' Index 16 is @MDCodeGroup1, so the selected company is stored in that column.
                    comm.Parameters(16).Value = CmbCompany.SelectedValue
                    comm.Parameters(17).Value = 0
                    comm.Parameters(18).Value = 0
                    comm.Parameters(19).Value = 0
                    comm.Parameters(20).Value = 0
                    comm.Parameters(21).Value = 0
                    comm.Parameters(22).Value = 0
                    comm.Parameters(23).Value = 0
                    ' Index 24 is @ItemNameEng, the English name from the file's third field.
                    comm.Parameters(24).Value = row.Cells("ItemNameEng").Value.ToString
                    comm.Parameters(25).Value = 0
                    comm.Parameters(26).Value = ""
                    comm.Parameters(27).Value = 0
                    comm.Parameters(28).Value = False
                    comm.Parameters(29).Value = False
                    r = comm.ExecuteNonQuery
                    ' Only rows the procedure reports as affected are logged with the item ID and
                    ' the branch.
                    If r > 0 Then
                        Clsmain.SaveAllTransfer("إضافة صنف", 5, 0, row.Cells("ItemID").Value.ToString, ModBaiscData.BranchID)
                    End If
                Catch ex As Exception
                    MessageBox.Show(Convert.ToString(row.Cells("ItemID").Value) & " : " & ex.Message, Clsmain.GetMsg("HeaderRepN"))
                End Try
            End If
        Next

        comm.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Adds one UnitsItems row for each grid row, with the selected unit and a quantity of 1. The
    ''' file's cost is used both as the cost and as the average price, the opening cost is 0 and the
    ''' row is not marked as the default unit. It runs for every grid row, whether or not SAVERECORD
    ''' inserted that item, and each failure is skipped without a message.
    ''' </summary>
    Private Sub InsertUnitDefualet()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim comm As New SqlCommand
        Dim r As Integer
        comm.Connection = Conn
        comm.CommandType = CommandType.Text
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not row.IsNewRow Then
                Try
                    comm.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID,@UnitID,1,@UnitSalesPrice,@UnitMinSalesPrice,@UnitWholePrice,@UnitBarcode,@UnitPriceCost,@UnitPriceAverage,0,@BranchID,'False') "
                    ' Clearing is required because AddWithValue would otherwise add a second set
                    ' of parameters with the same names on the next row.
                    comm.Parameters.Clear()
                    comm.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                    comm.Parameters.AddWithValue("@UnitID", CmbUnitName.SelectedValue)
                    ' Converting with the invariant culture turns a cell value such as 2.5 into
                    ' "2.5" on any machine, which Val can then parse; an empty (DBNull) cell
                    ' becomes "" and therefore 0.
                    comm.Parameters.AddWithValue("@UnitSalesPrice", Val(Convert.ToString(row.Cells("PriceSales").Value, System.Globalization.CultureInfo.InvariantCulture)))
                    comm.Parameters.AddWithValue("@UnitMinSalesPrice", Val(Convert.ToString(row.Cells("MinPrice").Value, System.Globalization.CultureInfo.InvariantCulture)))
                    comm.Parameters.AddWithValue("@UnitWholePrice", Val(Convert.ToString(row.Cells("WholePrice").Value, System.Globalization.CultureInfo.InvariantCulture)))
                    comm.Parameters.AddWithValue("@UnitBarcode", row.Cells("UnitBarcode").Value.ToString)
                    comm.Parameters.AddWithValue("@UnitPriceCost", Val(Convert.ToString(row.Cells("PriceCost").Value, System.Globalization.CultureInfo.InvariantCulture)))
                    comm.Parameters.AddWithValue("@UnitPriceAverage", Val(Convert.ToString(row.Cells("PriceCost").Value, System.Globalization.CultureInfo.InvariantCulture)))
                    comm.Parameters.AddWithValue("@BranchID", BranchID)
                    r = comm.ExecuteNonQuery
                Catch ex As Exception
                End Try
            End If
        Next
        comm.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Adds one Quantity row for each item in the selected warehouse and branch, with both
    ''' QuantityAv and QuantityIn set to the quantity from the file and all other stock fields set
    ''' to zero or empty. Failing rows are skipped silently.
    ''' </summary>
    Private Sub InsertWareDefualet()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim comm As New SqlCommand
        Dim r As Integer
        comm.Connection = Conn
        comm.CommandType = CommandType.Text
        comm.Parameters.Clear()
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not row.IsNewRow Then
                Try
                    comm.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) VALUES (@WareHouseID,@ItemID,@BranchID,@QuantityAv,@QuantityIn,'','',0,0,0,'',0,0) "
                    comm.Parameters.Clear()
                    comm.Parameters.AddWithValue("@WareHouseID", CmbWarehouse.SelectedValue)
                    comm.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                    comm.Parameters.AddWithValue("@BranchID", BranchID)
                    comm.Parameters.AddWithValue("@QuantityAv", Val(Convert.ToString(row.Cells("QuantityAv").Value, System.Globalization.CultureInfo.InvariantCulture)))
                    comm.Parameters.AddWithValue("@QuantityIn", Val(Convert.ToString(row.Cells("QuantityAv").Value, System.Globalization.CultureInfo.InvariantCulture)))
                    r = comm.ExecuteNonQuery
                Catch ex As Exception
                End Try
            End If
        Next
        comm.Dispose()
        Conn.Close()
    End Sub
    Private Sub BtnOpenFile_Click(sender As System.Object, e As System.EventArgs) Handles BtnOpenFile.Click
        Try
            ' Opens Items.xlsx from the application folder with the program the shell associates
            ' with it; if it is missing, the error is ignored.
            Dim f As String = Application.StartupPath + "\Items.xlsx"
            Process.Start(f)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' Renumbers the Sr column from 1 over every row except the new-entry row each time rows are
    ''' added, so the numbering stays consecutive after an import. Each addition rewalks all rows,
    ''' and errors such as a missing Sr column are ignored.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim i As Integer = 1

            For Each row As DataGridViewRow In DataGridView1.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
