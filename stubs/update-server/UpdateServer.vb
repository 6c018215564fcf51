' Stand-in for the product's update site (http://updates.example/Products/HTML%20Easy%20Edit/) and
' its bug report address (http://help.example/bug-report), which this machine cannot reach.
' Usage: update-server.exe PORT FOLDER. It listens on 127.0.0.1 only; the programs reach it through
' http_proxy=http://127.0.0.1:PORT, so it receives proxy-style requests such as
' "GET http://updates.example/Products/HTML%20Easy%20Edit/version.txt HTTP/1.1". A GET is answered
' with the folder's file named by the last part of the path, or 404 when the folder lacks it; the
' body of a POST is written to a new file in the folder.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module UpdateServer
    ' One byte is one character in this encoding, so Content-Length counts characters too.
    Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

    Sub Main(ByVal args() As String)
        Dim folder As String = Path.GetFullPath(args(1))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Serve(client.GetStream(), folder)
                Catch ex As Exception
                    ' A connection that closes before a whole request line (such as run.sh's check
                    ' for a running server) is dropped, and the server goes on.
                End Try
            End Using
        Loop
    End Sub

    Private Sub Serve(ByVal stream As NetworkStream, ByVal folder As String)
        Dim reader As New StreamReader(stream, Latin1)
        Dim request() As String = reader.ReadLine().Split(" "c)
        Dim length As Integer = 0
        Dim line As String = reader.ReadLine()
        Do While line <> ""
            Dim header() As String = line.Split(New Char() {":"c}, 2)
            If header(0).Trim().ToLower() = "content-length" Then length = CInt(header(1))
            If line.ToLower().StartsWith("expect: 100-continue") Then Send(stream, "100 Continue", Nothing)
            line = reader.ReadLine()
        Loop
        If request(0) = "POST" Then
            Dim body(length - 1) As Char
            Dim read As Integer = 0
            Do While read < length
                read += reader.Read(body, read, length - read)
            Loop
            File.WriteAllBytes(Path.Combine(folder, "report-" & Date.Now.Ticks & ".txt"), Latin1.GetBytes(body))
            Send(stream, "200 OK", New Byte() {})
        Else
            Dim name As String = Uri.UnescapeDataString(request(1).Substring(request(1).LastIndexOf("/"c) + 1))
            Dim file As String = Path.Combine(folder, name)
            If name <> "" AndAlso IO.File.Exists(file) Then
                Send(stream, "200 OK", IO.File.ReadAllBytes(file))
            Else
                Send(stream, "404 Not Found", New Byte() {})
            End If
        End If
    End Sub

    ''' <summary>Writes a status line and, unless body is Nothing, the headers and the body.</summary>
    Private Sub Send(ByVal stream As NetworkStream, ByVal status As String, ByVal body() As Byte)
        Dim head As String = "HTTP/1.1 " & status & vbCrLf
        If body IsNot Nothing Then head &= "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf
        Dim bytes() As Byte = Latin1.GetBytes(head & vbCrLf)
        stream.Write(bytes, 0, bytes.Length)
        If body IsNot Nothing Then stream.Write(body, 0, body.Length)
    End Sub
End Module
