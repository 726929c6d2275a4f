' Stand-in for the SMS gateways the program sends its texts through (ClsClasses.SendMessageMobiley,
' SendMessageResalty, SendMessage4Jawaly and SendMessageMshastra: SMSSettings.TypeID 0, 1, 2 and 3), outside
' services that can't be reached here. An HTTP listener on 127.0.0.1 takes a text at /mobiley, /resalty or
' /4jawaly, its query carrying user, password, sender, numbers and msg, or at /mshastra, carrying user, pwd,
' sender, mobileno and msgtext; it appends the gateway, sender, numbers and text to a file and replies as the
' program reads a taken message: "1" (mobiley, resalty), "100" (4jawaly) or "000" (mshastra).
' Mobiley's text comes as four hex digits per UTF-16 code unit and is kept decoded. A request without
' user, sender or numbers is refused (400).
' Usage: SmsGateway.exe [port] [file]; defaults come from the appSettings Port and File.
Imports System.IO
Imports System.Net
Imports System.Text

Module Program
    ReadOnly Taken As New Dictionary(Of String, String) From {{"/mobiley", "1"}, {"/resalty", "1"}, {"/4jawaly", "100"}, {"/mshastra", "000"}}

    Sub Main(args As String())
        Dim cfg = System.Configuration.ConfigurationManager.AppSettings
        Dim port = If(args.Length > 0, args(0), cfg("Port"))
        Dim file = Path.GetFullPath(If(args.Length > 1, args(1), cfg("File")))
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("SMS gateway stand-in listening on 127.0.0.1:" & port & ", texts kept in " & file)
        Do
            Dim ctx = listener.GetContext()
            Dim status = 200, reply As String
            Try
                reply = Take(ctx.Request.RawUrl, file)
            Catch ex As Exception
                status = 400 : reply = ex.Message
            End Try
            Console.WriteLine(Now.ToString("HH:mm:ss") & " " & ctx.Request.Url.AbsolutePath & ": " & status & " " & reply)
            Dim bytes = Encoding.UTF8.GetBytes(reply)
            ctx.Response.StatusCode = status
            ctx.Response.ContentType = "text/plain; charset=utf-8"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub

    ''' <summary>Keeps the text of one request and returns the gateway's reply; throws when it is refused.</summary>
    Function Take(rawUrl As String, file As String) As String
        Dim parts = rawUrl.Split({"?"c}, 2)
        Dim gateway = parts(0).ToLowerInvariant()
        If Not Taken.ContainsKey(gateway) Then Throw New ArgumentException("no gateway at " & parts(0))
        Dim q As New Dictionary(Of String, String)
        For Each pair In If(parts.Length > 1, parts(1), "").Split("&"c)
            Dim kv = pair.Split({"="c}, 2)
            q(Uri.UnescapeDataString(kv(0))) = If(kv.Length > 1, Uri.UnescapeDataString(kv(1).Replace("+", " ")), "")
        Next
        Dim numbers = If(gateway = "/mshastra", "mobileno", "numbers"), msg = If(gateway = "/mshastra", "msgtext", "msg")
        For Each name In {"user", "sender", numbers}
            If Not q.ContainsKey(name) OrElse q(name).Trim() = "" Then Throw New ArgumentException("refused: no " & name)
        Next
        Dim text = If(q.ContainsKey(msg), q(msg), "")
        If gateway = "/mobiley" Then
            Dim units As New StringBuilder
            For i = 0 To text.Length - 4 Step 4
                units.Append(ChrW(Convert.ToInt32(text.Substring(i, 4), 16)))
            Next
            text = units.ToString()
        End If
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.AppendAllText(file, Now.ToString("yyyy/MM/dd HH:mm:ss") & " " & gateway.Substring(1) & " from " & q("sender") &
            " to " & q(numbers) & vbLf & text & vbLf & vbLf, New UTF8Encoding(False))
        Return Taken(gateway)
    End Function
End Module
