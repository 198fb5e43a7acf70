' Stand-in for the update and mail servers that Block Bad names (updates.example, reports.example,
' sampletools.example), which can't be reached here. A plain HTTP proxy target on 127.0.0.1 only:
' it answers each request, absolute-URI or not, by serving the file named by the last part of its
' path from <folder>, or 404; a request for /sendmail.php on any host is appended to <mailbox>.
' Usage: UpdateServer.exe <port> <folder> <mailbox>
Module UpdateServer

    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("UpdateServer listening on 127.0.0.1:" & args(0))
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream(), args(1), args(2))
                Catch ex As IOException
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Private Sub Answer(ByVal stream As NetworkStream, ByVal folder As String, ByVal mailbox As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim requestLine As String = reader.ReadLine()
        Do While reader.ReadLine() <> ""
        Loop
        If requestLine Is Nothing Then Return
        Dim target As New Uri(New Uri("http://localhost/"), requestLine.Split(" "c)(1))
        Console.WriteLine(requestLine)

        Dim status As String = "200 OK"
        Dim body() As Byte = {}
        Dim name As String = Path.GetFileName(target.AbsolutePath)
        If name = "sendmail.php" Then
            File.AppendAllText(mailbox, Mail(target.Query))
        ElseIf name <> "" AndAlso File.Exists(Path.Combine(folder, name)) Then
            body = File.ReadAllBytes(Path.Combine(folder, name))
        Else
            status = "404 Not Found"
        End If

        Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

    ' One mailbox entry: the mail, subject and body fields of the query, decoded.
    Private Function Mail(ByVal query As String) As String
        Dim fields As New Collections.Generic.Dictionary(Of String, String)
        For Each pair As String In query.TrimStart("?"c).Split("&"c)
            Dim parts() As String = pair.Split(New Char() {"="c}, 2)
            If parts.Length = 2 Then fields(parts(0)) = Uri.UnescapeDataString(parts(1))
        Next
        Dim entry As New StringBuilder()
        For Each key As String In New String() {"mail", "subject", "body"}
            entry.AppendLine(key & ": " & If(fields.ContainsKey(key), fields(key), ""))
        Next
        Return entry.AppendLine().ToString()
    End Function
End Module
