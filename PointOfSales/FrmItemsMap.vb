''' <summary>
''' Lets the user pick an item in two steps: a row of group buttons in Panel1, then the favourite
''' items of the chosen group as buttons in Panel2. On load, GroupItemsPlan must run before
''' ClickItems, because it stores the first group's code in GrNo; ClickItems uses that code once,
''' then clears it. After that, group buttons route their clicks to ClickItems. Clicking an item
''' button stores its ItemID in the public ItemNo and closes the form, so the caller reads ItemNo
''' afterwards; it stays "" if the form is closed without a choice.
''' </summary>
Public Class FrmItemsMap
    Dim ClsPer As New Classes.ClsPermissions
    Dim Tolnits As New ToolTip
    Dim Clsmain As New Classes.ClsClasses

    Dim TbG As New DataTable
    Dim AdG As SqlClient.SqlDataAdapter
    Dim cmdG As SqlClient.SqlCommandBuilder
    Public ItemNo As String = ""
    ''' <summary>
    ''' Holds a group code for the first ClickItems call only; it is emptied once used.
    ''' </summary>
    Dim GrNo As String = ""

    Private Sub FrmItemsMap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GroupItemsPlan()
        ClickItems(sender, e)

    End Sub

    ''' <summary>
    ''' Resets every control in Panel1 to Wheat, so that only the button clicked afterwards stays
    ''' GreenYellow.
    ''' </summary>
    Public Sub ColorButton()

        Dim C As Control
        Dim F As Control
        For Each C In Me.Controls
            If TypeOf C Is Panel Then
                If C.Name = "Panel1" Then
                    For Each F In C.Controls
                        With F
                            .BackColor = Color.Wheat
                        End With
                        F = Nothing
                    Next
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' The function returns nothing, so it yields False and the key still goes on to normal
    ''' handling after Enter is turned into Tab or Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub GroupItemsPlan()
        Dim x1 As String = ""
        AdG = New SqlClient.SqlDataAdapter("Select MName,MDCode,MNotes from MainData where  MFrmValue=2 and MDCode in (Select  MDCodeGroup from Items Where FavoritesItems='True')", SqlConstring)
        cmdG = New SqlClient.SqlCommandBuilder(AdG)
        ' Clearing first keeps rows from being added twice if the table is filled again.
        TbG.Clear()
        AdG.Fill(TbG)

        Dim Y As Integer = 3
        Dim X As Integer = 3
        Dim A As Integer = 0
        ' Lays out 15 buttons per row, 119 px apart, with rows 62 px apart; for example, the 16th
        ' group (I=15) resets A and is placed at (4, 65).
        For I = 0 To TbG.Rows.Count - 1
            If A = 15 Then
                A = 0
                Y = Y + 62
                X = 3
            End If
            Dim BDG As New Button
            BDG.AutoSize = False
            BDG.Size = New Point(118, 47)
            BDG.Name = TbG.Rows(I).Item("MDCode").ToString
            If currentLanguage = "ar-Sa" Then
                BDG.Text = TbG.Rows(I).Item("MName").ToString
            ElseIf currentLanguage = "en-Us" Then
                BDG.Text = TbG.Rows(I).Item("MName").ToString
            End If

            BDG.ForeColor = Color.Black
            BDG.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            BDG.TextAlign = ContentAlignment.MiddleCenter
            BDG.RightToLeft = Windows.Forms.RightToLeft.No
            BDG.Location = New Point(X + 1, Y)
            X = X + 119
            Dim ConvertColor As New ColorConverter
            BDG.BackColor = System.Drawing.Color.Wheat
            BDG.FlatStyle = FlatStyle.Popup
            BDG.Cursor = Cursors.Hand
            AddHandler BDG.Click, AddressOf ClickItems
            Panel1.Controls.Add(BDG)

            ' The first group is preselected, so its items appear without a click.
            If I = 0 Then
                GrNo = BDG.Name
                BDG.BackColor = Color.GreenYellow
            End If
            A = A + 1
        Next

    End Sub

    Private Sub ClickItems(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim C As Color
        Dim cnNew3 As New SqlClient.SqlConnection
        Try

            Panel2.Controls.Clear()
            Dim Sonof As String = ""
            Dim x1 As String = ""
            Try
                Dim Bn1 As New Button
                ' When GrNo is empty, sender must be a Button; any other sender makes the cast
                ' fail, the error is swallowed, and x1 stays "".
                If GrNo <> "" Then
                    x1 = GrNo
                    GrNo = ""
                Else
                    ColorButton()
                    Bn1 = sender
                    x1 = Bn1.Name
                    Bn1.BackColor = Color.GreenYellow
                End If

            Catch ex As Exception
            End Try

            cnNew3.ConnectionString = SqlConstring

            Dim SqlComm As New SqlClient.SqlCommand("Select ItemName,ItemID,Images from Items where  MDCodeGroup=@MDCodeGroup" & _
           " and FavoritesItems='True' Order By ItemID ", cnNew3)
            SqlComm.Parameters.AddWithValue("@MDCodeGroup", x1)

            cnNew3.Open()
            Dim SqlDR5 As SqlClient.SqlDataReader = SqlComm.ExecuteReader()

            ' Here X is the vertical offset (Location is (Y+1, X)), so items stack in columns of
            ' 11, 48 px apart, with columns 119 px apart; for example, the 12th item lands at
            ' (123, 3).
            Dim Y As Integer = 3
            Dim X As Integer = 3
            Dim A As Integer = 0


            While SqlDR5.Read()

                If A = 11 Then
                    A = 0
                    X = 3
                    Y = Y + 119
                End If

                Dim BDG As New Button
                BDG.AutoSize = False
                BDG.Name = SqlDR5.Item("ItemID").ToString
                BDG.Text = SqlDR5.Item("ItemName").ToString
                BDG.ForeColor = Color.Navy
                BDG.BackColor = Color.Transparent
                BDG.Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                BDG.TextAlign = ContentAlignment.MiddleCenter
                BDG.Size = New Point(118, 47)
                BDG.RightToLeft = Windows.Forms.RightToLeft.No
                BDG.Location = New Point(Y + 1, X)

                Try
                    ' The Images column is read as a colour name; if it is empty the button is
                    ' White, and if it can't be converted the button stays Transparent.
                    If SqlDR5.Item("Images").ToString = "" Then
                        BDG.BackColor = Color.White
                    Else
                        Dim ConvertColor As New ColorConverter
                        BDG.BackColor = ConvertColor.ConvertFromString(SqlDR5.Item("Images").ToString)
                    End If
                Catch ex As Exception
                End Try

                X = X + 48
                BDG.FlatStyle = FlatStyle.Popup
                BDG.Cursor = Cursors.Hand
                AddHandler BDG.Click, AddressOf DoubleClickItems


                BDG.ImageAlign = ContentAlignment.TopCenter
                Panel2.Controls.Add(BDG)
                A = A + 1

            End While

            SqlDR5.Close()

        Catch ex As Exception
            Exit Sub
        Finally
            cnNew3.Close()
        End Try
    End Sub

    Private Sub DoubleClickItems(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Bn As New Button
        Bn = sender
        ItemNo = Bn.Name
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
