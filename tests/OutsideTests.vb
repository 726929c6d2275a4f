Imports Xunit
Imports Microsoft.Office.Interop

Public Class OutsideTests
    <Fact>
    Public Sub TheBarcodeSettingFormDrawsTheItemsBarcode()
        ' The session is started before the form is constructed, in the same order the card
        ' payment test below uses.
        SettingSystem.FrmPrintes.StartSession()
        Using F As New BasicData.FrmBarcodeSetting
            ' Show raises the form's Load event before its controls are driven.
            F.Show()
            CType(F.Controls.Find("cbEncodeType", True)(0), ComboBox).SelectedItem = "Code 128"
            F.BtnRun("1001")
            Assert.True(CType(F.Controls.Find("barcodeNew", True)(0), PictureBox).Image.Width > 1)
            ' Leading zeros are dropped before the prefix check, so zero padding ahead of the
            ' encoded pattern does not change the result.
            Assert.StartsWith("11010", F.Controls.Find("txtEncoded", True)(0).Text.TrimStart("0"c))
        End Using
    End Sub

    <Fact>
    Public Sub ExcelExportWritesTheCellsToTheFileNamed()
        ' Late-bound creation from the ProgID, so Excel must be installed where the test runs.
        Dim Exlapp As Excel.Application = CType(CreateObject("Excel.Application"), Excel.Application)
        Dim Book As Excel.Workbook = Exlapp.Workbooks.Add
        Dim Sheet As Excel.Worksheet = CType(Book.Worksheets(1), Excel.Worksheet)
        Sheet.Cells(1, 1) = "شاي"
        Sheet.Cells(1, 5) = 12.5D
        Sheet.Columns.AutoFit()
        Dim Loc = IO.Path.GetTempPath() & "\ExportedItems.xls"
        ' The check below parses the saved file as SpreadsheetML XML and looks for the cells in
        ' that namespace.
        Book.SaveAs(Loc, Excel.XlFileFormat.xlWorkbookNormal, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Excel.XlSaveAsAccessMode.xlExclusive, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
        ' Close(False) discards any further changes, and Quit ends Excel before the file is read
        ' back.
        Book.Close(False, Type.Missing, Type.Missing)
        Exlapp.Quit()
        Dim Ss As Xml.Linq.XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Dim Cells = Xml.Linq.XDocument.Load(IO.Path.Combine(IO.Path.GetTempPath(), "ExportedItems.xls")).Descendants(Ss + "Cell").ToList()
        Assert.Equal({"شاي", "12.5"}, Cells.Select(Function(C) C.Value))
        ' The second cell is the one written to column 5; columns 2 to 4 are empty, so
        ' SpreadsheetML gives it ss:Index 5 to skip them.
        Assert.Equal("5", Cells(1).Attribute(Ss + "Index").Value)
    End Sub

    <Fact>
    Public Sub ScriptObjectsComeFromCreateObject()
        ' CreateDirectory also succeeds when the folder already exists, so a rerun finds it in
        ' place.
        Dim Dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "FsoImages")).FullName
        Dim Src = IO.Path.Combine(IO.Path.GetTempPath(), "logo.txt")
        IO.File.WriteAllText(Src, "logo")
        Dim Fso = CreateObject("Scripting.FileSystemObject")
        ' The trailing backslash makes CopyFile treat the destination as a folder, and True
        ' overwrites a logo.txt left by an earlier run.
        Fso.CopyFile(Src, Dir & "\", True)
        Assert.Equal("logo", IO.File.ReadAllText(IO.Path.Combine(Dir, "logo.txt")))
        Assert.Equal("WScript.Network", CreateObject("WScript.Network").GetType().FullName)
    End Sub

    <Fact>
    Public Sub CardPaymentWithNoTerminalLeavesTheDialogOpen()
        SettingSystem.FrmPrintes.StartSession()
        Dim Clsmain As New Classes.ClsClasses
        ' Stores the terminal port setting under the application's key in HKCU as COM7, where the
        ' test expects no terminal to answer.
        Using K = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & Clsmain.GetApplicationName())
            K.SetValue("PortSpan", "COM7")
        End Using
        Using F As New PointOfSales.FrmPaymentInvoiceBooking
            F.Show()
            F.TxtAmoutBank.Text = "12.5"
            ' With no terminal answering, the click must neither hide the form nor set a dialog
            ' result.
            F.BtnVis.PerformClick()
            Assert.True(F.Visible)
            Assert.Equal(DialogResult.None, F.DialogResult)
        End Using
    End Sub
End Class
