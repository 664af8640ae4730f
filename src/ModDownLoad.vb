Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Net

''' <summary>
''' Downloads the resource at a URL into a fixed CAB file in the application folder, copying it in
''' chunks of BUFFERSIZE bytes. The loop ends when the response stream runs out or when other code
''' sets g_IsStopDownload, which Application.DoEvents gives it the chance to do. Any failure closes
''' what was opened, shows a connection-error box and clears g_bInternet.
''' </summary>
Module ModDownLoad
    Private Const BUFFERSIZE = 1024
    Private Const OFFSET = 0

    Public g_IsStopDownload As Boolean = False

    Public Function DownLoad(ByVal sDownUrl As String) As Integer
        Dim File As FileStream
        Dim DataSize As Integer
        Dim ContentSize As Long
        Dim dbDownloadStatus As Long
        Dim DataStream As Stream
        Dim Buffer(BUFFERSIZE) As Byte
        Dim Response As WebResponse
        Dim Request As WebRequest

        g_bInternet = True
        Try
            Request = WebRequest.Create(sDownUrl)
            Response = Request.GetResponse()
            ContentSize = Response.ContentLength
            DataStream = Response.GetResponseStream
            ' FileMode.Create replaces any CAB file left by an earlier download.
            File = New FileStream(APP_Path + "\MJ_AsMate.CAB", FileMode.Create)
            Do
                DataSize = DataStream.Read(Buffer, OFFSET, BUFFERSIZE)
                ' A Read returning 0 marks end of stream. Either that or the stop flag closes the
                ' file, stream and response and returns, leaving whatever was written so far on
                ' disk.
                If DataSize > 0 And g_IsStopDownload = False Then

                    File.Write(Buffer, OFFSET, DataSize)
                    dbDownloadStatus = dbDownloadStatus + DataSize

                    Application.DoEvents()
                Else
                    File.Close()
                    DataStream.Close()
                    Response.Close()
                    System.Threading.Thread.Sleep(50)
                    Exit Function
                End If
            Loop
        Catch ex As System.Exception
            If File IsNot Nothing Then File.Close()
            If Response IsNot Nothing Then Response.Close()
            MessageBox.Show("인터넷 연결을 확인 후 재시도 하세요.", "인터넷 연결오류")
            g_bInternet = False
            Exit Function
        End Try

    End Function

End Module
