' Looks up an item from a scanned or typed code and shows its name, unit, group, prices and
' picture, with a button that opens the item's record. The code in TxtBarcodeNo is resolved when
' the box loses focus, and Enter is turned into Tab to get there. It is tried first as an item ID,
' then as a unit barcode, then as a batch number. Failing those, it is cut into segments as a
' scale barcode, using a layout read from saved settings at load. ShowAllItems fills the fields
' from ViewIndexOfItems, and SHOWPHOTOITEMS then shows the item's image or falls back to the
' company picture.
Imports System.Data.SqlClient
Public Class FrmShowItemBarCode
    Dim Clsmain As New Classes.ClsClasses()
    ''' <summary>
    ''' Serial-port settings read by GetScaleSetting; they are filled only when a ZPortNo setting
    ''' exists.
    ''' </summary>
    Dim ParityNo As String
    Dim DataBit As String
    Dim StopBit As String
    Dim HandShaking As String
    Dim MSGWelcome As String

    Dim PortNo As String
    Dim Speed As String
    Dim ParitySelected As System.IO.Ports.Parity
    Dim DataSelected As System.IO.Ports.Parity
    Dim StopSelected As System.IO.Ports.Parity

    ''' <summary>
    ''' Scale-barcode layout: each holds a 1-based character position at which a segment ends, and a
    ''' value of zero or less means that position is not used.
    ''' </summary>
    Dim POSFlag As String
    Dim PosCode As String
    Dim TotalPriceCategory As String
    Dim Weight As String
    Dim CheckDigit As String

    ''' <summary>
    ''' Segments cut from the last scale barcode by GetItemWeight, taken in the order they occur.
    ''' </summary>
    Dim POSFlagValue As String
    Dim PosCodeValue As String
    Dim TotalPriceCategoryValue As String
    Dim WeightValue As String
    Dim CheckDigitValue As String
    Dim ClsPer As New Classes.ClsPermissions()
    ''' <summary>
    ''' PermissionString is loaded here because BtnBrowseItems_Click checks it later.
    ''' </summary>
    Private Sub FrmShowItemBarCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' load user permissions
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        GetScaleSetting()
        TxtBarcodeNo.Focus()

    End Sub
    ''' <summary>
    ''' The port settings are read only when ZPortNo is present; the barcode layout is read in every
    ''' case.
    ''' </summary>
    Sub GetScaleSetting()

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


        POSFlag = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PostFlag")
        PosCode = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PosCode")
        TotalPriceCategory = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Price")
        Weight = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Weight")
        CheckDigit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CheckDigit")

    End Sub

    ''' <summary>
    ''' Refocusing and selecting all lets the next scan replace the old code instead of adding to
    ''' it.
    ''' </summary>
    Private Sub TxtBarcodeNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBarcodeNo.Leave
        ShowItems()
        TxtBarcodeNo.Focus()
        TxtBarcodeNo.SelectAll()

    End Sub
    ''' <summary>
    ''' Enter becomes Tab, so pressing Enter leaves TxtBarcodeNo and fires the Leave lookup.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = (Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = (Keys.Escape) Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Used as the "not found" signal: it plays POS1.wav from the startup folder and resets every
    ''' display field, the browse button and the picture.
    ''' </summary>
    Sub PlayBackgroundSoundFile()
        My.Computer.Audio.Play(System.Windows.Forms.Application.StartupPath & "\POS1.wav", AudioPlayMode.Background)
        TxtBarcodeNo.Text = ""
        ItemNo.Text = ""
        ItemName.Text = ""
        Unit.Text = ""
        Group.Text = ""
        PriceNotTax.Text = ""
        PriceWithTax.Text = ""

        BtnBrowseItems.Visible = False
        Images.Image = Nothing


    End Sub
    ''' <summary>
    ''' Splits a scale barcode at the configured positions and shows the item whose ID is the
    ''' PosCode segment. Any failure while parsing or looking up ends in PlayBackgroundSoundFile.
    ''' </summary>
    Sub GetItemWeight(ByVal BarCode As String)
        Dim BarCodeRed As String
        Dim n As Integer
        Dim MyString As String
        Dim Newstring1() As String
        Dim separator(0 To 0) As Char
        Dim result As Double

        Try
            BarCodeRed = ""
            WeightValue = 0
            n = 0

            ' A dot is added after each character whose position matches a layout setting. Because
            ' this is an ElseIf chain, two settings with the same position give only one dot.
            For n = 1 To BarCode.Length
                BarCodeRed = (BarCodeRed + BarCode.Chars(n - 1))
                If n = Val(POSFlag) And Val(POSFlag) > 0 Then
                    BarCodeRed = (BarCodeRed & ".")
                ElseIf n = Val(PosCode) And Val(PosCode) > 0 Then
                    BarCodeRed = (BarCodeRed & ".")
                ElseIf n = Val(TotalPriceCategory) And Val(TotalPriceCategory) > 0 Then
                    BarCodeRed = (BarCodeRed & ".")
                ElseIf n = Val(Weight) And Val(Weight) > 0 Then
                    BarCodeRed = (BarCodeRed & ".")
                ElseIf n = Val(CheckDigit) And Val(CheckDigit) > 0 Then
                    BarCodeRed = (BarCodeRed & ".")
                Else
                End If
            Next
            TotalPriceCategoryValue = 0
            separator(0) = "."c
            ' Example: with POSFlag 2, PosCode 7, Weight 12 and the others 0, "2112345006709"
            ' becomes "21.12345.00670.9" and splits into 21, 12345, 00670 and 9.
            Newstring1 = (BarCodeRed.Split(separator))
            Dim k As Integer = 0
            ' When a flag segment is used it takes index 0, and k shifts the remaining segments by
            ' one.
            If Val(POSFlag) > 0 And Newstring1.Length > 1 Then
                POSFlagValue = (Newstring1(0))
                k = 1
            End If
            ' The segments are assigned by their order, not by the setting that produced them. In
            ' the example, PosCodeValue is "12345", but "00670" lands in TotalPriceCategoryValue
            ' because Price is 0.
            If Newstring1.Length > k Then PosCodeValue = (Newstring1(k))
            If Newstring1.Length > k + 1 Then TotalPriceCategoryValue = (Newstring1(k + 1))
            If Newstring1.Length > k + 2 Then WeightValue = (Newstring1(k + 2))
            If Newstring1.Length > k + 3 Then CheckDigitValue = (Newstring1(k + 3))

            ItemNo.Text = PosCodeValue
            MyString = ""
            If currentLanguage = "ar-Sa" Then
                MyString = Clsmain.GetEnter4("Items", "ItemName", "ItemID", ItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                MyString = (Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", ItemNo.Text))

            End If

            ' An empty name means the item ID from the barcode is unknown, or the language is
            ' neither ar-Sa nor en-Us.
            If MyString = "" Then
                PlayBackgroundSoundFile()
                Exit Sub
            End If
            ShowAllItems(ItemNo.Text, 0)

            ' This price replaces the PriceNotTax value that ShowAllItems has just written.
            result = Math.Round(Val(Clsmain.PricsItems(ItemNo.Text, Clsmain.GetEnter4("Items", "MDCodeUnit", "ItemID", ItemNo.Text), BranchID, 0)), 3)
            PriceNotTax.Text = Clsmain.GetDis(Math.Round(Val(result), 2))

        Catch ex As Exception
            PlayBackgroundSoundFile()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Resolves TxtBarcodeNo, trying an item ID, then a unit barcode, then a batch number, and
    ''' finally a scale barcode.
    ''' </summary>
    Sub ShowItems()

        Dim MyString As String
        If TxtBarcodeNo.Text.Trim = "" Then Exit Sub

        MyString = ""
        If currentLanguage = "ar-Sa" Then
            MyString = Clsmain.GetEnter4("Items", "ItemName", "ItemID", TxtBarcodeNo.Text)
        ElseIf currentLanguage = "en-Us" Then
            MyString = (Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", TxtBarcodeNo.Text))

        End If

        ' No name under this code as an item ID, so the code is tried as a unit barcode or a batch
        ' number.
        If MyString = "" Then


            If Clsmain.GetUnitBarcode(TxtBarcodeNo.Text) = 1 Then
                ShowAllItems(TxtBarcodeNo.Text, 1)
            Else
                ' ShowAllItems returns True when no row matched, so a code that is not a batch
                ' number is parsed as a scale barcode.
                If ShowAllItems(TxtBarcodeNo.Text, 2) = True Then
                    GetItemWeight(TxtBarcodeNo.Text)
                End If
            End If
        Else
            ShowAllItems(TxtBarcodeNo.Text, 0)

        End If
        ' The picture is refreshed after every lookup; if ItemNo is still empty, the company
        ' picture is shown.
        SHOWPHOTOITEMS()
    End Sub
    ''' <summary>
    ''' TyB picks the key column: "0" for ItemID, "1" for UnitBarcode, "2" for BatchNo, and a
    ''' numeric argument such as 0 converts to "0". The function returns False only when a row was
    ''' found and shown. It returns True when nothing matched or the query failed.
    ''' </summary>
    Function ShowAllItems(ByVal ItemNoR As String, ByVal TyB As String) As Boolean
        Dim ConItem As New SqlConnection
        Dim DrItemNo As SqlDataReader = Nothing
        Try


            Dim MyStringName As String
            Dim MyStringGroup As String
            Dim MyStringUnit As String

            ShowAllItems = True

            MyStringName = ""
            MyStringGroup = ""
            MyStringUnit = ""

            ' The column names follow the UI language, and they are aliased so the reader below
            ' uses one set of names.
            If currentLanguage = "ar-Sa" Then
                MyStringName = "ItemName"
                MyStringGroup = "Groups"
                MyStringUnit = "Units"
            ElseIf currentLanguage = "en-Us" Then
                MyStringName = "ItemNameEng"
                MyStringGroup = "GroupsEng"
                MyStringUnit = "UnitsEng"
            End If

            ConItem.ConnectionString = SqlConstring
            Dim CmdItem As New SqlCommand
            CmdItem.Connection = ConItem
            ConItem.Open()
            If TyB = "0" Then
                CmdItem.CommandText = ("SELECT ItemID," & MyStringName & " as ItemName,PriceSales," & MyStringGroup & " as Groups," & MyStringUnit & " as Units,AmountVan,BatchNo FROM ViewIndexOfItems WHERE  ItemID=@ItemNoR and BranchID=@BranchID")
            ElseIf TyB = "1" Then
                CmdItem.CommandText = ("SELECT ItemID," & MyStringName & " as ItemName,PriceSales," & MyStringGroup & " as Groups," & MyStringUnit & " as Units,AmountVan,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@ItemNoR and BranchID=@BranchID")
            ElseIf TyB = "2" Then
                CmdItem.CommandText = ("SELECT ItemID," & MyStringName & " as ItemName,PriceSales," & MyStringGroup & " as Groups," & MyStringUnit & " as Units,AmountVan,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@ItemNoR and BranchID=@BranchID")
            End If
            CmdItem.Parameters.AddWithValue("@ItemNoR", ItemNoR)
            CmdItem.Parameters.AddWithValue("@BranchID", BranchID)
            DrItemNo = CmdItem.ExecuteReader

            ' Only the first matching row is shown.
            If DrItemNo.Read Then
                ItemNo.Text = DrItemNo("ItemID").ToString
                ItemName.Text = DrItemNo("ItemName").ToString
                Unit.Text = DrItemNo("Units").ToString
                Group.Text = DrItemNo("Groups").ToString
                PriceNotTax.Text = Clsmain.GetDis(Math.Round(Val(DrItemNo("PriceSales")), 2))
                ' The tax price adds AmountVan as a percentage. For example, PriceSales 50 with
                ' AmountVan 15 gives 50 + 7.5 = 57.5.
                PriceWithTax.Text = Clsmain.GetDis(Math.Round(Val(DrItemNo("PriceSales")) + (Val(DrItemNo("PriceSales")) * Val(DrItemNo("AmountVan") * 0.01)), 2))
                BtnBrowseItems.Visible = True
                ShowAllItems = False
            End If
            DrItemNo.Close()
            ConItem.Close()
        Catch ex As Exception
            If DrItemNo IsNot Nothing Then DrItemNo.Close()
            ConItem.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads the Images column for the shown ItemNo.
    ''' </summary>
    Private Sub SHOWPHOTOITEMS()

        Dim PInquiry As Byte()
        Dim conPhoto As New SqlConnection
        Try
            If ItemNo.Text.Trim <> "" Then


                conPhoto.ConnectionString = SqlConstring
                Dim sqlcmdPhoto As SqlCommand
                Dim strSQLPhoto As String
                Dim oStreamPhoto As System.IO.MemoryStream

                strSQLPhoto = "SELECT Images FROM Items WHERE ItemID = @ItemID"
                If conPhoto.State = ConnectionState.Open Then conPhoto.Close()
                conPhoto.Open()
                sqlcmdPhoto = New SqlCommand(strSQLPhoto, conPhoto)
                sqlcmdPhoto.Parameters.AddWithValue("@ItemID", ItemNo.Text)
                PInquiry = CType(sqlcmdPhoto.ExecuteScalar, Byte())
                ' A null image causes an exception in the cast or in Length, and the catch then
                ' shows the company picture. An empty array leaves the current picture in place.
                If PInquiry.Length > 0 Then
                    oStreamPhoto = New System.IO.MemoryStream(PInquiry, True)
                    oStreamPhoto.Write(PInquiry, 0, PInquiry.Length)
                    Images.Image = New Bitmap(oStreamPhoto)

                    oStreamPhoto.Close()
                End If
                conPhoto.Close()

            Else

                SHOWPHOTOCOMPANY()
                Exit Sub
            End If
        Catch ex As Exception
            conPhoto.Close()
            SHOWPHOTOCOMPANY()
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Shows the CIImage from the first CompanyInformation row, or the built-in LogoIn resource
    ''' when that value is empty or cannot be read.
    ''' </summary>
    Private Sub SHOWPHOTOCOMPANY()

        Dim PInquiry As Byte()
        Dim conPhoto As New SqlConnection
        Try


            conPhoto.ConnectionString = SqlConstring
            Dim sqlcmdPhoto As SqlCommand
            Dim strSQLPhoto As String
            Dim oStreamPhoto As System.IO.MemoryStream


            strSQLPhoto = "SELECT CIImage FROM CompanyInformation"
            If conPhoto.State = ConnectionState.Open Then conPhoto.Close()
            conPhoto.Open()
            sqlcmdPhoto = New SqlCommand(strSQLPhoto, conPhoto)
            PInquiry = CType(sqlcmdPhoto.ExecuteScalar, Byte())
            If PInquiry.Length > 0 Then
                oStreamPhoto = New System.IO.MemoryStream(PInquiry, True)
                oStreamPhoto.Write(PInquiry, 0, PInquiry.Length)
                Images.Image = New Bitmap(oStreamPhoto)
                oStreamPhoto.Close()
            Else
                Images.Image = My.Resources.LogoIn
            End If
            conPhoto.Close()

        Catch ex As Exception
            conPhoto.Close()
            Images.Image = My.Resources.LogoIn
            Exit Sub
        End Try


    End Sub

    Private Sub TxtBarcodeNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBarcodeNo.TextChanged


    End Sub

    Private Sub BtnBrowseItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseItems.Click
        ' Permission 22 is checked against the PermissionString loaded in FrmShowItemBarCode_Load,
        ' and the button does nothing without it.
        If ClsPer.HasPermission(PermissionString, 22) = False Then

            Exit Sub
        End If

        ' The item form becomes a child of the same MDI parent, and it receives the shown item
        ' number before it is displayed.
        Dim ChilrForm As New BasicData.FrmItems()
        ChilrForm.MdiParent = MdiParent
        ChilrForm.GetItemNo(ItemNo.Text)

        ChilrForm.Show()

    End Sub
End Class
