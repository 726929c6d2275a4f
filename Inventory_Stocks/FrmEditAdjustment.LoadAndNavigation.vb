' Code for the stock-adjustment editing form that loads its lookups and settings, opens one
' invoice and moves between invoices. Load fills the unit and warehouse lists, sets the title and
' reads system settings. Shown then loads the permission string, fills LisNo with the invoices of
' the current adjustment type, and opens either the requested DocNoR or the last item. Every
' navigation step changes LisNo.SelectedIndex and then calls GetInvoiceShow, which loads the
' invoice, refreshes the position label and buttons, and locks editing when FYear is set.
Imports Classes
Imports System.Math
Imports System.Data.SqlClient
Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    Private Sub FrmAdjustment_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' adjuR "0" lists invoices with FrmValue "1" and adjuR "1" lists FrmValue "2"; any other
        ' value leaves the list unfilled.
        If adjuR = "0" Then
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "1", LisNo, DocNoR, PermissionString)
        ElseIf adjuR = "1" Then
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "2", LisNo, DocNoR, PermissionString)
        End If
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' Setting Text only selects a matching item, so this check falls back to the last
            ' record when DocNoR is not in the list.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                Call GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                Call BTNLASTRECORD()
            End If
        Else
            ' لعرض فاتورة عندما لا يوجد متغير 
            Call BTNLASTRECORD()
        End If
        ' Reset after use, so the handler falls to the last record when it runs again with the
        ' value still empty.
        DocNoR = ""
    End Sub

    Public Sub GetInvoiceShow()
        ' Any exception is swallowed, so a failure in one step skips the later steps without
        ' notice.
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' At index 0 this gives -1, which clears the selection; RecordCount disables Previous at
        ' the first item to prevent this.
        LisNo.SelectedIndex -= 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        ' RecordCount disables Next at the final item, which keeps this increment inside the item
        ' range.
        LisNo.SelectedIndex += 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' On an empty list this sets -1, and RecordCount then sees a count of 0 and clears the
        ' form.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    Private Sub RecordCount()
        Try
            Dim DisableFirst As Boolean = False
            Dim DisableLast As Boolean = False
            Dim intCount As Integer = LisNo.Items.Count
            Dim intPosition As Integer = LisNo.SelectedIndex + 1
            'Update the Position label
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & intPosition.ToString & Clsmain.GetMsg("ToN") & intCount.ToString
            ' The two flags are true when a move is possible and are used directly as Enabled
            ' values. With 5 items and index 0, First and Previous are off and Next and Last are
            ' on; with one item all four are off.
            If LisNo.SelectedIndex > 0 Then DisableFirst = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then DisableLast = True

            BtnFirst.Enabled = DisableFirst
            BtnPrevious.Enabled = DisableFirst
            BtnNext.Enabled = DisableLast
            BtnLast.Enabled = DisableLast
            If intCount = 0 Then CLEARDATA()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False

    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    Sub flipflop()
        For Each cnt As Control In Me.Controls
            If TypeOf cnt Is Panel Then
                For Each crt As Control In cnt.Controls
                    Dim myChild As Control = crt
                    ' Mirrors each child horizontally inside its panel. With a panel width of 500,
                    ' Left 20 and Width 100, the new Left is 380. Only direct children of panels
                    ' that sit directly on the form are moved.
                    myChild.Location = New Point(Val(cnt.Width - (crt.Left + crt.Width)), crt.Top)
                    myChild = Nothing
                Next
            End If
        Next
    End Sub

    Public Sub ArchiveFiles()
        ' Only disables the buttons; nothing here enables them again when FYear is false.
        If FYear = True Then
            BtnUndo.Enabled = False : BtnSave.Enabled = False : BtnNew.Enabled = False
            BtnEdit.Enabled = False : BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        If adjuR = "0" Then
            BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 143)
            BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 144)
            BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 145)
            BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 146)
        Else
            BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 147)
            BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 148)
            BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 149)
            BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 150)
        End If
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 57)
    End Sub

    Private Sub FrmAdjustment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", (CmbUnitD))
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, (CmbWare))
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, (CmbWare))
            ' Only the English layout is mirrored; any other language value fills neither combo
            ' and skips the mirroring.
            Call flipflop()
        End If
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)

        FillComboBoxes()

        If adjuR = "0" Then
            Me.Text = Clsmain.GetMsg("FormEditAddN")
        ElseIf adjuR = "1" Then
            Me.Text = Clsmain.GetMsg("FormEditSubN")
        End If

        GetSetting()
    End Sub
    Public Sub GetSetting()
        Try
            Using conne As New SqlConnection
            conne.ConnectionString = SqlConstring
            Dim dr5 As SqlDataReader
            Dim comm4 As New SqlCommand
            comm4.Connection = conne
            conne.Open()
            comm4.CommandText = "SELECT * FROM  SettingSystem"

            dr5 = comm4.ExecuteReader
            ' Only the first row of SettingSystem is read.
            If dr5.Read = True Then
                CalnderID = dr5.Item("TypeCalendarNo")
                PostDayNo = Val(dr5.Item("DayNoEditInvoice").ToString)
                ChangeUserNo = dr5.Item("ChangeUserDoc")

                Price3 = dr5.Item("PriceDeci")
                ' Decimal places come from the stored value's length minus two, so a value of
                ' length 5 such as "0.000" gives 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            comm4.Dispose()
            dr5.Close()
            conne.Close()
            End Using

            ' These lines still run when no row was read, using whatever Price3D already held.
            DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PerPrice()
        Dim AllPer As New ClsPermissions
        ' Users without this permission see the price, total and net boxes masked with asterisks.
        If AllPer.HasPermission(PermissionString, PermissionsEnum.CostOfPriceIvoices) = True Then
        Else
            TxtPrice.PasswordChar = "*"
            TxtTotal.PasswordChar = "*"
            TxtNetItems.PasswordChar = "*"
        End If
    End Sub
End Class
