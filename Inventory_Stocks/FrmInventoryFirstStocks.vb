Imports System.Data
Imports System.Data.SqlClient

Public Class FrmInventoryFirstStocks

    Dim Clsmain As New Classes.ClsClasses
    Dim X As Boolean = True
    ''' <summary>
    ''' Shared by every loader and bound to DGVINVOICE. Its column names come from the loader
    ''' queries' aliases, so ReadFileSql and the grid code depend on ItemID, WarehouseID, BatchNo,
    ''' QuantityIn, CostPrice and E existing.
    ''' </summary>
    Private Tb As New DataTable
    Private TbD As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' "0" means the search dialog, "1" the device file and "2" inventory pages; only "2" makes
    ''' saving offer the price update.
    ''' </summary>
    Dim TyIN As String = "0"
    ''' <summary>
    ''' Holds the grid row index from the last click as text, and is cleared again after a confirmed
    ''' delete.
    ''' </summary>
    Dim DeleteROW As String = ""


    Private Sub FrmInventoryFirstStocks_Load(ByVal sender As System.Object, ByVal ev As System.EventArgs) Handles Me.Load
        ' The Arabic layout is the form's designed layout, so only English needs the controls
        ' mirrored.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors each direct child of the form's top-level panels horizontally: new Left = panel
    ''' width - (Left + Width). For example, a 100-wide control at Left 20 in a 500-wide panel moves
    ''' to Left 380. Controls nested deeper, or outside panels, are not moved.
    ''' </summary>
    Sub flipflop()
        For Each c As Control In Me.Controls
            If TypeOf c Is Panel Then
                For Each c1 As Control In c.Controls
                    Dim d1 As Control = c1
                    d1.Location = New Point(Val(c.Width - (c1.Left + c1.Width)), c1.Top)
                    d1.RightToLeft = Windows.Forms.RightToLeft.No
                    d1 = Nothing
                Next
            End If
        Next
        Me.DGVINVOICE.RightToLeft = Windows.Forms.RightToLeft.No
    End Sub

    Private Sub FrmInventoryFirstStocks_Shown(ByVal sender As Object, ByVal ev As System.EventArgs) Handles Me.Shown
        ' The permission string is fetched for the logged-in user and branch and stored globally
        ' before SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        ' Starts in view mode, with QuantityIn read-only and Save disabled.
        BTNENABLEDTRUE()
    End Sub
    Private Sub SetThisFormPermissions()
        ' Permission 26 decides whether the device-file import is available.
        BtnInventoryDevice.Enabled = ClsPer.HasPermission(PermissionString, 26) 'Show
    End Sub
    ''' <summary>
    ''' Returns True when a Quantity row exists for the item in the current branch and the given
    ''' warehouse. Errors are rethrown, so inside ReadFileSql they reach its outer Catch and stop
    ''' the whole import.
    ''' </summary>
    Function ChechItemNo(ByVal ItemID As String, ByVal WarID As String) As Boolean
        Try
            Using SqlConQ As New SqlClient.SqlConnection
            SqlConQ.ConnectionString = SqlConstring
            Dim cmdCod As New SqlClient.SqlCommand
            cmdCod.Connection = SqlConQ
            SqlConQ.Open()
            cmdCod.CommandText = "Select ItemID FROM dbo.Quantity where  ItemID=@ItemID and BranchID=@BranchID and WarehouseID=@WarID"
            cmdCod.Parameters.AddWithValue("@ItemID", ItemID)
            cmdCod.Parameters.AddWithValue("@BranchID", BranchID)
            cmdCod.Parameters.AddWithValue("@WarID", WarID)
            Dim sqlReaderC As SqlClient.SqlDataReader = cmdCod.ExecuteReader
            ' Only whether a first row exists matters; the column value is ignored.
            If sqlReaderC.Read() Then
                ChechItemNo = True
            Else
                ChechItemNo = False
            End If
            sqlReaderC.Close()
            SqlConQ.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' UnitColumn is placed directly into the SQL text, so callers pass only the fixed column names
    ''' MName or MNameEng. The item's MDCodeUnit selects the MainData row. The result is "" when
    ''' there is no row, a null, or any error.
    ''' </summary>
    Private Function GetItemUnitName(ByVal UnitColumn As String, ByVal ItemID As String) As String
        Try
            Using SqlConU As New SqlClient.SqlConnection(SqlConstring)
                Using cmdU As New SqlClient.SqlCommand("Select " & UnitColumn & " from MainData where MDCode = (Select MDCodeUnit from Items Where ItemID=@ItemID)", SqlConU)
                    cmdU.Parameters.AddWithValue("@ItemID", ItemID)
                    SqlConU.Open()
                    Dim Result As Object = cmdU.ExecuteScalar()
                    If Result Is Nothing OrElse IsDBNull(Result) Then Return ""
                    Return Result.ToString
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Reads the file line by line as code, separator, quantity. A code resolves in one of three
    ''' ways: as an item ID stocked in the warehouse, as a unit barcode (item plus multiplier), or
    ''' as a batch barcode (item plus batch). If the grid already has the same item, warehouse and
    ''' batch, the quantity is added to that row instead of adding a new one. Codes that match none
    ''' of the three are skipped.
    ''' </summary>
    Function ReadFileSql(ByVal PathDoc As String, ByVal WareID As String, ByVal PathPoint As String)
        Dim SF As New Classes.FrmPleaseWait
        SF.Show()
        ' Lets the wait form paint before the blocking work starts.
        System.Windows.Forms.Application.DoEvents()

        Dim WareHouse As String = ""
        Try
            If currentLanguage = "ar-Sa" Then
                ' The warehouse name is looked up once per file, in the current language, and
                ' copied into every added row.
                WareHouse = Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", WareID)
            ElseIf currentLanguage = "en-Us" Then
                WareHouse = Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", WareID)
            End If
            ' Removes rows only; the columns set up by FillGridInventory stay.
            Tb.Clear()
            Using io As IO.StreamReader = System.IO.File.OpenText(PathDoc)
            Dim strLine As String
            Dim sLen As Integer = 1
            Do
                strLine = io.ReadLine()
                If IsNothing(strLine) = False Then
                    ' Part(0) is the scanned code and Part(1) the counted quantity.
                    Dim Part() As String = strLine.Split("" & PathPoint & "")
                    Dim unitbarcode As String
                    If ChechItemNo(Part(0), WareID) = True Then
                        Try


                            Dim ROW As DataRow = Tb.NewRow
                            ' IsValis returns "" when no grid row has this item, warehouse and an
                            ' empty batch; otherwise it returns that row's index.
                            If IsValis(Part(0), WareID, "") = "" Then
                                ROW("ItemID") = Part(0)
                                ROW("WarehouseID") = WareID
                                If currentLanguage = "ar-Sa" Then
                                    ROW("ItemName") = Clsmain.GetEnter4("Items", "ItemName", "ItemID", ROW("ItemID"))
                                    ROW("Units") = GetItemUnitName("MName", ROW("ItemID").ToString)
                                ElseIf currentLanguage = "en-Us" Then
                                    ROW("ItemName") = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", ROW("ItemID"))
                                    ROW("Units") = GetItemUnitName("MNameEng", ROW("ItemID").ToString)
                                End If
                                ROW("WareHouse") = WareHouse
                                ' Val turns non-numeric text into 0.
                                ROW("QuantityIn") = Val(Part(1))
                                ROW("BatchNo") = ""
                                ROW("E") = 1
                                Tb.Rows.Add(ROW)
                                ' IsValis scans the grid rows, not Tb, so the new row must be
                                ' shown in the grid for a later duplicate line to merge into it.
                                DGVINVOICE.DataSource = Tb
                            Else
                                ' A repeated direct code adds its quantity to the existing row.
                                EditInvoice(IsValis(Part(0), WareID, ""), Part(1))
                            End If

                        Catch ex As Exception

                        End Try
                    Else
                        ' Not an item stocked here, so the code is tried as a unit barcode: "I"
                        ' returns the item ID and "U" the unit's quantity factor.
                        unitbarcode = Clsmain.GetUnitBarcode(Part(0), "I")
                        If unitbarcode <> "" Then
                            Dim QtyFu As String = Clsmain.GetUnitBarcode(Part(0), "U")
                            Dim ROW As DataRow = Tb.NewRow
                            Part(0) = unitbarcode
                            If IsValis(Part(0), WareID, "") = "" Then
                                ROW("ItemID") = Part(0)
                                ROW("WarehouseID") = WareID
                                If currentLanguage = "ar-Sa" Then
                                    ROW("ItemName") = Clsmain.GetEnter4("Items", "ItemName", "ItemID", ROW("ItemID"))
                                    ROW("Units") = GetItemUnitName("MName", ROW("ItemID").ToString)
                                ElseIf currentLanguage = "en-Us" Then
                                    ROW("ItemName") = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", ROW("ItemID"))
                                    ROW("Units") = GetItemUnitName("MNameEng", ROW("ItemID").ToString)
                                End If
                                ROW("WareHouse") = WareHouse
                                ' Converts units to the base quantity; for example, 3 scanned at a
                                ' factor of 12 gives 36.
                                ROW("QuantityIn") = Val(Part(1)) * Val(QtyFu)
                                ROW("BatchNo") = ""
                                ROW("E") = 1
                                Tb.Rows.Add(ROW)
                                DGVINVOICE.DataSource = Tb
                            Else
                                ' A duplicate unit barcode also adds the converted quantity, so 3
                                ' more at a factor of 12 adds 36.
                                EditInvoice(IsValis(Part(0), WareID, ""), Part(1) * Val(QtyFu))
                            End If
                        Else
                            Dim ROW As DataRow = Tb.NewRow
                            ' As a last resort the code is a batch barcode: the item comes from
                            ' GetBatchBarcode and the scanned code is stored as BatchNo.
                            unitbarcode = Clsmain.GetBatchBarcode(Part(0))
                            If unitbarcode <> "" Then
                                ' The match includes the batch, so the same item in different
                                ' batches stays in separate rows.
                                If IsValis(unitbarcode, WareID, Part(0)) = "" Then
                                    ROW("ItemID") = unitbarcode
                                    ROW("WarehouseID") = WareID
                                    If currentLanguage = "ar-Sa" Then
                                        ROW("ItemName") = Clsmain.GetEnter4("Items", "ItemName", "ItemID", ROW("ItemID"))
                                        ROW("Units") = GetItemUnitName("MName", ROW("ItemID").ToString)
                                    ElseIf currentLanguage = "en-Us" Then
                                        ROW("ItemName") = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", ROW("ItemID"))
                                        ROW("Units") = GetItemUnitName("MNameEng", ROW("ItemID").ToString)
                                    End If
                                    ROW("WareHouse") = WareHouse
                                    ROW("QuantityIn") = Val(Part(1))
                                    ROW("BatchNo") = Part(0)
                                    ROW("E") = 1
                                    Tb.Rows.Add(ROW)
                                    DGVINVOICE.DataSource = Tb
                                Else
                                    EditInvoice(IsValis(unitbarcode, WareID, Part(0)), Part(1))
                                End If
                            End If
                        End If


                    End If
                End If
            Loop Until strLine Is Nothing
            io.Close()
            End Using
            FileClose(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Clsmain.DBOperation()
        SF.Close()
    End Function
    ''' <summary>
    ''' Recomputes the totals from the grid: for example, rows with 5 and 2.5 give 7.5. Non-numeric
    ''' cells count as 0 through Val. The item count is the grid's row count.
    ''' </summary>
    Function SUMTotal()
        '**************** totol line ********************************
        TxtTotalQty.Text = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotalQty.Text = Val(row.Cells("QuantityIn").Value) + Val(TxtTotalQty.Text)
        Next
        TxtCountItemNo.Text = DGVINVOICE.Rows.Count
    End Function
    ''' <summary>
    ''' ROW is the index text returned by IsValis, converted to Integer. Qty is added to the cell's
    ''' current value, and any error leaves the row unchanged.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer, ByVal Qty As String)
        Try


            DGVINVOICE.Rows(ROW).Cells("QuantityIn").Value = DGVINVOICE.Rows(ROW).Cells("QuantityIn").Value + Val(Qty)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the index of the first grid row matching item i, warehouse i2 and batch i3, or ""
    ''' when none matches. If a comparison throws, the result stays "" and the caller adds a new
    ''' row.
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i2 As String, ByVal i3 As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = i And row.Cells("WareHouseID").Value = i2 And row.Cells("BatchNo").Value = i3 Then
                    Dim E1 As Int32
                    E1 = row.Cells("ItemID").RowIndex
                    IsValis = E1.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' CmdSql is a WHERE fragment from the search dialog. TyOty narrows by QuantityAv: 1 zero, 2
    ''' positive, 3 negative, 4 non-zero, anything else no filter. TyOrd sorts the default view by
    ''' ItemID (0) or ItemName (1).
    ''' </summary>
    Private Sub FillGridInventory(ByVal CmdSql As String, ByVal TyOrd As Integer, ByVal TyOty As Integer)
        Dim SF As New Classes.FrmPleaseWait
        SF.Show()
        System.Windows.Forms.Application.DoEvents()

        Try
            If TyOty = 1 Then
                CmdSql = CmdSql + " And QuantityAv =0"
            ElseIf TyOty = 2 Then
                CmdSql = CmdSql + " And QuantityAv >0"
            ElseIf TyOty = 3 Then
                CmdSql = CmdSql + " And QuantityAv <0"
            ElseIf TyOty = 4 Then
                CmdSql = CmdSql + " And QuantityAv <>0"
            End If
            Tb.Clear()
            Dim ItemName As String = ""
            Dim Units As String = ""
            Dim Warina As String = ""
            ' The language only picks the source columns; the aliases stay the same, so grid
            ' columns and later code work for both languages.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                Units = "Units"
                Warina = "WarehouseName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                Units = "UnitsEng"
                Warina = "WarehouseNameEng"
            End If
            ' Items with TypeItems = 1 are excluded, and E is set to 0 for every row here, while
            ' the barcode loader sets it to 1.
            Ad = New SqlClient.SqlDataAdapter("Select ItemID," & ItemName & " as ItemName," & Units & " as Units,WareHouseID, " & Warina & " as WareHouse,BatchNo,QuantityIn,PriceAverage as CostPrice,0 as E from dbo.ViewItems where " & CmdSql & " And TypeItems<>1", SqlConstring)
            ' Saving in this form goes through the explicit UPDATE in UpdateQtyBalance, not
            ' through this adapter.
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            If TyOrd = 0 Then
                ' Sorting is set on DefaultView, which is what the bound grid displays.
                Tb.DefaultView.Sort = "ItemID"
            ElseIf TyOrd = 1 Then
                Tb.DefaultView.Sort = "ItemName"
            End If
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        SF.Close()
    End Sub
    ''' <summary>
    ''' Only acts in edit mode. A confirmed click on the Delete column removes the row from the grid
    ''' only; its database record is then simply left out of the save.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal ev As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Dim [GET] As String
        Dim E1 As Int32
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                E1 = ev.RowIndex
                Me.DeleteROW = E1.ToString
                If ev.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then

                    ' No is the default button, so pressing Enter does not delete.
                    [GET] = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If [GET] = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                    End If
                Else

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid's default error dialog for bad cell input, such as text
    ''' typed into QuantityIn.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal ev As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus like Tab, F5 saves while editing, Escape closes only in view mode, and F3
    ''' enters edit mode. The key is always passed on to the base handler as well.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else

            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' View mode. Exit is enabled only here, so the form cannot be closed with the button or Escape
    ''' during an edit.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        DGVINVOICE.Columns("QuantityIn").ReadOnly = True
    End Sub
    Public Sub BTNUPDATERECORD()
        X = True
        BtnEnableFalse()
    End Sub
    ''' <summary>
    ''' Edit mode: QuantityIn becomes editable and Save is the only way back to view mode.
    ''' </summary>
    Private Sub BtnEnableFalse()

        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        DGVINVOICE.Columns("QuantityIn").ReadOnly = False
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal ev As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' The order matters: EditQtyStock recomputes balances from the QuantityIn that
    ''' UpdateQtyBalance has just written, so it must run after it. An empty grid only shows a
    ''' message.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()

        Dim [GET] As String
        If DGVINVOICE.Rows.Count > 0 Then

            [GET] = MessageBox.Show(Clsmain.GetMsg("EditOpenQty"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If [GET] = vbYes Then

                UpdateQtyBalance()
                BTNENABLEDTRUE()
                EditQtyStock()
                SUMTotal()
                ' The price update is offered only after loading from inventory pages.
                If TyIN = "2" Then
                    Dim GET2 As String
                    GET2 = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItemsStock"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If GET2 = vbYes Then
                        UpdatePriceQtyBalance()
                    End If

                End If

            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    ''' <summary>
    ''' For each grid row, sets both price columns of every UnitsItems row for the item in this
    ''' branch to that unit's own Qty times CostPrice, rounded to 3 places. For example, Qty 12 and
    ''' cost 1.25 give 15. Each row is logged through SaveAllTransfer with code 14. The Finally
    ''' block closes the connection even when an update throws.
    ''' </summary>
    Private Sub UpdatePriceQtyBalance()
        Dim SqlConQ As New SqlClient.SqlConnection
        SqlConQ.ConnectionString = SqlConstring
        Try
        If SqlConQ.State = ConnectionState.Closed Then SqlConQ.Open()
        Dim SqlComanR As New SqlClient.SqlCommand
        SqlComanR.Connection = SqlConQ
        SqlComanR.CommandType = CommandType.Text
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.IsNewRow = False Then
                SqlComanR.Parameters.Clear()
                SqlComanR.CommandText = "Update  UnitsItems set UnitPriceAverage=Round(Qty*@CostPrice,3),UnitPriceCostOpen=Round(Qty*@CostPrice,3)  Where ItemID= @ItemID and BranchID=@BranchID"
                SqlComanR.Parameters.AddWithValue("@CostPrice", Val(row.Cells("CostPrice").Value.ToString))
                SqlComanR.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                SqlComanR.Parameters.AddWithValue("@BranchID", BranchID)
                SqlComanR.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, EnumDoc.Edit, row.Cells("ItemID").Value.ToString, BranchID)
            End If
        Next
        SqlComanR.Dispose()
        Finally
        SqlConQ.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Covers every Quantity row in the branch for items whose TypeItems is not 1, not just the
    ''' grid rows. Diff = QuantityIn + incoming - outgoing, each part rounded to 3 places. For
    ''' example, 10 + 5 - 3 = 12; with QtyAv at 11, UpdateBalanceQty is called with 12. Rows where
    ''' the two already agree are left alone.
    ''' </summary>
    Function EditQtyStock()
        Try
            Dim DS2 As New DataSet
            DS2.Clear()
            Dim Sdd As New SqlClient.SqlDataAdapter("Select WareHouseID,ItemID ,BatchNo,isnull(Round(QuantityAv,3),0) As QtyAv,isnull(Round(QuantityIn,3),0)+isnull(Round( " & GetSum("I") & ",3),0)-isnull(Round( " & GetSum("O") & ",3),0)  as Diff from Quantity Where ItemID in (Select ItemID from Items where TypeItems<>1)  and BranchID=" & BranchID & "" & "", SqlConstring)
            Dim CB2 As New SqlClient.SqlCommandBuilder(Sdd)
            DS2.Clear()
            Sdd.Fill(DS2, "OP")
            For i As Integer = 0 To DS2.Tables("OP").Rows.Count - 1
                If Val(DS2.Tables("OP").Rows(i)("QtyAv").ToString) <> Val(DS2.Tables("OP").Rows(i)("Diff").ToString) Then
                    Clsmain.UpdateBalanceQty(Val(DS2.Tables("OP").Rows(i)("Diff").ToString), DS2.Tables("OP").Rows(i)("WareHouseID").ToString, DS2.Tables("OP").Rows(i)("ItemID").ToString, DS2.Tables("OP").Rows(i)("BatchNo").ToString, BranchID)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function
    ''' <summary>
    ''' Returns SQL text for a correlated subquery tied to the outer Quantity row by item,
    ''' warehouse, batch and branch, limited to the global FinancialID. Detail quantities count as
    ''' (Quantity + QuantityBouns) * QuantityFull, and each side uses its own FrmValue list with
    ''' ProductItem/OfferItem conditions for some codes. Any argument other than "I" or "O" returns
    ''' Nothing.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        If NoR = "I" Then
            Dim StrSql3 As String = ""
            ' For FrmValue 7, only the positive part of QuantityBouns - Quantity counts as
            ' incoming; for example, Quantity 4 and QuantityBouns 6 add 2.
            StrSql3 = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FinancialID=" & FinancialID & " and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FinancialID=" & FinancialID & " and  FrmValue =7))"
            Return StrSql3
        End If
        If NoR = "O" Then
            Dim StrSql3 As String = ""
            ' For FrmValue 7, a negative QuantityBouns - Quantity counts as outgoing; for example,
            ' Quantity 6 and QuantityBouns 4 add 2.
            StrSql3 = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and FinancialID=" & FinancialID & " and  FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and FinancialID=" & FinancialID & " and  FrmValue =7))"
            Return StrSql3
        End If
    End Function
    ''' <summary>
    ''' Writes each grid row's QuantityIn to the matching Quantity row, keyed by item, warehouse,
    ''' branch and batch; a row with no match changes nothing. A failing row does not stop the loop.
    ''' Only the last error message is kept and shown after the loop. Each row is logged with code
    ''' 53.
    ''' </summary>
    Function UpdateQtyBalance()
        Dim SqlConQ As New SqlClient.SqlConnection
        SqlConQ.ConnectionString = SqlConstring
        If SqlConQ.State = ConnectionState.Closed Then SqlConQ.Open()
        Dim SqlComanR As New SqlClient.SqlCommand
        SqlComanR.Connection = SqlConQ
        SqlComanR.CommandType = CommandType.Text
        Dim SaveError As String = ""

        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.IsNewRow = False Then

                Try
                    SqlComanR.Parameters.Clear()
                    SqlComanR.CommandText = "Update  Quantity  Set [QuantityIn]=@QuantityIn   where ItemID= @ItemID and WareHouseID=@WareHouseID  and BranchID=@BranchID and BatchNo=@BatchNo"
                    SqlComanR.Parameters.AddWithValue("@QuantityIn", Val(row.Cells("QuantityIn").Value.ToString))
                    SqlComanR.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                    SqlComanR.Parameters.AddWithValue("@WareHouseID", row.Cells("WareHouseID").Value.ToString)
                    SqlComanR.Parameters.AddWithValue("@BranchID", BranchID)
                    SqlComanR.Parameters.AddWithValue("@BatchNo", row.Cells("BatchNo").Value.ToString)
                    SqlComanR.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("تعديل الكمية الافتتاحية للأصناف", 53, EnumDoc.Edit, row.Cells("ItemID").Value.ToString, BranchID)
                Catch ex As Exception
                    SaveError = ex.Message
                End Try
            End If
        Next
        If SaveError <> "" Then MessageBox.Show(SaveError, Clsmain.GetMsg("HeaderRepN"))
        Me.BtnSave.Enabled = False
        SqlComanR.Dispose()
        SqlConQ.Close()
    End Function
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal ev As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal ev As System.Windows.Forms.KeyPressEventArgs)

        ' Allows Enter (13), NUL (0), Backspace (8) and digits; any other key is swallowed.
        If Not (Asc(ev.KeyChar) = 13 OrElse Asc(ev.KeyChar) = 0 OrElse Asc(ev.KeyChar) = 8 OrElse IsNumeric(ev.KeyChar)) Then ev.Handled = True
    End Sub
    '******************************************************************
    Private Sub BtnInventorySearchItems_Click(ByVal sender As Object, ByVal ev As System.EventArgs) Handles BtnInventorySearchItems.Click
        ' An empty CmdR1 from the search dialog means nothing was chosen, and the grid is left as
        ' it was.
        TyIN = "0"
        Dim C As New FrmInventorySearchItems
        C.ShowDialog()
        If C.CmdR1 <> "" Then

            ' CmdR1 and CmdR are joined into the WHERE fragment that FillGridInventory extends.
            FillGridInventory(C.CmdR1 + C.CmdR, C.TypOr, C.TypQty)
            SUMTotal()
        Else

        End If

    End Sub

    Private Sub BtnInventoryDevice_Click(ByVal sender As Object, ByVal ev As System.EventArgs) Handles BtnInventoryDevice.Click
        ' objRe from the device dialog supplies the file path, the warehouse ID and the separator,
        ' in ReadFileSql's parameter order.
        TyIN = "1"
        Dim FF As New BasicData.FrmDeviceInventory
        FF.ShowDialog()
        If FF.objRe(0) <> "" Then

            ' Runs the view query filtered on BranchID=0 so that Tb gets the view's columns before
            ' ReadFileSql adds file rows to them.
            FillGridInventory("BranchID=0", 0, 0)
            ReadFileSql(FF.objRe(0), FF.objRe(1), FF.objRe(2))
            SUMTotal()
        Else

        End If
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal ev As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' sql is the InventoryID list from the pages dialog. Counted lines are grouped by item,
    ''' warehouse, unit and batch, and QuantityIn sums InventoryQuantity * QuantityFull; for
    ''' example, 2 at factor 12 plus 5 at factor 1 gives 29. CostPrice is
    ''' Sum(CostPrice)/Sum(QuantityFull), rounded to 3 places. Lines with QuantityFull 0 are
    ''' excluded, which keeps the divisor non-zero.
    ''' </summary>
    Private Sub FillGridInventoryBarcode(ByVal sql As String)
        Dim SF As New Classes.FrmPleaseWait
        SF.Show()
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim ItemName As String = ""
            Dim Units As String = ""
            Dim Warina As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                Units = "MName"
                Warina = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                Units = "MNameEng"
                Warina = "BWBrWaNameEng"
            End If
            Tb.Clear()
            Ad = New SqlClient.SqlDataAdapter("SELECT  ItemID, " & ItemName & " as ItemName,(select " & Units & " from MainData where MainData.MDCode=View_PageNo.MDCodeUnit) as Units,WareHouseID,(Select " & Warina & " from BranchsAndWarehouse where BranchsAndWarehouse.BWCode=View_PageNo.WareHouseID) as WareHouse ,BatchNo, " & _
" Sum(InventoryQuantity*QuantityFull) as QuantityIn,Round(Sum(CostPrice)/sum(QuantityFull),3) as CostPrice, 1 as E" & _
" FROM View_PageNo where BranchID=" & BranchID & " and QuantityFull<>0 and InventoryID in (" & sql & ")" & _
" GROUP BY BranchID, ItemID," & ItemName & ", WareHouseID,MDCodeUnit,BatchNo", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        SF.Close()
    End Sub
    Private Sub BtnInventoryBarcodeNo_Click(ByVal sender As Object, ByVal ev As System.EventArgs) Handles BtnInventoryBarcodeNo.Click
        ' Marks this source so that saving offers the price update.
        TyIN = "2"
        Dim C As New FrmInventorySearchPages()
        C.ShowDialog()
        If C.Sql <> "" Then
            FillGridInventoryBarcode(C.Sql)
            SUMTotal()
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal ev As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
