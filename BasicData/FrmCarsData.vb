' Maintains CarsData records in a Windows Forms screen: a list box shows each record's TypeCar
' keyed by NoID, and picking one loads its fields through ShowConData. The form switches between a
' browse mode (BTNENABLEDTRUE, inputs locked) and an edit mode (BtnEnableFalse, inputs open). New
' and Edit enter edit mode and set the shared flag X, which Save reads to choose between an INSERT
' and an UPDATE. Each insert, update and delete opens its own SqlConnection, logs through
' Clsmain.SaveAllTransfer and refreshes the list with FillCom. Function keys run the same routines
' as the buttons, but only while the matching button is enabled, so permissions and the FYear lock
' cover both.
Imports System.Data.SqlClient
Imports Classes
Imports System.Math
Public Class FrmCarsData
    ''' <summary>
    ''' Save mode flag: False makes Save insert a new row (set by BTNADDRECORD), True makes it
    ''' update the row whose NoID is in TxtID (set by BTNUPDATERECORD). It starts True and is not
    ''' reset after a save, so it keeps its last value until New or Edit is pressed again.
    ''' </summary>
    Dim X As Boolean = True
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim TbC As New DataSet
    Dim AdC As SqlDataAdapter
    Dim cmdC As SqlCommandBuilder
    Dim Cl As String = ""
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Runs at the end of BTNENABLEDTRUE, after all four buttons were switched on, so the
    ''' permission result is what remains; PermissionString must already be loaded, which the Load
    ''' handler does before its first BTNENABLEDTRUE call.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 490)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 491)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 492)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 493)
    End Sub
    ''' <summary>
    ''' Walks only the form's direct child controls, so boxes placed inside a Panel or other
    ''' container keep their text; DtOrder is cleared on every pass, so it ends empty whenever the
    ''' form has at least one control.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctl As Object
        For Each ctl In Me.Controls
            Dim tmp = ctl
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = String.Empty
            End If
            tmp = Nothing
            DtOrder.Text = ""
        Next
    End Sub
    ''' <summary>
    ''' Depth-first walk: children are handled before their own type is checked, so a Panel and
    ''' everything under it ends up disabled. TxtSearch and CmbSearch are switched back on at the
    ''' end of every recursive call, so searching stays available in browse mode.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        With root

            For Each ctrl As Control In .Controls
                'Recurse into this control
                EnableFalseTextBox(ctrl)
                If TypeOf ctrl Is TextBox Then
                    CType(ctrl, TextBox).Enabled = False
                End If
                If TypeOf ctrl Is ComboBox Then
                    CType(ctrl, ComboBox).Enabled = False
                End If
                If TypeOf ctrl Is Panel Then
                    CType(ctrl, Panel).Enabled = False
                End If
            Next
            TxtSearch.Enabled = True
            CmbSearch.Enabled = True
        End With
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox for edit mode; it re-enables the same three control types at
    ''' every depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        With root
            For Each ctrl As Control In .Controls
                'Recurse into this control
                EnableTrueTextBox(ctrl)

                If TypeOf ctrl Is TextBox Then
                    CType(ctrl, TextBox).Enabled = True
                End If
                If TypeOf ctrl Is ComboBox Then
                    CType(ctrl, ComboBox).Enabled = True
                End If
                If TypeOf ctrl Is Panel Then
                    CType(ctrl, Panel).Enabled = True
                End If
            Next
            TxtSearch.Enabled = True
            CmbSearch.Enabled = True
        End With

    End Sub
    ''' <summary>
    ''' Browse mode. New, Edit, Delete and Print follow the user's permissions; on
    ''' load, ArchiveFiles runs afterwards so its locks take effect.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        ' Undo and Save only make sense in edit mode, so browse mode turns them off; the four main
        ' buttons are set True here and then narrowed by SetThisFormPermissions below.
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        DtOrder.Enabled = False
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Edit mode: the list is disabled so a selection change cannot call ShowConData and overwrite
    ''' the inputs mid-edit, and Exit is locked until the user saves or undoes.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
        DtOrder.Enabled = True
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Validations runs first and moves focus to the missing field on failure, so nothing is
        ' written when it returns False.
        If Validations() = True Then
            ' Exit Sub keeps the insert path from falling through to the update check below.
            If X = False Then SAVERECORD() : Exit Sub
            If X = True Then UPDATERECORD()
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' The only required field is TxtTypeCar; a value of spaces alone counts as blank because of
    ''' Trim. Every other field may be empty.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If TxtTypeCar.Text.Trim = "" Then
            TxtTypeCar.Focus()
            Validations = False : Exit Function
        Else

        End If
    End Function
    Sub SAVERECORD()

        Dim SqlConnection1 As New SqlConnection
        SqlConnection1.ConnectionString = SqlConstring
        ' Open runs outside the Try, so a connection failure reaches the caller. Errors inside the
        ' Try are shown in a message.
        SqlConnection1.Open()
        ' This local command shadows the form-level cmd field; it is disposed at the end of the
        ' method.
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnection1
        cmd.CommandType = CommandType.Text
        Dim Res As Integer
        Try
            cmd.CommandText = "Insert into CarsData (NoID,EmployeeCode,LicenseDate,PlantNo,SturchNo,TypeCar,ColorCar,ModelCar,Owner,StratFDate,EndFDate,StratFDateG,EndFDateG,InsAmount,InsCompany,StratIDate,EndIDate,StratIDateG,EndIDateG,CarWeight) Values (@NoID,@EmployeeCode,@LicenseDate,@PlantNo,@SturchNo,@TypeCar,@ColorCar,@ModelCar,@Owner,@StratFDate,@EndFDate,@StratFDateG,@EndFDateG,@InsAmount,@InsCompany,@StratIDate,@EndIDate,@StratIDateG,@EndIDateG,@CarWeight)"
            ' Parameters are later filled by position, so the Add order here must stay in step
            ' with the Values assignments below (index 0 is @NoID, index 19 is @CarWeight).
            cmd.Parameters.Add("@NoID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LicenseDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PlantNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SturchNo", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeCar", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ColorCar", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ModelCar", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Owner", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StratFDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EndFDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StratFDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EndFDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InsAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InsCompany", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StratIDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EndIDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StratIDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EndIDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CarWeight", SqlDbType.Float).Direction = ParameterDirection.Input

            ' NoID is the value BTNADDRECORD put in TxtID from Clsmain.MaxRecord2; a non-numeric
            ' text makes ExecuteNonQuery fail, and the catch shows the message.
            cmd.Parameters(0).Value = TxtID.Text
            ' A SelectedValue of 0, which BTNADDRECORD sets for a new record, is stored as NULL
            ' instead of an employee code.
            If CmbEmpName.SelectedValue = 0 Then
                cmd.Parameters(1).Value = DBNull.Value
            Else
                cmd.Parameters(1).Value = CmbEmpName.SelectedValue
            End If
            cmd.Parameters(2).Value = DtOrder.Text
            cmd.Parameters(3).Value = TxtPlantNo.Text
            cmd.Parameters(4).Value = TxtStuNo.Text
            cmd.Parameters(5).Value = TxtTypeCar.Text
            cmd.Parameters(6).Value = TxtColorCar.Text
            ' Val reads leading digits and stops at the first other character: "2015" gives 2015,
            ' "abc" gives 0.
            cmd.Parameters(7).Value = Val(TxtModuleCar.Text)
            cmd.Parameters(8).Value = TxtOwner.Text
            ' The fields in positions 9 to 18 have no input on this form and are always written as
            ' empty text, with InsAmount as 0.
            cmd.Parameters(9).Value = ""
            cmd.Parameters(10).Value = ""
            cmd.Parameters(11).Value = ""
            cmd.Parameters(12).Value = ""
            cmd.Parameters(13).Value = 0
            cmd.Parameters(14).Value = ""
            cmd.Parameters(15).Value = ""
            cmd.Parameters(16).Value = ""
            cmd.Parameters(17).Value = ""
            cmd.Parameters(18).Value = ""
            ' Val stops at a second decimal point, so "1.2.3" is stored as 1.2 and an empty box as
            ' 0.
            cmd.Parameters(19).Value = Val(TxtCarWeight.Text)
            Res = cmd.ExecuteNonQuery()
            ' The log entry is written whenever ExecuteNonQuery returns, even with 0 rows; an
            ' exception skips it and is shown in a message.
            Clsmain.SaveAllTransfer("إضافة سائق", 95, 0, TxtID.Text, 0)
            ' Only when a row was written does the form go back to browse mode and reload the
            ' list; with 0 rows the inputs stay open for another try.
            If Res > 0 Then
                Call BTNENABLEDTRUE()
                Beep()
                FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        cmd.Dispose()
        SqlConnection1.Close()

    End Sub
    ''' <summary>
    ''' Same parameter layout and value rules as SAVERECORD, but the row is matched on NoID; the
    ''' columns without inputs are overwritten with empty text and 0 on every update.
    ''' </summary>
    Sub UPDATERECORD()
        Dim SqlConnection1 As New SqlConnection
        SqlConnection1.ConnectionString = SqlConstring
        SqlConnection1.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnection1
        cmd.CommandType = CommandType.Text

        Dim Res, LSsC As Integer
        Try
            cmd.CommandText = "UPDATE dbo.CarsData SET    EmployeeCode=@EmployeeCode, LicenseDate=@LicenseDate,PlantNo=@PlantNo,SturchNo=@SturchNo,TypeCar=@TypeCar,ColorCar=@ColorCar,ModelCar=@ModelCar,Owner=@Owner,StratFDate=@StratFDate,EndFDate=@EndFDate,StratFDateG=@StratFDateG,EndFDateG=@EndFDateG,InsAmount=@InsAmount,InsCompany=@InsCompany,StratIDate=@StratIDate,EndIDate=@EndIDate,StratIDateG=@StratIDateG,EndIDateG=@EndIDateG,CarWeight=@CarWeight where  NoID=@NoID"
            cmd.Parameters.Add("@NoID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LicenseDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PlantNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SturchNo", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeCar", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ColorCar", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ModelCar", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Owner", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StratFDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EndFDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StratFDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EndFDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InsAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InsCompany", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StratIDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EndIDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StratIDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EndIDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CarWeight", SqlDbType.Float).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = TxtID.Text
            If CmbEmpName.SelectedValue = 0 Then
                cmd.Parameters(1).Value = DBNull.Value
            Else
                cmd.Parameters(1).Value = CmbEmpName.SelectedValue
            End If
            cmd.Parameters(2).Value = DtOrder.Text
            cmd.Parameters(3).Value = TxtPlantNo.Text
            cmd.Parameters(4).Value = TxtStuNo.Text
            cmd.Parameters(5).Value = TxtTypeCar.Text
            cmd.Parameters(6).Value = TxtColorCar.Text
            cmd.Parameters(7).Value = Val(TxtModuleCar.Text)
            cmd.Parameters(8).Value = TxtOwner.Text
            cmd.Parameters(9).Value = ""
            cmd.Parameters(10).Value = ""
            cmd.Parameters(11).Value = ""
            cmd.Parameters(12).Value = ""
            cmd.Parameters(13).Value = 0
            cmd.Parameters(14).Value = ""
            cmd.Parameters(15).Value = ""
            cmd.Parameters(16).Value = ""
            cmd.Parameters(17).Value = ""
            cmd.Parameters(18).Value = ""
            cmd.Parameters(19).Value = Val(TxtCarWeight.Text)

            Res = cmd.ExecuteNonQuery()


            ' The log call differs from SAVERECORD only in its label and third argument (1 here, 0
            ' on insert, 2 on delete).
            Clsmain.SaveAllTransfer("تعديل سائق", 95, 1, TxtID.Text, 0)
            If Res > 0 Then
                Call BTNENABLEDTRUE()
                Beep()
                ' FillCom rebuilds the list, so the selected position is saved first and restored
                ' afterwards; the index is restored by position, so it lands on the edited record
                ' only while the refilled list keeps the same order.
                LSsC = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = LSsC
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        cmd.Dispose()
        SqlConnection1.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Editing needs a loaded record; without the LISTEditMainDatas permission the user must pass
    ''' the PIN dialog, and an ff.P of 0 cancels before the form leaves browse mode.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtID.Text = "" Then MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN")) : Exit Sub
        If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
            Dim ff As New FrmConfimPasswordPIN
            ff.ShowDialog()
            If ff.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()

    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Undo only returns to browse mode; the inputs keep the edited text until another record is
    ''' chosen in the list.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab so it moves between inputs. Each function key checks its button's
    ''' Enabled first, so disabled actions cannot be reached by keyboard. Every path returns False,
    ''' so the key is still passed on for normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled Then DELETEDRECORD() Else Exit Function
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled Then BTNADDRECORD() Else Exit Function
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then BTNPRINTED() Else Exit Function
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled Then BTNUNDORECORD() Else Exit Function
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then BTNUPDATERECORD() Else Exit Function
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then BTNSAVEANDUPDATERECORD() Else Exit Function
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then Me.Close() Else Exit Function
        End If
    End Function
    ''' <summary>
    ''' Order of checks: a record must be loaded, the user confirms (No is the default button), the
    ''' permission or PIN check runs, and the record must not be referenced from AllInvoices through
    ''' CarID.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtID.Text = "" Then MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN")) : Exit Sub

        Dim RES As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        ' RES holds the DialogResult as a string; the comparison succeeds because DialogResult.Yes
        ' and vbYes share the same underlying value.
        If RES = vbYes Then
            If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                Dim ff As New FrmConfimPasswordPIN
                ff.ShowDialog()
                If ff.P = 0 Then Exit Sub
            End If
            ' A GetCount3 result above zero stops the delete before any connection is opened.
            If Val(Clsmain.GetCount3("AllInvoices", "CarID", TxtID.Text)) > 0 Then MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN")) : Exit Sub

            Dim SqlConnection1 As New SqlConnection
            SqlConnection1.ConnectionString = SqlConstring
            SqlConnection1.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = SqlConnection1
            cmd.CommandType = CommandType.Text
            Try

                cmd.CommandText = "Delete from dbo.CarsData   where  NoID =@NoID"
                cmd.Parameters.AddWithValue("@NoID", TxtID.Text)
                ' Any failure here, including a database refusal, shows the generic NotDeleteN
                ' text and skips the log entry; the inputs keep showing the deleted record's
                ' values after the list is reloaded.
                cmd.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("حذف سائق", 95, 2, TxtID.Text, 0)
                FillCom()
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try

            cmd.Dispose()
            SqlConnection1.Close()
        Else : Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Loads one CarsData row into the inputs; fields with no input are not shown. If no row
    ''' matches, the inputs keep their previous values, and any error is swallowed. It declares no
    ''' return type and returns nothing.
    ''' </summary>
    Function ShowConData(ByVal ConNo As String)
        Try

            Dim Sqlconnection1 As New SqlConnection
            Sqlconnection1.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Sqlconnection1
            Sqlconnection1.Open()
            cmd.CommandText = "Select * from dbo.CarsData where NoID =@NoID"
            cmd.Parameters.AddWithValue("@NoID", ConNo)

            Dim REader As SqlDataReader
            REader = cmd.ExecuteReader
            If REader.Read Then
                TxtID.Text = REader("NoID").ToString
                ' The raw column value is assigned, so the employee combo must already be filled
                ' by FillComboBoxes for a match to be selected.
                CmbEmpName.SelectedValue = REader("EmployeeCode")
                DtOrder.Text = REader("LicenseDate").ToString
                TxtModuleCar.Text = REader("ModelCar").ToString
                TxtPlantNo.Text = REader("PlantNo").ToString
                TxtStuNo.Text = REader("SturchNo").ToString
                TxtOwner.Text = REader("Owner").ToString
                TxtColorCar.Text = REader("ColorCar").ToString
                TxtTypeCar.Text = REader("TypeCar").ToString
                TxtCarWeight.Text = REader("CarWeight").ToString

            End If

            REader.Close()

            Sqlconnection1.Close()

        Catch ex As Exception

        End Try
    End Function
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints only when a record is loaded. Val turns TxtID into a number before it is joined into
    ''' the SQL text. The report file is picked by currentLanguage; for any value other than "ar-Sa"
    ''' or "en-Us" RptN stays empty. Errors are swallowed.
    ''' </summary>
    Function BTNPRINTED()
        Try

            If TxtID.Text <> "" Then
                Dim PrintStr As String = ""
                Dim DSR As New Reports.DSReport
                PrintStr = "Select * from View_CarsData where  NoID=" & Val(TxtID.Text) & ""
                Dim RptN As String = ""
                If currentLanguage = "ar-Sa" Then
                    RptN = Application.StartupPath & "\RptCars.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    RptN = Application.StartupPath & "\RptCarsEng.rpt"
                End If
                Dim cls As New Reports.ClsReport
                cls.SetvaluesForReport(PrintStr, DSR, RptN, "View_CarsData")
                Dim frmM As New Reports.FrmMainReport
                ' The report form is shown modeless, so the user can keep working on this form
                ' while it is open.
                frmM.Show()

            End If

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Lets through Enter (13), NUL (0), Backspace (8) and characters IsNumeric accepts; the second
    ''' handler on the same box then decides the final result.
    ''' </summary>
    Private Sub TxtBranchPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtModuleCar.KeyPress
        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> 8) AndAlso (Not IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' FillComboBoxes runs before FillCom because filling the list can select a record, and
    ''' ShowConData then needs the employee combo ready. The permission string is read before
    ''' BTNENABLEDTRUE, which applies it.
    ''' </summary>
    Private Sub FrmCarstData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CmbSearch.SelectedIndex = 0
        FillComboBoxes()
        FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call BTNENABLEDTRUE()
        Me.ArchiveFiles()
    End Sub

    Sub FillCom()
        ' Fills LisBSearch with TypeCar as the shown text and NoID as the value that
        ' LisBSearch_SelectedIndexChanged passes to ShowConData.
        Clsmain.FILLCOMBOBOX4("CarsData", "TypeCar", "NoID", LisBSearch)
    End Sub
    Sub ArchiveFiles()
        ' When FYear is set, every button that could change data is turned off; Print and Exit
        ' stay as they are. This runs only on load, and with New and Edit off the form never
        ' reaches a path that calls BTNENABLEDTRUE again.
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If


    End Sub

    Sub FillComboBoxes()
        Dim Str As String = ""
        Dim Ds As New DataSet


        ' Loads employee codes with both name columns for CmbEmpName; the "2" argument is handled
        ' inside Clsmain.filldataset.
        Str = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(Me.CmbEmpName, Ds, Str, "2")

    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' X is set False first so a later Save inserts. Clearing runs before edit mode opens, and the
    ''' employee selection is reset to 0 so an unchosen employee is stored as NULL.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtOwner.Focus()
        CmbEmpName.SelectedValue = 0
        ' This id is the NoID that SAVERECORD inserts; it is fetched after the clear so CLEARDATA
        ' cannot wipe it.
        TxtID.Text = Clsmain.MaxRecord2("CarsData", "NoID")

    End Sub
    ''' <summary>
    ''' This is a second KeyPress handler on TxtModuleCar. Both handlers run and neither resets
    ''' Handled, so only the digits 0-9 and Backspace get through.
    ''' </summary>
    Private Sub TxtContNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtModuleCar.KeyPress
        ' Accepts character codes 48 to 57 (digits 0-9) and 8 (Backspace); every other key is
        ' dropped.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            e.Handled = True
        End If

    End Sub
    Private Sub TxtOwner_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOwner.GotFocus
        Try
            ' Switches the input language to Arabic whenever the owner box gets focus; any failure
            ' is ignored so focus still moves.
            SetKeyboardLanguage("ar-SA")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtOwner_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOwner.TextChanged


    End Sub
    ''' <summary>
    ''' Fires when FillCom or a search refills the list, as well as on a user click; a SelectedValue
    ''' that ShowConData cannot load is ignored.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try

            ShowConData(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        ' CmbSearch picks the filtered column: 0 PlantNo, 1 TypeCar, 2 ModelCar. The list keeps
        ' showing TypeCar keyed by NoID, and any other index leaves the list unchanged.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo6("CarsData", "TypeCar", "NoID", "PlantNo", TxtSearch.Text, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            Clsmain.SearchTabNo6("CarsData", "TypeCar", "NoID", "TypeCar", TxtSearch.Text, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 2 Then
            Clsmain.SearchTabNo6("CarsData", "TypeCar", "NoID", "ModelCar", TxtSearch.Text, LisBSearch)
        End If
    End Sub
    Private Sub TxtModuleCar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtModuleCar.TextChanged


    End Sub
    Private Sub TxtPlantNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPlantNo.TextChanged

    End Sub
    ''' <summary>
    ''' Accepts digits, '.' (46) and Backspace (8); more than one point can be typed, and
    ''' SAVERECORD's Val keeps only the part before the second point.
    ''' </summary>
    Private Sub TxtWieth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCarWeight.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
    Private Sub TxtWieth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCarWeight.TextChanged

    End Sub
End Class
