' Edits the single discount-card and points settings record in the SettingSystem table. Load sets
' every up-down to its first item, then ShowSetting copies the first row into the controls.
' Setting those indexes fires the SelectedItemChanged handlers, so which fields are enabled
' follows the loaded values. Save, F5 or Enter on the save button runs SAVERECORDSETTING. It
' writes the same fields back with an UPDATE that has no WHERE clause, so every row in the table
' gets the values. The form closes once any row changes.
Imports Classes.ClsClasses
Imports BasicData.ClsBasicData
Imports System.Data.SqlClient
Public Class FrmDiscountCards
    Dim Clsmain As New Classes.ClsClasses
    Private Sub FrmDiscountCards_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These defaults stay in place when the table has no row, because ShowSetting then skips
        ' all assignments.
        Me.DUTypeCard.SelectedIndex = 0
        Me.DUStatusCard.SelectedIndex = 0
        Me.DuTypePayPoint.SelectedIndex = 0
        Me.ShowSetting()

    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Call Me.SAVERECORDSETTING()
    End Sub
    ''' <summary>
    ''' Keys other than Enter off a button go on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter moves focus like Tab, and returning True swallows it unless a button has focus.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
            ' Enter on a button still clicks it.
            If Not TypeOf ActiveControl Is Button Then Return True
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                Call Me.SAVERECORDSETTING()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Call Me.Close()
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Reads only the first row returned; any extra rows are ignored.
    ''' </summary>
    Function ShowSetting()
        Dim sqlconmian As New SqlConnection
        Try
            sqlconmian.ConnectionString = ModSetting.SqlConstring
            Dim sqlcomm As New SqlCommand
            sqlcomm.Connection = sqlconmian
            sqlconmian.Open()
            sqlcomm.CommandText = "select * from SettingSystem"
            Dim lobjrecord As SqlDataReader = sqlcomm.ExecuteReader
            If lobjrecord.Read Then
                ' Stored numbers are converted implicitly to indexes, so each up-down's item order
                ' must match the values SAVERECORDSETTING writes. A non-numeric or out-of-range
                ' value throws and is caught below.
                Me.DUTypeCard.SelectedIndex = lobjrecord("TypeCardNo").ToString
                ' This is assigned after DUTypeCard, so its handler runs last. A non-zero status
                ' disables TxtPointNo even after the type handler enabled it.
                Me.DUStatusCard.SelectedIndex = lobjrecord("StatsCardNo").ToString
                Me.TxtPer.Text = Val(lobjrecord("DisPercent").ToString)
                ' Val reads the leading number, and rounding keeps two decimals, e.g. "12.3456"
                ' shows as 12.35.
                Me.TxtAmount.Text = Math.Round(Val(lobjrecord("MinAmount").ToString), 2)
                Me.TxtPointNo.Text = Val(lobjrecord("DisPoint").ToString)
                ' Converts the stored text, such as "True", to a Boolean.
                Me.ChSMSSend.Checked = lobjrecord("SendSMSCusto").ToString
                Me.TxtLetter.Text = lobjrecord("LetterPoint").ToString

                Me.TxtCloseOrder.Text = lobjrecord("CashierUnder").ToString
                Me.DuTypePayPoint.SelectedIndex = lobjrecord("TypePayPoint").ToString
                Me.TxtPassword.Text = lobjrecord("PassWordUser").ToString
            End If
            lobjrecord.Close()
            sqlconmian.Close()
        Catch ex As Exception
            ' A failed load disables saving, so defaults cannot overwrite the stored settings.
            Me.BtnSave.Enabled = False
            MsgBox(ex.Message)
        Finally
            sqlconmian.Close()
        End Try

    End Function
    Sub SAVERECORDSETTING()
        Dim sqlconmian As New SqlConnection
        sqlconmian.ConnectionString = ModSetting.SqlConstring
        ' Opened outside the Try, so a connection failure is not caught here.
        sqlconmian.Open()
        Dim sqlcomm As New SqlCommand
        sqlcomm.Connection = sqlconmian
        sqlcomm.CommandType = CommandType.Text
        Try
            ' Values are set by position below, so the Add order must match the Parameters(n)
            ' indexes.
            sqlcomm.Parameters.Clear()
            sqlcomm.CommandText = "Update SettingSystem Set TypeCardNo=@TypeCardNo,StatsCardNo=@StatsCardNo,DisPercent=@DisPercent,MinAmount=@MinAmount,DisPoint=@DisPoint,CashierUnder=@CashierUnder,SendSMSCusto=@SendSMSCusto,LetterPoint=@LetterPoint,TypePayPoint=@TypePayPoint,PassWordUser=@PassWordUser"
            sqlcomm.Parameters.Add("@TypeCardNo", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@StatsCardNo", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@DisPercent", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@MinAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@DisPoint", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@CashierUnder", SqlDbType.NText).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@SendSMSCusto", SqlDbType.Bit).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@LetterPoint", SqlDbType.NText).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@TypePayPoint", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@PassWordUser", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcomm.Parameters(0).Value = Me.DUTypeCard.SelectedIndex
            sqlcomm.Parameters(1).Value = Me.DUStatusCard.SelectedIndex
            ' Val turns empty or non-numeric text into 0, and "15abc" into 15.
            sqlcomm.Parameters(2).Value = Val(Me.TxtPer.Text)
            sqlcomm.Parameters(3).Value = Val(Me.TxtAmount.Text)
            sqlcomm.Parameters(4).Value = Val(Me.TxtPointNo.Text)
            sqlcomm.Parameters(5).Value = Me.TxtCloseOrder.Text
            sqlcomm.Parameters(6).Value = Me.ChSMSSend.Checked
            sqlcomm.Parameters(7).Value = Me.TxtLetter.Text
            sqlcomm.Parameters(8).Value = Me.DuTypePayPoint.SelectedIndex
            sqlcomm.Parameters(9).Value = Me.TxtPassword.Text
            Dim intResult As Integer = sqlcomm.ExecuteNonQuery()
            ' If the table is empty, no row is updated, and the form stays open with no message.
            If intResult > 0 Then
                Call Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        sqlcomm.Dispose()
        sqlconmian.Close()

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Call Me.Close()

    End Sub

    Private Sub FrmDiscountCards_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub
    ''' <summary>
    ''' Accepts digits (48–57), '.' (46), Backspace (8) and '%' (37), and drops every other key.
    ''' This also limits the password to these characters.
    ''' </summary>
    Private Sub TxtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmount.KeyPress, TxtPointNo.KeyPress, TxtPer.KeyPress, TxtPassword.KeyPress
        ''--Allow Digit And (.)for Currency Only-
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
            ''Allow Backspace-
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 37 Then
            Exit Sub
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub TxtPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPer.Leave
        ' Only values above 100 are reset, e.g. 150 becomes 0 while 100 is kept.
        If Val(Me.TxtPer.Text) > 100 Then
            TxtPer.Text = 0

        End If

    End Sub

    Private Sub DUTypeCard_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DUTypeCard.SelectedItemChanged
        ' The first card type does not use a point count, so its field is locked.
        If DUTypeCard.SelectedIndex = 0 Then
            Me.TxtPointNo.Enabled = False

        Else
            TxtPointNo.Enabled = True

        End If

    End Sub

    Private Sub ChSMSSend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChSMSSend.CheckedChanged
        If Me.ChSMSSend.Checked Then
            Me.TxtLetter.Focus()

        End If

    End Sub

    Private Sub DUStatusCard_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DUStatusCard.SelectedItemChanged
        ' Status index 0 unlocks all four discount fields, including TxtPointNo, whatever card
        ' type is selected.
        If DUStatusCard.SelectedIndex = 0 Then
            DUTypeCard.Enabled = True
            TxtAmount.Enabled = True
            TxtPer.Enabled = True
            TxtPointNo.Enabled = True
        Else
            DUTypeCard.Enabled = False
            TxtAmount.Enabled = False
            TxtPer.Enabled = False
            TxtPointNo.Enabled = False


        End If

    End Sub

    Private Sub DuTypePayPoint_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DuTypePayPoint.SelectedItemChanged
        Try
            ' Only the third pay-point type needs a password; the other types lock the field.
            If Me.DuTypePayPoint.SelectedIndex = 2 Then
                Me.TxtPassword.Enabled = True
                Me.TxtPassword.Focus()
            Else
                Me.TxtPassword.Enabled = False

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtPassword_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPassword.Leave
        ' While that type is selected, an empty password sends focus straight back to the field.
        If Me.DuTypePayPoint.SelectedIndex = 2 Then
            If Me.TxtPassword.Text.Trim = "" Then
                Me.TxtPassword.Focus()

            End If
        End If

    End Sub
End Class
