' Totals the invoice grid's quantities per unit and shows every unit with a positive total in a
' label, one per line. FillGridUnit reads the unit list from MainData, asks SumUnit for each unit
' code's total, and builds the label text. The browse button reuses the GaidNo label's click
' handler.
Imports Classes
Partial Public Class FrmEditAdjustment
   Inherits System.Windows.Forms.Form

   Public Function SumUnit(ByVal ID As String)
      Dim Row As DataGridViewRow
      Try
         SumUnit = 0
         For Each Row In DGVINVOICE.Rows
            If Row.Cells("UnitID").Value = ID Then
               ' Val turns empty or non-numeric cells into 0, so such rows add nothing to the
               ' total.
               SumUnit = Val(Row.Cells("Quantity").Value) + Val(SumUnit)
            End If
         Next
      Catch ex As Exception
         Throw
      End Try
   End Function

   Private Sub FillGridUnit()
      Dim ADP As SqlClient.SqlDataAdapter
      Dim CMD As SqlClient.SqlCommandBuilder
      Dim Unit As String
      Dim Qty As String

      Dim Tb As DataTable

      Try

         Tb = New DataTable
         Unit = ""
         Qty = ""
         ADP = New SqlClient.SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
         CMD = New SqlClient.SqlCommandBuilder(ADP)
         Tb.Clear()
         ADP.Fill(Tb)
         Dim I As Integer
         For I = 0 To Tb.Rows.Count - 1
            Qty = SumUnit(Tb.Rows(I)("MDCode").ToString)
            If Val(Qty) > 0 Then
               If Unit = "" Then
                  Unit = Qty + " " + Tb.Rows(I)("MName").ToString
               Else
                  ' Each later unit is placed in front, so units appear in reverse table order:
                  ' totals of 3 for the first unit and 2 for the second show the second unit's
                  ' line above the first's.
                  Unit = Qty + " " + Tb.Rows(I)("MName").ToString + vbNewLine + Unit
               End If
            End If
         Next I
         LblQtyUnit.Text = Unit
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub

   Private Sub BtnBrowseGaid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
      LblGaidNo_Click(sender, e)
   End Sub

End Class
