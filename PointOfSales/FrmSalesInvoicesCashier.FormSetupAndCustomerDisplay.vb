' Sets up the cashier sales-invoice form and drives an optional customer pole display over a
' serial port. When the form is shown it loads the user's permission string, starts a new record,
' reads port and barcode-scale settings from the registry, and sends a welcome text. The
' Display4Customer routines share PortNo, Speed, ParitySelected, DataSelected and StopSelected,
' which in this file are filled only by GetScaleSetting and Display4CustomerWelcome, so those two
' must run first. PermissionString gates which buttons and price or discount fields are usable,
' and ArchiveFiles can then switch saving off regardless.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Threading

Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form


#Region "Scale"


#End Region
#Region "Constructor"

    Public Sub BGCOLOR()
        ' Reads the color name stored for ID 3 in SettingColor and converts it with
        ' ColorConverter; any failure, such as a missing row or an unparsable name, is swallowed
        ' and the form keeps its current BackColor.
        Try

            Dim cc As New ColorConverter
            Me.BackColor = cc.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "3"))

        Catch ex As Exception

        End Try
    End Sub

    Public Sub ArchiveFiles()
        ' Only when Demo isn't "1" is the invoice count checked; a count of 101 sets FYear, 100
        ' does not. This method only ever sets FYear to True, so once set, every later call keeps
        ' saving disabled.
        If Demo <> "1" Then
            If Val(Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue =9 and BranchID=" & BranchID & "")) > 100 Then FYear = True
        End If

        If FYear Then
            BtnSave.Enabled = False
        End If

    End Sub
    Public Sub DeletePermission()
        ' An empty grid disables both buttons; with rows, saving follows permission 589 while
        ' delete is always enabled.
        If DGVINVOICE.Rows.Count() > 0 Then
            BtnSave.Enabled = ClsPer.HasPermission(PermissionString, 589)
            BtnDelete.Enabled = True
        Else
            BtnSave.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Runs last so that its FYear check overrides whatever permission 589 allowed for the save
        ' button.
        ArchiveFiles()
    End Sub
    Public Sub DisplayDiscount()
        Dim A As New SqlConnection
        Try
            ' Defaults are set before the query, so a missing row or a failed query leaves objDis
            ' as 0, 0, 2, 0.
            objDis(0) = 0
            objDis(1) = 0
            objDis(2) = 2
            objDis(3) = 0
            A.ConnectionString = SqlConstring
            Dim B As New SqlCommand
            B.Connection = A
            If A.State = ConnectionState.Closed Then A.Open()
            ' Only the first row with StatsCardNo 0 is used; any further matching rows are
            ' ignored.
            B.CommandText = "Select DisPercent,MinAmount,DisPoint,TypeCardNo from SettingSystem where StatsCardNo=0"
            Dim RDR As SqlDataReader
            RDR = B.ExecuteReader
            If RDR.Read = True Then
                objDis(0) = Val(RDR("DisPercent").ToString)
                objDis(1) = Val(RDR("MinAmount").ToString)
                ' Slot 2 gets TypeCardNo and slot 3 gets DisPoint, which is not the order of the
                ' SELECT list.
                objDis(2) = Val(RDR("TypeCardNo").ToString)
                objDis(3) = Val(RDR("DisPoint").ToString)
            End If
            B.Dispose()
            RDR.Close()
            A.Close()
        Catch ex As Exception

        Finally
            ' Closes the connection even when the query throws, since the Catch block swallows the
            ' error.
            A.Close()
        End Try
    End Sub

    Public Sub FillComboBoxes()

        Dim DS As New DataSet
        Dim sql As String
        sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & "  and HisWarhouse=0 "
        ' The same DataSet is reused for the customer list below.
        Clsmain.filldataset(CmbNameSalesman, DS, sql, 2)
        ' A SelectedValue of 0 leaves the combo on its zero entry or with no selection.
        CmbNameSalesman.SelectedValue = 0

        sql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where  BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbNameCustomers, DS, sql, 4)
        CmbNameCustomers.SelectedValue = 0
        ' A configured POS salesman locks the combo to that salesman.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    Public Sub flipflop()
        Dim c As Control, d As Control
        ' Mirrors the direct children of each top-level Panel horizontally: new Left = panel width
        ' - (old Left + width). A control at Left 20, width 100, in a 500-wide panel moves to Left
        ' 380; calling the method again puts it back. Nested panels are not visited.
        For Each c In Me.Controls
            If TypeOf c Is Panel Then
                For Each d In c.Controls
                    d.Location = New Point(Val(c.Width - (d.Left + d.Width)), d.Top)
                Next
            End If
        Next
    End Sub
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            ' Any failure in the lookups leaves the window title unchanged.
            Me.Text = Clsmain.GetMsg("SalesInvoicePOS") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmSalesInvoicesCashier_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Confirmation is needed only while an invoice with rows can still be saved; otherwise
            ' the form closes freely.
            If BtnSave.Enabled Then

                If DGVINVOICE.Rows.Count() > 0 Then


                    ' With permission 633 the user gets a Yes/No prompt whose default button is
                    ' No; answering No cancels the close and returns focus to item entry.
                    If ClsPer.HasPermission(PermissionString, 633) Then
                        Dim Answer As String
                        Answer = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        If Answer = vbYes Then

                        Else
                            e.Cancel = True
                            CmbItemNo.Focus()
                        End If

                    Else
                        ' Without that permission a modal FrmDeleteItemCashier is shown, and the
                        ' close is cancelled unless DeleteDone holds text afterwards.
                        Dim Pass As New FrmDeleteItemCashier
                        Pass.ShowDialog()
                        If DeleteDone = "" Then

                            e.Cancel = True
                        End If
                    End If


                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub PriceType()

        ' Each permission only changes its own fields; fields not named here keep the ReadOnly
        ' state they had before the call.
        If Not ClsPer.HasPermission(PermissionString, 553) Then
            TxtPrice.ReadOnly = True
        End If
        If ClsPer.HasPermission(PermissionString, 608) Then
            TxtNetItems.ReadOnly = False
        End If
        If Not ClsPer.HasPermission(PermissionString, 413) Then
            TxtDiscountItems.ReadOnly = True
            TxtDiscountAmount.ReadOnly = True
            TxtDiscountPer.ReadOnly = True
        End If
        ' The item tax box is made editable for every user.
        TxtTaxItem.ReadOnly = False
    End Sub
    Private Sub FrmSalesInvoicesCashier_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Loaded before anything else so that later permission checks on this form see the current
        ' user's rights.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        NEWRECORD()
        ' Must run before the welcome display, which reads PortNo and the other serial settings
        ' filled here.
        GetScaleSetting()  ''''''''''''''''''''''''''''''''''''''''' Set Value
        Display4CustomerWelcome()  ''''''''''''''''''''''''''''''''''''''''' WELCOME

        ' A user of TypeUser 0 gets the fund and salesman combos unlocked, even if a POS salesman
        ' had locked the latter.
        If Clsmain.GetEnter4("UsersData", "TypeUser", "UserID", UserLoginID) = 0 Then
            CmbFund.Enabled = True
            CmbNameSalesman.Enabled = True
        End If
    End Sub
    Public Sub GetScaleSetting()
        ' Without a ZPortNo value, PortNo is empty, every pole-display routine skips the port, and
        ' the other serial values are not read.
        If Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZPortNo") Is Nothing Then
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

        ' These POS and weighing-barcode values are read whether or not a display port is
        ' configured.
        POSFlag = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PostFlag")
        PosCode = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PosCode")
        TotalPriceCategory = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Price")
        Weight = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Weight")
        CheckDigit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CheckDigit")
        WeightTax = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChTax")
    End Sub
    Private Sub Display4CustomerWelcome()
        Try
            If PortNo <> "" Then  '   WELCOME
                ' Stored radio-button names are mapped to port settings; a name that matches no
                ' case leaves the previous value in place.
                Select Case ParityNo.Trim  '   WELCOME

                    Case "rdoOdd"
                        ParitySelected = Parity.Odd
                    Case "rdoEven"
                        ParitySelected = Parity.Even
                    Case "rdoNonePartiy"
                        ParitySelected = Parity.None
                    Case "rdoMark"
                        ParitySelected = Parity.Mark
                    Case "rdoSpace"
                        ParitySelected = Parity.Space
                End Select

                Select Case DataBit.Trim
                    Case "rdo4"
                        DataSelected = Parity.Space
                    Case "rdo5"
                        DataSelected = 5
                    Case "rdo6"
                        DataSelected = 6
                    Case "rdo7"
                        DataSelected = 7
                    Case "rdo8"
                        DataSelected = 8
                End Select

                Select Case StopBit.Trim
                    Case "rdo1"
                        StopSelected = Parity.Odd
                    Case "rd1Point5"
                        StopSelected = Parity.Mark
                    Case "rdo2"
                        StopSelected = Parity.Even
                End Select

                'Sets the serial port parameters according to the options specified on the HyperTerminal connection properties
                Dim ComPort As SerialPort = New SerialPort() '    WELCOME

                ComPort.PortName = PortNo  '  WELCOME
                ComPort.BaudRate = Speed
                ComPort.Parity = ParitySelected
                ComPort.DataBits = DataSelected
                ComPort.StopBits = StopSelected

                Dim ByteArray(0) As Byte


                ' If opening fails, for example because the port is busy, the outer Catch swallows
                ' it and form startup carries on without a display.
                ComPort.Open()
                Try
                ' The byte 0x0C is the form-feed control character, used here to clear the pole
                ' display.
                ByteArray(0) = &HC

                'Sends a control character to the customer pole display to clear the screen.
                ComPort.Write(ByteArray, 0, 1)

                'Provides enough of a pause before sending additional data to the serial port.
                System.Threading.Thread.Sleep(500)
                ComPort.WriteLine(MSGWelcome)
                Finally
                ' The Finally block closes and disposes the port even if a write throws, so the
                ' next display call can open it again.
                ComPort.Close()
                ComPort.Dispose()
                ComPort = Nothing
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reuses the serial settings chosen in Display4CustomerWelcome and opens a fresh port for each
    ''' update.
    ''' </summary>
    Private Sub Display4Customer()
        Try
            If PortNo <> "" Then
                Dim ComPort As SerialPort = New SerialPort()
                ComPort.PortName = PortNo
                ComPort.BaudRate = Speed
                ComPort.Parity = ParitySelected
                ComPort.DataBits = DataSelected
                ComPort.StopBits = StopSelected

                Dim ByteArray(0) As Byte

                ComPort.Open()
                Try
                ByteArray(0) = &HC

                'Sends a control character to the customer pole display to clear the screen.
                ComPort.Write(ByteArray, 0, 1)

                'Provides enough of a pause before sending additional data to the serial port.
                System.Threading.Thread.Sleep(500)

                'Writes the item price on the first line of the pole display.
                Dim Price As Double
                ' Val reads the leading number, so "12.50" becomes 12.5 and is written as "12.5";
                ' text that does not start with a number gives 0.
                Price = Val(TxtNetItems.Text)
                ComPort.WriteLine(Price.ToString)
                ' Puts the invoice total on the second display line.
                ComPort.WriteLine("Total =" & TxtNet.Text)

                Finally
                'Disposing of the connection after we exit the function.
                ComPort.Close()
                ComPort.Dispose()
                ComPort = Nothing
                End Try

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as Display4Customer, but it shows only the invoice total, with "Total =" and
    ''' the value on one line.
    ''' </summary>
    Private Sub Display4CustomerTotal()
        Try
            If PortNo <> "" Then
                Dim ComPort As SerialPort = New SerialPort()
                ComPort.PortName = PortNo
                ComPort.BaudRate = Speed
                ComPort.Parity = ParitySelected
                ComPort.DataBits = DataSelected
                ComPort.StopBits = StopSelected

                Dim ByteArray(0) As Byte

                ComPort.Open()
                Try
                ByteArray(0) = &HC

                'Sends a control character to the customer pole display to clear the screen.
                ComPort.Write(ByteArray, 0, 1)

                'Provides enough of a pause before sending additional data to the serial port.
                System.Threading.Thread.Sleep(500)

                'Writes the total on the pole display.

                ComPort.Write("Total =")
                ComPort.WriteLine(TxtNet.Text)


                Finally
                'Disposing of the connection after we exit the function.
                ComPort.Close()
                ComPort.Dispose()
                ComPort = Nothing
                End Try

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FillGridAdju()
        Dim CmbItemName As String = ""
        ' The grid's item-name column comes from the Arabic or English name column, depending on
        ' the UI culture.
        If (currentLanguage = "ar-Sa") Then
            CmbItemName = "ItemName"
        ElseIf (currentLanguage = "en-Us") Then
            CmbItemName = "ItemNameEng"
        End If

        ' A non-empty batch number is appended to the name, so item "Milk" with batch "B7" shows
        ' as "Milk # B7". ID and St are constant 0, and the Special columns are aliased to the
        ' names the grid expects.
        Ad = New SqlDataAdapter("Select 0 as ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & CmbItemName & " else " & CmbItemName & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,ItemSpID,EmployeeID,ComisEmp,SpecialNo as SNo,SpeciaQty as QuantityS,SpeciaPrice as PriceS,0 as St,SpeciaState as SGroNo,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode", SqlConstring)
        ' The invoice code is passed as a parameter, not concatenated into the SQL text.
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder generates the insert, update and delete commands that a later
        ' Ad.Update on TbD will use.
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first stops a reload from adding the same invoice's rows twice.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNetItems.KeyPress, TxtPrice.KeyPress, TxtQty.KeyPress, TxtTaxItem.KeyPress
        ' Digits, the decimal point and Backspace (code 8) pass through; setting Handled for any
        ' other key drops that character.
        If Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9") Then Exit Sub
        If Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = 8 Then Exit Sub
        e.Handled = True
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks a unit, not when code sets
    ''' SelectedValue, so prices reload only on user changes.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        FillUnitPrice()
    End Sub
    Public Sub FillUnitPrice()
        ' Fills the quantity stored in UnitsItems for this item, unit and branch; a missing value
        ' shows as 0 through Val.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))

        ' The price comes from PricsItems for the selected price category and is rounded to three
        ' decimals, so 12.34567 shows as 12.346.
        TxtPrice.Text = System.Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 3)
    End Sub
#End Region

End Class
