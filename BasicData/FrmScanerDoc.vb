Imports System.Data.SqlClient
''' <summary>
''' The archived documents of one record: the caller sets FrmR (the form's number) and DocNoR (the
''' record's number). A document is added from a file (no scanner here), opened or deleted.
''' </summary>
Public Class FrmScanerDoc
    ''' <summary>
    ''' Supplies the message texts through GetMsg and stores new documents through
    ''' SaveDocmentArchvie.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Public DocNoR As String = ""
    Public FrmR As String = ""

    Private Sub FrmScanerDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "en-Us" Then Me.RightToLeft = Windows.Forms.RightToLeft.No
        FillGrid()
    End Sub

    ''' <summary>
    ''' Reloads every archived document of this form and record in the current branch, in ID order.
    ''' The load and each add and delete call it, so the grid follows the table. Errors are
    ''' swallowed and leave the previous grid contents in place.
    ''' </summary>
    Sub FillGrid()
        Try
            ' The file bytes in ImageDoc are left out here; BtnOpen reads them for one row at a
            ' time.
            Dim Ad As New SqlDataAdapter("Select ID,TitelDoc,Notes,PathDoc,DateInsert from DocumentArchive where FrmValue=@FrmValue and DocNo=@DocNo and BranchID=@BranchID Order By ID", SqlConstring)
            ' Both keys pass through Val, so they must be numeric text; anything else matches 0.
            Ad.SelectCommand.Parameters.AddWithValue("@FrmValue", Val(FrmR))
            Ad.SelectCommand.Parameters.AddWithValue("@DocNo", Val(DocNoR))
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", Val(BranchID))
            Dim T As New DataTable
            Ad.Fill(T)
            DGV.DataSource = T
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        ' A title is required before the file dialog opens; without one the user is told and sent
        ' back to the title box.
        If TxtTitle.Text.Trim = "" Then MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN")) : TxtTitle.Focus() : Exit Sub
        Dim Op As New OpenFileDialog
        If Op.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The chosen file's full path goes to SaveDocmentArchvie with the record number, title,
        ' notes and form number; afterwards the boxes are cleared and the grid reloaded.
        Clsmain.SaveDocmentArchvie(DocNoR, TxtTitle.Text, TxtNotes.Text, FrmR, Op.FileName, "")
        TxtTitle.Text = "" : TxtNotes.Text = ""
        FillGrid()
    End Sub

    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Try
            Dim cmd As New SqlCommand("Select ImageDoc from DocumentArchive where ID=@ID", New SqlConnection(SqlConstring))
            cmd.Parameters.AddWithValue("@ID", DGV.CurrentRow.Cells("ID").Value)
            cmd.Connection.Open()
            Dim b() As Byte = cmd.ExecuteScalar()
            cmd.Connection.Close()
            ' The bytes are written to the temp folder under the stored PathDoc text. If that text
            ' is a rooted path, Path.Combine returns it unchanged and the file is written there
            ' instead.
            Dim FileR As String = IO.Path.Combine(IO.Path.GetTempPath(), DGV.CurrentRow.Cells("PathDoc").Value.ToString)
            IO.File.WriteAllBytes(FileR, b)
            ' Process.Start on a file name opens it with the program tied to its extension, so
            ' PathDoc's extension decides which viewer is used.
            Process.Start(FileR)
        Catch ex As Exception
            ' Any failure, from the query to starting the viewer, is reported with its message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub
        ' Nothing is deleted unless the user answers Yes.
        If MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' The Using block closes the connection even when the delete throws; the exception itself
        ' is not caught here.
        Using cn As New SqlConnection(SqlConstring)
            cn.Open()
            Dim cmd As New SqlCommand("Delete from DocumentArchive where ID=@ID", cn)
            cmd.Parameters.AddWithValue("@ID", DGV.CurrentRow.Cells("ID").Value)
            cmd.ExecuteNonQuery()
        End Using
        FillGrid()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
