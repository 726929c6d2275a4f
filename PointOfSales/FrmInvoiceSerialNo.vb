Imports System.Data.SqlClient
Imports Classes
Public Class FrmInvoiceSerialNo
    Private Clsmain As New ClsClasses 'إستدعاء حافظة الأكواد التى تحتوى على بعض الدوال العامة
    ''' <summary>
    ''' Holds the single "MainData" table that backs the grid. Setup rows loaded from the database
    ''' and rows added from the saved string both go into this table.
    ''' </summary>
    Dim Myds As New DataSet
    ''' <summary>
    ''' Filled from the first row's WeightAdd. Values 1 and 2 let the weight overwrite row 1, and
    ''' values 3 and 4 let it overwrite row 2 in mode 5. The Val(TypeOper) &gt;= 3 test also lets
    ''' row 1 edits recompute.
    ''' </summary>
    Dim TypeOper As String = "0"
    ''' <summary>
    ''' Filled from the first row's OprType. Values 1 to 4 combine rows 0 and 1 into row 2, 5 runs
    ''' the four-row formula, and 0 turns all calculation off.
    ''' </summary>
    Dim TypeSum As String = "0"
    ''' <summary>
    ''' Text of the ChAddQty column. Only the exact text "False" makes saving reset TotalQty to 0.
    ''' </summary>
    Dim AddTotal As String = "False"

    ''' <summary>
    ''' Weight looked up at load time. A value of 0 means no weight was found, so the rows it would
    ''' fill stay editable and recalculate.
    ''' </summary>
    Dim WeithNo As String = "0"
    ''' <summary>
    ''' Key used to look up CarWeight in CarsData when WeightAdd is 2 or 4. IID plays the same role
    ''' for IteWeight in Items when WeightAdd is 1 or 3.
    ''' </summary>
    Public CID As String = ""
    Public IID As String = ""
    ''' <summary>
    ''' Result of the last calculation, kept as text. Each arithmetic result is converted to a
    ''' string when it is assigned here.
    ''' </summary>
    Public TotalQty As String = ""
    ''' <summary>
    ''' Escape closes the form only while BtnExit is enabled. F7 repeats the BtnSave steps only
    ''' while BtnSave is enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Close()
                Exit Function
            End If
        End If

        If keyData = Keys.F7 Then
            If BtnSave.Enabled = True Then
                NotesItemR = TxtNote.Text
                SerialNoR = SUMTXT("")
                EmpID = CmbEmpName.SelectedValue
                If AddTotal = "False" Then
                    TotalQty = 0
                End If
                Close()
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' The order matters. The grid must be bound and filled before FillData copies names into the
    ''' row headers, and the combo must be bound before the saved EmpID is selected.
    ''' </summary>
    Private Sub FrmInvoiceSerialNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadDisplayMainAccount()
        TxtNote.Text = NotesItemR
        FillData()

        FillComboBoxes()
        CmbEmpName.SelectedValue = Val(EmpID)
    End Sub

    Sub FillComboBoxes()
        Dim MySql As String = ""
        Dim dt As New DataSet
        MySql = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(CmbEmpName, dt, MySql, "2")
    End Sub

    ''' <summary>
    ''' Loads the field setup for this form and picks one of two modes. With setup rows, the grid is
    ''' a fixed list of named rows and the first row's settings drive the calculation. With none, it
    ''' becomes a free list that the user extends. Any failure disables saving, so a half-loaded
    ''' grid cannot overwrite SerialNoR.
    ''' </summary>
    Private Sub LoadDisplayMainAccount()
        Dim Cn As New SqlConnection
        Try
            Cn.ConnectionString = SqlConstring
            If Cn.State = ConnectionState.Closed Then Cn.Open()

            Dim MyView As String = "SELECT MName,'' as SerialNo,OprType,WeightAdd,ChAddQty FROM MainData where MFrmValue=16 Order By MDCodeID"
            Dim Adapter As New SqlDataAdapter(MyView, Cn)
            ' Clearing first keeps a repeated load from adding to rows that are already there.
            Myds.Clear()
            Adapter.Fill(Myds, "MainData")
            DGVINVOICE.DataSource = Myds.Tables("MainData")
            If Myds.Tables("MainData").Rows.Count > 0 Then
                DGVINVOICE.Columns("Sr").Visible = False
                DGVINVOICE.RowHeadersVisible = True
                DGVINVOICE.AllowUserToAddRows = False
                ' Refills the SerialNo cells of the fixed rows from the string saved last time,
                ' matching pieces to rows by position.
                ShowSearilno(SerialNoR, "1")
                ' Only the first setup row decides the mode, for example OprType 3 means row 2
                ' becomes row 0 times row 1.
                TypeSum = Val(Myds.Tables("MainData").Rows(0).Item("OprType").ToString)
                If Val(TypeSum) > 0 Then

                    DGVINVOICE.Columns("SerialNo").DefaultCellStyle.Format = "N2"

                End If
                TypeOper = Val(Myds.Tables("MainData").Rows(0).Item("WeightAdd").ToString)
                If Val(TypeOper) = 1 Or Val(TypeOper) = 3 Then
                    '1 سكر و 3بنزين
                    WeithNo = Clsmain.GetEnter4("Items", "IteWeight", "ItemID", IID)

                ElseIf Val(TypeOper) = 2 Or Val(TypeOper) = 4 Then
                    WeithNo = Clsmain.GetEnter4("CarsData", "CarWeight", "NoID", CID)

                End If
                ' Read as the stored text, so anything other than exactly "False" keeps the
                ' computed total on save.
                AddTotal = Myds.Tables("MainData").Rows(0).Item("ChAddQty").ToString
            Else
                ' Free-entry mode. All modes are switched off, and the saved pieces are added back
                ' as new rows instead of being placed into fixed ones.
                DGVINVOICE.Columns("Sr").Visible = True
                DGVINVOICE.RowHeadersVisible = False
                DGVINVOICE.AllowUserToAddRows = True
                TypeOper = "0"
                TypeSum = "0"
                AddTotal = "False"
                ShowSearilno(SerialNoR, "0")
                ' Moves focus on from the grid once the form opens.
                SendKeys.Send("{Tab}")
            End If

            Adapter.Dispose()
            Cn.Close()
        Catch ex As Exception
            BtnSave.Enabled = False
            MsgBox(ex.Message)
        Finally
            Cn.Close()
            Cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Locks the cells that RunOpertion fills, all in column index 2. In modes 1 to 4, row 2 is
    ''' always locked, and row 1 is locked when the weight was found and TypeOper is below 3. In
    ''' mode 5, row 3 is always locked, and row 2 is locked whenever a weight was found.
    ''' </summary>
    Private Sub DGVINVOICE_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGVINVOICE.CellBeginEdit
        If Val(TypeSum) <= 4 And Val(TypeSum) >= 1 Then
            If (Val(WeithNo) > 0) And Val(TypeOper) < 3 Then
                If (e.RowIndex = 1) And (e.ColumnIndex = 2) Then
                    e.Cancel = True
                End If
            End If
            If e.RowIndex = 2 And e.ColumnIndex = 2 Then
                e.Cancel = True
            End If
        ElseIf (Val(TypeSum) = 5) Then
            If (Val(WeithNo) > 0) Then
                If (e.RowIndex = 2) And (e.ColumnIndex = 2) Then
                    e.Cancel = True
                End If
            End If
            If (e.RowIndex = 3 And e.ColumnIndex = 2) Then
                e.Cancel = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Colours the SerialNo cells by their role: pink for row 1, green for the result row, and
    ''' yellow for row 2 in mode 5. If the grid has fewer rows than indexed, the exception is
    ''' swallowed and nothing is coloured.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If (Val(TypeSum) = 5) Then
                DGVINVOICE.Item(DGVINVOICE.Columns("SerialNo").Index, DGVINVOICE.Rows(2).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
                DGVINVOICE.Item(DGVINVOICE.Columns("SerialNo").Index, DGVINVOICE.Rows(1).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
                DGVINVOICE.Item(DGVINVOICE.Columns("SerialNo").Index, DGVINVOICE.Rows(3).Index).Style.BackColor = Color.FromArgb(192, 255, 192)
            ElseIf Val(TypeSum) <= 4 And Val(TypeSum) >= 1 Then

                DGVINVOICE.Item(DGVINVOICE.Columns("SerialNo").Index, DGVINVOICE.Rows(1).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
                DGVINVOICE.Item(DGVINVOICE.Columns("SerialNo").Index, DGVINVOICE.Rows(2).Index).Style.BackColor = Color.FromArgb(192, 255, 192)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recalculates only after edits to input rows. In modes 1 to 4, row 1 counts as input only
    ''' when it is not filled by the weight. In mode 5, row 2 counts only when no weight was found.
    ''' Cells written by RunOpertion in these cases therefore do not start the calculation again.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            If e.ColumnIndex = DGVINVOICE.Columns("SerialNo").Index Then

                If TypeSum = 5 Then
                    If (e.RowIndex = 0) Or (e.RowIndex = 1) Or (e.RowIndex = 2 And Val(WeithNo) = 0) Then
                        Call RunOpertion()
                    End If
                ElseIf Val(TypeSum) <= 4 And Val(TypeSum) >= 1 Then
                    If (e.RowIndex = 0) Or (e.RowIndex = 1 And Val(TypeOper) = 0) Or (e.RowIndex = 1 And Val(WeithNo) = 0) Or (e.RowIndex = 1 And Val(TypeOper) >= 3) Then
                        Call RunOpertion()
                    End If


                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Walks the grid by position: row 0 is the first operand, row 1 the second, row 2 the result
    ''' or the factor, and row 3 the mode 5 result. In modes 1 to 4, row 2 gets round(row0 op row1,
    ''' 2); for example, mode 3 with 12 and 2.5 gives 30. In mode 5, row 3 gets round((row0 - row1)
    ''' * row2, 2); for example, (1500 - 1200) * 0.75 gives 225. Any error stops the walk silently.
    ''' </summary>
    Function RunOpertion()
        Try
            Dim AmountSTR As String = ""
            Dim lenghtSTR As String = ""
            Dim WeithSTR As String = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If row.Index = 0 Then
                    '1 العداد
                    AmountSTR = Val(row.Cells("SerialNo").Value)
                ElseIf row.Index = 1 Then

                    ' For TypeOper 1 or 2 with a known weight, the weight replaces whatever was
                    ' typed in row 1 before it is used as an operand.
                    If Val(TypeOper) > 0 And Val(TypeOper) < 3 And Val(WeithNo) > 0 Then
                        row.Cells("SerialNo").Value = Val(WeithNo)

                    End If
                    lenghtSTR = Val(row.Cells("SerialNo").Value)
                ElseIf row.Index = 2 Then


                    If Val(TypeSum) <= 4 And Val(TypeSum) >= 1 Then
                        If Val(TypeSum) = 1 Then
                            TotalQty = Math.Round(Val(AmountSTR) + Val(lenghtSTR), 2)
                        ElseIf Val(TypeSum) = 2 Then
                            TotalQty = Math.Round(Val(AmountSTR) - Val(lenghtSTR), 2)
                        ElseIf Val(TypeSum) = 3 Then
                            TotalQty = Math.Round(Val(AmountSTR) * Val(lenghtSTR), 2)
                        ElseIf Val(TypeSum) = 4 Then
                            ' Division by zero is avoided by giving 0, for example 10 / 0 stores 0
                            ' rather than failing.
                            If Val(lenghtSTR) = 0 Then
                                TotalQty = 0
                            Else
                                TotalQty = Math.Round(Val(AmountSTR) / Val(lenghtSTR), 2)
                            End If

                        End If
                        row.Cells("SerialNo").Value = Math.Round(Val(TotalQty), 2)
                    ElseIf TypeSum = 5 Then


                        ' In mode 5, TypeOper 3 or 4 puts the looked-up weight into row 2 as the
                        ' multiplier.
                        If Val(TypeOper) > 2 And Val(TypeOper) < 5 And Val(WeithNo) > 0 Then
                            row.Cells("SerialNo").Value = Val(WeithNo)

                        End If
                    End If
                    WeithSTR = Val(row.Cells("SerialNo").Value)
                ElseIf row.Index = 3 Then
                    If (Val(TypeSum) = 5) Then
                        TotalQty = Math.Round((Val(AmountSTR) - Val(lenghtSTR)) * Val(WeithSTR), 2)
                    End If
                    ' This runs in every mode, so a fourth row in modes 1 to 4 also shows the row
                    ' 2 result.
                    row.Cells("SerialNo").Value = Math.Round(Val(TotalQty), 2)
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub DGVINVOICE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    ''' <summary>
    ''' Splits s on "#" and then each piece on "=", keeping the text after the first "=". With T
    ''' "1", piece i fills grid row i. Otherwise, each piece becomes a new table row holding only
    ''' SerialNo. An empty s, or fewer pieces than rows, throws at the first missing part, and the
    ''' swallowed error leaves the remaining cells blank.
    ''' </summary>
    Function ShowSearilno(ByVal s As String, ByVal T As String)
        Dim AmountSTR() As String
        Dim lenghtSTR() As String
        Try
            lenghtSTR = s.Split("#")
            If T = "1" Then
                Dim row As DataGridViewRow
                For Each row In DGVINVOICE.Rows
                    If Not row.IsNewRow Then
                        AmountSTR = Split(lenghtSTR(row.Index), "=")
                        row.Cells("SerialNo").Value = AmountSTR(1)
                    End If

                Next
            Else
                For I As Integer = 0 To lenghtSTR.Length - 1
                    AmountSTR = Split(lenghtSTR(I), "=")

                    Dim row As DataRow

                    row = Myds.Tables("MainData").NewRow
                    row("SerialNo") = AmountSTR(1)
                    Myds.Tables("MainData").Rows.Add(row)
                Next

                DGVINVOICE.DataSource = Myds.Tables("MainData")
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Shows each row's MName in its row header, so the names stay visible beside the values.
    ''' </summary>
    Private Sub FillData()
        Try
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If Not row.IsNewRow Then
                    row.HeaderCell.Value = row.Cells("MName").Value.ToString()

                End If

            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds the saved string as Name=Value pairs joined by a new line and "#". For example, rows
    ''' Start/10 and End/25 give "Start=10", a new line, then "#End=25". The incoming T is ignored
    ''' and rebuilt, and an error part-way returns Nothing.
    ''' </summary>
    Function SUMTXT(ByVal T As String)
        Try
            T = ""

            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If Not row.IsNewRow Then
                    If T = "" Then
                        T = row.Cells("MName").Value.ToString.Trim() & "=" & row.Cells("SerialNo").Value.ToString.Trim()
                    Else
                        T = T & vbNewLine & "#" & row.Cells("MName").Value.ToString.Trim() & "=" & row.Cells("SerialNo").Value.ToString.Trim()
                    End If

                End If

            Next
            Return T
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Renumbers every non-new row from 1 in "Sr" each time rows are added, so the numbers stay
    ''' consecutive.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim IRow As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = IRow
                    IRow = IRow + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' Hands the note, the pair string and the chosen employee back through NotesItemR, SerialNoR
    ''' and EmpID. TotalQty is zeroed first when ChAddQty was "False".
    ''' </summary>
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        NotesItemR = TxtNote.Text
        SerialNoR = SUMTXT("")
        EmpID = CmbEmpName.SelectedValue
        If (AddTotal = "False") Then
            TotalQty = 0
        End If
        Close()
    End Sub
    Private Sub TxtNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbEmpName.Focus()

        End Select

    End Sub

    Private Sub CmbEmpName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()

        End Select
    End Sub
    Private Sub TxtNote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNote.TextChanged
    End Sub
    ''' <summary>
    ''' Enter is suppressed in KeyDown so the grid does not move down a row. It instead moves focus
    ''' to TxtNote, which passes it on to CmbEmpName and then to BtnSave.
    ''' </summary>
    Private Sub DGVINVOICE_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNote.Focus()
        End Select
    End Sub
End Class
