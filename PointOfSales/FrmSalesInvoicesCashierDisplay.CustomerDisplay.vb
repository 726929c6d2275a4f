' Drives the cashier screen's serial customer display and the invoice line grid. GetScaleSetting
' reads registry values into shared form fields: window size, background image, port settings and
' POS/weight settings. Display4CustomerWelcome turns the stored option names into parity, data-bit
' and stop-bit values. The other two display routines reuse those values without recomputing them,
' so they depend on the welcome routine having run. Each display routine opens a new port, sends
' one byte of value 12 and then text, and closes the port. Clicking a grid row copies it into the
' entry controls and records DeleteROW, which DeleteItems requires before it removes a line.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports Classes

Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits Form

    ''' <summary>
    ''' A DSH value that is missing or non-numeric gives Val = 0 and keeps the designer size. Any
    ''' other value applies both DSH and DSW.
    ''' </summary>
    Public Sub GetScaleSetting()
        Dim x As Boolean
        x = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "DSH")) = 0
        If x = True Then

        Else
            Me.Height = CInt(Clsmain.GetRegValue(Clsmain.GetApplicationName, "DSH"))
            Me.Width = CInt(Clsmain.GetRegValue(Clsmain.GetApplicationName, "DSW"))
        End If
        ' An empty BGDisplay keeps the current picture. Any error while loading the file is
        ' swallowed, so a bad path leaves the background unchanged.
        x = Clsmain.GetRegValue(Clsmain.GetApplicationName, "BGDisplay") = ""
        If x = True Then

        Else
            Try
                Me.PictureBox3.Image = Image.FromFile(Clsmain.GetRegValue(Clsmain.GetApplicationName, "BGDisplay"))

            Catch ex As Exception
            End Try
        End If

        ' Val strips non-numeric input, so SecBg always holds a number as text: "abc" becomes "0"
        ' and "15" stays "15".
        SecBg = CStr(Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "DSS")))

        ' Serial settings are read only when ZPortNo exists. Otherwise PortNo is empty, and all
        ' three display routines then skip the port entirely.
        x = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZPortNo") Is Nothing
        If x = True Then
            PortNo = ""
        Else
            MSGWelcome = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZMSGWelcome")
            PortNo = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZPortNo")
            Speed = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZSpeed")
            ParityNo = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZParityNo")
            DataBit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZDataBit")
            StopBit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZStopBit")
            HandShaking = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZHandShaking")
        End If

        POSFlag = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PostFlag")
        PosCode = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PosCode")
        TotalPriceCategory = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Price")
        Weight = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Weight")
        CheckDigit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CheckDigit")
        WeightTax = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChTax")
    End Sub
    ''' <summary>
    ''' Translates the stored option names into port values before writing the welcome text. A name
    ''' that matches no branch leaves the earlier value of that field unchanged.
    ''' </summary>
    Private Sub Display4CustomerWelcome()

        Try
            If PortNo <> "" Then
                Dim PartySndX As String = ParityNo.Trim
                If PartySndX = "rdoOdd" Then
                    ParitySelected = Parity.Odd

                ElseIf PartySndX = "rdoEven" Then
                    ParitySelected = Parity.Even

                ElseIf PartySndX = "rdoNonePartiy" Then
                    ParitySelected = Parity.None

                ElseIf PartySndX = "rdoMark" Then
                    ParitySelected = Parity.Mark

                ElseIf PartySndX = "rdoSpace" Then
                    ParitySelected = Parity.Space

                End If
                Dim DataSnd As String = DataBit.Trim
                If DataSnd = "rdo4" Then
                    DataSelected = 4

                ElseIf DataSnd = "rdo5" Then
                    DataSelected = 5

                ElseIf DataSnd = "rdo6" Then
                    DataSelected = 6

                ElseIf DataSnd = "rdo7" Then
                    DataSelected = 7

                ElseIf DataSnd = "rdo8" Then
                    DataSelected = 8

                End If

                ' Parity members carry the stop-bit numbers here, and the cast further down turns
                ' them into StopBits values. Odd is 1 (One), Mark is 3 (OnePointFive) and Even is
                ' 2 (Two). For example, "rd1Point5" becomes Parity.Mark, which is 3, which becomes
                ' StopBits.OnePointFive.
                Dim StopSnd As String = StopBit.Trim
                If StopSnd = "rdo1" Then
                    StopSelected = Parity.Odd

                ElseIf StopSnd = "rd1Point5" Then
                    StopSelected = Parity.Mark

                ElseIf StopSnd = "rdo2" Then
                    StopSelected = Parity.Even
                End If


                Dim myPort As IO.Ports.SerialPort
                myPort = New SerialPort
                myPort.PortName = PortNo
                myPort.BaudRate = Speed
                myPort.Parity = ParitySelected
                myPort.DataBits = CType(DataSelected, Integer)
                myPort.StopBits = CType(StopSelected, Integer)
                ' Open failures, such as a busy or absent port, reach the outer Catch and are
                ' dropped, so the sale continues with no display output.
                myPort.Open()
                ' The Finally releases the port even when a write fails, so the next display call
                ' can open it again.
                Try
                Dim myByteBuffer(0) As Byte


                myByteBuffer(0) = 12
                myPort.Write(myByteBuffer, 0, 1)
                ' The 500 ms pause follows the control byte and blocks the UI thread before the
                ' text is sent.
                System.Threading.Thread.Sleep(500)
                myPort.WriteLine(MSGWelcome)

                Finally
                myPort.Close()
                myPort.Dispose()
                myPort = Nothing
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses the parity, data and stop values left by Display4CustomerWelcome rather than
    ''' recomputing them from the registry strings.
    ''' </summary>
    Private Sub Display4Customer()

        Try
            If PortNo <> "" Then

                Dim myPort As IO.Ports.SerialPort
                myPort = New SerialPort
                myPort.PortName = PortNo
                myPort.BaudRate = Speed
                myPort.Parity = ParitySelected
                myPort.DataBits = CType(DataSelected, Integer)
                myPort.StopBits = CType(StopSelected, Integer)
                myPort.Open()
                Try
                Dim myByteBuffer(0) As Byte

                myByteBuffer(0) = 12
                myPort.Write(myByteBuffer, 0, 1)
                System.Threading.Thread.Sleep(500)
                ' Val turns non-numeric text into 0, so a text of "12.50" is sent as "12.5" and an
                ' empty box is sent as "0".
                Dim PriceSml As Double = Val(TxtNetItems.Text)

                ' The item price and the total go out as two separate lines, each ending with the
                ' port's NewLine.
                myPort.WriteLine(PriceSml.ToString)
                myPort.WriteLine("Total =" & TxtNet.Text)


                Finally
                myPort.Close()
                myPort.Dispose()
                myPort = Nothing
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Write followed by WriteLine puts the label and the net amount on one display line, for
    ''' example "Total =45.000".
    ''' </summary>
    Private Sub Display4CustomerTotal()

        Try
            If PortNo <> "" Then
                Dim myPort As IO.Ports.SerialPort
                myPort = New SerialPort
                myPort.PortName = PortNo
                myPort.BaudRate = Speed
                myPort.Parity = ParitySelected
                myPort.DataBits = CType(DataSelected, Integer)
                myPort.StopBits = CType(StopSelected, Integer)
                myPort.Open()
                Try
                Dim myByteBuffer(0) As Byte

                myByteBuffer(0) = 12
                myPort.Write(myByteBuffer, 0, 1)
                System.Threading.Thread.Sleep(500)
                myPort.Write("Total =")
                myPort.WriteLine(TxtNet.Text)


                Finally
                myPort.Close()
                myPort.Dispose()
                myPort = Nothing
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetThisFormPermissions()
        ' The return-invoice button is enabled only when permission 591 is present in
        ' PermissionString.
        BtnReturnInvoice.Enabled = ClsPer.HasPermission(PermissionString, 591)
    End Sub
    ''' <summary>
    ''' Reloads the saved detail lines of the invoice in TxtID into TbD, which is the grid's data
    ''' source.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim CmbItem_Name As String = ""
        ' The language picks which item-name column is inserted into the query text.
        If currentLanguage = "ar-Sa" Then
            CmbItem_Name = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CmbItem_Name = "ItemNameEng"
        End If

        ' When BatchNo is not empty, the item name gets " # " and the batch appended, for example
        ' "Milk # B7". The aliases SNo, QuantityS, PriceS, SGroNo and the constant St = 0 give the
        ' grid the column names that other handlers read, such as SNo.
        Ad = New SqlDataAdapter("Select [ID]" & _
                              "      ,[InvoiceCode]" & _
                              "      ,[ItemID] , Case When  BatchNo ='' then (Select " & CmbItem_Name & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & CmbItem_Name & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD" & _
                              "    ,[UnitID]" & _
                              "      ,[WarehouseID]" & _
                              "   ,[BatchNo]" & _
                              "   ,[Quantity]" & _
                              "      ,[QuantityBouns]" & _
                              "      ,[QuantityFull]" & _
                              "      ,[Price]" & _
                              "      ,[TotalDetails]" & _
                              "      ,[DiscountDetails]" & _
                              "  ,[TaxDetails]" & _
                              "    ,[NetDetails]" & _
                              "      ,[CostPrice],[OtherPrice], [OfferItem],[ProductItem],[SerialNo],[NotesItem],[TaxPerItem],[ItemSpID],SpecialNo as SNo,SpeciaQty as QuantityS,SpeciaPrice as PriceS,0 as St ,SpeciaState as SGroNo" & _
                              " from AllInvoicesDetails where InvoiceCode =@InvoiceCode", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder derives insert, update and delete commands from this select for
        ' later Ad.Update calls.
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first stops rows from an earlier invoice from piling up in TbD.
        TbD.Clear()
        Ad.Fill(TbD)
        Me.DGVINVOICE.DataSource = TbD
    End Sub
    ''' <summary>
    ''' Shared by the quantity and price boxes. It lets through the digits (codes 48–57), the period
    ''' (46) and backspace (8), and suppresses every other key.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If

        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If

        e.Handled = True

    End Sub

    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Fills the per-unit quantity for the chosen unit and branch, and the unit price rounded
        ' to 3 decimals.
        Me.TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        Me.TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)

    End Sub
    Private Sub DGVINVOICE_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Only rows with OfferItem "0" react. Among those, a row with SNo "0" is loaded for
            ' editing, and any other SNo clears the entry fields.
            If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
                If DGVINVOICE.CurrentRow.Cells("SNo").Value.ToString = "0" Then
                    ' DeleteROW is recorded only while saving is allowed, and DeleteItems does
                    ' nothing until it holds a row index.
                    If BtnSave.Enabled = True Then
                        DeleteROW = ""
                        DeleteROW = e.RowIndex.ToString
                        TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                        CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                        If currentLanguage = "ar-Sa" Then
                            Me.CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
                            Me.CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        End If


                        ' Runs the unit handler on the freshly filled unit list before the row's
                        ' own unit is selected. The price it sets is then replaced by the row's
                        ' stored price a few lines below.
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        Me.CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                        Me.CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                        ' Batches are refilled only after the warehouse is set, because the batch
                        ' list depends on that warehouse.
                        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, Me.CmbWarehoseName.SelectedValue, CmbBatchNo)
                        Me.CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                        Me.TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                        Me.TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                        Me.TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                        Me.TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                        Me.TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                        TxtQty.Focus()

                    End If
                    SHOWPHOTOITEMS()
                Else
                    Call ClearText()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Removes the line chosen by the last cell click, after a permission check and a confirmation
    ''' prompt.
    ''' </summary>
    Public Sub DeleteItems()
        If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
            If DeleteROW <> "" Then
                ' Without permission 346, FrmDeleteItemCashier must set DeleteDone. It is reset
                ' afterward so that every later delete asks again.
                If Not ClsPer.HasPermission(PermissionString, 346) Then
                    Dim FrmDelItem As New FrmDeleteItemCashier
                    FrmDelItem.ShowDialog()
                    If DeleteDone = "" Then
                        Exit Sub
                    Else
                        DeleteDone = ""
                    End If

                End If
                Dim Anss As String
                Anss = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

                If Anss = vbYes Then

                    ' Item and batch are read before RemoveAt because the current row changes once
                    ' the row is gone.
                    Dim ItemIDA As String = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    Dim BatchNoA As String = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString

                    ' DeleteROW holds the row index as text, and it is converted to an integer
                    ' here.
                    DGVINVOICE.Rows.RemoveAt(DeleteROW)
                    ' Related rows go first, then offer pricing is reapplied, and only then are
                    ' totals and data recomputed, so the totals reflect every removal.
                    DeleteMulteRows(DGVINVOICE, ItemIDA, BatchNoA)
                    GetOfferPrice("D")
                    ItemIDA = ""
                    Call SUMTotal()

                    Call FillData()

                    ' Clearing DeleteROW means a new row click is needed before the next delete.
                    DeleteROW = ""
                    Call ClearText()
                    Me.CmbItemNo.Focus()
                    DeletePermission()


                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default data-error dialog, so bad cell
    ''' values pass silently.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub


    ''' <summary>
    ''' Compares each MDI child's type name to the given name without regard to case. The first
    ''' match is activated and restored if minimized, and the function returns True. It returns
    ''' False when no child matches.
    ''' </summary>
    Private Function ISMDIChiled(ByVal MDIChildFromName As String) As Boolean

        For Each CurrentFrm As Form In Me.MdiChildren
            If TypeName(CurrentFrm).ToUpper = MDIChildFromName.ToUpper Then
                CurrentFrm.Activate()
                If CurrentFrm.WindowState = FormWindowState.Minimized Then
                    CurrentFrm.WindowState = FormWindowState.Normal
                End If
                Return True
            End If
        Next
        Return False
    End Function

End Class
