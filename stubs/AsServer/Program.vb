' Stand-in for the vendor's servers, written from the program's callers:
' - the AS server on TCP 50002 (ModTransServer.GetSQLResult), doing the data work in MariaDB;
' - the vendor web site: the files of the download folder over HTTP, also as a proxy target
'   (GET http://www.vendor.example/download/cs_dbip.txt HTTP/1.1).
' Usage: AsServer [http port] [MariaDB connection string without database]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports MySqlConnector

Module Program
    Private m_sConn As String = "Server=localhost;User ID=asmate;Password=asmate"
    Private ReadOnly m_sBindIp As IPAddress = IPAddress.Loopback

    Sub Main(args As String())
        Dim nHttpPort As Integer = If(args.Length > 0, CInt(args(0)), 8088)
        If args.Length > 1 Then m_sConn = args(1)

        Dim asListener As New TcpListener(m_sBindIp, 50002)
        Dim httpListener As New TcpListener(m_sBindIp, nHttpPort)
        asListener.Start()
        httpListener.Start()
        Console.WriteLine("AS server on {0}:50002, web site on {0}:{1}", m_sBindIp, nHttpPort)
        Dim httpThread As New Thread(Sub() AcceptLoop(httpListener, AddressOf ServeHttp))
        httpThread.IsBackground = True
        httpThread.Start()
        AcceptLoop(asListener, AddressOf ServeAs)
    End Sub

    Private Sub AcceptLoop(listener As TcpListener, serve As Action(Of TcpClient))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub()
                                             Try
                                                 serve(client)
                                             Catch ex As Exception
                                                 Console.WriteLine(ex.Message)
                                             Finally
                                                 client.Close()
                                             End Try
                                         End Sub)
        Loop
    End Sub

    ''' <summary>
    ''' The client sends one request without an end mark and waits, so the request is what arrives
    ''' until the line goes quiet.
    ''' </summary>
    Private Function ReadRequest(stream As NetworkStream, client As TcpClient) As Byte()
        Dim buffer As New MemoryStream()
        Dim chunk(16383) As Byte
        Dim n As Integer = stream.Read(chunk, 0, chunk.Length)
        Do While n > 0
            buffer.Write(chunk, 0, n)
            If Not client.Client.Poll(150000, SelectMode.SelectRead) Then Exit Do
            n = stream.Read(chunk, 0, chunk.Length)
        Loop
        Return buffer.ToArray()
    End Function

    Private Sub ServeAs(client As TcpClient)
        Dim stream As NetworkStream = client.GetStream()
        Dim sRequest As String = Encoding.UTF8.GetString(ReadRequest(stream, client))
        Dim sReply As String
        Try
            sReply = Answer(sRequest)
        Catch ex As Exception
            sReply = "e" & ex.Message
        End Try
        Dim reply As Byte() = Encoding.UTF8.GetBytes(sReply)
        stream.Write(reply, 0, reply.Length)
    End Sub

    ''' <summary>
    ''' Header "DBName TAB UserCode TAB Command TAB N CR", then the body. "s" is done, "e" failed.
    ''' </summary>
    Private Function Answer(sRequest As String) As String
        Dim nHeaderEnd As Integer = sRequest.IndexOf(vbCr)
        If nHeaderEnd < 0 Then Return "e"
        Dim header As String() = sRequest.Substring(0, nHeaderEnd).Split(vbTab)
        Dim sBody As String = sRequest.Substring(nHeaderEnd + 1)
        If header.Length < 4 Then Return "e"

        Using conn As New MySqlConnection(m_sConn & ";Database=" & header(0))
            Select Case header(2)
                Case "002"
                    conn.Open()
                    Return "s" & SelectRows(conn, sBody)
                Case "040"
                    conn.Open()
                    Return If(Claim(conn, sBody.TrimEnd(vbCr).Split(vbTab)) > 0, "s", "e")
                Case "110"
                    conn.Open()
                    SaveProcessing(conn, sBody)
                    Return "s"
                Case Else
                    ' 999 is the licence (expiry) check: this stand-in always refuses it.
                    Return "e"
            End Select
        End Using
    End Function

    Private Function SelectRows(conn As MySqlConnection, sSql As String) As String
        Dim sb As New StringBuilder()
        Using cmd As New MySqlCommand(sSql, conn), reader As MySqlDataReader = cmd.ExecuteReader()
            While reader.Read()
                Dim fields(reader.FieldCount - 1) As String
                For i As Integer = 0 To reader.FieldCount - 1
                    fields(i) = If(reader.IsDBNull(i), "", Convert.ToString(reader.GetValue(i), Globalization.CultureInfo.InvariantCulture))
                Next
                sb.Append(String.Join(vbTab, fields)).Append(vbCr)
            End While
        End Using
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Body "ASCode TAB UserCode TAB Opt": 1 claims an unclaimed AS, 2 gives back the user's claim.
    ''' </summary>
    Private Function Claim(conn As MySqlConnection, body As String()) As Integer
        Dim sSql As String
        If body.Length < 3 Then Return 0
        Select Case body(2)
            Case "1"
                sSql = "UPDATE aslist_m SET charge = @user WHERE code = @code AND (charge IS NULL OR charge = '')"
            Case "2"
                sSql = "UPDATE aslist_m SET charge = '' WHERE code = @code AND charge = @user"
            Case Else
                Return 0
        End Select
        Using cmd As New MySqlCommand(sSql, conn)
            cmd.Parameters.AddWithValue("@code", body(0))
            cmd.Parameters.AddWithValue("@user", body(1))
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Each row "ASCode, ProductCode, CauseCode, ResultCode, Amount, FreeCode, CustomerCode, Memo"
    ''' becomes a processing record of its AS, and each AS named is completed; all or nothing.
    ''' </summary>
    Private Sub SaveProcessing(conn As MySqlConnection, sBody As String)
        Dim rows As String() = sBody.Split(New String() {vbCr}, StringSplitOptions.RemoveEmptyEntries)
        If rows.Length = 0 Then Throw New InvalidDataException("no rows")
        Using tran As MySqlTransaction = conn.BeginTransaction()
            For Each sRow As String In rows
                Dim f As String() = sRow.Split(vbTab)
                If f.Length < 8 Then Throw New InvalidDataException("a row needs 8 fields")
                Using cmd As New MySqlCommand("INSERT INTO aslist_d (mcode, pcode, rcode, tcode, amount, free, ccode, memo) VALUES (@m, @p, @r, @t, @a, @f, @c, @memo)", conn, tran)
                    cmd.Parameters.AddWithValue("@m", f(0))
                    cmd.Parameters.AddWithValue("@p", f(1))
                    cmd.Parameters.AddWithValue("@r", f(2))
                    cmd.Parameters.AddWithValue("@t", f(3))
                    cmd.Parameters.AddWithValue("@a", Val(f(4)))
                    cmd.Parameters.AddWithValue("@f", f(5))
                    cmd.Parameters.AddWithValue("@c", f(6))
                    cmd.Parameters.AddWithValue("@memo", f(7))
                    cmd.ExecuteNonQuery()
                End Using
                Using cmd As New MySqlCommand("UPDATE aslist_m SET state = 9 WHERE code = @m", conn, tran)
                    cmd.Parameters.AddWithValue("@m", f(0))
                    If cmd.ExecuteNonQuery() = 0 Then Throw New InvalidDataException("no AS " & f(0))
                End Using
            Next
            tran.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' GET of /download/NAME, the request target absolute (through a proxy) or a plain path.
    ''' </summary>
    Private Sub ServeHttp(client As TcpClient)
        Dim stream As NetworkStream = client.GetStream()
        Dim sRequest As String = Encoding.ASCII.GetString(ReadRequest(stream, client))
        Dim parts As String() = sRequest.Split(New Char() {" "c, vbCr(0), vbLf(0)})
        Dim sPath As String = If(parts.Length > 1, parts(1), "")
        If sPath.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then sPath = New Uri(sPath).AbsolutePath
        Dim sFile As String = Path.Combine(AppContext.BaseDirectory, "download", Path.GetFileName(sPath))
        Dim body As Byte()
        Dim sStatus As String
        If parts(0) = "GET" AndAlso sPath.StartsWith("/download/") AndAlso File.Exists(sFile) Then
            body = File.ReadAllBytes(sFile)
            sStatus = "200 OK"
        Else
            body = Encoding.ASCII.GetBytes("not found")
            sStatus = "404 Not Found"
        End If
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & sStatus & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf &
                                                     "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub
End Module
