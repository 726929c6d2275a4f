' Stand-in for the Windows script object Scripting.FileSystemObject (no COM here): CopyFile copies
' on this machine; CreateObject("Scripting.FileSystemObject") finds it by its ProgId.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        ''' <summary>Copies Source to Destination; a Destination ending in a path separator is a folder
        ''' that receives the file under its own name.</summary>
        Public Sub CopyFile(Source As String, Destination As String, Optional OverWriteFiles As Boolean = True)
            Dim src = LocalPath(Source), dst = LocalPath(Destination)
            If dst.EndsWith(Path.DirectorySeparatorChar) Then dst &= Path.GetFileName(src)
            File.Copy(src, dst, OverWriteFiles)
        End Sub

        Friend Shared Function LocalPath(p As String) As String
            Return If(p, "").Replace("\"c, Path.DirectorySeparatorChar)
        End Function
    End Class

    Public Class FileSystemObjectClass
        Inherits FileSystemObject
    End Class

End Namespace
