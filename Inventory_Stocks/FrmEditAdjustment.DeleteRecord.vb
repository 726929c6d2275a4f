' Deletes a stock adjustment document and its linked movement entry after the user confirms. The
' delete button calls the confirmation routine, which asks Yes/No, requires permission 581 or a
' PIN dialog, and only then calls DeleteRecord. DeleteRecord removes the invoice and then either
' the whole movement or only this document's lines, all inside one transaction. After commit it
' passes MoveID to UPDATERECORDGAIDDEBITORCREDIT, logs the deletion, refreshes the invoice list
' and loads the last record.
Imports System.Data.SqlClient

Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

#Region "DeleteRecord"
    '_____Delete Record_____

    Private Sub DELETERECORDmESSGE()
        ' An empty ID means no document is loaded, so the user is asked to select one instead.
        If Not TxtID.Text = "" Then
            Dim msg As String
            ' Button2 (No) is the default, so pressing Enter does not delete.
            msg = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If msg = vbYes Then
                ' Users without permission 581 must pass the PIN dialog; a P of 0 abandons the
                ' delete.
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim frm As New Classes.FrmConfimPasswordPIN()
                    frm.ShowDialog()
                    If frm.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub

    ''' <summary>
    ''' Runs the stored procedures on one connection and transaction; the form fields must still
    ''' hold the document being deleted.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim MoveID As String = ""
        Dim sqlcon As New SqlConnection
        sqlcon.ConnectionString = SqlConstring
        ' The connection opens before the outer Try, so a failure here reaches the caller without
        ' the Finally cleanup.
        sqlcon.Open()
        Dim sqlcmd As New SqlCommand
        sqlcmd.Connection = sqlcon
        Try
        Dim b1 As Integer
        ' Tracks whether Commit ran, so a failure in the later logging or refresh steps is
        ' reported without a rollback, and the deletion stays.
        Dim committed As Boolean = False
        Dim sqltrans As SqlTransaction = sqlcon.BeginTransaction
        sqlcmd.Transaction = sqltrans
        sqlcmd.CommandType = CommandType.StoredProcedure
        Try
            sqlcmd.Parameters.Clear()
            sqlcmd.CommandText = "Delete_AllInvioces"
            sqlcmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A non-numeric ID throws here, and the catch rolls the transaction back.
            sqlcmd.Parameters(0).Value = CInt(TxtID.Text)
            b1 = sqlcmd.ExecuteNonQuery()
            ' adjuR "0" maps to GaneralType 1 and "1" to GaneralType 2; any other value deletes
            ' only the invoice.
            If adjuR = "0" Then
                MoveID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", CStr(1)).ToString
                ' An empty MoveID means no movement entry was found, so only the invoice is
                ' deleted.
                If Not MoveID = "" Then
                    ' A count of "0" deletes the whole movement; otherwise only the rows for this
                    ' DocNo and type are removed.
                    If Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, CStr(1)) = "0" Then
                        sqlcmd.Parameters.Clear()
                        sqlcmd.CommandText = "Delete_MoveGaid"
                        sqlcmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters(0).Value = CInt(MoveID)
                        b1 = sqlcmd.ExecuteNonQuery()
                    Else
                        sqlcmd.Parameters.Clear()
                        sqlcmd.CommandText = "Delete_MoveGaidDetail"
                        sqlcmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        ' The parameter names keep their trailing space as written; values are set
                        ' by position.
                        sqlcmd.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input

                        sqlcmd.Parameters(0).Value = CInt(MoveID)
                        sqlcmd.Parameters(1).Value = TxtInvoiceNo.Text
                        sqlcmd.Parameters(2).Value = 1

                        b1 = sqlcmd.ExecuteNonQuery()
                    End If
                End If
            ElseIf adjuR = "1" Then
                MoveID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", CStr(2)).ToString
                If Not MoveID = "" Then
                    If Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, CStr(2)) = "0" Then
                        sqlcmd.Parameters.Clear()
                        sqlcmd.CommandText = "Delete_MoveGaid"
                        sqlcmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters(0).Value = CInt(MoveID)
                        b1 = sqlcmd.ExecuteNonQuery()
                    Else
                        sqlcmd.Parameters.Clear()
                        sqlcmd.CommandText = "Delete_MoveGaidDetail"
                        sqlcmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input

                        sqlcmd.Parameters(0).Value = CInt(MoveID)
                        sqlcmd.Parameters(1).Value = TxtInvoiceNo.Text
                        sqlcmd.Parameters(2).Value = 2

                        b1 = sqlcmd.ExecuteNonQuery()
                    End If
                End If
            End If
            ' Commits only after every delete succeeds; an earlier error rolls all of them back
            ' together.
            sqltrans.Commit()
            committed = True
            ' Runs even when MoveID is empty, for example when adjuR is neither "0" nor "1".
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(MoveID)
            If adjuR = "0" Then
                ' Logs code 29 for increase deletions and 30 for decrease deletions, using the
                ' total, row count and date still shown on the form.
                Clsmain.SaveAllTransferDoc("حذف تعديل بالزياده", 29, EnumDoc.Delete, TxtInvoiceNo.Text, BranchID, CStr(Clsmain.GetDisNo(TxtTotal.Text)), CStr(0), CStr(DGVINVOICE.Rows.Count), CStr(0), DTInvoice.Text, "")
                ' Refreshes the invoice list filtered by FrmValue, which matches the adjustment
                ' type.
                Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "1", LisNo, "", PermissionString)
            ElseIf adjuR = "1" Then
                Clsmain.SaveAllTransferDoc("حذف تعديل بالنقصان", 30, EnumDoc.Delete, TxtInvoiceNo.Text, BranchID, CStr(Clsmain.GetDisNo(TxtTotal.Text)), CStr(0), CStr(DGVINVOICE.Rows.Count), CStr(0), DTInvoice.Text, "")
                Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "2", LisNo, "", PermissionString)
            End If

            ' Moves the form off the deleted document once the list is refreshed.
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' The failure is reported to the user. The form keeps showing the document.
            If Not committed Then
                sqltrans.Rollback()
            End If
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Finally
        ' Runs on success and failure, releasing the command and closing the connection opened
        ' above.
        sqlcmd.Dispose()
        sqlcon.Close()
        End Try

    End Sub

#End Region

End Class
