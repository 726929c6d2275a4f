' Lets the user filter the item catalogue, tick items in a grid and delete the ticked ones on a
' background worker. On load, each filter combo is set to its "no filter" entry, the group and
' company lists are filled and FillGridSearch runs a first search. FillGridSearch builds a WHERE
' clause from the filters and fills the shared DataSet Tb, which is bound to DGVINVOICE.
' DeleteMulteItems asks for confirmation, sizes the progress bar and starts backgroundWorker1.
' DoWork calls BtnPostDocument, which calls DeleteAllItems for each ticked row and reports
' progress. RunWorkerCompleted re-enables the buttons and runs the search again, so deleted items
' drop out of the grid.
Imports Classes.ClsClasses
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports ExtendedControls.ExtendedTextClass
Public Class FrmDeleteMulteItems
    ''' <summary>
    ''' Shared helper instance used for combo filling, lookups, message texts and logging throughout
    ''' the form.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim X As Boolean = True
    ''' <summary>
    ''' Tb is reused by every search and cleared before each fill, so the grid only ever shows the
    ''' latest result set.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmDeleteMulteItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 on each filter combo means "no filter" in FillGridSearch. These defaults are set
        ' before the first search reads them.
        CmbStats.SelectedIndex = 0
        CmbQtyActuelBalance.SelectedIndex = 0
        CmbQtyOpenBalance.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        FillComboBoxes()
        FillGridSearch()
    End Sub
    Public Sub FillComboBoxes()
        ' Fill Combo Item Name
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim stQuery As String
        Dim TG As New DataSet
        ' MFrmValue 2 supplies the group list and 6 the company list. The same codes are passed to
        ' LoadTreeGroup when these combos are used as filters.
        stQuery = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, TG, stQuery, "1")
        ' A SelectedValue of 0 is what FillGridSearch treats as "all groups"; the same holds for
        ' the company combo below.
        CmbGroups.SelectedValue = 0
        Dim TB As New DataSet
        stQuery = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, TB, stQuery, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    Private Sub FillGridSearch()
        ' The wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
        Dim F As New Classes.FrmPleaseWait
        F.Show()
        Application.DoEvents()
        Try
            Dim Optionals As String = ""
            Dim LoadGroup As String = ""
            Dim LoadCompany As String = ""
            Dim LoadItemName As String = ""
            ' An empty Then branch means a value of "0" adds no filter. Any other value puts the
            ' list LoadTreeGroup returns inside IN (...) exactly as returned.
            If CmbGroups.SelectedValue = "0" Then
            Else
                LoadGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Optionals = Optionals & " And MDCodeGroup  in (" & LoadGroup & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                LoadCompany = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Optionals = Optionals & " And MDCodeGroup1  in (" & LoadCompany & ") "
            End If
            ' Both numbers give a BETWEEN range; only one gives an exact match on that number;
            ' neither gives no filter. For example, From "100" with To empty adds ItemID =
            ' @ItemFromNo.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Optionals = Optionals & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Optionals = Optionals & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Optionals = Optionals & " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                Optionals = Optionals & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            ' Index 1 keeps StatsItems = 0, index 2 keeps StatsItems = 1, and index 0 adds no
            ' condition.
            If CmbStats.SelectedIndex = 1 Then
                Optionals = Optionals & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Optionals = Optionals & "  And StatsItems = 1"
            End If
            If CmbType.SelectedIndex = 0 Then
            Else
                ' The type index is shifted down by one, so index 3 filters TypeItems=2; index 0
                ' means all types.
                Optionals = Optionals & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Items with no Quantity rows get a NULL sum, so the > 0 and < 0 filters do not match
            ' them; the = 0 filter counts them as 0, as the QuantityAv column shows.
            If CmbQtyActuelBalance.SelectedIndex = 1 Then
                Optionals = Optionals & "  And (Select Sum(QuantityAv) from Quantity Where ItemID=Items.ItemID) > 0"
            ElseIf CmbQtyActuelBalance.SelectedIndex = 2 Then
                Optionals = Optionals & "  And (Select Sum(QuantityAv) from Quantity Where ItemID=Items.ItemID) < 0"
            ElseIf CmbQtyActuelBalance.SelectedIndex = 3 Then
                Optionals = Optionals & "  And isnull((Select Sum(QuantityAv) from Quantity Where ItemID=Items.ItemID),0) = 0"
            End If

            ' Same three-way pattern as the actual balance, applied to the summed QuantityIn.
            If CmbQtyOpenBalance.SelectedIndex = 1 Then
                Optionals = Optionals & "  And (Select Sum(QuantityIn) from Quantity Where ItemID=Items.ItemID) > 0"
            ElseIf CmbQtyOpenBalance.SelectedIndex = 2 Then
                Optionals = Optionals & "  And (Select Sum(QuantityIn) from Quantity Where ItemID=Items.ItemID) < 0"
            ElseIf CmbQtyOpenBalance.SelectedIndex = 3 Then
                Optionals = Optionals & "  And isnull((Select Sum(QuantityIn) from Quantity Where ItemID=Items.ItemID),0) = 0"
            End If
            Dim Str As String = ""
            Dim StrGroup As String = ""
            Dim StrUnits As String = ""
            Dim StrSupplier As String = ""
            ' Chooses the Arabic or English name columns. Any other language value leaves these
            ' strings empty.
            Select Case currentLanguage
                Case "ar-Sa"
                    Str = "dbo.Items.ItemName"
                    StrGroup = "MainData_1.MName"
                    StrUnits = "MainData.MName"
                Case "en-Us"
                    Str = "dbo.Items.ItemNameEng"
                    StrGroup = "MainData_1.MNameEng"
                    StrUnits = "MainData.MNameEng"
            End Select
            ' SR numbers the rows by ID. MainData is joined twice: once for the unit, once as
            ' MainData_1 for the group. The always-true ItemID <> '' lets every Optionals fragment
            ' start with And. DeleteItems is not among the selected columns, so the tick column
            ' read by the selection and delete code is a column of the grid itself.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as SR,dbo.Items.ItemID," & Str & " as ItemName, " + StrGroup + " AS Groups, " + StrUnits + " AS Units,isnull((Select Sum(QuantityAv) from Quantity Where ItemID=Items.ItemID),0) as QuantityAv FROM         dbo.Items INNER JOIN    dbo.MainData ON dbo.Items.MDCodeUnit = dbo.MainData.MDCode INNER JOIN    dbo.MainData AS MainData_1 ON dbo.Items.MDCodeGroup = MainData_1.MDCode where  ItemID <>'' " & Optionals & " order by ID ", SqlConstring)
            ' All three parameters are added on every search, whether or not the built clause
            ' refers to them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            ' Fills the named table and binds it to the grid, replacing any rows and ticks from
            ' the previous search.
            Ad.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            MoveRow()
            LBLCOUNT.Text = DGVINVOICE.Rows.Count
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Runs after both success and failure, before the wait form closes.
        Clsmain.DBOperation()
        F.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Makes the ItemID cell of the last row current, which scrolls the grid to the
                ' end. Any error is ignored.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            ' Item number boxes switch the keyboard layout to English on focus; failures are
            ' ignored.
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData in mode "4" and copies the chosen NOR into the box. On
    ''' Error Resume Next lets any failure pass silently.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Search.Frm = "4"
                Search.ShowDialog()
                CmbItemFromNo.Text = Search.NOR
        End Select

    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Search.Frm = "4"
                Search.ShowDialog()
                CmbItemToNo.Text = Search.NOR
        End Select

    End Sub
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Search.Frm = "10"
                Search.ShowDialog()
                ' A NOR of "0" keeps the current selection, so closing the search without a choice
                ' changes nothing.
                If Search.NOR <> "0" Then
                    CmbGroups.SelectedValue = Search.NOR
                End If
        End Select

    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Search.Frm = "13"
                Search.ShowDialog()
                If Search.NOR <> "0" Then
                    CmbCompany.SelectedValue = Search.NOR
                End If
        End Select

    End Sub
    ''' <summary>
    ''' The keyboard layout follows the UI language for name entry.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Search.Frm = "4"
                Search.ShowDialog()
                ' Unlike the number boxes, the name box takes NAMER from the search form.
                CmbItemName.Text = Search.NAMER
        End Select
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter becomes Tab to step between fields. F7 and F8 respect the buttons' Enabled state, so
    ''' they do nothing while the delete worker runs. Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")

        End If
        '-------------------------------
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            End If
        End If
        '-------------------------------
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled Then
                DeleteMulteItems()
            End If
        End If

        '-------------------------------
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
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
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DeleteMulteItems()
    End Sub
    Public Sub DeleteMulteItems()
        Try
            ' At least one ticked row is required; otherwise the SelectDeleteN message is shown
            ' and nothing runs.
            If CHECKANYCOULMES() = True Then
                Dim Result As String
                Result = MessageBox.Show(Clsmain.GetMsg("DeleteAllN") & vbNewLine & Clsmain.GetMsg("NotesDeleteItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If Result = vbOK Then
                    progressBar1.Visible = True
                    ' This object is passed as the worker argument and comes back as the progress
                    ' user state; no other use of it appears in this form.
                    Dim myWorkerClass As New FrmCopyTaxAllItems.MyWorkerClass()
                    If backgroundWorker1.IsBusy <> True Then
                        ' Start the asynchronous operation.
                        progressBar1.Maximum = Val(CountRecord)
                        backgroundWorker1.RunWorkerAsync(myWorkerClass)
                        ' Disabling both buttons also blocks F7 and F8 until RunWorkerCompleted
                        ' re-enables them.
                        BtnDelete.Enabled = False
                        BtnShow.Enabled = False
                    End If
                Else
                    Return
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. Only non-new rows whose tick cell holds True are deleted, by
    ''' their ItemID. Exceptions are rethrown so they reach RunWorkerCompleted as e.Error.
    ''' </summary>
    Sub BtnPostDocument(ByVal obj As FrmCopyTaxAllItems.MyWorkerClass)
        Try
            Dim j As Long = 0
            If CHECKANYCOULMES() Then


                For Each DGVINVOICErow As DataGridViewRow In DGVINVOICE.Rows

                    If Not DGVINVOICErow.IsNewRow Then
                        If Not IsDBNull(DGVINVOICErow.Cells("DeleteItems").Value) And DGVINVOICErow.Cells("DeleteItems").Value = True Then
                            Call DeleteAllItems(DGVINVOICErow.Cells("ItemID").Value)
                            ' Progress is reported before the increment, so the first report
                            ' carries 0.
                            backgroundWorker1.ReportProgress(j, obj)
                            j += 1
                            System.Threading.Thread.Sleep(1)
                        End If
                    End If
                Next

            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Opens a separate connection for each item. It deletes the Items row, then the ItemsJoin rows
    ''' whose JoinItem is this item, then logs the deletion. A Nothing item number is sent as "".
    ''' Any error is swallowed, so one failing item does not stop the loop and is not reported.
    ''' Finally disposes the connection in every case.
    ''' </summary>
    Public Sub DeleteAllItems(ByVal ItemsNoR As String)
        Dim Con As New SqlConnection
        Try
            Con.ConnectionString = SqlConstring
            Con.Open()
            Dim cmd As SqlCommand
            cmd = New SqlCommand
            cmd.Connection = Con
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@ItemID", If(ItemsNoR, ""))
            cmd.CommandText = "Delete from Items  where  ItemID =@ItemID"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "Delete ItemsJoin where JoinItem=@ItemID"
            cmd.ExecuteNonQuery()
            ' The log call runs only after both deletes succeed and records the item number.
            Clsmain.SaveAllTransfer("حذف صنف", 5, 2, ItemsNoR, 0)
            cmd.Dispose()
            Con.Close()

        Catch ex As Exception

        Finally
            Con.Dispose()
        End Try
    End Sub
    Private Sub BtnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectAll.Click
        SelectALLTrue()
    End Sub
    Private Sub BtnUnselected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnselected.Click
        SelectALLFalse()
    End Sub
    ''' <summary>
    ''' Ticks every row in the grid; SelectALLFalse below clears them the same way.
    ''' </summary>
    Private Sub SelectALLTrue()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("DeleteItems").Value = True
        Next
    End Sub
    Private Sub SelectALLFalse()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("DeleteItems").Value = False
        Next
    End Sub
    ''' <summary>
    ''' Stops at the first ticked row. DeleteMulteItems uses it as the gate, and BtnPostDocument
    ''' checks it again.
    ''' </summary>
    Function CHECKANYCOULMES() As Boolean
        Dim Checking As Boolean = False
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Row.Cells("DeleteItems").Value = True Then
                Checking = True
                Exit For
            End If
        Next
        Return Checking
    End Function
    ''' <summary>
    ''' Returns the ticked-row count as an Object holding a number, starting from 0;
    ''' DeleteMulteItems converts it with Val.
    ''' </summary>
    Function CountRecord()
        Dim Countit As Object = 0
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Row.Cells("DeleteItems").Value = True Then
                Countit = Val(Countit) + 1
            End If
        Next
        Return Countit
    End Function
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
        Try
            Dim myWorkerClass As FrmCopyTaxAllItems.MyWorkerClass = CType(e.Argument, FrmCopyTaxAllItems.MyWorkerClass)
            Call BtnPostDocument(myWorkerClass)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged
        Try
            ' Here ProgressPercentage carries the row counter j, not a percentage. The label adds
            ' 1 to show how many rows are done.
            If (backgroundWorker1.CancellationPending <> True) Then
                Dim BankReconsil As FrmCopyTaxAllItems.MyWorkerClass = CType(e.UserState, FrmCopyTaxAllItems.MyWorkerClass)
                ' Update the progress bar.
                progressBar1.Value = e.ProgressPercentage
                ' Update the Label with the current number of rows already processed.
                lblTotalRows.Text = "Rows Processed : " + (e.ProgressPercentage + 1).ToString
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Runs after the worker finishes. It restores the buttons, hides the bar, shows any exception
    ''' rethrown from DoWork, then searches again so deleted items leave the grid and all ticks
    ''' reset.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        BtnDelete.Enabled = True
        BtnShow.Enabled = True
        progressBar1.Visible = False
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, Clsmain.GetMsg("HeaderRepN"))
        End If
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' Empty handler; typing a name does not trigger a search.
    ''' </summary>
    Private Sub CmbItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.TextChanged

    End Sub
End Class
