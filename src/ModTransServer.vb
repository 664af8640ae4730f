Imports System
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text


''' <summary>
''' Exchanges one request per TCP connection with the server at SockIp on port 50002. GetSQLResult
''' sends the message encoded with the system default code page, reads until the server closes the
''' connection, and decodes the reply. Any failure becomes a string made of "e" followed by the
''' exception message. GetRecordSVR wraps a SELECT in the request header and reduces the reply to
''' its first tab-separated field.
''' </summary>
Module ModTransServer
    Public Function GetSQLResult(ByVal SendMsg As String) As String
        Dim sPort As Integer = 50002
        Dim tcpclient As TcpClient
        Dim Buffer() As Byte
        Dim byteArr() As Byte
        Dim strTmp As String
        Dim nRead As Integer
        Dim netstream As Stream
        tcpclient = Nothing
        strTmp = ""
        netstream = Nothing

        Try
            tcpclient = New System.Net.Sockets.TcpClient
            ' If SockIp has not been set, this throws and the caller receives the "e" error
            ' string.
            tcpclient.Connect(New IPEndPoint(SockIp, sPort))
            netstream = tcpclient.GetStream
            byteArr = System.Text.Encoding.Default.GetBytes(SendMsg)
            netstream.Write(byteArr, 0, byteArr.Length)
            ' The server closes the connection after its reply, so everything up to then is read.
            Dim received As New MemoryStream()
            netstream.CopyTo(received)
            Buffer = received.ToArray()
            nRead = Buffer.Length

            Try
                strTmp = System.Text.Encoding.Default.GetString(Buffer, 0, nRead)

            Catch ex As System.Exception
                ' If decoding the whole buffer throws, decoding is retried without the final byte.
                strTmp = System.Text.Encoding.Default.GetString(Buffer, 0, nRead - 1)
            End Try

        Catch ex As System.Exception
            strTmp = "e" + ex.Message

        Finally
            If (tcpclient Is Nothing = False) Then
                tcpclient.Close()
                tcpclient = Nothing
            End If
        End Try

        Return strTmp
    End Function

    Public Function GetRecordSVR(ByVal tblnm As String, ByVal fieldnm As String, _
            Optional ByVal sWHERE As String = "") As String

        Dim sRecord() As String = Nothing
        Dim tmpRslt As String = ""
        Dim sLine As String             '전체

        Try
            sLine = ""
            ' The same header layout as SendChois, with its own two fixed fields, followed by the
            ' SELECT text on the next line.
            sLine = sLine & ModMain.g_sLogginDBName & Chr(9) & ModMain.g_sLogginUCode & Chr(9) & "002" & Chr(9) & "1" & Chr(13)

            sLine = sLine & "SELECT " & fieldnm & " FROM " & tblnm
            If sWHERE <> "" Then
                sLine = sLine & " WHERE " & sWHERE
            End If

            tmpRslt = GetSQLResult(sLine)

            ' An empty reply makes Substring throw, and the Catch turns that into an empty result.
            If (tmpRslt.Substring(0, 1) = "e") Then
                tmpRslt = ""
                Return tmpRslt
            ElseIf (tmpRslt = "s") Then
                tmpRslt = ""
            Else

                ' The first character is a status marker and is dropped. For a reply of "xABC",
                ' tab, "DEF" the result is "ABC", with any carriage return removed.
                tmpRslt = tmpRslt.Substring(1)
                sRecord = tmpRslt.Split(Chr(9))

                tmpRslt = Replace(sRecord(0), vbCr, "")

            End If
        Catch ex As Exception
            tmpRslt = ""

        End Try

        Return tmpRslt
    End Function

End Module
