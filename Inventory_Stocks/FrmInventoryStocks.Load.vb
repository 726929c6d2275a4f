' Sets up the inventory stock form: on load it fills the item, unit and warehouse combo boxes with
' Arabic or English name columns, mirrors panel layouts for English, and applies the price decimal
' setting to the grid. GetSetting reads the first SettingSystem row into shared settings before
' the grid formats are set. FormClosing asks for confirmation while saving is still enabled.
' PriceType masks cost totals for some price choices unless the user holds the cost permission.
Imports System.Data.SqlClient
Imports ClassOpertion
Imports Microsoft.Office.Interop

Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    Private Sub FrmInventoryStocks_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        If currentLanguage = "ar-Sa" Then

            'في حالة وجود ملفات في در كود عندما تحتوي علي اكثر من مليون صفف يجب استخدام هذه الدالة  بدلا من الدالة العادية
            Call Clsmain.FILLCOMBOBOX4("Items", "ItemName", "ItemID", CmbItemNameD)
            Call Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Call Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "1", CmbWare)

        ElseIf currentLanguage = "en-Us" Then
            'في حالة وجود ملفات في در كود عندما تحتوي علي اكثر من مليون صفف يجب استخدام هذه الدالة  بدلا من الدالة العادية
            Call Clsmain.FILLCOMBOBOX4("Items", "ItemNameEng", "ItemID", CmbItemNameD)
            Call Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Call Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "1", CmbWare)
            ' Only the English branch mirrors the layout, since the panels are laid out right to
            ' left.
            flipflop()
        End If
        DGVINVOICE.Dock = DockStyle.Fill
        ' Runs after the combo boxes are filled, so a settings failure leaves them populated.
        GetSetting()
    End Sub
    Sub GetSetting()
        Dim cmd As SqlCommand, reader As SqlDataReader = Nothing
        Dim SqlConn As SqlConnection = Nothing
        Try
            SqlConn = New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = SqlConn
            SqlConn.Open()
            cmd.CommandText = "SELECT * FROM  SettingSystem"
            reader = cmd.ExecuteReader()
            ' Only the first row is read, so any further SettingSystem rows are ignored.
            If reader.Read() = True Then
                CalnderID = reader("TypeCalendarNo")
                PostDayNo = Val(reader("DayNoEditInvoice").ToString)
                ChangeUserNo = reader("ChangeUserDoc")
                Price3 = reader("PriceDeci")
                ' The decimal count is the text length minus two, so a value such as 0.000 gives 3
                ' and the format N3.
                Price3D = Val(Len(Price3)) - 2
            End If
            cmd.Dispose()
            reader.Close()
            SqlConn.Close()

            ' These formats are skipped if the query throws, leaving the grid's default formats in
            ' place.
            DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & (Price3D)
            DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & (Price3D)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs after the normal close too, so the reader and connection are released on every
            ' path.
            If reader IsNot Nothing Then reader.Close()
            If SqlConn IsNot Nothing Then SqlConn.Dispose()
        End Try
    End Sub
    Public Sub flipflop()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is Panel Then
                For Each ctrls As Control In ctrl.Controls
                    Dim panbtn As Control = ctrls
                    ' Mirrors each child of a top-level panel: with a panel 500 wide, a child at
                    ' left 10 and width 100 moves to left 390.
                    panbtn.Location = New Point(Val(ctrl.Width - (ctrls.Left + ctrls.Width)), ctrls.Top)
                    panbtn = Nothing
                Next
            End If
        Next
    End Sub

    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            ' The default button is No, so pressing Enter keeps the form open.
            Dim result As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = vbYes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Sub PriceType()
        ' Price choices 1, 2 and 5 show the totals as asterisks unless the user has the cost
        ' permission.
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 5 Then
            If ClsPer.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices) = True Then
                ' With permission it exits without clearing any existing mask.
                Exit Sub
            Else
                TxtTotalDiff.PasswordChar = "*"
                TxtTotalInventory.PasswordChar = "*"
                TxtTotalLast.PasswordChar = "*"
            End If
        Else
            TxtTotalDiff.PasswordChar = Nothing
            TxtTotalInventory.PasswordChar = Nothing
            TxtTotalLast.PasswordChar = Nothing
        End If
    End Sub
End Class
