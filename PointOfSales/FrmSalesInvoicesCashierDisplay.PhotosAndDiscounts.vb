' Partial form code for the cashier sales screen: it shows the item or company photo, applies a
' loyalty-card discount, spreads the invoice discount over the grid rows, sets the Enter-key focus
' order, runs the clock and opens related forms. A card number is looked up in CustomersPoints
' when TxtCardNo loses focus or after the customer dialog closes. DisplayMobileDiscount may then
' set TxtDiscountPer and call GetDiscountPer. GetDiscountPer and GetDiscountAmount share one
' per-row pass over DGVINVOICE before calling SUMTotal. Many TextChanged handlers copy a control's
' text into a twin control whose name ends in 1, so those twins follow the originals.
Imports System.Windows
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports PointOfSales.Master.ModPointOfSales
Imports PointOfSales.ClsReports

Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits Form

    ''' <summary>
    ''' Loads the image stored for the item typed in CmbItemNo into PictureBox2. With no item
    ''' number, or when anything in the lookup throws, it shows the company photo instead.
    ''' </summary>
    Private Sub SHOWPHOTOITEMS()
        Try
            ' Only surrounding whitespace is ignored; an item number with no matching row makes
            ' ExecuteScalar return Nothing, so the cast or the Length check throws and the Catch
            ' shows the company photo.
            If CmbItemNo.Text.Trim <> "" Then
                'manipulating with database
                Using _con As New SqlClient.SqlConnection
                _con.ConnectionString = SqlConstring
                Dim sql As String
                sql = "SELECT Images FROM Items WHERE ItemID = @ItemID"


                ' Open connection.
                If _con.State = ConnectionState.Open Then _con.Close()
                _con.Open()

                ' Create command for retrieving date.
                Dim cmd As New SqlCommand(
                  sql, _con)
                ' The item number is sent as a parameter taken straight from the combo text, not
                ' from a selected value.
                cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)

                ' Execute the command.
                Dim b() As Byte = cmd.ExecuteScalar()

                ' Prepare stream and bitmap.
                If b.Length > 0 Then
                    ' An empty byte array skips this block, so PictureBox2 keeps whatever image it
                    ' showed before.
                    Dim stream As New MemoryStream(b, True)
                    ' The stream wraps b itself, so this write copies the bytes over themselves
                    ' and leaves the position at the end of the data.
                    stream.Write(b, 0, b.Length)
                    PictureBox2.Image = _
                      New Bitmap(stream)
                    stream.Close()

                End If
                _con.Close()
                End Using
            Else
                ' Clearing the item number falls back to the company image rather than leaving the
                ' last item's photo.
                SHOWPHOTOCOMPANY()
            End If
        Catch ex As Exception
            SHOWPHOTOCOMPANY()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the CIImage of the first CompanyInformation row in PictureBox2, falling back to the
    ''' LogoIn resource when the value is empty or the read fails.
    ''' </summary>
    Private Sub SHOWPHOTOCOMPANY()
        Try
            'manipulating with database
            Using _con As New SqlClient.SqlConnection
            _con.ConnectionString = SqlConstring
            Dim sql As String
            sql = "SELECT CIImage FROM CompanyInformation"


            ' Open connection.
            If _con.State = ConnectionState.Open Then _con.Close()
            _con.Open()

            ' Create command for retrieving date.
            Dim cmd As New SqlCommand(
              sql, _con)

            ' Execute the command.
            Dim b() As Byte = cmd.ExecuteScalar()

            ' Prepare stream and bitmap.
            If b.Length > 0 Then
                Dim stream As New MemoryStream(b, True)
                stream.Write(b, 0, b.Length)
                PictureBox2.Image = _
                  New Bitmap(stream)
                stream.Close()
            Else
                ' An empty stored image uses the built-in logo resource, the same one the Catch
                ' uses for a null value or a failed read.
                PictureBox2.Image = My.Resources.Resources.LogoIn


            End If
            _con.Close()
            End Using
        Catch ex As Exception
            PictureBox2.Image = My.Resources.Resources.LogoIn
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus from the card box to the salesman combo, which then passes it on to
    ''' CmbUserName and then BtnSave.
    ''' </summary>
    Private Sub TxtCardNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCardNo.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.Enter
                CmbNameSalesman.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Leaving the card box, including through the Enter-key focus move above, runs the card lookup
    ''' and discount update.
    ''' </summary>
    Private Sub TxtCardNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardNo.Leave
        DisplayMobileDiscount()
    End Sub
    ''' <summary>
    ''' Looks up TxtCardNo in CustomersPoints and, for a card whose PoCustomerType is 0, copies the
    ''' customer details into the shared New* fields and TaxNoCu. Each branch may change
    ''' TxtDiscountPer and then call GetDiscountPer only while GetDisNo of TxtTotals is at least
    ''' objDis(1) and objDis(2) is 0. Outside those conditions the percentage is left as typed,
    ''' except in the unknown-card branch. Any exception is shown in a message box.
    ''' </summary>
    Sub DisplayMobileDiscount()
        Try
            If TxtCardNo.Text <> "" Then
                Dim Con = New SqlClient.SqlConnection
                Con.ConnectionString = SqlConstring
                Dim Cmd As New SqlClient.SqlCommand
                Cmd.Connection = Con
                Dim Reader As SqlClient.SqlDataReader
                Con.Open()
                Cmd.CommandText = "Select * from CustomersPoints where PoCustomerCardNo=@CardNo"
                Cmd.Parameters.AddWithValue("@CardNo", TxtCardNo.Text)
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    ' A PoCustomerType of 0 is treated as an active card; any other value takes
                    ' the rejection branch below.
                    If Val(Reader("PoCustomerType")) = 0 Then
                        ' The card text is rewritten from the stored value before NewCardNo copies
                        ' it, so NewCardNo holds the database form of the number.
                        TxtCardNo.Text = Reader("PoCustomerCardNo").ToString
                        NewCusName = Reader("PoCustomerName").ToString
                        NewCardNo = TxtCardNo.Text
                        NewAddreCu = Reader("PoCustomerAddress").ToString
                        NewMobieCu = Reader("PoCustomerMobile").ToString
                        TaxNoCu = Reader("TaxNo").ToString
                        If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                            If Val(objDis(2)) = 0 Then
                                ' The card's percentage comes from objDis(0); for example, with
                                ' objDis(0) = 5 and a total of 300, GetDiscountPer sets the
                                ' discount amount to 15.000.
                                TxtDiscountPer.Text = Val(objDis(0))
                                GetDiscountPer()
                            End If
                        End If

                    Else
                        ' A card that is found but not of type 0 is rejected with a message, and
                        ' its number and EmailCust are cleared.
                        MessageBox.Show(Clsmain.GetMsg("NoActiveCardNo"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCardNo.Text = ""
                        EmailCust = ""
                        If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                            If Val(objDis(2)) = 0 Then
                                ' Rejecting the card also removes any card percentage, but only
                                ' under the same total and objDis conditions that would have
                                ' applied it.
                                TxtDiscountPer.Text = 0
                                GetDiscountPer()
                            End If
                        End If

                    End If
                Else
                    ' An unknown card number clears the card and sets the percentage text to
                    ' 0. Under the conditions that apply a card discount, GetDiscountPer then
                    ' recalculates the discount.
                    TxtCardNo.Text = ""
                    EmailCust = ""

                    ' Here the percentage is zeroed even when the conditions below fail, so a
                    ' manually typed percentage is lost without the rows being recalculated.
                    TxtDiscountPer.Text = 0
                    If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                        If Val(objDis(2)) = 0 Then
                            GetDiscountPer()
                        End If
                    End If
                End If
                ' The reader and connection are closed only on the success path; the Using blocks
                ' in the photo methods are not used here.
                Cmd.Dispose()
                Reader.Close()
                Con.Close()
            Else
                ' An empty card box resets the percentage to 0 and recalculates, again only under
                ' the total and objDis conditions.
                If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                    If Val(objDis(2)) = 0 Then
                        TxtDiscountPer.Text = 0
                        GetDiscountPer()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub
    Private Sub CmbPayments_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.Enter
                CmbUserName.Focus()
        End Select

    End Sub
    Private Sub CmbNameSalesman_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub
    Private Sub CmbUserName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    Private Sub CmbUserName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbUserName.SelectedIndexChanged

    End Sub
    Private Sub BtnCashier_Click(sender As Object, e As System.EventArgs) Handles BtnCashier.Click
        ' The Cashier button reprints the current user's last invoice of this form type.
        BTNPRINTLASTINVOICE()

    End Sub
    ''' <summary>
    ''' Reprints the highest InvoiceCode in AllInvoices for the current BranchID, FinancialID and
    ''' UserLoginID with FrmValue 9. It puts that code in TxtID, calls BTNPRINTED, and then clears
    ''' TxtID. An empty result skips printing, and any error is silently ignored.
    ''' </summary>
    Sub BTNPRINTLASTINVOICE()
        Try
            ' The SQL is built by concatenating the shared branch, financial and user IDs into the
            ' string.
            TxtID.Text = Clsmain.MaxAccount("Select  max(InvoiceCode) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and UserID=" & UserLoginID & " and FrmValue=9")
            If TxtID.Text <> "" Then
                BTNPRINTED()
                TxtID.Text = ""
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter in the percentage box jumps to BtnSave; GetDiscountPer runs through the Leave handler
    ''' when focus moves.
    ''' </summary>
    Private Sub TxtDiscountPer_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.Enter
                BtnSave.Focus()
        End Select

    End Sub
    Private Sub TxtDiscountPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Leave
        GetDiscountPer()
    End Sub
    ''' <summary>
    ''' Turns TxtDiscountPer into TxtDiscountAmount, then spreads that amount over the rows in
    ''' proportion to each row's TotalDetails and recomputes tax and net. Example: total 200 at 10%
    ''' gives 20.000; a row with TotalDetails 50 and TaxPerItem 15 gets discount 20/200*50 = 5, tax
    ''' (50-5)*15*0.01 = 6.75 and net 51.75. SUMTotal then runs. Errors are swallowed.
    ''' </summary>
    Public Sub GetDiscountPer()
        Try

            ' Amount = total * percent * 0.01, rounded to 3 decimals; GetDisNo is applied to
            ' TxtTotals before Val reads it.
            TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 3)
            ' The cap is checked only while BtnSave is enabled; with Save disabled, a percentage
            ' over 100 leaves an amount larger than the total.
            If BtnSave.Enabled = True Then


                ' An amount above the total is rejected by zeroing both boxes, so the row pass
                ' below then clears every row's discount.
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0

                End If
            End If

            Dim row As DataGridViewRow
            For Each row In DGVINVOICE.Rows

                ' A zero total gives every row a discount of 0 instead of dividing by zero.
                row.Cells("DiscountDetails").Value = If(Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0, 0, (Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(row.Cells("TotalDetails").Value), 3)))
                ' Tax is charged on the row total after its share of the discount, at the row's
                ' own TaxPerItem percentage.
                row.Cells("TaxDetails").Value = Math.Round((Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value)) * Val(row.Cells("TaxPerItem").Value) * 0.01, 3)
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) + Val(row.Cells("TaxDetails").Value), 3)
            Next
            ' SUMTotal runs after every row has its new discount, tax and net, so its totals read
            ' the updated cells.
            SUMTotal()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Leaving the amount box applies a typed discount amount directly, bypassing the percentage.
    ''' </summary>
    Private Sub TxtDiscountAmount_Leave(sender As System.Object, e As System.EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()
    End Sub
    ''' <summary>
    ''' Applies the typed TxtDiscountAmount to the rows with the same proportional split as
    ''' GetDiscountPer. TxtDiscountPer is not recalculated from the amount; it is only reset to 0
    ''' when the amount exceeds the total while BtnSave is enabled. Errors are swallowed.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            Dim DiscountTotal As String = "0"
            Dim SubTotal As String = "0"
            If BtnSave.Enabled = True Then


                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0

                End If
            End If
            Dim row As DataGridViewRow
            For Each row In DGVINVOICE.Rows
                ' Same per-row formula as GetDiscountPer: the row's share is amount / total *
                ' TotalDetails, or 0 when the total is 0.
                row.Cells("DiscountDetails").Value = If(Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0, 0, (Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(row.Cells("TotalDetails").Value), 3)))
                row.Cells("TaxDetails").Value = Math.Round((Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value)) * Val(row.Cells("TaxPerItem").Value) * 0.01, 3)
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) + Val(row.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtDiscountAmount_TextChanged(sender As Object, e As System.EventArgs) Handles TxtDiscountAmount.TextChanged

        ' The twin text box mirrors the discount amount on every change, including changes made in
        ' code by the discount methods.
        TxtDiscountAmount1.Text = TxtDiscountAmount.Text
    End Sub
    Private Sub TxtTotals_TextChanged(sender As Object, e As System.EventArgs) Handles TxtTotals.TextChanged

        TxtTotals1.Text = TxtTotals.Text
    End Sub

    Private Sub CmbItemName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub
    Private Sub TxtNet_TextChanged(sender As Object, e As System.EventArgs) Handles TxtNet.TextChanged
        TxtNet1.Text = TxtNet.Text
    End Sub
    Private Sub BtnBrows_Click(sender As Object, e As System.EventArgs) Handles BtnBrows.Click
        ShowCustomer()
    End Sub
    ''' <summary>
    ''' Opens the customer dialog modally for the current TxtID with TSave set to False. After it
    ''' closes, the shared NewCardNo is put in the card box and the card discount lookup runs again.
    ''' If the dialog did not change NewCardNo, the previous card is simply checked again.
    ''' </summary>
    Sub ShowCustomer()
        Dim F As New FrmDetailCustomer
        F.InvoiceNo = TxtID.Text
        F.TSave = False
        F.ShowDialog()
        TxtCardNo.Text = NewCardNo
        DisplayMobileDiscount()
        CmbNameSalesman.Focus()
    End Sub
    Private Sub TxtDiscountPer_TextChanged(sender As Object, e As System.EventArgs) Handles TxtDiscountPer.TextChanged
        TxtDiscountPer1.Text = TxtDiscountPer.Text
    End Sub
    Private Sub TxtQtyTotal_TextChanged(sender As Object, e As System.EventArgs) Handles TxtQtyTotal.TextChanged
        TxtQtyTotal1.Text = TxtQtyTotal.Text
    End Sub
    Private Sub LblCurrency_TextChanged(sender As Object, e As System.EventArgs) Handles LblCurrency.TextChanged
        LblCurrency1.Text = LblCurrency.Text
    End Sub
    Private Sub TxtInvoiceNo_Click(sender As Object, e As System.EventArgs) Handles TxtInvoiceNo.Click

    End Sub
    Private Sub TxtInvoiceNo_TextChanged(sender As Object, e As System.EventArgs) Handles TxtInvoiceNo.TextChanged
        TxtInvoiceNo1.Text = TxtInvoiceNo.Text
    End Sub
    Private Sub DTInvoice_Click(sender As Object, e As System.EventArgs) Handles DTInvoice.Click

    End Sub
    Private Sub DTInvoice_TextChanged(sender As Object, e As System.EventArgs) Handles DTInvoice.TextChanged
        DTInvoice1.Text = DTInvoice.Text
    End Sub
    Private Sub LblInvoiceDateH_Click(sender As Object, e As System.EventArgs) Handles LblInvoiceDateH.Click

    End Sub
    Private Sub LblInvoiceDateH_TextChanged(sender As Object, e As System.EventArgs) Handles LblInvoiceDateH.TextChanged
        LblInvoiceDateH1.Text = LblInvoiceDateH.Text
    End Sub
    Private Sub TxtTime_TextChanged(sender As Object, e As System.EventArgs) Handles TxtTime.TextChanged
        TxtTime1.Text = TxtTime.Text
    End Sub
    Private Sub LblInvoiceUser_Click(sender As Object, e As System.EventArgs) Handles LblInvoiceUser.Click

    End Sub
    Private Sub LblInvoiceUser_TextChanged(sender As Object, e As System.EventArgs) Handles LblInvoiceUser.TextChanged
        LblInvoiceUser1.Text = LblInvoiceUser.Text
    End Sub
    Private Sub DataGridViewD_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewD.CellContentClick

    End Sub
    ''' <summary>
    ''' Attaching a handler, even an empty one, stops DataGridView from showing its default error
    ''' dialog for cell data errors.
    ''' </summary>
    Private Sub DataGridViewD_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewD.DataError

        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' After any row is added, all non-new rows are renumbered 1, 2, 3... in the SD column, so the
    ''' numbers stay consecutive from the top.
    ''' </summary>
    Private Sub DataGridViewD_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridViewD.RowsAdded
        Dim I As Integer = 1
        Dim row As DataGridViewRow
        For Each row In DataGridViewD.Rows
            If Not row.IsNewRow Then
                row.Cells("SD").Value = I
                I = I + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each tick refreshes the clock, the invoice date and the converted date label. CalnderID 0
    ''' uses ConvertDateCalendarH, and any other value uses ConvertDateCalendarG.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        TxtTime.Text = Format(Now, "HH:mm:ss")
        DTInvoice.Text = Format(Now, "yyyy/MM/dd")
        If CalnderID = 0 Then
            LblInvoiceDateH.Text = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
        Else
            LblInvoiceDateH.Text = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
        End If
        ' When SecBg is non-zero and the invoice grid is empty, PictureBox3 is shown once SecBg
        ' seconds have passed since My.Settings.TimeIn. For example, with SecBg 60 and TimeIn
        ' 10:00:00, it appears from 10:01:00 on.
        If Val(SecBg) <> 0 Then
            If DGVINVOICE.Rows.Count = 0 Then
                Dim tn As DateTime = Now()
                Dim tn1 As DateTime = Now()
                ' An empty TimeIn setting leaves tn1 at the current time, so the picture can only
                ' appear when SecBg is zero or negative.
                If My.Settings.TimeIn = "" Then
                Else
                    tn1 = My.Settings.TimeIn
                End If
                tn1 = tn1.AddSeconds(SecBg)
                If tn1 <= tn Then
                    PictureBox3.Visible = True
                End If
            End If
        End If

    End Sub
    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        DeleteItems()
    End Sub

    ''' <summary>
    ''' Save follows permission 589 from PermissionString and Delete is enabled only while the grid
    ''' has rows; PictureBox3 is hidden at the same time. ArchiveFiles runs last so it can still
    ''' disable Save.
    ''' </summary>
    Sub DeletePermission()
        If DGVINVOICE.Rows.Count > 0 Then
            BtnSave.Enabled = ClsPer.HasPermission(PermissionString, 589)
            BtnDelete.Enabled = True
            PictureBox3.Visible = False
        Else
            BtnSave.Enabled = False
            BtnDelete.Enabled = False
        End If
        ArchiveFiles()
    End Sub
    Sub ArchiveFiles()
        ' When Demo is not "1" and the branch has more than 100 AllInvoices rows with FrmValue 9,
        ' FYear is set; once set, this method never clears it.
        If Not Demo = "1" Then
            If Val(Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue =9 and BranchID=" & BranchID & "")) > 100 Then
                FYear = True
            End If
        End If
        If FYear = True Then
            BtnSave.Enabled = False
        End If
    End Sub
    Private Sub BtnAdd_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdd.Click

        NewInvoice()
    End Sub
    ''' <summary>
    ''' Opens another non-modal instance of this same form; the current window stays open and focus
    ''' returns to its item box.
    ''' </summary>
    Sub NewInvoice()
        Dim ff As New FrmSalesInvoicesCashierDisplay
        ff.Show()
        CmbItemNo.Focus()
    End Sub
    Sub ShowBarcode()
        Dim F As New FrmShowItemBarCode
        F.Show()
    End Sub
    Private Sub BtnReturnInvoice_Click(sender As System.Object, e As System.EventArgs) Handles BtnReturnInvoice.Click
        RetunInvoice()
    End Sub
    Sub RetunInvoice()
        Dim F As New FrmReturnSalesInvoicesCashier
        ' The return-invoice form joins the same MDI parent as this form; if this form has no
        ' parent, the new one is a top-level window.
        F.MdiParent = MdiParent
        F.Show()
        CmbItemNo.Focus()
    End Sub
    Private Sub LblCashType1_Click(sender As System.Object, e As System.EventArgs) Handles LblCashType1.Click

    End Sub
    ''' <summary>
    ''' Records where inside Panel18 the mouse was pressed; while the button is held, the panel is
    ''' moved by the offset between that point and the current mouse position.
    ''' </summary>
    Private Sub Panel18_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel18.MouseDown
        Dragging = True
        cursorX = e.X
        CursorY = e.Y
    End Sub
    Private Sub Panel18_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel18.MouseMove
        If (Dragging) Then
            Dim c As Control = DirectCast(sender, Control)
            ' e.X is measured relative to the panel, which moves with the mouse, so the stored
            ' press point stays a fixed offset and the panel follows the pointer.
            c.Left = c.Left + e.X - cursorX
            c.Top = c.Top + e.Y - CursorY
            c.BringToFront()
        End If
    End Sub
    Private Sub Panel18_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel18.MouseUp
        Dragging = False
    End Sub
    ''' <summary>
    ''' Panel6 uses its own flag and press point, so dragging it does not disturb Panel18's drag
    ''' state.
    ''' </summary>
    Private Sub Panel6_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel6.MouseMove
        If (Dragging1) Then
            Dim c As Control = DirectCast(sender, Control)
            c.Left = c.Left + e.X - cursorX1
            c.Top = c.Top + e.Y - CursorY1
            c.BringToFront()

        End If
    End Sub
    Private Sub Panel6_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel6.MouseUp

        Dragging1 = False
    End Sub
    Private Sub Panel6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel6.MouseDown
        Dragging1 = True
        cursorX1 = e.X
        CursorY1 = e.Y
    End Sub
    Private Sub TxtCardNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtCardNo.TextChanged

    End Sub
    Private Sub CmbTypeInvoice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        ' Enter goes to the fund combo for index 0 and to the customer combo otherwise, matching
        ' which of the two SelectedIndexChanged leaves enabled.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            On Error Resume Next
            Select Case (e.KeyCode)
                Case Keys.Enter
                    CmbFund.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case (e.KeyCode)
                Case Keys.Enter
                    CmbNameCustomers.Focus()
            End Select
        End If
    End Sub
    Private Sub CmbTypeInvoice_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        ' Index 1 switches to the credit layout: customer selection on, fund, card number, browse
        ' button and PictureBox1 off. Any other index restores the cash layout.
        If CmbTypeInvoice.SelectedIndex = 1 Then
            CmbFund.Enabled = False
            CmbNameCustomers.Enabled = True
            TxtCardNo.Enabled = False
            BtnBrows.Enabled = False
            PictureBox1.Visible = False
            ' The label text is set only for the exact culture strings "ar-Sa" and "en-Us"; any
            ' other language keeps the previous label.
            If currentLanguage = "ar-Sa" Then
                LblCashType1.Text = "أجــلة"
            ElseIf currentLanguage = "en-Us" Then
                LblCashType1.Text = "Credit"

            End If
        Else
            ' With a CashierPosID other than "0", the fund combo is preset to that value and its
            ' Enabled state is left as it was.
            If CashierPosID <> "0" Then
                CmbFund.SelectedValue = CashierPosID
            Else
                CmbFund.Enabled = True
            End If

            CmbNameCustomers.Enabled = False
            TxtCardNo.Enabled = True
            BtnBrows.Enabled = True
            PictureBox1.Visible = True
            If currentLanguage = "ar-Sa" Then
                LblCashType1.Text = "نــقدية"
            ElseIf currentLanguage = "en-Us" Then
                LblCashType1.Text = "Cash"

            End If
        End If
    End Sub
    Private Sub BtnOpenCash_Click(sender As System.Object, e As System.EventArgs) Handles BtnOpenCash.Click
        OpenCashDrower()
    End Sub
    ''' <summary>
    ''' Sends the OpenCashDrower.rpt report from the startup folder to the printer named by the
    ''' "printcashier" registry value. An empty value skips printing, and load or print errors are
    ''' ignored. Focus returns to the item box in every case.
    ''' </summary>
    Function OpenCashDrower()
        Try
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier") = "" Then
            Else
                Report.Load(Application.StartupPath & "\OpenCashDrower.rpt")
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier")

                ' One copy, collated; start and end pages of 0 make Crystal Reports print all
                ' pages.
                Report.PrintToPrinter(1, True, 0, 0)
            End If
        Catch ex As Exception

        End Try

        CmbItemNo.Focus()
    End Function
    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        ' Clicking the photo opens the item image form only when an item number is entered; with
        ' the company photo showing, nothing opens.
        If CmbItemNo.Text.Trim <> "" Then
            Dim newimage As New BasicData.FrmImageItems()
            newimage.GETITEMSNO(CmbItemNo.Text)
            newimage.Show()
        End If
    End Sub


    ''' <summary>
    ''' Enter in the item tax box calls BtnAddItems, so the tax field is the last stop before an
    ''' item line is added.
    ''' </summary>
    Private Sub TxtTax_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.Enter
                BtnAddItems()
        End Select
    End Sub
    Private Sub TxtTaxTotal_TextChanged(sender As Object, e As System.EventArgs) Handles TxtTaxTotal.TextChanged
        ' Keeps the twin tax-total box equal to TxtTaxTotal, like the other TextChanged mirrors in
        ' this form.
        TxtTaxTotal1.Text = TxtTaxTotal.Text

    End Sub
    Private Sub TxtTaxItem_TextChanged(sender As Object, e As System.EventArgs) Handles TxtTaxItem.TextChanged

    End Sub
End Class
