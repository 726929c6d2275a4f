' Builds a filtered list of special-offer invoices for the current branch and financial period,
' shows it in a grid, and can print it as a report. On load, the user's permission string is read
' and the filter combos are filled. When the form is shown, the Show and Print buttons are enabled
' or disabled from that string, and a search may run. FillGridSearch appends one SQL condition per
' filled-in filter and loads the result into the shared dataset Tb. Both printing and
' double-clicking a row then work from that loaded result.
Imports System.Data.SqlClient
Public Class FrmReportOfSpecailOffer

    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Holds the rows from the last search. FillGridSearch refills it and BTNPRINTED prints it, so
    ''' a report shows whatever the grid last displayed.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfSpecailOffer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PermissionString must be set here, before the Shown handler, because
        ' SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Selected value 0 in the user combo means no user filter in FillGridSearch. Users without the
    ''' all-users permission are locked to their own ID.
    ''' </summary>
    Sub FillComboBoxes()
        Dim StrSQL As String
        Dim DtUserName As New DataSet

        StrSQL = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(Me.CmbUserName, DtUserName, StrSQL, "1")
        CmbUserName.SelectedValue = 0

        If currentLanguage = "ar-Sa" Then
            StrSQL = "SELECT ItemName,ItemID,ItemID FROM Items"
        ElseIf currentLanguage = "en-Us" Then
            StrSQL = "SELECT ItemNameEng,ItemID,ItemID FROM Items"
        End If

        ' Links the item-number and item-name combos so typing in either can autocomplete.
        Clsmain.SetAutoComplete(Me.CmbItemNo, Me.CmbItemName, "")

        If Not ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If

    End Sub

    ''' <summary>
    ''' Pressing key code 17 opens the item search dialog and copies the chosen number and name back
    ''' into both item combos.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the item name in step with the typed number, reading the name column that matches the
    ''' current language.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        If currentLanguage = "ar-Sa" Then
            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
        ElseIf currentLanguage = "en-Us" Then
            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
        End If
    End Sub
    ''' <summary>
    ''' The reverse lookup: finds the item number from the typed name in the language's name column.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        If currentLanguage = "ar-Sa" Then
            CmbItemNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
        ElseIf currentLanguage = "en-Us" Then
            CmbItemNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
        End If
    End Sub
   

#Region "Settings"
    ''' <summary>
    ''' Permission codes 411 and 412 gate the Show and Print buttons. F7 and F4 in ProcessCmdKey
    ''' honour the same Enabled flags.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 411)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 412)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function

    Private Sub FillGridSearch()

        Dim Frm As New Classes.FrmPleaseWait
        Frm.Show()
        ' Lets the wait form paint before the blocking query runs.
        Application.DoEvents()

        Try
            Dim ADDS1 As String = ""
            Dim Params As New List(Of SqlParameter)
            ' Both boxes filled gives a range, for example 5 and 9 gives BETWEEN 5 AND 9. Only
            ' From filled gives an exact match. Only To filled adds no invoice-number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                ADDS1 = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlParameter("@FromNo", CObj(TxtFromNo.Text)))
                Params.Add(New SqlParameter("@ToNo", CObj(TxtToNo.Text)))
            ElseIf TxtFromNo.Text <> "" Then
                ADDS1 = "And InvoiceID  =@FromNo"
                Params.Add(New SqlParameter("@FromNo", CObj(TxtFromNo.Text)))
            End If

            ' A date-range filter is added only when neither date box reads "/  /" after trimming.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                ADDS1 = ADDS1 & " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlParameter("@DateFrom", CObj(DTFrom.Text)))
                Params.Add(New SqlParameter("@DateTo", CObj(DTTo.Text)))
            End If

            ' Every fragment begins with And, so it can be appended directly after the FinancialID
            ' condition.
            ADDS1 = ADDS1 & "  And FrmValue=21"

            If CmbUserName.SelectedValue = 0 Then
            Else
                ADDS1 = ADDS1 & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If

            If TxtNote.Text <> "" Then
                ADDS1 = ADDS1 & "  And Note like N'%' + @Note + N'%'"
                Params.Add(New SqlParameter("@Note", CObj(TxtNote.Text)))
            End If

            ' Index 0 applies no pay-type filter. Indexes 1, 2 and 3 map to PayType 0, 1 and 2.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                ADDS1 = ADDS1 & "  And PayType = 0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                ADDS1 = ADDS1 & "  And PayType = 1"
            ElseIf CmbTypeInvoice.SelectedIndex = 3 Then
                ADDS1 = ADDS1 & "  And PayType = 2"
            End If

            If CmbItemNo.Text.Trim = "" Then
            Else
                ' Keeps only invoices that have at least one detail line for the chosen item.
                ADDS1 = ADDS1 & "  And  InvoiceCode in (Select InvoiceCode  from AllInvoicesDetails Where  ItemID=@ItemID)"
                Params.Add(New SqlParameter("@ItemID", CObj(CmbItemNo.Text)))
            End If

            ' Sr numbers rows in InvoiceID order. The grid column named InvoiceID actually holds
            ' InvNo. The Type column turns PayType into a localized label, with any value other
            ' than 0 or 1 shown as the third label.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY InvoiceID) as Sr,InvoiceCode,InvNo as InvoiceID,DateGr,DateEnd,PayType,Case when PayType =0 then N'" & Clsmain.GetMsg("LoweringPric") & "' when PayType =1 then N'" & Clsmain.GetMsg("FreeQuantity") & "' else N'" & Clsmain.GetMsg("GroupsItems") & "' End Type ,Note from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & ADDS1 & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops a repeated search from adding rows on top of the previous
            ' result.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        ' Runs whether the query succeeded or failed, so the wait form always closes.
        Frm.Close()
    End Sub

    ''' <summary>
    ''' Moves the current cell to the last row so the grid scrolls to the end of the result.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 searches and F4 prints, each only when its button is enabled. Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Compares child form names case-insensitively. On the first match it shows the form, brings
    ''' it to the front and returns True.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each ChildForm As Form In Me.MdiChildren
            If UCase(ChildForm.Name) = UCase(frm) Then
                NOtOpen = True
                ChildForm.Show()
                ChildForm.BringToFront()
                Exit For
            End If
        Next
    End Function
#End Region

    ''' <summary>
    ''' Opens the special-offer form for the clicked row. It passes 0 and the reference that
    ''' GetInvoiceRef derives from the row's InvoiceID (InvNo) value.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim FRMS As New FrmSpecialOffers
                FRMS.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FRMS.MdiParent = Me.MdiParent
                FRMS.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event at all stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the Arabic or English report file and header by language. It then hands Tb, under
    ''' the table name ViewAllInvoice, to the report viewer with an empty selection formula.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Selection As String = ""
            Dim Rpt As String = ""
            Dim HdRpt As String = ""
            Dim Frms As Reports.FrmMainReport
            If currentLanguage = "ar-Sa" Then
                Rpt = Application.StartupPath & "\ReportOfSpecialOffer.rpt"
                HdRpt = "كشف العروض الخاصة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Rpt = Application.StartupPath & "\ReportOfSpecialOfferEng.rpt"
                HdRpt = "Report Of Special Offer From Date : " & DTFrom.Text & " Date To : " & DTTo.Text & ""
            End If

            Dim Report As New Reports.ClsReport
            Report.SetvaluesForReport(Selection, Tb, Rpt, "ViewAllInvoice")
            Frms = New Reports.FrmMainReport
            Frms.GetValue(2, HdRpt)
            Frms.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Shared by both invoice-number boxes. It lets through Enter (13), code 0, Backspace (8) and
    ''' numeric characters, and suppresses every other key.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' Permissions are applied first, so the first load runs only with permission 411.
    ''' </summary>
    Private Sub FrmReportOfSpecailOffer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then FillGridSearch()
    End Sub

    ''' <summary>
    ''' Opens the user search dialog on key code 17. A returned value of "0" leaves the current user
    ''' selection unchanged.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "24"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbUserName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
End Class
