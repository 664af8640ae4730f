Imports System.Text
Imports System
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.Dns
Imports System.Reflection

''' <summary>
''' Holds the program's shared state and its startup sequence. main refuses to start a second
''' instance by means of a named mutex and prepares the local database through InitApp. It shows the
''' authentication form only when no database name is stored, then the login form, and runs FrmMain
''' only if g_bAttestation and g_bSucc are both True afterwards. The other members are helpers for
''' forms: loading printer options into globals, building a tab- and carriage-return-delimited
''' request for the server, styling data grids and widening 8-character strings to 10.
''' </summary>
Module ModMain
    ''' <summary>
    ''' Folder containing the executable, taken from the assembly's CodeBase URI. The database path
    ''' and the download target are built from it.
    ''' </summary>
    Public APP_Path As String = Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath)
    Public SockIp As IPAddress
    Private connStr As String = "Data Source=" + ModMain.APP_Path + "\DBS\dbMain.sdf"

    Public g_sVersion As String = "Ver. 2.2.6"
    Public g_sAppName As String
    Public g_bSucc As Boolean = False
    Public g_bAttestation As Boolean = False

    Public g_nDBUpGradeVer As Long = 8
    Public g_bNumView As Boolean = True       '정보번호 표시여부
    Public g_bInternet As Boolean = True

    Public g_nTimerTime As Integer = 1000
    Public g_nTimerSelect As Integer = 10000

    '로그인 정보
    Public g_sLogginDBName As String           '접속한 DB명
    Public g_sLogginUCode As String            '접속한 자료작성자의 사원코드
    Public g_sLogginUName As String            '접속한 자료작성자의 사원명
    Public g_iLogginOCode As Integer               '조직코드
    Public g_sLogginOName As String            '조직명

    Public g_sNum As String       '출금요구서 번호

    Public Sub main()
        Try
            g_sAppName = "AS메이트"

            '중복실행체크
            Dim bCreate As Boolean = False
            Dim nResult As Integer
            Dim sProcessName As String

            sProcessName = Assembly.GetExecutingAssembly.GetName.Name

            ' CreateMutexW returns a handle even when the named mutex already exists, and it then
            ' sets the last error to ERROR_ALREADY_EXISTS, which means another instance holds the
            ' name. The handle is not closed here, so the name stays taken while this process
            ' runs.
            nResult = CreateMutex(IntPtr.Zero, True, sProcessName)
            If nResult <> 0 Then
                If GetLastError() = ERROR_ALREADY_EXISTS Then
                    bCreate = True
                End If
            End If

            If bCreate = True Then
                MsgBox("이미 프로그램 실행중입니다.")
                Application.Exit()
                Exit Sub
            End If
            '중복실행체크

            If InitApp() = False Then
                Application.Exit()
                Exit Sub
            End If


            ' On a freshly created database nothing sets g_sLogginDBName. In VB a Nothing string
            ' equals "", so the authentication form is shown.
            If ModMain.g_sLogginDBName = "" Then
                FrmAttestation.ShowDialog()
            Else
                g_bAttestation = True
            End If

            If g_bAttestation = False Then
                Application.Exit()
            Else
                FrmLogin.ShowDialog()
            End If

            If g_bSucc = False Then
                Application.Exit()
            Else
                Dim f As New FrmMain
                Application.Run(f)
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    Public Function InitApp() As Boolean
        InitApp = False
        If File.Exists(APP_Path + "\DBS\dbMain.sdf") Then
            g_sLogginDBName = GetOptionValue("DBName", "")
            InitApp = True
        Else
            Directory.CreateDirectory(APP_Path + "\DBS")
            ' AndAlso skips table creation if the database file could not be created. Either
            ' failure makes main exit.
            InitApp = CreateDB() AndAlso CreateTable()
        End If
    End Function


    Public Function GetInjungServerIP() As String
        GetInjungServerIP = ""
        Try
            Dim Request As System.Net.HttpWebRequest = System.Net.WebRequest.Create("http://www.vendor.example/download/cs_dbip.txt")

            Dim reader As New System.IO.StreamReader(Request.GetResponse().GetResponseStream())
            Dim readerstream As String

            readerstream = reader.ReadToEnd
            reader.Close()

            ' Only the XML declaration is stripped. Whatever else the file contains, including
            ' line breaks, is returned as is.
            readerstream = readerstream.Replace("<?xml version=""1.0"" encoding=""utf-8""?>", String.Empty)

            GetInjungServerIP = readerstream
        Catch ex As System.Exception
            GetInjungServerIP = ""
            MsgBox("인증서버 IP 체크 오류")
        End Try
    End Function

    Function CreateTable() As Boolean
        Dim sSql As String
        Try

            CreateTable = False

            sSql = "CREATE TABLE options("
            sSql = sSql + "code NVARCHAR(20) NOT NULL, "
            ' Option values are stored as NVARCHAR(20), so a longer value makes the INSERT or
            ' UPDATE in SetOptionValue fail.
            sSql = sSql + "detail NVARCHAR(20) NULL) "
            ' Either failed statement jumps to lb_Exit with the result still False.
            If SQLEXECUTE(sSql) = False Then GoTo lb_Exit


            sSql = "CREATE TABLE pdacard("
            sSql = sSql + "code        INT         NOT NULL identity(1,1),    "
            sSql = sSql + "gubun       INT DEFAULT 0 NOT NULL,                "
            sSql = sSql + "appdate     NVARCHAR(16) DEFAULT '' NOT NULL,      "
            sSql = sSql + "appno       NVARCHAR(8) DEFAULT '' NOT NULL,       "
            sSql = sSql + "appprice    FLOAT DEFAULT 0 NOT NULL,              "
            sSql = sSql + "install     NVARCHAR(2) DEFAULT '' NOT NULL,       "
            sSql = sSql + "cardno      NVARCHAR(16) DEFAULT '' NOT NULL,      "
            sSql = sSql + "affno       NVARCHAR(4) DEFAULT '' NOT NULL,       "
            sSql = sSql + "cardkind    NVARCHAR(30) DEFAULT '' NOT NULL,      "
            sSql = sSql + "cardoffname NVARCHAR(30) DEFAULT '' NOT NULL,      "
            sSql = sSql + "unitno      NVARCHAR(10) DEFAULT '' NOT NULL,      "
            sSql = sSql + "usercode    NVARCHAR(2) DEFAULT '' NOT NULL,      "
            sSql = sSql + "username    NVARCHAR(30) DEFAULT '' NOT NULL)      "

            If SQLEXECUTE(sSql) = False Then GoTo lb_Exit

            CreateTable = True

lb_Exit:
            Exit Function
        Catch ex As System.Exception
            ' An exception here ends the application, and the function returns its default, False.
            Application.Exit()
        End Try
    End Function


    Public Sub MyMsgBox(ByVal sMessage As String)
        MessageBox.Show(sMessage, g_sAppName)
    End Sub

    Public Sub DG_Degign(ByRef DG As System.Windows.Forms.DataGrid)
        DG.BackColor = Color.White
        DG.ForeColor = Color.Black
        DG.SelectionBackColor = Color.Yellow
        DG.SelectionForeColor = Color.Blue
        DG.RowHeadersVisible = False
        DG.HeaderBackColor = Color.FromArgb(22, 111, 187)
        DG.HeaderForeColor = Color.White
        DG.GridLineColor = Color.Gray

    End Sub

    Public Function DataFormatChange(ByVal sdate As String) As String
        DataFormatChange = ""
        ' A 10-character value is returned unchanged, and an 8-character value gets "20" in front
        ' to make 10 characters. Any other length yields an empty string.
        If (sdate.Length = 10) Then
            DataFormatChange = sdate
        ElseIf (sdate.Length = 8) Then
            DataFormatChange = "20" + sdate
        End If
    End Function

    Private Declare Function GetLastError Lib "CoreDll.Dll" () As Integer
    Private Declare Function CreateMutex Lib "CoreDll.Dll" Alias "CreateMutexW" (ByVal lpMutexAttributes As IntPtr, ByVal InitialOwner As Boolean, ByVal MutexName As String) As Integer
    ''' <summary>
    ''' Value GetLastError reports when CreateMutexW opened an existing mutex.
    ''' </summary>
    Const ERROR_ALREADY_EXISTS As Integer = 183


    Public Function SendChois(ByVal sAcode As String, ByVal sOPT As String) As Boolean
        Dim sGetRslt As String
        SendChois = False

        Try
            Dim sMsg As String = ""       '보냄

            ' The first line is a header: database name, user code and two fixed fields,
            ' tab-separated and ended by a carriage return. The second line carries the arguments.
            sMsg = sMsg + g_sLogginDBName + Chr(9) + g_sLogginUCode + Chr(9) + "040" + Chr(9) + "3" + Chr(13)
            sMsg = sMsg + sAcode & Chr(9)
            sMsg = sMsg + g_sLogginUCode & Chr(9)
            sMsg = sMsg + sOPT & Chr(13)

            sGetRslt = GetSQLResult(sMsg)
            ' GetSQLResult prefixes every transport failure with "e", so a reply starting with "e"
            ' counts as failure. Any other reply, even an empty one, counts as success.
            If Strings.Left(sGetRslt, 1) <> "e" Then
                SendChois = True
            Else
                SendChois = False
                Exit Function
            End If

        Catch ex As Exception
            SendChois = False

            MsgBox(ex.Message)
        End Try
    End Function

    Public Sub Option_Variable()
        Try
            ' Val returns 0 for a value that does not start with a number, so a malformed option
            ' also ends up as 0.
            g_iPDAKind = Val(GetOptionValue("PDAKind", "0"))

            g_iPrtKind = Val(GetOptionValue("PrtKind", "0"))
            g_iPrtPORT = Val(GetOptionValue("PrtPORT", "0"))
            g_iPrtRATE = Val(GetOptionValue("PrtRATE", "0"))
            g_iPrtPRO = Val(GetOptionValue("PrtPRO", "0"))
            g_sPrtMemo = GetOptionValue("PrtMemo", "감사합니다.")

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    Public g_iPDAKind As Integer

    Public g_iPrtKind As Integer
    Public g_iPrtPORT As Integer   '프린터 포트
    Public g_iPrtRATE As Integer      '통신속도
    Public g_iPrtPRO As Integer       '패리티
    Public g_sPrtMemo As String       '영수증 메모

End Module
