' Builds the item's barcode image and handles the save path of the item form: validation, renaming
' an item code and writing its warehouse quantity rows. ShowBarCode encodes TxtItemNo.Text as Code
' 128-A with a label of the code plus a looked-up name, then centers the picture in groupBox2.
' Validations runs TestLanguege first, then the field checks, and when X is not False and ITE
' differs from the typed code it calls UpdateItemNo, which commits the rename at once.
' InsertItemWareQuantity replaces the current branch's Quantity rows from DataGridView1 inside one
' transaction. InsertItemWareQuantityBranches adds zero-quantity rows for each warehouse/branch
' pair in a view, but only when the AddItemWare setting is True.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Classes.ClsClasses
Imports BarcodeLib
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns no value, and every failure is swallowed: a failure during encoding or layout leaves
    ''' the picture empty instead of raising.
    ''' </summary>
    Public Function ShowBarCode()
        Try

            Dim w As Int32
            Dim h As Int32

            ' These are the requested barcode size in pixels, passed to Encode as width 190 and
            ' height 100.
            w = Convert.ToInt32(190.0)
            h = Convert.ToInt32(100)

            Dim lp As AlignmentPositions
            Dim la As AlignmentPositions

            lp = AlignmentPositions.CENTER
            la = AlignmentPositions.CENTER

            Dim iType As BarcodeLib.TYPE
            iType = [TYPE].UNSPECIFIED

            ' The selector is a fixed string, so iType always ends as CODE128A; the other cases
            ' keep the mapping from display names to BarcodeLib types.
            Select Case "Code 128-A"
                Case "UPC-A"
                    iType = [TYPE].UPCA
                Case "UPC-E"
                    iType = [TYPE].UPCE
                Case "UPC 2 Digit Ext."
                    iType = [TYPE].UPC_SUPPLEMENTAL_2DIGIT
                Case "UPC 5 Digit Ext."
                    iType = [TYPE].UPC_SUPPLEMENTAL_5DIGIT
                Case "EAN-13"
                    iType = [TYPE].EAN13
                Case "JAN-13"
                    iType = [TYPE].JAN13
                Case "EAN-8"
                    iType = [TYPE].EAN8
                Case "ITF-14"
                    iType = [TYPE].ITF14
                Case "Codabar"
                    iType = [TYPE].Codabar
                Case "PostNet"
                    iType = [TYPE].PostNet
                Case "Bookland/ISBN"
                    iType = [TYPE].BOOKLAND
                Case "Code 11"
                    iType = [TYPE].CODE11
                Case "Code 39"
                    iType = [TYPE].CODE39
                Case "Code 39 Extended"
                    iType = [TYPE].CODE39Extended
                Case "Code 93"
                    iType = [TYPE].CODE93
                Case "LOGMARS"
                    iType = [TYPE].LOGMARS
                Case "MSI"
                    iType = [TYPE].MSI_Mod10
                Case "Interleaved 2 of 5"
                    iType = [TYPE].Interleaved2of5
                Case "Standard 2 of 5"
                    iType = [TYPE].Standard2of5
                Case "Code 128"
                    iType = [TYPE].CODE128
                Case "Code 128-A"
                    iType = [TYPE].CODE128A
                Case "Code 128-B"
                    iType = [TYPE].CODE128B
                Case "Code 128-C"
                    iType = [TYPE].CODE128C
                Case "Telepen"
                    iType = [TYPE].TELEPEN
            End Select

            Try
                If iType <> [TYPE].UNSPECIFIED Then
                    With b
                        .IncludeLabel = True
                        .Alignment = la
                        .RotateFlipType = CType([Enum].Parse(GetType(System.Drawing.RotateFlipType), "RotateNoneFlipNone", True), System.Drawing.RotateFlipType)

                        ' The combo index picks the label position: 0 top center, 1 bottom left, 2
                        ' bottom right, 4 top left, 5 top right. Any other index, including 3 and
                        ' -1 when nothing is selected, falls to bottom center.
                        Dim LabelPosition As Integer = cbLabelLocation.SelectedIndex

                        If LabelPosition = "1" Then
                            b.LabelPosition = BarcodeLib.LabelPositions.BOTTOMLEFT

                        ElseIf LabelPosition = "2" Then
                            b.LabelPosition = BarcodeLib.LabelPositions.BOTTOMRIGHT

                        ElseIf LabelPosition = "0" Then
                            b.LabelPosition = BarcodeLib.LabelPositions.TOPCENTER

                        ElseIf LabelPosition = "4" Then
                            b.LabelPosition = BarcodeLib.LabelPositions.TOPLEFT

                        ElseIf LabelPosition = "5" Then
                            b.LabelPosition = BarcodeLib.LabelPositions.TOPRIGHT
                        Else
                            b.LabelPosition = BarcodeLib.LabelPositions.BOTTOMCENTER

                        End If
                        ' The text under the bars is the item code, a line break, then the value
                        ' Clsmain.GetEnter4 returns for that code. With an empty code, only the
                        ' looked-up value is used.
                        Dim s As String = ""
                        s = TxtItemNo.Text
                        If s = "" Then
                            s = Clsmain.GetEnter4("Items", "ItemName", "ItemID", TxtItemNo.Text)
                        Else
                            s = s & vbNewLine & Clsmain.GetEnter4("Items", "ItemName", "ItemID", TxtItemNo.Text)
                        End If
                        b.Txtbelow = s
                        ' Encode draws TxtItemNo.Text in black on white at the requested size; any
                        ' exception it raises lands in the inner catch, which clears the picture.
                        barcode.Image = .Encode(iType, TxtItemNo.Text, System.Drawing.Color.Black, System.Drawing.Color.White, w, h)

                        ' Encoding time is rounded half away from zero, so 12.5 shows as (13ms).
                        lblEncodingTime.Text = "(" & Math.Round(.EncodingTime, 0, MidpointRounding.AwayFromZero).ToString & "ms)"
                        txtEncoded.Text = .EncodedValue

                    End With
                End If
                ' The picture box takes the image's own size before being centered.
                barcode.Width = barcode.Image.Width
                barcode.Height = barcode.Image.Height

                ' Centers the picture on groupBox2. With groupBox2 at X 10, width 400 and a
                ' 190-wide image, X becomes 10 + 200 - 95 = 115; Y is computed the same way from
                ' the heights.
                barcode.Location = New System.Drawing.Point((groupBox2.Location.X + (groupBox2.Width / 2)) - (barcode.Width / 2), (groupBox2.Location.Y + (groupBox2.Height / 2)) - (barcode.Height / 2))

            Catch ex As Exception
                ' Any failure in encoding or layout leaves no barcode shown.
                barcode.Image = Nothing
            End Try

        Catch ex As Exception

        End Try
    End Function

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Saving is delegated entirely to BTNSAVEANDUPDATERECORD.
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Adds one zero-quantity Quantity row for the item per warehouse/branch pair from
    ''' ViewWarwHouseRelted, without a transaction.
    ''' </summary>
    Private Sub InsertItemWareQuantityBranches()
        ' Runs only when the AddItemWare setting is True; otherwise nothing is inserted.
        If Clsmain.GetEnter2("SettingSystem", "AddItemWare") = True Then
            AdBR = New SqlDataAdapter("Select * from ViewWarwHouseRelted", SqlConstring)
        Else
            Exit Sub
        End If
        cmdBR = New SqlCommandBuilder(AdBR)
        ' Fill appends to a DataTable, so clearing it first keeps rows from earlier calls from
        ' being inserted again.
        TbBR.Clear()
        AdBR.Fill(TbBR)
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        Dim i As Integer
        cmd.CommandType = CommandType.Text
        For i = 0 To TbBR.Rows.Count - 1
            ' Each insert fails on its own: an error for one pair is ignored and the loop
            ' continues, so rows already inserted stay.
            Try
                cmd.Parameters.Clear()
                ' Only the item code is a parameter; warehouse and branch IDs come from the view
                ' rows as text inside the SQL.
                cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv]," & _
                                  "[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint]," & _
                                  "[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) " & _
                                  "VALUES (" & TbBR.Rows(i).Item("WarehouseID").ToString & ",@ItemID," & _
                                  TbBR.Rows(i).Item("BranchID").ToString & ",0,0,'','',0,0,0,'',0,0) "
                Dim Rws As Integer = cmd.ExecuteNonQuery
            Catch ex As Exception
            End Try
        Next
        cmd.Dispose()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Rewrites this branch's Quantity rows for the item from DataGridView1 in one transaction, so
    ''' a failure on any row leaves the stored rows as they were.
    ''' </summary>
    Private Sub InsertItemWareQuantity()

        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        Dim Rws As Integer
        Dim tr As SqlTransaction
        tr = cn.BeginTransaction
        cmd.Transaction = tr
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            ' Deletes only the current BranchID's rows; the item's quantities in other branches
            ' are kept.
            cmd.CommandText = "DELETE FROM [Quantity]   WHERE [ItemID]=@ItemID and BranchID=" & BranchID & " "
            Rws = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()


            For Each row As DataGridViewRow In DataGridView1.Rows
                ' The grid's blank new-entry row is skipped.
                If Not row.IsNewRow Then
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                    ' A cell whose Value is Nothing makes ToString throw, which rolls back the
                    ' delete and every insert.
                    cmd.Parameters.AddWithValue("@ExpireDate", row.Cells("ExpireDate").Value.ToString)
                    cmd.Parameters.AddWithValue("@BatchNo", row.Cells("BatchNo").Value.ToString)
                    cmd.Parameters.AddWithValue("@WareHouseID", row.Cells("WareHouseID").Value)
                    cmd.Parameters.AddWithValue("@ColorID", row.Cells("ColorID").Value)
                    cmd.Parameters.AddWithValue("@SizeID", row.Cells("SizeID").Value)
                    ' Numeric columns go through Val, which reads leading digits and gives 0 for
                    ' text with none: "12kg" becomes 12 and "" becomes 0.
                    cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv]," & _
                                      "[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint]," & _
                                      "[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) " & _
                                      "VALUES (@WareHouseID,@ItemID," & _
                                      BranchID & "," & Val((row.Cells("QuantityAvW").Value.ToString)) & "," & Val((row.Cells("QuantityInW").Value.ToString)) & ",''," & _
                                    "@ExpireDate," & Val((row.Cells("RequestQuantity").Value.ToString)) & "," & Val((row.Cells("RequestPoint").Value.ToString)) & "," & (Val(row.Cells("ExpireDayNo").Value.ToString)) & ",@BatchNo," & _
                                    "@ColorID,@SizeID) "
                    Rws = cmd.ExecuteNonQuery

                End If
            Next
            ' With no grid rows, a single zero-quantity row is written for the warehouse chosen in
            ' CmbWarehouseNAme, provided its text is not blank.
            If (DataGridView1.Rows.Count = 0) Then
                If CmbWarehouseNAme.Text.Trim <> "" Then
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                    cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv]," & _
                                      "[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint]," & _
                                      "[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) " & _
                                      "VALUES (" & CmbWarehouseNAme.SelectedValue & ",@ItemID," & _
                                      BranchID & ",0,0,'','',0,0,0,'',0,0) "
                    Rws = cmd.ExecuteNonQuery

                End If
            End If
            tr.Commit()
            ' Rws holds only the last statement's count. The grid is refreshed when that last
            ' insert affected rows, or, if nothing was inserted, when the delete did.
            If Rws > 0 Then
                FillGridWaBranch()
            End If
            cmd.Dispose()
            cn.Close()

        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing. An error raised later, such as
            ' in FillGridWaBranch, therefore skips the rollback and only closes the connection and
            ' reports.
            If tr.Connection IsNot Nothing Then tr.Rollback()
            cmd.Dispose()
            cn.Close()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub

    ''' <summary>
    ''' Copies the item name typed for the current UI language into the other language's name when
    ''' that one is blank.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtItemNameEng.Text.Trim = "" Then
            TxtItemNameEng.Text = TxtItemNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtItemNameArb.Text.Trim = "" Then
            TxtItemNameArb.Text = TxtItemNameEng.Text
        End If
    End Sub


    ''' <summary>
    ''' Returns True unless a check fails. An exception returns False.
    ''' </summary>
    Public Function Validations() As Boolean

        Try
            ' Runs first so the other-language name is filled before the checks and the save.
            TestLanguege()
            Validations = True
            ' Checks run in order and stop at the first failure, focusing the field and showing
            ' its message: item code, the name in the current language, group, unit, then
            ' uniqueness of the code.
            If TxtItemNo.Text.Trim = "" Or TxtItemNo.Text.Trim = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
                TxtItemNo.Focus()
                Validations = False
                Exit Function
            ElseIf currentLanguage = "ar-Sa" Then
                If TxtItemNameArb.Text.Trim = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtItemNameArb.Focus()
                    Validations = False
                    Exit Function
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtItemNameEng.Text.Trim = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtItemNameEng.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            If Len(CmbGruopName.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameGroupN"), Clsmain.GetMsg("HeaderRepN"))
                CmbGruopName.Focus()
                Validations = False
                Exit Function
            ElseIf Len(CmbUnitName.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameUnitN"), Clsmain.GetMsg("HeaderRepN"))
                CmbUnitName.Focus()
                Validations = False
                Exit Function
            ElseIf X = False Then
                ' When X is False, the code must not exist in Items at all.
                If Clsmain.GetCount3("Items", "ItemID", TxtItemNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("RepetItems"), Clsmain.GetMsg("HeaderRepN"))
                    TxtItemNo.Focus()
                    Validations = False
                    Exit Function
                End If
            ElseIf ITE <> TxtItemNo.Text Then
                If Clsmain.GetCountNot5("Items", "ItemID", TxtItemNo.Text, "ID", TxtID.Text) = "0" Then
                    ' An exception from UpdateItemNo reaches the catch below, which shows it and
                    ' returns False.
                    UpdateItemNo()
                Else
                    MessageBox.Show(Clsmain.GetMsg("RepetItems"), Clsmain.GetMsg("HeaderRepN"))
                    TxtItemNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            Validations = False
        End Try
    End Function

    ''' <summary>
    ''' Renames the item code by updating Items by its ID, then rewriting every reference from the
    ''' old code to the new one. All updates share one transaction, so an exception rolls them all
    ''' back and is passed to the caller.
    ''' </summary>
    Private Sub UpdateItemNo()
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            Dim tr As SqlTransaction = cn.BeginTransaction
            cmd.Transaction = tr

            Try
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NewItemID", TxtItemNo.Text)
                ' If ITE is Nothing, the old code becomes an empty string, so the reference
                ' updates match only empty codes.
                cmd.Parameters.AddWithValue("@OldItemID", If(ITE, ""))
                cmd.Parameters.AddWithValue("@ID", TxtID.Text)
                ' The same three parameters stay attached for all six statements; only CommandText
                ' changes between them.
                cmd.CommandText = "Update Items set ItemID=@NewItemID where ID=@ID"
                cmd.ExecuteNonQuery()

                ' Items is changed by its ID, but the reference tables are matched by the old code
                ' carried in @OldItemID.
                cmd.CommandText = "Update ItemsJoin set JoinItem=@NewItemID where JoinItem=@OldItemID"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "Update ItemsProduction set ProductItem=@NewItemID where ProductItem=@OldItemID"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "Update ItemsAlternative set AlterItem=@NewItemID where AlterItem=@OldItemID"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "Update AllInvoicesDetails set ProductItem=@NewItemID where ProductItem=@OldItemID"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "Update AllInvoicesDetails set OfferItem=@NewItemID where OfferItem=@OldItemID"
                cmd.ExecuteNonQuery()
                tr.Commit()

            Catch ex As Exception
                ' The connection and command are released before the exception is rethrown to the
                ' caller.
                tr.Rollback()
                cmd.Dispose()
                cn.Close()
                Throw
            End Try
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            ' Errors from opening the connection or starting the transaction are passed on
            ' unchanged.
            Throw
        End Try
    End Sub

End Class
