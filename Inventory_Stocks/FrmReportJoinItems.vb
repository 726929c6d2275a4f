' Builds a report grid of composite items and their components. FillGridSearch queries every item
' that appears as a JoinItem in ItemsJoin and matches the filter combos, into Tb. It copies each
' match into Tb1 as a header row tagged ProductItem "0", then calls GetAllGids to append that
' item's components, tagged "1", directly after it. Tb1 is both the grid's data source and the
' dataset passed to the printed report, so printing shows whatever the last search left there.
' Load prepares the combos and price format, and Shown runs the first search; F7, F4 and Escape
' mirror Show, Print and Exit.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmReportJoinItems

    ''' <summary>
    ''' Helper used for combo filling, item autocompletion, the group-tree id lists spliced into the
    ''' search, and the DBOperation call made after every search.
    ''' </summary>
    Dim Clsmain As New ClsClasses ' Sql Class

    ''' <summary>
    ''' Holds the raw search result in table "T"; it is cleared before each search so results never
    ''' accumulate.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Holds the interleaved header and component rows in table View_ItemsProductionUnit; it keeps
    ''' its schema between searches and feeds both the grid and the report.
    ''' </summary>
    Dim Tb1 As New DataSet

    ''' <summary>
    ''' Reads the first SettingSystem row and derives the decimal count for the Price column from
    ''' the length of PriceDeci minus two; a seven-character value gives Price3D 5 and format "N5".
    ''' Any failure is swallowed and the column keeps its existing format.
    ''' </summary>
    Sub GetSetting()
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim Command As SqlCommand = New SqlCommand
            Command.Connection = con
            con.Open()

            Command.CommandText = "SELECT * FROM  SettingSystem"
            Dim DBr As SqlDataReader = Command.ExecuteReader
            If DBr.Read = True Then
                Price3 = DBr.Item("PriceDeci")
                Price3D = Val(Len(Price3)) - 2
            End If
            Command.Dispose()
            DBr.Close()
            con.Close()
            ' Applied even when no settings row was read, in which case Price3D keeps whatever
            ' value it already had.
            DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Colours the ItemID cell by row kind on every formatting pass: red for header rows
    ''' (ProductItem "0"), green for component rows. The S column is always dark blue, so header and
    ''' component rows can be told apart at a glance.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("ProductItem").Value = "0" Then
                Me.DGVINVOICE.Item(DGVINVOICE.Columns("ItemID").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 129, 129)
            Else
                Me.DGVINVOICE.Item(DGVINVOICE.Columns("ItemID").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(192, 255, 192)
            End If
            Me.DGVINVOICE.Item(DGVINVOICE.Columns("S").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The combos must be filled before CmbType is set to index 0, which FillGridSearch reads as
    ''' "all types". The grid itself is filled later, in Shown.
    ''' </summary>
    Private Sub FrmReportJoinItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbType.SelectedIndex = 0
        GetSetting()
    End Sub

    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog and copies both its returned number and name into the
    ''' two item boxes. On Error Resume Next lets a failing dialog pass silently.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim n As New BasicData.FrmSearchData
                n.Frm = "29"
                n.ShowDialog()
                CmbItemNo.Text = n.NOR
                CmbItemName.Text = n.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup as the item-number box, so either box can start the search.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim n As New BasicData.FrmSearchData
                n.Frm = "29"
                n.ShowDialog()
                CmbItemNo.Text = n.NOR
                CmbItemName.Text = n.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' The dialog's result is applied only when NOR differs from "0"; a "0" leaves the current
    ''' group selection untouched.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim n As New BasicData.FrmSearchData
                n.Frm = "10"
                n.ShowDialog()
                If n.NOR <> "0" Then
                    CmbGroups.SelectedValue = n.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same lookup pattern as the groups combo: a returned NOR of "0" keeps the current class.
    ''' </summary>
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim n As New BasicData.FrmSearchData
                n.Frm = "11"
                n.ShowDialog()
                If n.NOR <> "0" Then
                    CmbClass.SelectedValue = n.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same lookup pattern: a returned NOR of "0" keeps the current company.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim n As New BasicData.FrmSearchData
                n.Frm = "13"
                n.ShowDialog()
                If n.NOR <> "0" Then
                    CmbCompany.SelectedValue = n.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Loads each filter combo from MainData filtered by MFrmValue, reusing one DataSet. Each combo
    ''' is then set to SelectedValue 0, the value FillGridSearch treats as "no filter".
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

        Dim DsSecond As New DataSet
        Dim StrSearch As String
        '---------------------------------------------------------------------------
        '1==     group حسب المواد 
        '---------------------------------------------------------------------------
        StrSearch = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, DsSecond, StrSearch, "1")
        CmbGroups.SelectedValue = 0

        '---------------------------------------------------------------------------
        '2== CmbClass       حسب صنف  
        '---------------------------------------------------------------------------
        StrSearch = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, DsSecond, StrSearch, "1")
        CmbClass.SelectedValue = 0
        '---------------------------------------------------------------------------
        '3== CmbCompany       حسب الشركه  
        '---------------------------------------------------------------------------
        StrSearch = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, DsSecond, StrSearch, "1")
        CmbCompany.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Opens the clicked item for editing as a child of this form's MDI parent. Header rows ("0")
    ''' open FrmItemJoins, and component rows open FrmItems. An empty ItemID does nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
            If ItemNo <> "" Then
                If DGVINVOICE.CurrentRow.Cells("ProductItem").Value = "0" Then
                    Dim n As New BasicData.FrmItemJoins
                    n.MdiParent = MdiParent
                    n.GetItemNo(ItemNo)
                    n.Show()

                Else
                    Dim n As New BasicData.FrmItems
                    n.MdiParent = MdiParent
                    n.GetItemNo(ItemNo)
                    n.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers Sr over the whole grid each time rows are added. It skips the new-row placeholder
    ''' and rows whose ItemName is the "================" marker, so counted rows stay numbered 1,
    ''' 2, 3 without gaps.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim IntLoop As Integer = 1
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow AndAlso Row.Cells("ItemName").Value <> "================" Then
                    Row.Cells("Sr").Value = IntLoop
                    IntLoop += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the wait form and pumps messages so it paints before the blocking queries run. The
    ''' wait form is closed at the end even when the search fails, because every exception is
    ''' swallowed.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim F As New FrmPleaseWait
        F.Show()
        Application.DoEvents()

        Try
            Dim Str As String = "", StrSearch As String = ""
            Dim StrItemGroup As String
            ' The group and company filters expand the selection through LoadTreeGroup into a list
            ' placed inside IN (...). Selecting a parent therefore also matches items filed under
            ' its sub-entries.
            If CmbGroups.SelectedValue = "0" Then
            Else
                StrItemGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Str = Str & " And MDCodeGroup  in (" & StrItemGroup & ") "
            End If

            Dim CmbCompanyStr As String
            If CmbCompany.SelectedValue = "0" Then
            Else
                CmbCompanyStr = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Str = Str & " And MDCodeGroup1  in (" & CmbCompanyStr & ") "
            End If

            ' Item number and name filters use parameters. The name is wrapped in % at the
            ' parameter, so it matches any part of either the Arabic or the English name.
            If CmbItemNo.Text.Trim <> "" Then
                Str = Str & " And ItemID = @ItemID "
            End If
            If CmbItemName.Text.Trim <> "" Then
                Str = Str & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            ' The class filter compares against numeric 0 and appends the selected value straight
            ' into the text.
            If CmbClass.SelectedValue = 0 Then
            Else
                Str = Str & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            ' Type index 0 means all types; any other index n filters on TypeItems = n - 1, so
            ' index 2 gives TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                Str = Str & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If


            Dim Name As String = ""
            Dim NameMData As String = ""
            ' Picks the item-name and MainData name columns for the current UI language. Any other
            ' language leaves both empty.
            If currentLanguage = "ar-Sa" Then
                Name = "ItemName"
                NameMData = "MName"
            ElseIf currentLanguage = "en-Us" Then
                Name = "ItemNameEng"
                NameMData = "MNameEng"

            End If

            Using ConS As New SqlConnection
            Dim Command As SqlCommand = New SqlCommand
            ConS.ConnectionString = SqlConstring
            ConS.Open()

            Command = ConS.CreateCommand
            Command.CommandType = CommandType.Text
            ' Each header row's Quantity is the sum of all its ItemsJoin component quantities,
            ' rounded to 2 places. The filters in Str each begin with " And" so they chain after
            ' the IN condition.
            Command.CommandText = "Select ItemID," + _
                                 Name + " as ItemName," + _
                                "(Select " & NameMData & " from MainData Where MDCode=Items.MDCodeUnit) as Unit," + _
                                "(Select " & NameMData & " from MainData Where MDCode=Items.MDCodeGroup) as Groups," + _
                                "Round((Select Sum(Quantity) from ItemsJoin where JoinItem=Items.ItemID),2) as Quantity, '0' as ProductItem from Items where ItemID In (Select JoinItem from ItemsJoin) " + Str + " Order By ItemID"
            Command.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            Command.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            ' The adapter's select command is replaced by the parameterized Command; without that,
            ' the text would run without @ItemID and @ItemName.
            Dim DA As New SqlDataAdapter(Command.CommandText, ConS)

            DA.SelectCommand = Command
            Tb.Clear()
            DA.Fill(Tb, "T")

            ' Filling and then clearing creates the View_ItemsProductionUnit table with the
            ' query's columns on the first run but leaves it empty. Clearing first would instead
            ' leave the filled rows behind and duplicate every header.
            DA.Fill(Tb1, "View_ItemsProductionUnit")
            Tb1.Clear()

            ' Adding each header and immediately appending its components keeps parents directly
            ' above their children. Headers A (two components) and B (one) give A, A1, A2, B, B1.
            For i = 0 To Tb.Tables("T").Rows.Count - 1
                Dim NewRow As DataRow = Tb1.Tables("View_ItemsProductionUnit").NewRow
                NewRow.Item("ItemID") = Tb.Tables("T").Rows(i).Item("ItemID")
                NewRow.Item("ItemName") = Tb.Tables("T").Rows(i).Item("ItemName")
                NewRow.Item("Unit") = Tb.Tables("T").Rows(i).Item("Unit")
                NewRow.Item("Groups") = Tb.Tables("T").Rows(i).Item("Groups")
                NewRow.Item("Quantity") = Tb.Tables("T").Rows(i).Item("Quantity")
                NewRow.Item("ProductItem") = "0"
                Tb1.Tables("View_ItemsProductionUnit").Rows.Add(NewRow)
                GetAllGids(Tb.Tables("T").Rows(i).Item("ItemID"))

            Next

            ' Bound only after all rows are built, so the grid shows the finished list.
            DGVINVOICE.DataSource = Tb1.Tables("View_ItemsProductionUnit")
            ConS.Close()
            End Using

            MoveRow()

        Catch ex As Exception
        End Try
        ' Runs after every search, whether or not it succeeded.
        Clsmain.DBOperation()
        F.Close()
    End Sub

    ''' <summary>
    ''' Appends every View_ItemsJoin row for one composite item to the end of Tb1's table, tagged
    ''' ProductItem "1", with English columns for "en-Us" and Arabic ones otherwise. It must run
    ''' right after its header row is added to keep the ordering. Quantity goes through Val, so
    ''' non-numeric text becomes 0. It opens its own connection for each item.
    ''' </summary>
    Public Function GetAllGids(ByVal ItemNo As String)
        Try
            Dim StrSql As String = ""
            Using con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim Command As SqlCommand = New SqlCommand
            Command.Connection = con
            Dim Dr As SqlDataReader
            con.Open()
            Command.CommandText = "Select * from View_ItemsJoin where JoinItem=@JoinItem"
            Command.Parameters.AddWithValue("@JoinItem", ItemNo)
            Dr = Command.ExecuteReader
            While Dr.Read

                Dim NewRow As DataRow = Tb1.Tables("View_ItemsProductionUnit").NewRow
                NewRow.Item("ItemID") = Dr.Item("ItemID").ToString
                NewRow.Item("ItemName") = Dr.Item(If(currentLanguage = "en-Us", "ItemNameEng", "ItemName")).ToString
                NewRow.Item("Unit") = Dr.Item(If(currentLanguage = "en-Us", "UnitEng", "Unit")).ToString
                NewRow.Item("Groups") = Dr.Item(If(currentLanguage = "en-Us", "GroupsEng", "Groups")).ToString
                NewRow.Item("Quantity") = Val(Dr.Item("Quantity").ToString)
                NewRow.Item("ProductItem") = "1"
                Tb1.Tables("View_ItemsProductionUnit").Rows.Add(NewRow)
            End While
            Command.Dispose()
            Dr.Close()
            con.Close()
            End Using

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Moves the current cell to the ItemID of the last grid row, if the grid has any rows.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE.Item("ItemID", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a column header toggles the grid between filling the form and its designed
    ''' size.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVINVOICE.ColumnHeaderMouseDoubleClick
        Try
            If DGVINVOICE.Dock = DockStyle.Fill Then
                DGVINVOICE.Dock = DockStyle.None
            Else
                DGVINVOICE.Dock = DockStyle.Fill
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the shared CmdR before closing.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        CmdR = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 and F4 act only while the matching button is enabled. Every path returns False, so the
    ''' key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function


    ''' <summary>
    ''' Handling this event keeps the grid from showing its default data-error dialog; errors are
    ''' simply ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the Arabic or English .rpt from the startup folder and passes Tb1's current rows
    ''' under View_ItemsProductionUnit to the report class before showing the report form.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim StrR As String = ""
            Dim rptDocumentNo As New Reports.DSReport
            Dim F As Reports.FrmMainReport
            Dim RP As Reports.ClsReport
            Dim RptPath As String = ""
            If currentLanguage = "ar-Sa" Then
                RptPath = Application.StartupPath + "\ItemsJoinItems.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RptPath = Application.StartupPath + "\ItemsJoinItemsEng.rpt"
            End If

            RP = New Reports.ClsReport
            RP.SetvaluesForReport(StrR, Tb1, RptPath, "View_ItemsProductionUnit")
            F = New Reports.FrmMainReport
            F.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Switches the keyboard to match the UI language, so names can be typed in the language being
    ''' searched.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If

    End Sub

    ''' <summary>
    ''' The first search runs once the form is visible, after Load has filled the combos and set the
    ''' price format.
    ''' </summary>
    Private Sub FrmReportJoinItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        FillGridSearch()
    End Sub
End Class
