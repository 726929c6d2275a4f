' A modal filter dialog that gathers item-search criteria and returns them as SQL condition
' fragments instead of running the item query itself. On load it sets default combo selections,
' fills the lookup combos, and lists this branch's and financial period's invoices with FrmValue 7
' in a grid with a ChIn checkbox column. Show or F7 runs CmdSerachItems, which builds CmdR
' (item-level conditions) and CmdR1 (stock-level conditions), stores the current-quantity and
' order combo indexes, and closes the form. Exit clears both strings before closing. The public
' fields hold the outcome once the form is closed.
Imports Classes
Imports System.Data.SqlClient
Public Class FrmInventorySearchItems
    Private Clsmain As New ClsClasses
    ''' <summary>
    ''' Item-level WHERE fragment. Every clause starts with "And", so it is appended after an
    ''' existing condition, and an empty string means no item filter.
    ''' </summary>
    Public CmdR As String = ""
    ''' <summary>
    ''' Stock-level WHERE fragment. After a search it always starts with the BranchID condition, so
    ''' it is only empty on exit or before any search.
    ''' </summary>
    Public CmdR1 As String = ""
    ''' <summary>
    ''' CmbOrder's selected index at search time, passed on raw. Load makes index 1 the default.
    ''' </summary>
    Public TypOr As Integer = 0
    ''' <summary>
    ''' CmbCurrentQty's selected index, passed on raw. Unlike the opening-quantity combo, it is not
    ''' turned into SQL here.
    ''' </summary>
    Public TypQty As Integer = 0
    ''' <summary>
    ''' Shared by every call to FillGridSearch, which is why that method clears it before refilling.
    ''' </summary>
    Private Tb As New DataSet
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder

    Private Sub FrmInventorySearchItems_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbCurrentQty.SelectedIndex = 0
        CmbOpenQty.SelectedIndex = 0
        Call FillComboBoxes()
        Call FillGridSearch()
    End Sub
    Private Sub FillGridSearch()
        Try
            ' Only FrmValue 7 invoices are listed, the same FrmValue the exclusion subquery in
            ' CmdSerachItems matches against.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvoiceID,DateGr from dbo.ViewAllInvoice where BranchID =@BranchID And FinancialID= @FinancialID And FrmValue=7 Order By InvoiceID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd = New SqlCommandBuilder(Ad)
            ' Without this Clear, a second fill would add the rows again into the same table. Any
            ' exception in this block is swallowed, leaving the grid unchanged.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
        Catch ex As Exception
        End Try
    End Sub
#Region "Function"
    ''' <summary>
    ''' Joins the InvoiceID of every row whose ChIn cell is True into a comma list for an SQL IN
    ''' clause. For example, checked rows with IDs 3 and 8 give "3,8", and no checked rows give "".
    ''' </summary>
    Public Function CHECKANYCOULMES() As String
        CHECKANYCOULMES = ""
        Dim row As DataGridViewRow
        For Each row In DGVINVOICE.Rows
            If row.Cells("ChIn").Value = True Then
                If CHECKANYCOULMES = "" Then
                    CHECKANYCOULMES = row.Cells("InvoiceID").Value
                Else
                    CHECKANYCOULMES = CHECKANYCOULMES & "," & row.Cells("InvoiceID").Value
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Enter moves to the "to" number field. F3 opens the lookup in mode "4" and copies its NOR
    ''' value into this field. On Error Resume Next means any failure in the lookup is ignored
    ''' silently.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemToNo.Focus()
            Case Keys.F3
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemFromNo.Text = Frm.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Uses the same lookup mode "4" as the number fields, but takes NAMER instead of NOR so the
    ''' name text is filled in.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbGroups.Focus()
            Case Keys.F3
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Each lookup combo is filled from MainData by MFrmValue and then set to SelectedValue 0.
    ''' CmdSerachItems reads 0 as "no filter" for that combo.
    ''' </summary>
    Public Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, BranchID)
        Dim ds As New DataSet, sql As String
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, sql, "1")
        CmbGroups.SelectedValue = 0

        Dim ds3 As New DataSet, sql2 As String
        sql2 = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, ds3, sql2, "1")
        CmbWarehouse.SelectedValue = 0
        ' When a point-of-sale warehouse is configured, the combo is locked to it. The WareHouseID
        ' condition is then always added to CmdR1.
        If Not WarehousePosID = "0" Then
            CmbWarehouse.SelectedValue = WarehousePosID
            CmbWarehouse.Enabled = False
        End If


        Dim ds2 As New DataSet, sql1 As String
        sql1 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds2, sql1, "1")
        CmbCompany.SelectedValue = 0

        Dim Ds4 As New DataSet, sql4 As String
        sql4 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds, sql4, "1")
        CmbClass.SelectedValue = 0

        Dim Ds5 As New DataSet, sql5 As String
        sql5 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, ds, sql5, "1")
        CmbModelName.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Turns the controls into the two fragments. Item and group conditions go into Qur (becomes
    ''' CmdR); warehouse and opening-quantity conditions go into Cqr (becomes CmdR1). For example, a
    ''' chosen group plus name "pen" gives " And MDCodeGroup in (...)  And (ItemName like N'%pen%'
    ''' or ItemNameEng like N'%pen%')".
    ''' </summary>
    Private Sub CmdSerachItems()
        Dim Qur As String = "", MDCode, MDCodeBrand As String, Cqr As String
        Cqr = "BranchID = " & BranchID & "  "
        If CmbGroups.SelectedValue = "0" Then
        Else
            ' The string LoadTreeGroup returns is placed as-is inside IN (...), so it has to be a
            ' comma-separated code list.
            MDCode = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
            Qur = Qur & " And MDCodeGroup  in (" & MDCode & ") "
        End If

        If CmbCompany.SelectedValue = "0" Then
        Else
            MDCodeBrand = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
            Qur = Qur & " And MDCodeGroup1  in (" & MDCodeBrand & ") "
        End If

        ' With both numbers filled, the filter is a BETWEEN range. With only one filled, it is an
        ' exact match on that number. Single quotes are doubled so the text stays inside its
        ' N'...' literal.
        If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
            Qur = Qur & " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
        ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
            Qur = Qur & " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
        ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
            Qur = Qur & " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
        End If

        If CmbItemName.Text.Trim <> "" Then
            Qur = Qur & "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
        End If

        If CmbClass.SelectedValue = 0 Then
        Else
            Qur = Qur & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
        End If

        If CmbModelName.SelectedValue = 0 Then
        Else
            Qur = Qur & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
        End If

        ' Index 0 adds nothing. Index 1 maps to StatsItems 0 and index 2 to StatsItems 1.
        If CmbStats.SelectedIndex = 1 Then
            Qur = Qur & "  And StatsItems = 0"
        ElseIf CmbStats.SelectedIndex = 2 Then
            Qur = Qur & "  And StatsItems = 1"
        End If

        ' Index 0 means all types. Other indexes are shifted down by one, so index 2 gives
        ' TypeItems=1.
        If CmbType.SelectedIndex = 0 Then
        Else
            Qur = Qur & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
        End If

        If CmbWarehouse.SelectedValue = 0 Then
        Else
            Cqr = Cqr & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
        End If

        ' Indexes 1 to 4 give QuantityIn =0, >0, <0 and <>0. Index 0 adds no condition.
        If CmbOpenQty.SelectedIndex = 1 Then
            Cqr = Cqr & " And QuantityIn =0"
        ElseIf CmbOpenQty.SelectedIndex = 2 Then
            Cqr = Cqr & " And QuantityIn >0"
        ElseIf CmbOpenQty.SelectedIndex = 3 Then
            Cqr = Cqr & " And QuantityIn <0"
        ElseIf CmbOpenQty.SelectedIndex = 4 Then
            Cqr = Cqr & " And QuantityIn <>0"
        End If

        ' Leaves out items already on the checked invoices, matched by batch. The subquery refers
        ' to Quantity.BatchNo, so the fragment only works inside a query whose source is named
        ' Quantity. CHECKANYCOULMES is evaluated twice here, once for the test and once for the
        ' list.
        If CHECKANYCOULMES() <> "" Then
            Qur = Qur & "  and ItemID not in (select ItemID from AllInvoicesDetails where BatchNo=Quantity.BatchNo and InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FrmValue=7 and InvoiceID in (" & CHECKANYCOULMES() & ")))"
        End If

        ' Results are stored before Close so they are readable once the form has closed.
        CmdR = Qur
        CmdR1 = Cqr
        TypQty = CmbCurrentQty.SelectedIndex
        TypOr = CmbOrder.SelectedIndex
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cancelling sets both fragments to "". An empty CmdR1 tells cancel apart from a search with
    ''' no item filters, because a search always fills CmdR1.
    ''' </summary>
    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        CmdR = ""
        CmdR1 = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches only while BtnShow is enabled. Escape closes without touching CmdR or CmdR1, so
    ''' they keep their earlier values. The function returns False, so these keys still reach the
    ''' focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                CmdSerachItems()
            End If
        End If
        If keyData = Keys.Escape Then Me.Close()
    End Function
#End Region

    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        CmdSerachItems()
    End Sub

    ''' <summary>
    ''' Clicking this label checks every invoice row, so the exclusion covers all listed invoices.
    ''' </summary>
    Private Sub Label9_Click(sender As System.Object, e As System.EventArgs) Handles Label9.Click
        SelectALLTrue()
    End Sub
    Private Sub SelectALLTrue()
        Dim row As DataGridViewRow
        For Each row In DGVINVOICE.Rows
            row.Cells("ChIn").Value = True
        Next
    End Sub

    ''' <summary>
    ''' Enter walks the fields in this order: groups, class, model, type, company, warehouse,
    ''' status, current quantity, opening quantity, order, Show. F3 lookups here and in the later
    ''' combos apply NOR only when it is not "0".
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbClass.Focus()
            Case Keys.F3
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbGroups.SelectedValue = Frm.NOR
        End Select
    End Sub
#Region "Item"
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbModelName.Focus()
            Case Keys.F3
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbClass.SelectedValue = Frm.NOR
        End Select
    End Sub

    Private Sub CmbClass_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbClass.SelectedIndexChanged
    End Sub
#End Region
    Private Sub CmbModelName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
            Case Keys.F3
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "12"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbModelName.SelectedValue = Frm.NOR
        End Select
    End Sub

    Private Sub CmbModelName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbModelName.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Type has no F3 lookup because its options are fixed indexes, not MainData codes.
    ''' </summary>
    Private Sub CmbType_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCompany.Focus()
        End Select
    End Sub

    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbType.SelectedIndexChanged
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbWarehouse.Focus()
            Case Keys.F3
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbCompany.SelectedValue = Frm.NOR
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbStats.Focus()
            Case Keys.F3
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbWarehouse.SelectedValue = Frm.NOR
        End Select
    End Sub

    Private Sub CmbWarehouse_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbWarehouse.SelectedIndexChanged
    End Sub

    Private Sub CmbStats_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbStats.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCurrentQty.Focus()
        End Select
    End Sub

    Private Sub CmbStats_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbStats.SelectedIndexChanged
    End Sub

    Private Sub CmbOpenQty_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbOpenQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbOrder.Focus()
        End Select
    End Sub

    Private Sub CmbOpenQty_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbOpenQty.SelectedIndexChanged
    End Sub

    Private Sub CmbCurrentQty_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCurrentQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbOpenQty.Focus()
        End Select
    End Sub

    Private Sub CmbCurrentQty_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbCurrentQty.SelectedIndexChanged
    End Sub

    Private Sub CmbOrder_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbOrder.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnShow.Focus()
        End Select
    End Sub

    Private Sub CmbOrder_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbOrder.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Unlike the other fields, this lookup runs before the Enter branch, but it behaves like the
    ''' "from" field: it copies NOR as text.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F3
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemToNo.Text = Frm.NOR
            Case Keys.Enter
                CmbItemName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' One handler covers both item-number fields and switches the keyboard to English. Errors from
    ''' the switch are ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The name field follows the application language. Any value of currentLanguage other than
    ''' these two exact strings leaves the keyboard unchanged.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
End Class
