' Lets the user lay out and print a barcode label for one item. BarcodeLib draws the barcode from
' the item number, a unit barcode or a batch number. Optional text labels (name, price, item
' number, weight, expiry date, free text) are dragged into place on a preview panel. On load the
' saved layout is read from the SettingBarcode table, and almost every option control ends up in
' BtnRun, which rebuilds the preview. Saving replaces the stored layout inside a transaction, and
' printing sends the barcode image to a PrintDocument whose PrintPage handler redraws the chosen
' texts at the preview label positions.
Imports BarcodeLib
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing
Imports System.Linq
Imports System.Xml.Linq
Imports Microsoft
Imports Microsoft.VisualBasic

Public Class FrmBarcodeSetting

    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Page coordinates where the barcode bitmap is drawn, recomputed on every printed page.
    ''' </summary>
    Dim x As Integer = 0, y As Integer = 0
    ''' <summary>
    ''' Kept as text and compared with "True" in GetPrice, so any other stored value prints prices
    ''' without tax.
    ''' </summary>
    Private ShowTax As String = "False"

    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean

    ''' <summary>
    ''' The steps run in this order: item data first, then the rotate list, then the saved layout
    ''' from GetBarcodeData, and finally the first render with BtnRun.
    ''' </summary>
    Private Sub FrmBarcodeSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then


        ElseIf currentLanguage = "en-Us" Then
            ' English layout mirrors the controls inside each group box horizontally. The Arabic
            ' branch keeps the designer positions.
            Call flipflop()
        End If

        My.Application.ChangeUICulture(currentLanguage)

        ' ItemNo is a module-level value that a caller can preset, so the form opens directly on
        ' that item.
        If ItemNo <> "" Then
            TxtItemNo.Text = ItemNo
            FillComUnit()
            Call GetItemData()
        End If

        ' A 1x1 bitmap in the form's back colour acts as a blank preview until the first
        ' successful encode.
        Dim interim As New Bitmap(1, 1)
        interim.SetPixel(0, 0, BackColor)
        barcodeNew.Image = interim

        cbBarcodeAlign.SelectedIndex = 0

        ' The rotate list holds the RotateFlipType enum names. The loop finds the index of
        ' RotateNoneFlipNone so no rotation is the default, even though the enum order puts it
        ' elsewhere.
        cbRotateFlip.DataSource = System.Enum.GetNames(GetType(System.Drawing.RotateFlipType))
        Dim i As Integer = 0
        For Each item In cbRotateFlip.Items
            If item.ToString.Trim.ToLower = "rotatenoneflipnone" Then
                Exit For
            Else
                i += 1
            End If
        Next

        ShowTax = Clsmain.GetEnter2("SettingSystem", "ChPriceTaxAdd")
        ' Setting these indexes raises SelectedIndexChanged, which already calls BtnRun before the
        ' saved settings are loaded.
        cbRotateFlip.SelectedIndex = i
        ' Index 18 selects the default encoding from the designer's item list. BtnRun matches the
        ' item by its text, not its index.
        cbEncodeType.SelectedIndex = 18
        Call GetBarcodeData()
        Call BtnRun(TxtItemNo.Text)

    End Sub


    ''' <summary>
    ''' Lets only digits (48–57), the period (46) and backspace (8) through to the size boxes. Every
    ''' other key is marked handled and dropped, which keeps the values usable by the "* 50"
    ''' scaling.
    ''' </summary>
    Private Sub txtHeight_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidth.KeyPress, txtHeight.KeyPress, txtWidthG.KeyPress, txtHeightG.KeyPress

        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        End If
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Returns False in every case, so each key still goes through normal processing after the
    ''' shortcut runs. Enter is also turned into Tab so it moves to the next field.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.Return) Then
            SendKeys.Send("{TAB}")
        End If

        ' F4 prints and F5 saves, but only while the matching button is enabled. This keeps the
        ' shortcuts in step with the button state.
        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then
                PrintBarcode()
            Else
            End If

        End If
        If (keyData = Keys.F5) Then
            If BtnSave.Enabled = True Then
                SaveBarcode()
            Else
            End If
        End If
        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
        Return False
    End Function
   
    ''' <summary>
    ''' Returns the barcode picture box's current image, not a capture of the form. The temporary
    ''' bitmap built from the form's graphics is disposed before it is ever drawn on.
    ''' </summary>
    Private Function GetFormImage() As System.Drawing.Bitmap
        Dim g As Graphics = Me.CreateGraphics()
        Dim formImage As Bitmap = New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height, g)
        formImage.Dispose()
        g.Dispose()
        formImage = barcodeNew.Image

        Return formImage
    End Function


    ''' <summary>
    ''' Fills the ItemName and IteWeight fields that PrintPage draws. The name comes from the Arabic
    ''' or English column depending on currentLanguage. If no row matches, the values from the
    ''' previous item stay in place.
    ''' </summary>
    Public Sub GetItemData()


        Dim conn As New SqlClient.SqlConnection
        conn.ConnectionString = SqlConstring

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = conn
        conn.Open()
        cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,IteWeight,OtherData  FROM Items WHERE  ItemID=@ItemID "
        cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)

        Dim reader As SqlClient.SqlDataReader
        reader = cmd.ExecuteReader()
        If reader.Read Then
            If currentLanguage = "ar-Sa" Then
                ItemName = reader("ItemName").ToString
            ElseIf currentLanguage = "en-Us" Then
                ItemName = reader("ItemNameEng").ToString
            End If

            IteWeight = reader("IteWeight").ToString
            ' The expiry text is always cleared here, so an expiry label prints empty unless
            ' something else sets ExpiredData.
            ExpiredData = ""

        End If
        cmd.Dispose()


        reader.Close()

        conn.Close()
    End Sub

    ''' <summary>
    ''' Runs once per printed copy. It centres the bitmap inside the margin bounds. For example, a
    ''' margin width of 200 and a bitmap width of 150 give x = MarginBounds.X + 25.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        x = e.MarginBounds.X + (e.MarginBounds.Width - m_PrintBitmap.Width) \ 2
        y = e.MarginBounds.Y + (e.MarginBounds.Height - m_PrintBitmap.Height) \ 2

        e.Graphics.DrawImage(m_PrintBitmap, x, y)


        Dim graph As Graphics = e.Graphics
        Dim TextFont As Font = New Font("Arial", 9)

        ' Picks the code that the item-number text and the price lookup use. A chosen batch number
        ' wins, then a chosen unit barcode, then the typed item number. The result is written back
        ' into the module-level ItemNo.
        If CmbBacthNo.Text <> "" Then
            ModBaiscData.ItemNo = CStr(CmbBacthNo.SelectedValue)

        ElseIf CmbUnit.SelectedValue <> "0" Then
            ModBaiscData.ItemNo = CStr(CmbUnit.SelectedValue)

        Else
            ModBaiscData.ItemNo = TxtItemNo.Text
        End If

        If ChItemName.Checked = True Then
            ' Each text is drawn at its preview label's position, raised by one label height, so
            ' the printout follows the layout the user dragged on screen.
            graph.DrawString(ItemName, TextFont, Brushes.Black, lblBarcodeName.Location.X, lblBarcodeName.Location.Y - lblBarcodeName.Height)
        End If

        If ChkTextInBarcode.Checked = True Then
            graph.DrawString(TxtBelow.Text, TextFont, Brushes.Black, lblBarcodeNote.Location.X, lblBarcodeNote.Location.Y - lblBarcodeNote.Height)
        End If

        If ChPrice.Checked = True Then
            ' Unit value 0 means no unit is chosen, so the price comes from the item's base unit
            ' row (Qty=1). Otherwise it is looked up by the chosen unit barcode.
            If CmbUnit.SelectedValue = 0 Then
                graph.DrawString(CurrencyLocal() & " " & GetPrice(ModBaiscData.ItemNo, "0"), TextFont, Brushes.Black, lblPrice.Location.X, lblPrice.Location.Y - lblPrice.Height)

            Else
                graph.DrawString(CurrencyLocal() & " " & GetPrice(CmbUnit.SelectedValue, "1"), TextFont, Brushes.Black, lblPrice.Location.X, lblPrice.Location.Y - lblPrice.Height)
            End If
        End If

        If CkShowItemNo.Checked = True Then
            graph.DrawString(ModBaiscData.ItemNo, TextFont, Brushes.Black, lblCategoryID.Location.X, lblCategoryID.Location.Y - lblCategoryID.Height)
        End If

        If ChOther.Checked = True Then
            graph.DrawString(TxtOtherData.Text, TextFont, Brushes.Black, LblOtherDate.Location.X, LblOtherDate.Location.Y - LblOtherDate.Height)
        End If

        If ChWeight.Checked = True Then
            graph.DrawString(IteWeight, TextFont, Brushes.Black, LblWeight.Location.X, LblWeight.Location.Y - LblWeight.Height)
        End If
        If ChExpireDate.Checked = True Then

            graph.DrawString(ExpiredData, TextFont, Brushes.Black, LblExpired.Location.X, LblExpired.Location.Y - LblExpired.Height)

        End If



        TextFont.Dispose()
        e.HasMorePages = False

    End Sub
    Private IteWeight As String = ""
    Private ExpiredData As String = ""
    Private ItemName As String = ""

    ''' <summary>
    ''' Returns 0 when no row matches. With ShowTax set, AmountVan is added as a percentage:
    ''' UnitSalesPrice 10 and AmountVan 15 give 10 + 10*15*0.01 = 11.5, rounded to 2 places by SQL.
    ''' </summary>
    Public Function GetPrice(ByVal CatID As String, ByVal T As String)
        Dim Price As Object = 0
        Dim strAdd As String = ""
        If ShowTax = "True" Then

            strAdd = "Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2)"
        Else
            strAdd = "Round(UnitSalesPrice,2)"
        End If

        Dim conn As New SqlClient.SqlConnection
        conn.ConnectionString = SqlConstring

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = conn
        conn.Open()

        ' T="0" ignores CatID and reads the Qty=1 unit of the typed item. Any other T filters by
        ' unit barcode as well.
        If T = "0" Then
            cmd.CommandText = "SELECT " & strAdd & " as UnitSalesPrice FROM ViewUnits WHERE  ItemID =@ItemID and Qty=1"
            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
        Else
            cmd.CommandText = "SELECT " & strAdd & " as UnitSalesPrice FROM ViewUnits WHERE  ItemID =@ItemID and UnitBarcode=@CatID"
            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            cmd.Parameters.AddWithValue("@CatID", If(CatID, ""))
        End If


        Dim reader As SqlClient.SqlDataReader
        reader = cmd.ExecuteReader()
        If reader.Read Then
            Price = Val(reader("UnitSalesPrice").ToString)
        End If
        reader.Close()
        conn.Close()
        Return Price
    End Function

    ''' <summary>
    ''' Returns Nothing when the currency box is unchecked or no local currency row exists. The
    ''' price text then starts with just a space.
    ''' </summary>
    Public Function CurrencyLocal()
        If ChCurr.Checked = True Then
            Dim conn As New SqlClient.SqlConnection
            conn.ConnectionString = SqlConstring

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = conn
            conn.Open()
            ' LocalOrForiegn=0 marks the local currency. Only the first row read is used.
            cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"

            Dim reader As SqlClient.SqlDataReader
            reader = cmd.ExecuteReader()

            If reader.Read Then
                If currentLanguage = "ar-Sa" Then
                    CurrencyLocal = reader("CurrencyCode")
                ElseIf currentLanguage = "en-Us" Then
                    CurrencyLocal = reader("CurrencyCodeEng")
                End If

            End If
            cmd.Dispose()

            reader.Close()
            conn.Close()

        End If
    End Function

    ''' <summary>
    ''' Shared handler for every option that changes the preview. It re-renders with the batch
    ''' number first, then the unit barcode, then the item number, the same priority PrintPage uses.
    ''' </summary>
    Private Sub cbEncodeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChPrice.Click, txtHeight.TextChanged, txtWidth.TextChanged, cbBarcodeAlign.SelectedIndexChanged, ChItemName.Click, TxtBelow.TextChanged, ChkTextInBarcode.Click, ChkTextInBarcode.Click, CkShowItemNo.Click, cbEncodeType.SelectedIndexChanged, cbRotateFlip.SelectedIndexChanged, ChWeight.Click, ChExpireDate.Click, ChOther.Click, ChCurr.Click, TxtOtherData.TextChanged

        If CmbBacthNo.SelectedValue <> "0" Then
            Call BtnRun(CmbBacthNo.SelectedValue)
        ElseIf CmbUnit.SelectedValue <> "0" Then
            Call BtnRun(CmbUnit.SelectedValue)
        Else
            Call BtnRun(TxtItemNo.Text)
        End If

    End Sub

    ''' <summary>
    ''' Drag state shared by the three mouse handlers. cursorX and CursorY hold the grab point
    ''' inside the dragged control.
    ''' </summary>
    Dim Dragging As Boolean
    Dim cursorX As Integer
    Dim CursorY As Integer

    Private Sub Control_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblBarcodeNote.MouseDown, lblPrice.MouseDown, lblBarcodeName.MouseDown, lblCategoryID.MouseDown, barcodeNew.MouseDown, LblWeight.MouseDown, LblExpired.MouseDown, LblOtherDate.MouseDown
        Dragging = True
        cursorX = e.X
        CursorY = e.Y
    End Sub

    Private Sub Control_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblBarcodeNote.MouseUp, lblPrice.MouseUp, lblBarcodeName.MouseUp, lblCategoryID.MouseUp, barcodeNew.MouseUp, LblWeight.MouseUp, LblExpired.MouseUp, LblOtherDate.MouseUp
        Dragging = False
    End Sub

    ''' <summary>
    ''' e.X is relative to the control being moved, so moving by (e.X − grab point) keeps the same
    ''' spot under the cursor as the control follows it.
    ''' </summary>
    Private Sub Control_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblBarcodeNote.MouseMove, lblPrice.MouseMove, lblBarcodeName.MouseMove, lblCategoryID.MouseMove, barcodeNew.MouseMove, LblWeight.MouseMove, LblExpired.MouseMove, LblOtherDate.MouseMove

        If Dragging Then
            With DirectCast(sender, Control)
                .Left += (e.X - cursorX)
                .Top += (e.Y - CursorY)
            End With
        End If
    End Sub
    Public Function ZoomImage(ByVal Image As Image, ByVal NewSize As Size) As Image
        Dim Bmp As New Bitmap(Image, NewSize.Width, NewSize.Height)
        Return Bmp
    End Function
    Public Function ZoomImage(ByVal Image As Image, ByVal ZoomFactor As Double) As Image
        ' Int truncates the scaled size. For example, width 101 at factor 0.5 gives 50.
        Dim Bmp As New Bitmap(Image, CInt(Int(Image.Width * ZoomFactor)), CInt(Int(Image.Height * ZoomFactor)))
        Return Bmp
    End Function

    ''' <summary>
    ''' Mirrors the note text onto the preview label. The shared handler above also fires on the
    ''' same change and re-renders.
    ''' </summary>
    Private Sub TxtBelow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBelow.TextChanged
        lblBarcodeNote.Text = TxtBelow.Text
    End Sub

    Private Sub TxtOtherData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOtherData.TextChanged

        LblOtherDate.Text = TxtOtherData.Text

    End Sub

    ''' <summary>
    ''' Loads the single saved layout row into the controls. Each assignment can fire change
    ''' handlers that re-render. Text columns are converted implicitly to indexes, points and
    ''' booleans. Any failure stops the load part way and is swallowed, so later controls keep their
    ''' current values.
    ''' </summary>
    Public Function GetBarcodeData()

        Dim conn As New SqlClient.SqlConnection
        Try

            conn.ConnectionString = SqlConstring

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = "SELECT * FROM SettingBarcode"

            Dim reader As SqlClient.SqlDataReader
            reader = cmd.ExecuteReader()

            If reader.Read Then

                ' The rotate value is stored as an enum name and restored by matching the combo
                ' text.
                cbRotateFlip.Text = reader("RotItems").ToString
                cbBarcodeAlign.SelectedIndex = reader("Alignment").ToString

                txtHeight.Text = reader("SizeH").ToString
                txtWidth.Text = reader("SizeW").ToString


                txtHeightG.Text = reader("SizeH1").ToString
                txtWidthG.Text = reader("SizeW1").ToString


                barcodeNew.Location = New Point(reader("BarPosX").ToString, reader("BarPosY").ToString)

                CkShowItemNo.Checked = reader("ShowItemsNo").ToString

                lblCategoryID.Location = New Point(reader("ItemIDPosX").ToString, reader("ItemIDPosY").ToString)

                ChItemName.Checked = reader("ShowItemName").ToString

                lblBarcodeName.Location = New Point(reader("HPosX").ToString, reader("HPosY").ToString)

                ChkTextInBarcode.Checked = reader("ShowText").ToString

                lblBarcodeNote.Location = New Point(reader("FPosX").ToString, reader("FPosY").ToString)

                ChPrice.Checked = reader("ShowPrice").ToString


                lblPrice.Location = New Point(reader("PricePosX").ToString, reader("PricePosY").ToString)

                ChOther.Checked = reader("ShowOtherData").ToString

                LblOtherDate.Location = New Point(reader("OtherPosX").ToString, reader("OtherPosY").ToString)

                ChExpireDate.Checked = reader("ShowExpireDate").ToString

                LblExpired.Location = New Point(reader("ExpirPosX").ToString, reader("ExpirPosY").ToString)

                ChWeight.Checked = reader("ShowWeight").ToString
                LblWeight.Location = New Point(reader("WeiPosX").ToString, reader("WeiPosY").ToString)

                TxtOtherData.Text = reader("OtherData").ToString

                ChCurr.Checked = reader("ShowCurrency").ToString

            End If
            reader.Close()
            conn.Close()

        Catch ex As Exception
            conn.Close()

        End Try
    End Function

    ''' <summary>
    ''' Mirrors horizontally within each group box: new Left = group width − (Left + Width). For
    ''' example, with group width 300, Left 20 and Width 80 the control moves to Left 200. Only
    ''' direct children of group boxes move.
    ''' </summary>
    Sub flipflop()

        Dim f As Control
        For Each c As Control In Me.Controls
            If TypeOf c Is GroupBox Then
                For Each subc As Control In c.Controls
                    f = subc
                    f.Location = New Point(c.Width - (subc.Left + subc.Width), subc.Top)
                    f = Nothing
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Keeps SettingBarcode at one row by deleting every row and inserting the current layout in a
    ''' single transaction. An exception before Commit leaves the transaction uncommitted and shows
    ''' the message.
    ''' </summary>
    Sub SaveBarcode()
        Dim conn As New SqlClient.SqlConnection
        Try

            conn.ConnectionString = SqlConstring
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = conn
            Dim Transsql As SqlClient.SqlTransaction
            Transsql = conn.BeginTransaction
            cmd.Transaction = Transsql

            cmd.CommandType = CommandType.Text

            Dim inserted As Integer
            cmd.CommandText = "Delete from SettingBarcode"
            inserted = cmd.ExecuteNonQuery()

            cmd.CommandType = CommandType.Text
            ' Checkbox states are concatenated as the strings 'True'/'False', which is the same
            ' text form GetBarcodeData converts back into Checked. Label positions are stored as
            ' the preview pixel coordinates.
            cmd.CommandText = "INSERT INTO [SettingBarcode]([RotItems],[Alignment] ,[LabLocation] ,[ShowItemsNo] ,[ShowItemName] ,[ShowText] ,[ShowPrice] ,[SizeH] ,[SizeW],[HPosX],[HPosY],[FPosX],[FPosY],[PricePosX],[PricePosY],[ItemIDPosX],[ItemIDPosY],[BarPosX],[BarPosY],[SizeH1],[SizeW1],[WeiPosX],[WeiPosY],[ExpirPosX],[ExpirPosY],[OtherPosX],[OtherPosY],[ShowOtherData],[ShowExpireDate],[ShowWeight],[ShowCurrency],[OtherData]) VALUES (@RotItems," & Val(cbBarcodeAlign.SelectedIndex) & ",0,'" & CkShowItemNo.Checked & "','" & ChItemName.Checked & "','" & ChkTextInBarcode.Checked & "','" & ChPrice.Checked & "'," & Val(txtHeight.Text) & "," & Val(txtWidth.Text) & "," & Val(lblBarcodeName.Location.X) & "," & Val(lblBarcodeName.Location.Y) & "," & Val(lblBarcodeNote.Location.X) & "," & Val(lblBarcodeNote.Location.Y) & "," & Val(lblPrice.Location.X) & "," & Val(lblPrice.Location.Y) & "," & Val(lblCategoryID.Location.X) & "," & Val(lblCategoryID.Location.Y) & "," & Val(barcodeNew.Location.X) & "," & Val(barcodeNew.Location.Y) & "," & Val(txtHeightG.Text) & "," & Val(txtWidthG.Text) & "," & Val(LblWeight.Location.X) & "," & Val(LblWeight.Location.Y) & "," & Val(LblExpired.Location.X) & "," & Val(LblExpired.Location.Y) & " ," & Val(LblOtherDate.Location.X) & "," & Val(LblOtherDate.Location.Y) & ",'" & ChOther.Checked & "','" & ChExpireDate.Checked & "','" & ChWeight.Checked & "','" & ChCurr.Checked & "',@OtherData)"
            cmd.Parameters.AddWithValue("@RotItems", cbRotateFlip.Text)
            cmd.Parameters.AddWithValue("@OtherData", TxtOtherData.Text)

            inserted = cmd.ExecuteNonQuery()
            ' The note text is also stored as CompanyName, and the Shown handler reloads it from
            ' there into TxtBelow.
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "CompanyName", TxtBelow.Text)
            Transsql.Commit()
            ' The form closes only after a successful insert, which makes F5 or Save also end the
            ' session.
            If inserted > 0 Then
                Close()
            End If

            cmd.Dispose()

            conn.Close()

        Catch ex As Exception
            conn.Close()
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the PrintPage handler attaches to each new PrintDocument that
    ''' PrintBarcode assigns.
    ''' </summary>
    Private WithEvents m_PrintDocument As Drawing.Printing.PrintDocument
    Private m_PrintBitmap As Bitmap
    Private Const SRCCOPY As Int32 = &HCC0020
    ''' <summary>
    ''' One Barcode instance is reused for every render, so settings such as alignment carry over
    ''' between calls.
    ''' </summary>
    Private b As New Barcode()
    ''' <summary>
    ''' Rebuilds the preview for the given code. Width and height are the size box values times 50
    ''' pixels, so 2.5 gives 125. A non-numeric size throws and is swallowed by the outer Try, which
    ''' leaves the preview unchanged.
    ''' </summary>
    Public Function BtnRun(ByVal ItemNo As String)
        Try
            Dim barWidth As Integer = Convert.ToInt32(txtWidth.Text.Trim() * 50)
            Dim barHeight As Integer = Convert.ToInt32(txtHeight.Text.Trim() * 50)



            Dim align As AlignmentPositions = AlignmentPositions.CENTER
            Dim barcodeType As TYPE = TYPE.UNSPECIFIED

            ' Label visibility follows the checkboxes, so the preview shows only what PrintPage
            ' will print.
            If ChkTextInBarcode.Checked = True Then
                lblBarcodeNote.Visible = True
            Else
                lblBarcodeNote.Visible = False
            End If
            If ChItemName.Checked = True Then
                lblBarcodeName.Visible = True
            Else
                lblBarcodeName.Visible = False
            End If
            If ChPrice.Checked = True Then
                lblPrice.Visible = True
            Else
                lblPrice.Visible = False
            End If
            If CkShowItemNo.Checked = True Then
                lblCategoryID.Visible = True
            Else
                lblCategoryID.Visible = False
            End If

            If ChOther.Checked = True Then
                LblOtherDate.Visible = True
            Else
                LblOtherDate.Visible = False
            End If

            If ChExpireDate.Checked = True Then
                LblExpired.Visible = True
            Else
                LblExpired.Visible = False
            End If
            If ChWeight.Checked = True Then
                LblWeight.Visible = True
            Else
                LblWeight.Visible = False
            End If

            ' Index 0 means centre and 1 means left. Any other index, including −1 when nothing is
            ' selected, falls through to right.
            Select Case cbBarcodeAlign.SelectedIndex
            Case "0"
                align = AlignmentPositions.CENTER

            Case "1"
                align = AlignmentPositions.LEFT

            Case Else
                align = AlignmentPositions.RIGHT
            End Select


            ' Matches on the display text of the selected encoding. An entry not listed here stays
            ' UNSPECIFIED: nothing is encoded, but the picture box is still resized.
            Select Case cbEncodeType.SelectedItem.ToString().Trim()
            Case "UPC-A"
                barcodeType = TYPE.UPCA
            Case "UPC-E"
                barcodeType = TYPE.UPCE
            Case "UPC 2 Digit Ext."
                barcodeType = TYPE.UPC_SUPPLEMENTAL_2DIGIT
            Case "UPC 5 Digit Ext."
                barcodeType = TYPE.UPC_SUPPLEMENTAL_5DIGIT
            Case "EAN-13"
                barcodeType = TYPE.EAN13
            Case "JAN-13"
                barcodeType = TYPE.JAN13
            Case "EAN-8"
                barcodeType = TYPE.EAN8
            Case "ITF-14"
                barcodeType = TYPE.ITF14
            Case "Codabar"
                barcodeType = TYPE.Codabar
            Case "PostNet"
                barcodeType = TYPE.PostNet
            Case "Bookland/ISBN"
                barcodeType = TYPE.BOOKLAND
            Case "Code 11"
                barcodeType = TYPE.CODE11
            Case "Code 39"
                barcodeType = TYPE.CODE39
            Case "Code 39 Extended"
                barcodeType = TYPE.CODE39Extended
            Case "Code 93"
                barcodeType = TYPE.CODE93
            Case "LOGMARS"
                barcodeType = TYPE.LOGMARS
            Case "MSI"
                barcodeType = TYPE.MSI_Mod10
            Case "Interleaved 2 of 5"
                barcodeType = TYPE.Interleaved2of5
            Case "Standard 2 of 5"
                barcodeType = TYPE.Standard2of5
            Case "Code 128"
                barcodeType = TYPE.CODE128
            Case "Code 128-A"
                barcodeType = TYPE.CODE128A
            Case "Code 128-B"
                barcodeType = TYPE.CODE128B
            Case "Code 128-C"
                barcodeType = TYPE.CODE128C
            Case "Telepen"
                barcodeType = TYPE.TELEPEN
            Case Else
                barcodeType = TYPE.UNSPECIFIED
            End Select
            Try
                ' If the data is not valid for the chosen encoding, the encoder throws. The inner
                ' Try swallows it and keeps the previous image, and the resize lines below are
                ' skipped.
                If Not (barcodeType = TYPE.UNSPECIFIED) Then
                    ' text under barcode
                    b.IncludeLabel = True
                    ' alignment
                    b.Alignment = align
                    ' rotation
                    b.RotateFlipType = System.Enum.Parse(GetType(Drawing.RotateFlipType), cbRotateFlip.SelectedItem.ToString(), True)
                    b.LabelPosition = LabelPositions.TOPCENTER
                    ' setup barcode with data

                    barcodeNew.Image = b.Encode(barcodeType, ItemNo, Color.Black, Color.White, barWidth, barHeight)


                    ' EncodingTime is rounded to whole milliseconds, with halves rounded away from
                    ' zero.
                    lblEncodingTime.Text = "(" & Math.Round(b.EncodingTime, 0, MidpointRounding.AwayFromZero).ToString() & "ms)"
                    txtEncoded.Text = b.EncodedValue
                End If

                barcodeNew.Width = barWidth
                barcodeNew.Height = barHeight
                ' Sends the barcode to the back so the draggable text labels stay visible on top
                ' of it.
                barcodeNew.SendToBack()


            Catch ex As Exception

            End Try


        Catch ex As Exception
        End Try

    End Function
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        Call SaveBarcode()
    End Sub

    ''' <summary>
    ''' Loads the item's unit barcodes and batch numbers for the current branch, skipping empty
    ''' ones. Setting SelectedValue to 0 afterwards clears the selection, so the typed item number
    ''' is used until a unit or batch is chosen.
    ''' </summary>
    Public Sub FillComUnit()

        Try

            Dim ds As New DataSet
            Dim selectstring As String = "SELECT Distinct UnitBarcode,MName,MNameEng FROM ViewUnits Where  ItemID=N'" & Replace(TxtItemNo.Text, "'", "''") & "' And BranchID=" & BranchID & " and UnitBarcode<>''"

            Clsmain.filldataset(CmbUnit, ds, selectstring, "1")
            CmbUnit.SelectedValue = 0

            selectstring = "SELECT Distinct BatchNo,BatchNo FROM Quantity Where  ItemID=N'" & Replace(TxtItemNo.Text, "'", "''") & "' And BranchID=" & BranchID & " and BatchNo<>''"

            Clsmain.filldataset(CmbBacthNo, ds, selectstring, "1")
            CmbBacthNo.SelectedValue = 0

        Catch ex As Exception

        End Try

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintBarcode()

    End Sub
    ''' <summary>
    ''' A non-numeric or cancelled count fails the Integer conversion and is swallowed, so nothing
    ''' prints. The count becomes the printer copy count rather than a loop.
    ''' </summary>
    Sub PrintBarcode()
        Try

            Dim NumCopies As Integer = InputBox("ادخل العدد")

            If Val(NumCopies) > 0 Then
                m_PrintBitmap = GetFormImage()

                m_PrintDocument = New PrintDocument
                m_PrintDocument.PrinterSettings.Copies = NumCopies

                ' The target printer name is read through Clsmain under the "printbarcode" key.
                m_PrintDocument.PrinterSettings.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printbarcode")

                m_PrintDocument.DefaultPageSettings.Margins.Top = 0
                m_PrintDocument.DefaultPageSettings.Margins.Right = 0


                m_PrintDocument.DefaultPageSettings.Margins.Bottom = 0
                m_PrintDocument.DefaultPageSettings.Margins.Left = 0

                ' PaperSize takes hundredths of an inch, so each unit in the paper size boxes is
                ' half an inch. For example, 4 × 50 = 200 gives 2 inches.
                m_PrintDocument.DefaultPageSettings.PaperSize = New Drawing.Printing.PaperSize("Custom", CInt(Val(txtWidthG.Text) * 50), CInt(Val(txtHeightG.Text) * 50))
                m_PrintDocument.Print()
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Sizes the preview panel with the same × 50 scale as the paper, so the layout area matches
    ''' the page in units.
    ''' </summary>
    Private Sub txtHeightG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeightG.TextChanged, txtWidthG.TextChanged

        PMain.Width = Val(txtWidthG.Text) * 50
        PMain.Height = Val(txtHeightG.Text) * 50

    End Sub
    ''' <summary>
    ''' Switches the keyboard to English while the item number is typed.
    ''' </summary>
    Private Sub TxtItemNo_GotFocus(sender As Object, e As System.EventArgs) Handles TxtItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Item lookups run when the item, width or height box loses focus, not on every keystroke. The
    ''' units, item data and preview are refreshed in that order.
    ''' </summary>
    Private Sub TxtItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNo.Leave, txtHeight.Leave, txtWidth.Leave
        Try

            If TxtItemNo.Text.Trim <> "" Then
                Call FillComUnit()
                Call GetItemData()

                Call BtnRun(TxtItemNo.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loading the stored company name into TxtBelow fires its TextChanged handlers, which update
    ''' the note label and re-render. The panel is then sized explicitly, because the saved sizes
    ''' may have been set before the form was shown.
    ''' </summary>
    Private Sub FrmBarcodeSetting_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        TxtBelow.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CompanyName")
        TxtItemNo.Focus()
        Call txtHeightG_TextChanged(sender, e)
    End Sub

    Private Sub TxtItemNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtItemNo.TextChanged

    End Sub

End Class
