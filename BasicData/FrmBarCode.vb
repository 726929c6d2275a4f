Imports System.Data.SqlClient
Imports BarcodeLib
Imports System.Drawing.Printing
''' <summary>
''' The form lists items and quantities in DGVINVOICE and prints barcode labels for them. It either
''' draws each label itself through a PrintDocument, or hands the rows to Crystal Reports layouts.
''' Load reads the saved label layout from SettingBarcode, the local currency code and the unit
''' list, then fills the grid. Callers choose the row source with GetAllNo, and DispalyData reads
''' those fields. Every printing path reads the printer name from the "printbarcode" setting through
''' clsmain.GetRegValue.
''' </summary>
Public Class FrmBarCode
    ''' <summary>
    ''' Shared Crystal report document. Each print path loads its own .rpt file into it before
    ''' calling SetDataSource. BtnPrintItemBarcode relies on BtnPrintMul_Click having loaded
    ''' BarcodeItems.rpt first.
    ''' </summary>
    Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' One encoder instance is reused for every label. BtnRun sets its alignment, rotation and
    ''' label options again on each call.
    ''' </summary>
    Dim b As New BarcodeLib.Barcode
    Dim clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the "BarCodeP" table that DGVINVOICE is bound to. LoadDisplyItemsDataPrint clears and
    ''' refills it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim TbBar As New DataSet
    Dim AdBar As SqlDataAdapter
    Dim cmdBar As SqlCommandBuilder
    ''' <summary>
    ''' Top-left corner of the barcode image on the printed page, recomputed in each PrintPage call.
    ''' </summary>
    Dim x As Integer = 0
    Dim y As Integer = 0
    ''' <summary>
    ''' Local currency code filled by CurrencyLocal and printed before the price. It stays empty
    ''' when no Currency row has LocalOrForiegn=0.
    ''' </summary>
    Dim CurrCode As String = ""
    ''' <summary>
    ''' Per-label values that BtnPrintMul_Click assigns before it calls BtnRun and PrintBarcode. The
    ''' PrintPage handler reads them, so they must be set before Print runs.
    ''' </summary>
    Dim ItemBracodeNo As String = ""
    Dim ItemBarcodeName As String = ""
    Dim ItemPrice As String = ""
    ''' <summary>
    ''' Kept as the text "True" or "False" from the SettingSystem value ChPriceTaxAdd. It decides
    ''' whether the tax-inclusive price columns or expressions are used.
    ''' </summary>
    Dim ShowTax As String = "False"
    Dim InvoiceNo As String = "", Frm As String = "It", TyOr As String = "0"
    Private Const SRCCOPY As Integer = &HCC0020

    <System.Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="BitBlt", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Enter is turned into a Tab keystroke so it moves focus to the next field. Escape closes the
    ''' form only while BtnClose is enabled. result is never assigned, so the method returns False
    ''' and every key still continues through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim result As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            If BtnClose.Enabled = True Then
                Me.Close()
            Else

            End If

        End If
        Return result
    End Function
    ''' <summary>
    ''' Resets the invoice and the mode so this instance, if shown again, starts in "It" mode with
    ''' no rows to load. TyOr is left as it was.
    ''' </summary>
    Private Sub FrmBarCode_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        InvoiceNo = ""
        Frm = "It"
    End Sub

    ''' <summary>
    ''' Fills CmbUnit with the MainData rows whose MFrmValue is 1, then selects value 0. The queries
    ''' add a UnitID filter only when SelectedValue is not 0, so 0 means all units.
    ''' </summary>
    Public Sub fillUnit()
        Dim dtMngr As String = ""
        Dim DTbl As New DataSet
        dtMngr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        clsmain.filldataset(CmbUnit, DTbl, dtMngr, "1")
        CmbUnit.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Order matters here. The English layout is mirrored before the culture switch. The combo
    ''' defaults are set before GetBarcodeData so the saved settings can override them. fillUnit
    ''' runs before DispalyData because the queries read CmbUnit.SelectedValue.
    ''' </summary>
    Private Sub FrmBarCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        My.Application.ChangeUICulture(currentLanguage)


        ' A 1x1 bitmap in the form's back colour keeps barcodeNew visually empty until BtnRun
        ' encodes a real barcode.
        Dim blankBmp As Bitmap = New Bitmap(1, 1)
        blankBmp.SetPixel(0, 0, Me.BackColor)
        barcodeNew.Image = blankBmp
        cbBarcodeAlign.SelectedIndex = 0
        cbRotateFlip.DataSource = [Enum].GetNames(GetType(System.Drawing.RotateFlipType))
        Dim index As Integer = 0
        ' Finds the position of "RotateNoneFlipNone" among the enum names, comparing
        ' case-insensitively, so the default rotation is no rotation and no flip.
        For Each it As Object In cbRotateFlip.Items
            If it.ToString().Trim.ToLower() = "rotatenoneflipnone" Then
                Exit For
            End If
            index += 1
        Next
        cbRotateFlip.SelectedIndex = index
        ' Default encoding entry. BtnRun later switches between index 15 and index 18 depending on
        ' the length of the code.
        cbEncodeType.SelectedIndex = 18
        fillUnit()
        CurrencyLocal()
        GetBarcodeData()


        DispalyData()
        ' The company name setting becomes the text printed under the barcode when
        ' ChkTextInBarcode is checked.
        TxtBelow.Text = clsmain.GetRegValue(clsmain.GetApplicationName, "CompanyName")
        ShowTax = clsmain.GetEnter2("SettingSystem", "ChPriceTaxAdd")
    End Sub

    ''' <summary>
    ''' Reads only the first SettingBarcode row; with no row, the designer defaults stay. Each Show*
    ''' column sets a checkbox, and each PosX/PosY pair moves the matching preview label. PrintPage
    ''' later draws text at those label locations, so the preview doubles as the print layout. A
    ''' conversion error shows its message and leaves the later fields unchanged.
    ''' </summary>
    Public Function GetBarcodeData()
        Try
            Using Sqlconn As New SqlConnection
            Dim SqlCom As New SqlCommand
            Sqlconn.ConnectionString = SqlConstring
            SqlCom.Connection = Sqlconn
            Sqlconn.Open()
            SqlCom.CommandText = "SELECT * FROM SettingBarcode"
            Dim Rs As SqlDataReader = SqlCom.ExecuteReader
            If Rs.Read Then

                ' Assigning Text selects the rotation name that matches. The Alignment text is
                ' converted implicitly to the Integer SelectedIndex.
                cbRotateFlip.Text = Rs("RotItems").ToString
                cbBarcodeAlign.SelectedIndex = Rs("Alignment").ToString
                txtHeight.Text = Rs("SizeH").ToString
                txtWidth.Text = Rs("SizeW").ToString
                txtHeightG.Text = Rs("SizeH1").ToString
                txtWidthG.Text = Rs("SizeW1").ToString
                ' The X and Y column text is converted implicitly to Integer. A non-numeric value
                ' throws into the Catch below.
                barcodeNew.Location = New Point(Rs("BarPosX").ToString, Rs("BarPosY").ToString)

                ' Checked receives the column text, so it must convert to Boolean, such as "True"
                ' or "False", or the rest of the row is skipped.
                CkShowItemNo.Checked = Rs("ShowItemsNo").ToString
                lblCategoryID.Location = New Point(Rs("ItemIDPosX").ToString, Rs("ItemIDPosY").ToString)

                ChItemName.Checked = Rs("ShowItemName").ToString
                lblBarcodeName.Location = New Point(Rs("HPosX").ToString, Rs("HPosY").ToString)

                ChkTextInBarcode.Checked = Rs("ShowText").ToString
                lblBarcodeNote.Location = New Point(Rs("FPosX").ToString, Rs("FPosY").ToString)

                ChPrice.Checked = Rs("ShowPrice").ToString
                lblPrice.Location = New Point(Rs("PricePosX").ToString, Rs("PricePosY").ToString)

                ChOther.Checked = Rs("ShowOtherData").ToString
                LblOtherDate.Location = New Point(Rs("OtherPosX").ToString, Rs("OtherPosY").ToString)

                ChExpireDate.Checked = Rs("ShowExpireDate").ToString
                LblExpired.Location = New Point(Rs("ExpirPosX").ToString, Rs("ExpirPosY").ToString)

                ChWeight.Checked = Rs("ShowWeight").ToString
                LblWeight.Location = New Point(Rs("WeiPosX").ToString, Rs("WeiPosY").ToString)
                TxtOtherData.Text = Rs("OtherData").ToString

            End If

            Rs.Close()



            Sqlconn.Close()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private WithEvents m_PrintDocument As PrintDocument

    ''' <summary>
    ''' Returns the Image object currently held by barcodeNew, which is the last barcode BtnRun
    ''' encoded. That is the bitmap PrintBarcode sends to the printer.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim g As Graphics = CreateGraphics()
        Dim bmp As New Bitmap(ClientSize.Width, ClientSize.Height, g)
        bmp.Dispose()
        g.Dispose()
        bmp = barcodeNew.Image
        Return bmp
    End Function

    'variable to store image to print
    Private m_PrintBitmap As Bitmap

    ''' <summary>
    ''' Stores the code of the first local currency row in CurrCode. There is no Try here, so a
    ''' database error propagates out of the Load handler.
    ''' </summary>
    Public Sub CurrencyLocal()
        Using Sqlconn As New SqlConnection
        Dim SqlCom As New SqlCommand
        Sqlconn.ConnectionString = SqlConstring
        SqlCom.Connection = Sqlconn
        Sqlconn.Open()
        SqlCom.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim Rs As SqlDataReader = SqlCom.ExecuteReader
        If Rs.Read Then
            CurrCode = Rs("CurrencyCode")
        End If
        SqlCom.Dispose()
        Rs.Close()
        Sqlconn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Centres the barcode bitmap inside the page margin bounds. Each enabled text field is drawn
    ''' at its preview label's form coordinates, raised by that label's height.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, _
       ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
       Handles m_PrintDocument.PrintPage


        ' Integer division keeps the offset whole. For example, with MarginBounds X 0 and width
        ' 200 and a 150-pixel-wide bitmap, x = 0 + (50 \ 2) = 25. PrintBarcode sets all margins to
        ' 0, so the margin bounds cover the whole page.
        x = e.MarginBounds.X + ((e.MarginBounds.Width - m_PrintBitmap.Width) \ 2)
        y = e.MarginBounds.Y + ((e.MarginBounds.Height - m_PrintBitmap.Height) \ 2)
        e.Graphics.DrawImage(m_PrintBitmap, x, y)

        Dim g As Graphics = e.Graphics
        Dim f1 As New Font("Arial", 9)

        If (CkShowItemNo.Checked) Then
            ' Subtracting the label height places the text one label-height above where the
            ' preview label sits on the form.
            g.DrawString(Me.ItemBracodeNo, f1, Brushes.Black, New PointF(lblCategoryID.Location.X, lblCategoryID.Location.Y - lblCategoryID.Height))
        End If

        If (ChItemName.Checked) Then
            g.DrawString(ItemBarcodeName, f1, Brushes.Black, New PointF(lblBarcodeName.Location.X, lblBarcodeName.Location.Y - lblBarcodeName.Height))

        End If

        If ChkTextInBarcode.Checked Then
            g.DrawString(TxtBelow.Text, f1, Brushes.Black, New PointF(lblBarcodeNote.Location.X, lblBarcodeNote.Location.Y - lblBarcodeNote.Height))
        End If
        If ChPrice.Checked Then
            If CmbUnit.SelectedValue = 0 Then
                g.DrawString(CurrCode + " " + ItemPrice, f1, Brushes.Black, New PointF(lblPrice.Location.X, lblPrice.Location.Y - lblPrice.Height))
            Else
                g.DrawString(CurrCode + " " + ItemPrice, f1, Brushes.Black, New PointF(lblPrice.Location.X, lblPrice.Location.Y - lblPrice.Height))
            End If
        End If

        If ChOther.Checked Then
            g.DrawString("" + TxtOtherData.Text, f1, Brushes.Black, New PointF(LblOtherDate.Location.X, LblOtherDate.Location.Y - LblOtherDate.Height))
        End If

        If ChWeight.Checked Then
            g.DrawString("", f1, Brushes.Black, New PointF(LblWeight.Location.X, LblWeight.Location.Y - LblWeight.Height))

        End If
        If ChExpireDate.Checked Then
            g.DrawString("", f1, Brushes.Black, New PointF(LblExpired.Location.X, LblExpired.Location.Y - LblExpired.Height))

        End If
        f1.Dispose()
        ' Each print job is a single page. Repeats come from PrinterSettings.Copies, set in
        ' PrintBarcode.
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' In "It" mode no query runs and the grid keeps its current rows; any other mode reloads them.
    ''' Multi-print is enabled only when the grid has rows. TxtNo shows the total quantity.
    ''' </summary>
    Public Sub DispalyData()
        If Frm = "It" Then

        Else
            LoadDisplyItemsDataPrint()
        End If

        If DGVINVOICE.Rows.Count > 0 Then
            BtnPrintMul.Enabled = True

        Else
            BtnPrintMul.Enabled = False
        End If


        TxtNo.Text = SUMTotal(0)
    End Sub
    ''' <summary>
    ''' Mirrors each direct child of every top-level Panel across the panel's width: new Left =
    ''' panel width - (Left + Width). For example, a panel 400 wide with a child at Left 10 and
    ''' Width 100 moves the child to 290. The inner Exit For makes each panel's children mirror only
    ''' once. Controls outside panels, and deeper nested controls, keep their positions.
    ''' </summary>
    Public Sub flipflop()
        For Each oCtl As Control In Me.Controls
            Dim x As Control
            x = oCtl

            x = Nothing
            For Each pCtl As Control In oCtl.Controls
                Dim y As Control
                y = pCtl
                If (TypeOf oCtl Is Panel) Then
                    For Each c As Control In oCtl.Controls

                        c.Location = New Point(Val(oCtl.Width - (c.Left + c.Width)), c.Top)
                    Next
                    Exit For
                End If

                y = Nothing
            Next
        Next
    End Sub
    ''' <summary>
    ''' Adds Val of every non-null Qty cell to the starting value TN and rounds the result to 2
    ''' decimals. For example, starting from 0 with quantities 2.5 and 3, it returns 5.5.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String)
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(r.Cells("Qty").Value) Then
            Else
                TN = Val(r.Cells("Qty").Value) + Val(TN)
            End If
        Next
        Return Math.Round(Val(TN), 2)
    End Function

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the grid query for the current Frm mode and binds the result to DGVINVOICE as table
    ''' "BarCodeP". Names, units and groups come from the Arabic or English columns according to
    ''' currentLanguage. Errors are shown in a message box and leave the grid as it was.
    ''' </summary>
    Public Function LoadDisplyItemsDataPrint()
        Try
            Dim MainSt As String = ""
            Dim SqlDtp As SqlDataAdapter
            Dim SqlTexto As String = ""
            Dim MainSum As String = ""
            Dim CoSt As String = ""
            Dim Band As String = ""
            Dim PriceSt As String = ""
            Dim QtyD As String = ""

            Dim CoName As String = ""
            Using BCon As New SqlConnection
            BCon.ConnectionString = SqlConstring
            BCon.Open()

            ' Adds a UnitID condition only when a specific unit is chosen; value 0 keeps every
            ' unit.
            If CmbUnit.SelectedValue <> 0 Then
                MainSt = " and UnitID=" & CmbUnit.SelectedValue & ""
            End If

            ' TyOr is compared with numbers through VB's implicit conversion. Any other
            ' combination, such as TyOr 1 with a language other than the two handled, adds no
            ' ORDER BY.
            If TyOr = 0 Then
                MainSum = " Order by ItemID"
            ElseIf TyOr = 1 Then
                If currentLanguage = "ar-Sa" Then
                    MainSum = " Order by ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    MainSum = " Order by ItemNameEng"
                End If

            ElseIf TyOr = 2 Then
                MainSum = " Order by BatchNo"

            End If
            If Frm = "In" Then

                If currentLanguage = "ar-Sa" Then
                    CoName = "ItemName"
                    CoSt = "Units"
                    Band = "Groups"
                ElseIf currentLanguage = "en-Us" Then
                    CoName = "ItemNameEng"
                    CoSt = "UnitsEng"
                    Band = "GroupsEng"
                End If


                ' Groups stock rows by item, batch, unit barcode and unit. Qty is the smallest
                ' FLOOR(QuantityAv/Qty), a whole number of units. The tax price adds AmountVan
                ' percent, so price 100 with AmountVan 15 gives 115. Barcode wraps the unit
                ' barcode, or the item ID when the unit barcode is empty, between '!' characters.
                SqlTexto = "Select ItemID as ItemIDB," & CoName & " as ItemName," & CoSt & " as Unit, " & Band & " as Groups, Min(PriceSales) as PriceSales,Min(Round(PriceSales+(PriceSales*AmountVan*0.01),2)) as PriceSalesTax,Min(FLOOR(QuantityAv/Qty)) as Qty,UnitID  ,  case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode,UnitBarcode,BatchNo  from ViewIndexOfItems where BranchID=" & BranchID & " " & MainSt & " " & InvoiceNo & " Group By ItemID,BatchNo,UnitBarcode,UnitID," & CoName & "," & CoSt & "," & Band & MainSum & ""

            ElseIf Frm = "Pu" Then

                If currentLanguage = "ar-Sa" Then
                    CoName = "ItemName"
                    CoSt = "Unit"
                    Band = "MName"

                ElseIf currentLanguage = "en-Us" Then
                    CoName = "ItemNameEng"
                    CoSt = "UnitEng"
                    Band = "MNameEng"
                End If

                ' Unit sale price looked up from UnitsItems for the same item, unit and branch. It
                ' falls back to 0 when no matching row exists.
                PriceSt = "isnull((Select UnitSalesPrice from UnitsItems where UnitsItems.ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitsItems.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and UnitsItems.BranchID=ViewAllInvoice_InvoiceDetails.BranchID),0)"
                ' Despite its name, QtyD here holds the tax-inclusive price expression built from
                ' PriceSt.
                QtyD = "Round(" + PriceSt + "+(" + PriceSt + "*AmountVan*0.01),2)"
                SqlTexto = "Select ItemID as ItemIDB," + CoName + " as ItemName," + CoSt & " as Unit,(Select " + Band + "  from MainData where MainData.MDCode in (Select MDCodeGroup from Items where Items.ItemID= ViewAllInvoice_InvoiceDetails.ItemID)) as Groups," + PriceSt + " as PriceSales," + QtyD + " as PriceSalesTax,(Quantity) as Qty,UnitID ,(Select UnitBarcode from UnitsItems where UnitsItems.ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitsItems.UnitID=ViewAllInvoice_InvoiceDetails.UnitID and UnitsItems.BranchID=ViewAllInvoice_InvoiceDetails.BranchID) as UnitBarcode,BatchNo from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceNo " & MainSt & ""

            End If
            SqlDtp = New SqlDataAdapter(SqlTexto, BCon)
            If Frm = "Pu" Then
                ' A Nothing InvoiceNo is sent as an empty string, so the parameter always has a
                ' value.
                SqlDtp.SelectCommand.Parameters.AddWithValue("@InvoiceNo", If(InvoiceNo, ""))
            End If
            ' Clearing first keeps the refill from adding rows to the previous load.
            Tb.Clear()
            SqlDtp.Fill(Tb, "BarCodeP")
            ' Client-side sort of the view the grid shows, by item ID or by name. TyOr "2" keeps
            ' the batch order returned by the server.
            If TyOr = "0" Then
                Tb.Tables("BarCodeP").DefaultView.Sort = "ItemIDB"
            ElseIf TyOr = "1" Then
                Tb.Tables("BarCodeP").DefaultView.Sort = "ItemName"
            End If

            DGVINVOICE.DataSource = Tb.Tables("BarCodeP")

            SqlDtp.Dispose()
            BCon.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Public Function BtnPrintItemBarcode(ByVal NOP As String, ByVal ItemNo As String, ByVal UnID As String, ByVal BachNo As String)
        Dim QtyD As String = ""

        ' ShowTax decides whether the printed price includes the AmountVan percentage.
        If ShowTax = "True" Then
            QtyD = "Min(Round(PriceSales+(PriceSales*AmountVan*0.01),2))"
        Else
            QtyD = "Min(Round(PriceSales,2))"
        End If

        Dim Strsql As String = ""
        Dim CoName As String = ""
        If currentLanguage = "ar-Sa" Then
            CoName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CoName = "ItemNameEng"
        End If
        Strsql = "Select Case when BatchNo<> '' then ItemID +'-' + BatchNo when UnitBarcode <>'' then ItemID +'-' + UnitBarcode else ItemID end as ItemID," + CoName + " as ItemName, Case when BatchNo<>'' then '!'+BatchNo+'!' when UnitBarcode<>'' then '!'+UnitBarcode+'!' else '!'+ItemID+'!' end as Barcode," + QtyD + " as PriceSales,@Location as Location,Min(CAST(OtherData AS NVARCHAR(Max))) as OtherData,ExpireDate from ViewIndexOfItems  where ItemID=@ItemNo and UnitID=@UnitID and BranchID=" & BranchID & " and BatchNo=@BatchNo Group By BranchID,ItemID,BatchNo,UnitBarcode,UnitID,ExpireDate," + CoName + ""

        Dim Conn As New SqlConnection(SqlConstring)
        Dim Ds As New DataSet
        Dim Adp As New SqlDataAdapter(Strsql, Conn)
        ' @Location carries TxtBelow's text into every result row as the Location column.
        Adp.SelectCommand.Parameters.AddWithValue("@Location", TxtBelow.Text)
        Adp.SelectCommand.Parameters.AddWithValue("@ItemNo", ItemNo)
        Adp.SelectCommand.Parameters.AddWithValue("@UnitID", UnID)
        Adp.SelectCommand.Parameters.AddWithValue("@BatchNo", BachNo)
        Ds.Clear()
        Adp.Fill(Ds, "ViewAllMovement")
        Report.SetDataSource(Ds)

        Report.PrintOptions.PrinterName = clsmain.GetRegValue(clsmain.GetApplicationName, "printbarcode")

        For i As Double = 1 To Val(NOP)
            Report.PrintToPrinter(1, True, 0, 0)

        Next
        Conn.Close()
    End Function


    ''' <summary>
    ''' Needs a barcode printer name first. When the TypeBarcode setting is "False", each row is
    ''' encoded by BtnRun and drawn through PrintBarcode with Qty copies. Any other value prints
    ''' through BarcodeItems.rpt instead. Rows with Qty 0 or less are skipped. An exception ends the
    ''' loop at the failing row without any message.
    ''' </summary>
    Private Sub BtnPrintMul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintMul.Click
        Try
            If clsmain.GetRegValue(clsmain.GetApplicationName, "printbarcode") = "" Then
                MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                Exit Sub
            End If
            If clsmain.GetRegValue(clsmain.GetApplicationName, "TypeBarcode") = "False" Then

                For Each r As DataGridViewRow In DGVINVOICE.Rows
                    If r.IsNewRow = False Then
                        If Val(r.Cells("Qty").Value.ToString) > 0 Then

                            ' Barcode text priority is batch, then unit barcode, then item ID, the
                            ' same order the report query uses.
                            If r.Cells("BatchNo").Value.ToString <> "" Then
                                ItemBracodeNo = r.Cells("BatchNo").Value.ToString
                            ElseIf r.Cells("UnitBarcode").Value.ToString <> "" Then
                                ItemBracodeNo = r.Cells("UnitBarcode").Value.ToString
                            Else
                                ItemBracodeNo = r.Cells("ItemIDB").Value.ToString
                            End If


                            ItemBarcodeName = r.Cells("ItemName").Value.ToString
                            ' The price is stored as text rounded to 2 decimals, taken from the
                            ' tax or non-tax column according to ShowTax.
                            If ShowTax = "True" Then
                                ItemPrice = Math.Round(Val(r.Cells("PriceSalesTax").Value.ToString), 2)
                            Else
                                ItemPrice = Math.Round(Val(r.Cells("PriceSales").Value.ToString), 2)
                            End If

                            ' Prints only when encoding reported success. A row whose code cannot
                            ' be encoded is skipped after BtnRun shows its message.
                            If BtnRun() Then
                                PrintBarcode(Val(r.Cells("Qty").Value.ToString))
                            End If
                        End If
                    End If
                Next
            Else


                ' The report file is loaded once before the loop. Each BtnPrintItemBarcode call
                ' only replaces its data source.
                Report.Load(Application.StartupPath & "\BarcodeItems.rpt")
                For Each ro As DataGridViewRow In DGVINVOICE.Rows
                    If ro.IsNewRow = False Then
                        If Val(ro.Cells("Qty").Value.ToString) > 0 Then
                            BtnPrintItemBarcode(Val(ro.Cells("Qty").Value.ToString), ro.Cells("ItemIDB").Value.ToString, ro.Cells("UnitID").Value.ToString, ro.Cells("BatchNo").Value.ToString)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception

        End Try



    End Sub

    ''' <summary>
    ''' Encodes ItemBracodeNo into barcodeNew using the settings on the form. Width and height are
    ''' the text values times 50, so "2" gives 100 pixels. A non-numeric size throws into the outer
    ''' Catch.
    ''' </summary>
    Public Function BtnRun()
        Try
            Dim Width As Integer = Convert.ToInt32(txtWidth.Text.Trim() * 50)
            Dim Height As Integer = Convert.ToInt32(txtHeight.Text.Trim() * 50)

            Dim Align As AlignmentPositions = AlignmentPositions.CENTER
            ' Index 0 centres the barcode, index 1 aligns it left, and any other index aligns it
            ' right.
            Select Case cbBarcodeAlign.SelectedIndex
                Case "0"
                    Align = AlignmentPositions.CENTER
                Case "1"
                    Align = AlignmentPositions.LEFT
                    Exit Select
                Case Else
                    Align = AlignmentPositions.RIGHT
                    Exit Select
            End Select
            ' Codes shorter than 4 characters are encoded with entry 15; longer codes use entry
            ' 18. For example, "123" uses 15 and "12345" uses 18.
            If Len(ItemBracodeNo) < 4 Then
                cbEncodeType.SelectedIndex = 15
            Else

                cbEncodeType.SelectedIndex = 18
            End If

            Dim barType As TYPE = TYPE.UNSPECIFIED
            ' Maps the selected display text to a BarcodeLib TYPE. Text matching no entry leaves
            ' UNSPECIFIED, and then no new image is made.
            Dim sel As String = cbEncodeType.SelectedItem.ToString().Trim()
            If sel = "UPC-A" Then
                barType = TYPE.UPCA
            ElseIf sel = "UPC-E" Then
                barType = TYPE.UPCE
            ElseIf sel = "UPC 2 Digit Ext." Then
                barType = TYPE.UPC_SUPPLEMENTAL_2DIGIT
            ElseIf sel = "UPC 5 Digit Ext." Then
                barType = TYPE.UPC_SUPPLEMENTAL_5DIGIT
            ElseIf sel = "EAN-13" Then
                barType = TYPE.EAN13
            ElseIf sel = "JAN-13" Then
                barType = TYPE.JAN13
            ElseIf sel = "EAN-8" Then
                barType = TYPE.EAN8
            ElseIf sel = "ITF-14" Then
                barType = TYPE.ITF14
            ElseIf sel = "Codabar" Then
                barType = TYPE.Codabar
            ElseIf sel = "PostNet" Then
                barType = TYPE.PostNet
            ElseIf sel = "Bookland/ISBN" Then
                barType = TYPE.BOOKLAND
            ElseIf sel = "Code 11" Then
                barType = TYPE.CODE11
            ElseIf sel = "Code 39" Then
                barType = TYPE.CODE39
            ElseIf sel = "Code 39 Extended" Then
                barType = TYPE.CODE39Extended
            ElseIf sel = "Code 93" Then
                barType = TYPE.CODE93
            ElseIf sel = "LOGMARS" Then
                barType = TYPE.LOGMARS
            ElseIf sel = "MSI" Then
                barType = TYPE.MSI_Mod10
            ElseIf sel = "Interleaved 2 of 5" Then
                barType = TYPE.Interleaved2of5
            ElseIf sel = "Standard 2 of 5" Then
                barType = TYPE.Standard2of5
            ElseIf sel = "Code 128" Then
                barType = TYPE.CODE128
            ElseIf sel = "Code 128-A" Then
                barType = TYPE.CODE128A
            ElseIf sel = "Code 128-B" Then
                barType = TYPE.CODE128B
            ElseIf sel = "Code 128-C" Then
                barType = TYPE.CODE128C
            ElseIf sel = "Telepen" Then
                barType = TYPE.TELEPEN
            Else
                'do nothing
            End If
            'generate the barcode
            Try
                If barType <> TYPE.UNSPECIFIED Then
                    b.IncludeLabel = True
                    b.Alignment = Align
                    ' Parses the rotation name chosen in cbRotateFlip, ignoring case.
                    b.RotateFlipType = CType(System.[Enum].Parse(GetType(RotateFlipType), cbRotateFlip.SelectedItem.ToString(), True), RotateFlipType)
                    b.LabelPosition = LabelPositions.TOPCENTER
                    ' Draws black bars on white at the computed pixel size, with the text label at
                    ' the top centre.
                    barcodeNew.Image = b.Encode(barType, ItemBracodeNo, Color.Black, Color.White, Width, Height)
                    lblEncodingTime.Text = "(" + Math.Round(b.EncodingTime, 0, MidpointRounding.AwayFromZero).ToString() + "ms)"
                    txtEncoded.Text = b.EncodedValue
                End If

                ' Runs even when no new image was encoded, so the previous image is resized and
                ' re-centred.
                barcodeNew.Width = barcodeNew.Image.Width
                barcodeNew.Height = barcodeNew.Image.Height
                ' Centres barcodeNew on GroupBox2. For example, a group box at X 10 that is 300
                ' wide, holding a 100-wide barcode, gives X = 10 + 150 - 50 = 110.
                barcodeNew.Location = New Point(CInt((GroupBox2.Location.X + (GroupBox2.Width / 2)) - (barcodeNew.Width / 2)), CInt((GroupBox2.Location.Y + (GroupBox2.Height / 2)) - (barcodeNew.Height / 2)))
            Catch generatedExceptionName As Exception
                MessageBox.Show(generatedExceptionName.Message)
                Return False
            End Try
            Return True
        Catch generatedExceptionName As Exception
        End Try
    End Function

    ''' <summary>
    ''' m_PrintBitmap must be set before Print, because Print raises the PrintPage handler, which
    ''' draws it. Copies takes Qty so one job prints every label for the row. The custom paper size
    ''' is in hundredths of an inch: txtWidthG "2" gives 100, which is 1 inch.
    ''' </summary>
    Public Sub PrintBarcode(ByVal Qty As String)
        Try
            m_PrintBitmap = GetFormImage()
            m_PrintDocument = New PrintDocument
            m_PrintDocument.PrinterSettings.Copies = Qty
            m_PrintDocument.PrinterSettings.PrinterName = clsmain.GetRegValue(clsmain.GetApplicationName, "printbarcode")
            m_PrintDocument.DefaultPageSettings.Margins.Top = 0
            m_PrintDocument.DefaultPageSettings.Margins.Right = 0
            m_PrintDocument.DefaultPageSettings.Margins.Bottom = 0
            m_PrintDocument.DefaultPageSettings.Margins.Left = 0
            Dim pageSize As PaperSize = New PaperSize("Custom", Val(txtWidthG.Text) * 50, Val(txtHeightG.Text) * 50)
            m_PrintDocument.DefaultPageSettings.PaperSize = pageSize
            m_PrintDocument.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Stores the invoice, mode and sort order for the next load. Load calls DispalyData, so these
    ''' must be set before the form loads; otherwise the default "It" mode loads nothing.
    ''' </summary>
    Public Sub GetAllNo(ByVal InvoiceNoR As String, ByVal FrmR As String, ByVal TyR As String)
        InvoiceNo = InvoiceNoR
        Frm = FrmR
        TyOr = TyR
    End Sub

    ''' <summary>
    ''' Recomputes the total whenever a row repaints, so TxtNo follows edits to Qty cells. Errors
    ''' are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        Try
            TxtNo.Text = SUMTotal(0)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the Sr column from 1 over all real rows after any addition, so numbering stays
    ''' consecutive. For example, three rows get 1, 2 and 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.IsNewRow = False Then
                    r.Cells("Sr").Value = i
                    i += 1
                End If
            Next


        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, so setting SelectedValue in fillUnit
    ''' does not reload the grid.
    ''' </summary>
    Private Sub CmbUnit_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnit.SelectionChangeCommitted
        DispalyData()
    End Sub
    ''' <summary>
    ''' Acts only when the grid has rows. A true ChprintBarcode setting opens a report preview;
    ''' otherwise a barcode printer must be set and the labels print directly. Setting text that
    ''' CBool cannot convert throws, the error is swallowed, and nothing happens.
    ''' </summary>
    Private Sub BtnStandBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStandBarcode.Click

        Try

            If DGVINVOICE.Rows.Count > 0 Then

                If clsmain.GetRegValue(clsmain.GetApplicationName, "ChprintBarcode") <> "" AndAlso CBool(clsmain.GetRegValue(clsmain.GetApplicationName, "ChprintBarcode")) Then
                    BTNPRINTEDBARCODEREPORT()
                ElseIf clsmain.GetRegValue(clsmain.GetApplicationName, "printbarcode") = "" Then
                    MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                    Exit Sub

                Else
                    BTNPRINTEDBARCODE()
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds a quoted, comma-separated ItemIDB list for a SQL IN clause, doubling any single
    ''' quotes. Each new item is placed first, so rows A and B'C give 'B''C','A'. Duplicate IDs are
    ''' kept.
    ''' </summary>
    Public Function GetItemNo()
        Dim Ititem As String
        Try
            Ititem = ""
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Ititem = "" Then
                    Ititem = "'" & r.Cells("ItemIDB").Value.ToString.Replace("'", "''") + "'"
                Else
                    Ititem = "'" & r.Cells("ItemIDB").Value.ToString.Replace("'", "''") + "'," & Ititem.ToString
                End If

            Next
        Catch ex As Exception

        End Try
        Return Ititem
    End Function
    ''' <summary>
    ''' Loads every grid item's unit rows from ViewUnits in one query. It adds the earliest
    ''' ExpireDate in Quantity for the branch and the company name as Location. The StandBarcode
    ''' setting picks the grouped or plain report, and one copy goes to the barcode printer. Errors
    ''' are swallowed.
    ''' </summary>
    Public Function BTNPRINTEDBARCODE()
        Try

            Dim DsTable As New DataSet
            Dim Adpter As SqlDataAdapter
            Dim AdpCm As SqlCommandBuilder
            Dim CoName As String = "", CoSt As String = "", Band As String = "", Pricestr As String = ""
            Dim Location = "", UnID As String = ""
            If currentLanguage = "ar-Sa" Then
                CoName = "ItemName"
                CoSt = "MName"
                Band = "Groups"
            ElseIf currentLanguage = "en-Us" Then
                CoName = "ItemNameEng"
                CoSt = "MNameEng"
                Band = "GroupsEng"
            End If
            If ShowTax = "True" Then
                Pricestr = "Min(Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2))"
            Else
                Pricestr = "Min(Round(UnitSalesPrice,2))"
            End If

            ' An empty company name setting gives an empty Location rather than passing the
            ' setting through.
            If clsmain.GetRegValue(clsmain.GetApplicationName, "CompanyName") = "" Then
                Location = ""
            Else
                Location = clsmain.GetRegValue(clsmain.GetApplicationName, "CompanyName")
            End If

            If CmbUnit.SelectedValue <> 0 Then
                UnID = " and UnitID=" & CmbUnit.SelectedValue & ""
            End If
            ' Groups by unit as well as unit barcode, so each unit of an item becomes its own
            ' label row with its minimum sale price.
            Adpter = New SqlDataAdapter("Select UnitID,ItemID," + CoName + " as ItemName," + CoSt + " as Units," + Band + " as Groups, Case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & Pricestr & " as PriceAverage,@Location as Location,Min(CAST(OtherData AS NVARCHAR(Max))) as OtherData,(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate from ViewUnits  where ItemID in (" + GetItemNo() + ") and BranchID=" & BranchID & " " & UnID & " Group By BranchID,ItemID,UnitBarcode,UnitID," + CoName + "," + CoSt + "," + Band + " ", SqlConstring)
            Adpter.SelectCommand.Parameters.AddWithValue("@Location", Location)
            AdpCm = New SqlCommandBuilder(Adpter)
            DsTable.Clear()
            Adpter.Fill(DsTable, "ViewIndexOfItems")

            Dim SelFormula As String = ""
            Dim RP As String = ""
            If clsmain.GetRegValue(clsmain.GetApplicationName, "StandBarcode") = "True" Then
                RP = Application.StartupPath & "\BarcodeItemsStandGroup1.rpt"
            Else
                RP = Application.StartupPath & "\BarcodeItemsStand1.rpt"
            End If
            Report.Load(RP)

            Report.SetDataSource(DsTable)
            Report.PrintOptions.PrinterName = clsmain.GetRegValue(clsmain.GetApplicationName, "printbarcode")
            Report.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same data as BTNPRINTEDBARCODE but opens a preview window instead of printing. It leaves
    ''' UnitID out of the select and the grouping, so units of an item that share a UnitBarcode
    ''' merge into one row with the lowest price. It uses the report files without the "1" suffix.
    ''' </summary>
    Public Function BTNPRINTEDBARCODEREPORT()
        Try

            Dim DsTable As New DataSet
            Dim Adpter As SqlDataAdapter
            Dim AdpCm As SqlCommandBuilder
            Dim CoName As String = "", CoSt As String = "", Band As String = "", Pricestr As String = ""
            Dim Location = "", UnID As String = ""
            If currentLanguage = "ar-Sa" Then
                CoName = "ItemName"
                CoSt = "MName"
                Band = "Groups"
            ElseIf currentLanguage = "en-Us" Then
                CoName = "ItemNameEng"
                CoSt = "MNameEng"
                Band = "GroupsEng"
            End If
            If ShowTax = "True" Then
                Pricestr = "Min(Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2))"
            Else
                Pricestr = "Min(Round(UnitSalesPrice,2))"
            End If

            If clsmain.GetRegValue(clsmain.GetApplicationName, "CompanyName") = "" Then
                Location = ""
            Else
                Location = clsmain.GetRegValue(clsmain.GetApplicationName, "CompanyName")
            End If

            If CmbUnit.SelectedValue <> 0 Then
                UnID = " and UnitID=" & CmbUnit.SelectedValue & ""
            End If
            Adpter = New SqlDataAdapter("Select ItemID," + CoName + " as ItemName," + CoSt + " as Units," + Band + " as Groups, Case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & Pricestr & " as PriceAverage,@Location as Location,Min(CAST(OtherData AS NVARCHAR(Max))) as OtherData,(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate from ViewUnits  where ItemID in (" + GetItemNo() + ") and BranchID=" & BranchID & " " & UnID & " Group By BranchID,ItemID,UnitBarcode," + CoName + "," + CoSt + "," + Band + "", SqlConstring)
            Adpter.SelectCommand.Parameters.AddWithValue("@Location", Location)
            AdpCm = New SqlCommandBuilder(Adpter)
            DsTable.Clear()
            Adpter.Fill(DsTable, "ViewIndexOfItems")

            Dim SelFormula As String = ""
            Dim RP As String = ""
            If clsmain.GetRegValue(clsmain.GetApplicationName, "StandBarcode") = "True" Then
                RP = Application.StartupPath & "\BarcodeItemsStandGroup.rpt"
            Else
                RP = Application.StartupPath & "\BarcodeItemsStand.rpt"
            End If

            ' Hands the empty selection formula, the dataset, the report path and the table name
            ' to Reports.ClsReport, then opens Reports.FrmMainReport.
            Dim Cr As New Reports.ClsReport
            Cr.SetvaluesForReport(SelFormula, DsTable, RP, "ViewIndexOfItems")
            Dim Fr As New Reports.FrmMainReport
            Fr.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub CmbUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnit.SelectedIndexChanged

    End Sub
End Class
