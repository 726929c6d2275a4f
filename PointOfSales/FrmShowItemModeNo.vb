' Looks up one item by the scanned or typed ID within the current branch, shows its model, name,
' company and group, then fills a grid with stock and price per batch, colour and size. Pressing
' Enter becomes Tab, focus leaves the box, and the Leave handler runs the lookup through
' ShowItems, ShowAllItems and FillData. The dataset Tb is shared across lookups and cleared each
' time, and the grid's RowsAdded handler numbers the rows. Column names in both queries follow
' currentLanguage.
Imports System.Data.SqlClient

Public Class FrmShowItemModeNo
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions


    ''' <summary>
    ''' One dataset reused by every lookup; FillData and the not-found path both clear it, so the
    ''' grid never mixes rows from two items.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Set in FillData; the local cmd in ShowAllItems is a separate SqlCommand that shadows this
    ''' field.
    ''' </summary>
    Dim cmd As SqlCommandBuilder

    Private Sub FrmShowItemModeNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the permission string for the logged-in user and current branch into the shared
        ' PermissionString.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        TxtBarcodeNo.Focus()
    End Sub

    Private Sub TxtBarcodeNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcodeNo.GotFocus
        SetKeyboardLanguage("en")
    End Sub

    Private Sub TxtBarcodeNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcodeNo.Leave
        ShowItems()
        ' Focus returns and the text is selected, so the next scan replaces the previous ID.
        TxtBarcodeNo.Focus()
        TxtBarcodeNo.SelectAll()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Enter becomes Tab, which moves focus off the barcode box and so fires its Leave lookup.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Sub ShowItems()

        ' Blank or whitespace-only input skips the lookup and keeps the last results on screen.
        If Not TxtBarcodeNo.Text.Trim() = "" Then
            ShowAllItems()
        End If
    End Sub
    Function ShowAllItems()
        Try
            Dim ItemName As String = "", Groups As String = "", CompName As String = "", ModelName As String = ""
            ' Only these two culture values pick columns; any other leaves the names empty, the
            ' query cannot run, and the error goes to the message box.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName" : Groups = "Groups" : CompName = "CompName" : ModelName = "ModelName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng" : Groups = "GroupsEng" : CompName = "CompNameEng" : ModelName = "ModelNameEng"
            End If
            Using scn As New SqlConnection
            scn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = scn
            scn.Open()
            cmd.CommandText = "SELECT ItemID," & ItemName & " as ItemName," & Groups & " as Groups," & CompName & " as CompName," & ModelName & " as ModelName FROM ViewItems WHERE  ItemID =@ItemID and BranchID=@BranchID"
            cmd.Parameters.AddWithValue("@ItemID", TxtBarcodeNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            ' Only the first matching row is read.
            If dr.Read Then
                LblModelNo.Text = dr("ModelName").ToString
                LblItemName.Text = dr("ItemName").ToString
                LblCompany.Text = dr("CompName").ToString
                LblGroup.Text = dr("Groups").ToString

                ' The grid is only refilled when the item exists; an unknown barcode clears the
                ' labels and the previous rows.
                FillData()

            Else
                LblModelNo.Text = ""
                LblItemName.Text = ""
                LblCompany.Text = ""
                LblGroup.Text = ""
                Tb.Clear()
            End If
            dr.Close()
            scn.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Sub FillData()

        Dim QuantityAv As String = ""
        If currentLanguage = "ar-Sa" Then
            QuantityAv = "MName"
        ElseIf currentLanguage = "en-Us" Then
            QuantityAv = "MNameEng"
        End If
        ' Rows are grouped per batch, colour and size, with colour and size names taken from
        ' MainData rows with MFrmValue 18 and 19 in the language column held in QuantityAv. Price
        ' is the lowest PriceSales plus its AmountVan percent, rounded to 3 places: 10 with 15
        ' gives 10 + 1.5 = 11.5.
        Ad = New SqlDataAdapter("Select BatchNo,(Select " & QuantityAv & " from MainData where MDCode=ViewIndexOfItems.ColorID and MFrmValue=18) as ColorName,(Select  " & QuantityAv & " from MainData where MDCode=ViewIndexOfItems.SizeID and MFrmValue=19) as SizeName,sum(QuantityAv) as QuantityAv,Round(Min((PriceSales)+(PriceSales*AmountVan)*(0.01)),3) as PriceSales from ViewIndexOfItems where  BranchID=@BranchID and ItemID=@ItemID Group By BatchNo,ItemID,BranchID,ColorID,SizeID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad.SelectCommand.Parameters.AddWithValue("@ItemID", TxtBarcodeNo.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Cleared before Fill, since Fill would otherwise append the new item's rows to the old
        ' ones.
        Tb.Clear()
        Ad.Fill(Tb, "ViewIndexOfItems")
        DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")

    End Sub

    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded

        Try
            ' Each add renumbers all real rows 1, 2, 3 and so on in Sr, skipping the new-row
            ' placeholder; errors here are ignored.
            Dim RowNumber As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = RowNumber
                    RowNumber = RowNumber + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The lookup runs on Leave, not on each keystroke; this handler does nothing.
    ''' </summary>
    Private Sub TxtBarcodeNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBarcodeNo.TextChanged

    End Sub
End Class
