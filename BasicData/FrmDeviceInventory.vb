' Reads an inventory-device text file and sorts each line into matched or unmatched stock for a
' chosen warehouse. Each line is split on the separator picked in TxtIntreval into a code and a
' quantity. ReadFileSql resets both tables, then tries the code as an item ID in the Quantity
' table, then as a unit barcode (quantity scaled by the unit factor), then as a batch barcode, and
' otherwise lists it as unmatched. Matched lines go to Tb1 shown in DGVINVOICEF; unmatched lines
' go to Tb, shown in DGVINVOICEN and printed. On OK the caller gets the path, warehouse and
' separator in objRe, while Escape leaves objRe(0) empty.
Imports Classes
Imports System.IO 'ReadFileSql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BarcodeLib
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Public Class FrmDeviceInventory
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the unmatched lines under table name ViewIndexOfItems, bound to DGVINVOICEN and passed
    ''' to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Holds the matched lines under table name ItemFound, bound to DGVINVOICEF, with columns
    ''' carrying an N suffix from the query aliases.
    ''' </summary>
    Dim Tb1 As New DataSet
    Dim Ad1 As SqlClient.SqlDataAdapter
    Dim cmd1 As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Result read by the caller: path, warehouse ID and separator after OK, or an empty objRe(0)
    ''' on Escape or cancel.
    ''' </summary>
    Public objRe(2) As Object
    Dim ob(2) As Object
    Dim wherestr As String = ""
    Private Sub FrmDeviceInventory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 2 is the default separator that ReadFileSql uses to split each line.
        TxtIntreval.SelectedIndex = 2

    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Ctrl opens the search form in mode 14, and a returned NOR of "0" means nothing was
            ' picked, so the selection is left as it was.
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = Frm.NOR
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Runs on Load together with FrmDeviceInventory_Load and fills the warehouse list for the
    ''' current branch in the current UI language; any language other than these two leaves the list
    ''' unfilled.
    ''' </summary>
    Private Sub FrmSearchItemStocktaking_Load(sender As Object, e As EventArgs) Handles Me.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "BranchID", BranchID, CmbWarehouse)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "BranchID", BranchID, CmbWarehouse)
        End If

        ' A preset warehouse is selected and locked so the user cannot count a different one.
        If WarehousePosID <> "0" Then
            CmbWarehouse.SelectedValue = WarehousePosID
            CmbWarehouse.Enabled = False
        End If
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter moves focus like Tab, and the function returns False by default, so the key still
        ' gets its normal handling.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            objRe(0) = ""
            Me.Close()
        End If
    End Function
    Private Sub FillGridSearchFound()
        ' The query supplies the column layout that unmatched rows are added to, plus any BranchID
        ' 0 rows; Clear runs first so a new read does not stack on the previous one.
        Ad = New SqlClient.SqlDataAdapter("Select ItemID,ItemName,BatchNo,QuantityAv from dbo.ViewItems where  BranchID=0", SqlConstring)
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb, "ViewIndexOfItems")
        DGVINVOICEN.DataSource = Tb.Tables("ViewIndexOfItems")
    End Sub
    Private Sub FillGridSearchNotFound()
        ' Same layout as FillGridSearchFound, but the columns are aliased with an N suffix to keep
        ' them apart from the unmatched grid's columns.
        Ad1 = New SqlClient.SqlDataAdapter("Select ItemID as ItemIDN,ItemName as ItemNameN,BatchNo as BatchNoN,QuantityAv as QuantityAvN from dbo.ViewItems where  BranchID=0", SqlConstring)
        cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
        Tb1.Clear()
        Ad1.Fill(Tb1, "ItemFound")
        DGVINVOICEF.DataSource = Tb1.Tables("ItemFound")
    End Sub
    Private Sub ADDItemsNotFound(ItemNoR As String, QtyR As String, BatchNoR As String)
        Try
            ' The name is fixed as === because no item was resolved, and Val turns a non-numeric
            ' quantity into 0. Any failure is swallowed and the line is dropped.
            Dim dr As DataRow = Tb.Tables("ViewIndexOfItems").NewRow
            dr("ItemID") = ItemNoR
            dr("ItemName") = "==="
            dr("BatchNo") = BatchNoR
            dr("QuantityAv") = Val(QtyR)
            Tb.Tables("ViewIndexOfItems").Rows.Add(dr)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ADDItemsFound(ItemNoR As String, QtyR As String, BatchNoR As String)
        Try
            ' Stores the resolved item ID and an optional batch number; a failure drops the line
            ' silently.
            Dim dr As DataRow = Tb1.Tables("ItemFound").NewRow
            dr("ItemIDN") = ItemNoR
            dr("ItemNameN") = "==="
            dr("BatchNoN") = BatchNoR
            dr("QuantityAvN") = Val(QtyR)
            Tb1.Tables("ItemFound").Rows.Add(dr)
        Catch ex As Exception
        End Try
    End Sub
    Public Function ReadFileSql()
        Dim Temp_File As StreamReader = Nothing
        Try
            ' Both tables are reset before reading, so each read replaces the earlier results.
            FillGridSearchFound()
            FillGridSearchNotFound()
            Dim Current_Field As String
            Dim BarcodeU As String
            Dim BarcodeI As String = ""
            Temp_File = File.OpenText(TxtPath.Text)
            Dim RecordNumber As Integer = 1
            Do
                Current_Field = Temp_File.ReadLine
                If IsNothing(Current_Field) = False Then
                    ' A line with no separator has no strs(1); the exception then ends the whole
                    ' read at that line with its message, keeping only the rows already added.
                    Dim strs As String() = Current_Field.Split("" & TxtIntreval.Text & "")
                    ' Lookup order is plain item ID in the selected warehouse, then unit barcode,
                    ' then batch barcode, and the first hit wins.
                    If ChechItemNo(strs(0)) = True Then
                        ADDItemsFound(strs(0), strs(1), "")
                    Else
                        BarcodeI = Clsmain.GetUnitBarcode(strs(0), "I")
                        If BarcodeI <> "" Then   'تحقق اذا الحقل الاول من الاكسل هو باركود
                            BarcodeU = Clsmain.GetUnitBarcode(strs(0), "U")
                            strs(0) = BarcodeI
                            ' A line with quantity 3 whose unit gives a U value of 12 is recorded
                            ' as 36 under the item ID.
                            ADDItemsFound(strs(0), strs(1) * Val(BarcodeU), "")
                        Else
                            BarcodeI = Clsmain.GetBatchBarcode(strs(0))
                            If BarcodeI <> "" Then
                                ' For a batch barcode, the scanned code is kept as the batch
                                ' number and the returned value becomes the item ID.
                                ADDItemsFound(BarcodeI, strs(1), strs(0))
                            Else
                                ADDItemsNotFound(strs(0), strs(1), "")
                            End If
                        End If
                    End If
                End If
            Loop Until Current_Field Is Nothing
            ' This is the normal end of the read; Finally closes the reader a second time, which
            ' has no further effect.
            Temp_File.Close()
            FileClose(1)
            Exit Function
        Catch ex As Exception
            ' Any error stops the read, and rows added before it stay in the grids.
            MessageBox.Show(ex.Message)
        Finally
            If Temp_File IsNot Nothing Then Temp_File.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when a Quantity row exists for the code in the current branch and selected
    ''' warehouse. A connection or query error returns False, which sends the code on to the barcode
    ''' lookups.
    ''' </summary>
    Function ChechItemNo(ByVal ItemID As String) As Boolean
        Dim cn As New SqlClient.SqlConnection
        Dim Dtr As SqlClient.SqlDataReader = Nothing
        Try
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "select ItemID FROM Quantity where ItemID=@ItemID and BranchID=@BranchID And WareHouseID=@WareHouseID"
            cmd.Parameters.AddWithValue("@ItemID", ItemID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@WareHouseID", CmbWarehouse.SelectedValue)
            Dtr = cmd.ExecuteReader
            If Dtr.Read Then
                ChechItemNo = True
            Else
                ChechItemNo = False
            End If
            Dtr.Close()
            cn.Close()
        Catch ex As Exception
        Finally
            If Dtr IsNot Nothing Then Dtr.Close()
            cn.Close()
        End Try
    End Function
    Private Sub BtnOkDevice_Click(sender As Object, e As EventArgs) Handles BtnOkDevice.Click
        ' Only the path, warehouse and separator are returned, not the grid rows.
        If DGVINVOICEF.Rows.Count > 0 Then
            objRe(0) = TxtPath.Text
            objRe(1) = CmbWarehouse.SelectedValue
            objRe(2) = TxtIntreval.Text
            Me.Close()
        Else
            MessageBox.Show(Clsmain.GetMsg("NotReaderDivN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        Dim FileName As String
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            FileName = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString
        End If
        ' Validation runs even when the dialog was cancelled, so a path already in TxtPath is read
        ' again.
        If Validations() = True Then
            ReadFileSql()
        End If
    End Sub
    ''' <summary>
    ''' Each missing input is reported, so two messages can appear; the result is False if either
    ''' input is empty.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()
            Validations = False
        End If
        If CmbWarehouse.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("WareStockN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehouse.Focus()
            Validations = False
        End If
    End Function
    Private Sub BbtCancelDevice_Click(sender As Object, e As EventArgs)
        objRe(0) = ""
        Me.Close()
    End Sub
    Private Sub DGVINVOICEF_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICEF.CellContentClick
    End Sub
    ''' <summary>
    ''' Handling DataError with an empty body suppresses the grid's default error dialog for bad
    ''' cell values.
    ''' </summary>
    Private Sub DGVINVOICEF_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICEF.DataError
        Try
            Exit Sub
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub DGVINVOICEN_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICEN.CellContentClick
    End Sub
    Private Sub DGVINVOICEN_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICEN.DataError
        Try
            Exit Sub
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers SrN from 1 across every row on each add, skipping the new-row placeholder, so
    ''' numbering stays continuous after a bulk fill.
    ''' </summary>
    Private Sub DGVINVOICEF_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICEF.RowsAdded
        Try
            Dim Numberesacala As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICEF.Rows
                If Not row.IsNewRow Then
                    row.Cells("SrN").Value = Numberesacala
                    Numberesacala += 1
                End If
            Next
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Gives the unmatched grid's Sr column the same continuous numbering.
    ''' </summary>
    Private Sub DGVINVOICEN_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICEN.RowsAdded
        Try
            Dim Numberesacala As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICEN.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = Numberesacala
                    Numberesacala += 1
                End If
            Next
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            Dim ToReportDir As String
            ' The report file must sit beside the executable.
            ToReportDir = System.Windows.Forms.Application.StartupPath & "\" & "NotItemsInventory" & ".rpt"
            Dim objRptClient As New Reports.ClsReport
            ' Only the unmatched table is printed, and errors while preparing or showing the
            ' report are ignored.
            objRptClient.SetvaluesForReport("", Tb, ToReportDir, "ViewIndexOfItems")
            Dim oRpt As New Reports.FrmMainReport
            oRpt.Show()
        Catch ex As Exception
        End Try
    End Function
End Class
