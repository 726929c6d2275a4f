' Lets the user filter items by group, item number and name, list the matches in a grid, and write
' them to an Excel workbook in a chosen folder. Loading the form fills the group list and selects
' value 0, which the search treats as "no group filter". The Show button or F7 runs
' FillGridSearch, which refills the shared DataSet Tb and enables Export only when rows came back.
' Export reads Tb's table rather than the grid, so a search must run before it. Pressing Ctrl in a
' combo opens a lookup dialog, and double-clicking a row opens that item's form.
Option Explicit On
Imports Classes
Imports Classes.ClsClasses
Imports System.Data.SqlClient
Imports BasicData
Imports Microsoft.Office.Interop
Imports System.Globalization.CultureInfo
Imports System.Threading
Imports System.Runtime.InteropServices
Public Class FrmReportItemsExport
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the last search result in table "ViewIndexOfItems". FillGridSearch writes it and
    ''' BtnExport_Click reads it.
    ''' </summary>
    Dim Tb As New DataSet
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When Ctrl is released, lookup dialog "6" opens, and its NOR and NAMER values are copied into
    ''' both combos. On Error Resume Next lets the remaining lines run even if one of them throws.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        Dim frm As FrmSearchData
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                frm = New FrmSearchData
                frm.Frm = "6"
                frm.ShowDialog()
                CmbItemNo.Text = frm.NOR
                CmbItemName.Text = frm.NAMER
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        Dim frm As FrmSearchData
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                frm = New FrmSearchData
                frm.Frm = "6"
                frm.ShowDialog()
                CmbItemNo.Text = frm.NOR
                CmbItemName.Text = frm.NAMER
        End Select
    End Sub

    Private Sub FrmReportItemsExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
    End Sub
    Sub FillComboBoxes()

#Disable Warning BC42016 ' Implicit conversion on ByRef argument
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        Dim dtm As New DataSet
        Dim sqlstr As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, dtm, sqlstr, "1")
        ' Value 0 makes FillGridSearch skip the group filter.
        CmbGroups.SelectedValue = 0

    End Sub
    Private Sub FillGridSearch()
        Dim cmd As SqlCommand
        Dim Comm As SqlConnection
        Dim DaPur As SqlDataAdapter
        Dim Wh, WN, WN2, Code As String
        Try
            Wh = "" : WN = "" : WN2 = "" : Code = ""
            ' For any other language value the column names stay empty and the query text is
            ' malformed. Fill then throws after Tb was cleared, and the error is shown.
            If currentLanguage = "ar-Sa" Then
                WN = "ItemName" : WN2 = "Units" : Code = "Groups"
            ElseIf currentLanguage = "en-Us" Then
                WN = "ItemNameEng" : WN2 = "UnitsEng" : Code = "GroupsEng"
            End If
            ' Any group other than "0" is expanded by LoadTreeGroup, and the string it returns is
            ' pasted as is inside an IN (...) list.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim strgp As String
                strgp = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Wh = Wh & " And MDCodeGroup  in (" & strgp & ") "
            End If

            If Not CmbItemNo.Text.Trim = "" Then
                Wh = Wh & " And ItemID = @ItemID "
            End If
            ' The typed text is matched as a substring against both the Arabic and the English
            ' name, whatever the UI language.
            If Not CmbItemName.Text.Trim = "" Then
                Wh = Wh & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            ' Only rows with TypeItems=2 are ever listed.
            Wh = Wh & "  And TypeItems=2"
            Comm = New SqlClient.SqlConnection
            cmd = New SqlClient.SqlCommand
            Comm.ConnectionString = SqlConstring
            Comm.Open()
            cmd = Comm.CreateCommand()
            cmd.CommandType = CommandType.Text
            ' The fixed clause ItemID <> '' lets every filter in Wh start with "And". GROUP BY
            ' merges duplicate view rows that share all the selected columns, and ROW_NUMBER
            ' numbers the result in ItemID order.
            cmd.CommandText = "Select ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID," & WN & " as ItemName," & WN2 & " as Units," & Code & " as Groups,PriceSales  from dbo.ViewItems where  ItemID <>''  " & Wh & " Group By ItemID," & WN & "," & WN2 & "," & Code & ",PriceSales  Order by ItemID"
            ' Both parameters are added on every search, whether or not Wh references them.
            cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            DaPur = New SqlClient.SqlDataAdapter(cmd.CommandText, Comm)
            ' Replacing the select command with cmd makes the fill use the parameters added above.
            DaPur.SelectCommand = cmd
            ' Clearing the old rows first means Tb holds only this search's result, so Export can
            ' never mix two searches.
            Tb.Clear()
            DaPur.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            Comm.Close()
            ' Export stays disabled after an empty search, so it never runs on an empty table from
            ' this path.
            If DGVINVOICE.Rows.Count > 0 Then
                BtnExport.Enabled = True
            Else
                BtnExport.Enabled = False
            End If

            MoveRow()
        Catch ex As Exception
            If Comm IsNot Nothing Then Comm.Close()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK)
        End Try
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the last row. For example, with 5 rows the cell
                ' becomes row index 4 in column ItemID.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' F7 runs the search only while Show is enabled. F7 and Escape are both still passed to
        ' the base handler afterwards.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Handling the event at all stops the grid from showing its default data-error dialog. The
    ''' handler body does nothing.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles BtnExport.Click

        Dim StrFile As String = ""
        Dim dlg As New FolderBrowserDialog
        Dim Exlapp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim oExlBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            If dlg.ShowDialog() = DialogResult.OK Then
                ' Switches this thread to en-US for the Excel interop calls. The culture is not
                ' restored afterwards.
                Thread.CurrentThread.CurrentCulture = CreateSpecificCulture("en-US")
                Dim dr As DataRow
                Dim str, Loc, st As String
                Dim x As Object
                Exlapp = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
                oExlBook = Exlapp.Workbooks.Add
                Dim SheetOne As Microsoft.Office.Interop.Excel.Worksheet = CType(oExlBook.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)
                Dim row As Integer
                x = Reflection.Missing.Value
                row = 0


                ' Rows are written one per sheet row with no header, starting at row 1 because
                ' Excel cells are 1-based.
                For Each dr In Tb.Tables("ViewIndexOfItems").Rows
                    st = dr("ItemID")
                    ' Keeps five characters starting at index 2. For example, "9912345" becomes
                    ' "12345". An ID shorter than 7 characters throws ArgumentOutOfRangeException,
                    ' and characters past the seventh are dropped.
                    st = st.Substring(2, 5)
                    ' Writes 17 columns: the name, the trimmed code in columns 2 and 3, the sales
                    ' price in column 5, and the same constant values in every other column on
                    ' every row.
                    SheetOne.Cells(row + 1, 1) = dr("ItemName")
                    SheetOne.Cells(row + 1, 2) = st
                    SheetOne.Cells(row + 1, 3) = st
                    SheetOne.Cells(row + 1, 4) = 2
                    SheetOne.Cells(row + 1, 5) = dr("PriceSales")
                    SheetOne.Cells(row + 1, 6) = 4
                    SheetOne.Cells(row + 1, 7) = 0
                    SheetOne.Cells(row + 1, 8) = 99
                    SheetOne.Cells(row + 1, 9) = 0
                    SheetOne.Cells(row + 1, 10) = 15
                    SheetOne.Cells(row + 1, 11) = 0
                    SheetOne.Cells(row + 1, 12) = 0
                    SheetOne.Cells(row + 1, 13) = 5
                    SheetOne.Cells(row + 1, 14) = 0
                    SheetOne.Cells(row + 1, 15) = 0
                    SheetOne.Cells(row + 1, 16) = 1
                    SheetOne.Cells(row + 1, 17) = 0
                    row = row + 1
                Next

                ' The file name is fixed, so each export targets ExportedItems.xls in the chosen
                ' folder.
                str = "\ExportedItems.xls"
                Loc = dlg.SelectedPath & str
                StrFile = Loc

                SheetOne.Columns.AutoFit()

                ' Saves in the xlWorkbookNormal (.xls) format with exclusive access mode.
                oExlBook.SaveAs(Loc, Excel.XlFileFormat.xlWorkbookNormal, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Excel.XlSaveAsAccessMode.xlExclusive, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)

                ' COM references are released sheet first, then workbook, then application, before
                ' GC.Collect clears any remaining runtime wrappers.
                ReleaseObject(SheetOne)
                oExlBook.Close(False, Type.Missing, Type.Missing)
                ReleaseObject(oExlBook)
                Exlapp.Quit()
                ReleaseObject(Exlapp)
                GC.Collect()
                MessageBox.Show("Export Done Successfully!" & vbCrLf & "تمت عملية تصدير الاصناف بنجاح", Clsmain.GetMsg("HeaderRepN"))
            End If
        Catch ex As Exception
            ' Every failure in the export lands here, whatever step threw. An item number that
            ' is too short shows this fixed message; other failures show their own text.
            If Exlapp IsNot Nothing Then
                ' The workbook is closed without saving and Excel quits, so no half-written file
                ' is kept from this step.
                If oExlBook IsNot Nothing Then oExlBook.Close(False)
                Exlapp.Quit()
                ReleaseObject(Exlapp)
            End If
            If TypeOf ex Is ArgumentOutOfRangeException Then
                MessageBox.Show("ضروري ان أيكون رقم الصنف مكون من 7 أرقام ومبتدئاً بالرقم 99", Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK)
            Else
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Calls ReleaseComObject until it reports a count of 0. Any exception, for example from a
    ''' non-COM argument, is ignored. Because o is ByVal, setting it to Nothing affects only this
    ''' parameter.
    ''' </summary>
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            While (Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' Any other currentLanguage value leaves the keyboard layout unchanged.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
        ' Stores the selected row's ItemID in ItemNo. It then opens FrmItems under the same MDI
        ' parent and passes it that number through GetItemNo before showing it.
        ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
        Dim Fr As New FrmItems
        Fr.MdiParent = Me.MdiParent
        Fr.GetItemNo(ItemNo)
        Fr.Show()
    End Sub
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        Dim frm As FrmSearchData
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                frm = New FrmSearchData
                frm.Frm = "10"
                frm.ShowDialog()
                ' Lookup dialog "10" serves groups. A returned NOR of "0" leaves the current group
                ' selection as it is.
                If Not frm.NOR = "0" Then
                    CmbGroups.SelectedValue = (frm.NOR)
                End If
        End Select
    End Sub
End Class
