' Stand-in for the Windows script object WScript.Network (no COM here): SetDefaultPrinter sets this
' machine's default printer through CUPS (lpoptions -d); CreateObject("WScript.Network") finds it by
' its ProgId.
Imports System.Runtime.InteropServices

Namespace WScript

    <ProgId("WScript.Network")>
    Public Class Network
        Public Sub SetDefaultPrinter(Printer As String)
            Dim p = Process.Start(New ProcessStartInfo("lpoptions", "-d """ & Printer & """") With {.UseShellExecute = False, .RedirectStandardError = True})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(p.StandardError.ReadToEnd())
        End Sub
    End Class

End Namespace
