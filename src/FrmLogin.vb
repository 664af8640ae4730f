''' <summary>
''' Login form: on load it restores a saved ID and password, and the login button checks the server
''' IP, an expiry query and a version query, then runs a user lookup through GetSQLResult. Replies
''' are strings whose first character is a status, 's' for success and 'e' for error, with rows
''' separated by carriage returns and fields by tabs. A matching row fills the global user and
''' office variables, saves the login options and sets g_bSucc to True before closing. Other exits
''' leave g_bSucc False, so that flag reports the result.
''' </summary>
Public Class FrmLogin

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        g_bSucc = False
        Me.Close()
    End Sub

    Private Sub FrmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reset here so that closing the form without a successful login reports failure.
        g_bSucc = False

        Me.Text = g_sAppName

        Labwww.BackColor = Color.FromArgb(&HF9, &HF9, &HF7)
        LabVer.Text = g_sVersion


        ' The password is restored only when the save option was stored as "1"; otherwise both
        ' boxes start empty.
        If GetOptionValue("LoginSave", "") = "1" Then

            ChkSave.Checked = True
            TxtLoginID.Text = GetOptionValue("LoginID", "")
            TxtLoginPW.Text = GetOptionValue("LoginPW", "")

        Else
            ChkSave.Checked = False
            TxtLoginID.Text = ""
            TxtLoginPW.Text = ""
        End If

    End Sub

    Private Sub UpGradeVer_Check()
        Dim sSQL As String
        Dim sResult As String
        Dim nVer As Long


        sSQL = g_sLogginDBName + vbTab + vbTab + "008" + vbTab + "5" + vbCr

        sResult = Replace(GetSQLResult(sSQL), vbCr, "")

        ' Mid drops the leading status character and Val reads the number that follows, so a reply
        ' "s12" gives 12.
        nVer = Val(Mid(sResult, 2))

        ' A mismatch only warns; login still continues.
        If nVer <> g_nDBUpGradeVer Then
            MsgBox("PDA 프로그램이 업그레이드 되었습니다. " & Chr(&H27) & "메뉴>>최신버젼 재설치" & Chr(&H27) & " 메뉴를 이용하여 최신버젼을 설치하세요.")
        End If

    End Sub


    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        FrmAbout.ShowDialog()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        If MessageBox.Show("최진버젼으로 재설치 하시겠습니까?", "재설치", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Call DownLoad("http://www.vendor.example/download/MJ_AsMate.CAB")

            Cursor.Current = System.Windows.Forms.Cursors.Default

            ' Install is started only when the download set g_bInternet, after a 500 ms pause.
            If g_bInternet Then
                System.Threading.Thread.Sleep(500)
                System.Diagnostics.Process.Start(APP_Path & "\MJ_AsMate.CAB", "")
                Me.Close()
            End If


        End If
    End Sub

    Private Sub ImgBtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgBtnLogin.Click

        Dim sSQL As String
        Dim sResult As String
        Dim Data() As String
        Dim Temp() As String
        Dim i As Integer

        Try
            If Len(Trim(TxtLoginID.Text)) = 0 Then
                MyMsgBox("아이디를 입력해 주십시요")
                Exit Sub
            End If

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' TryParse leaves SockIp as Nothing when the address text does not parse, which the
            ' next check catches.
            System.Net.IPAddress.TryParse(GetInjungServerIP(), SockIp)
            If SockIp Is Nothing Then
                MsgBox("인증서버 IP 체크 오류, 인터넷 연결을 확인 후 재시도 하세요.")
                Exit Sub
            End If


            If Not Me.EndDay_Check Then
                MyMsgBox("만료기간이 지났습니다. 만료기간 확인 후 재 접속 하세요.")
                Exit Sub
            End If


            ' Runs before the user query so the upgrade warning appears whatever the login result.
            Call UpGradeVer_Check()

            sSQL = g_sLogginDBName + vbTab + vbTab + "002" + vbTab + "8" + vbCr

            sSQL = sSQL & " SELECT l.code, l.pdakey, count(*) as cnt, l.ocode, l.name, l.hpno, o.compname, 1 "
            sSQL = sSQL & " FROM local_user as l, office as o"
            sSQL = sSQL & " WHERE o.code = l.ocode "
            ' ID and password are upper-cased and single quotes doubled, so matching ignores case
            ' in what the user typed.
            sSQL = sSQL & " AND l.loginid = '" & Replace(UCase(TxtLoginID.Text), "'", "''") & "' "
            sSQL = sSQL & " AND l.loginpwd = '" & Replace(UCase(TxtLoginPW.Text), "'", "''") & "' "
            sSQL = sSQL & " AND l.pdause = 1 "
            sSQL = sSQL & " GROUP BY l.code "

            sResult = GetSQLResult(sSQL)

            ' A reply of exactly "s" means success with no matching row and falls to the wrong-ID
            ' message.
            If sResult.Substring(0, 1) = "e" Then
                MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Exit Sub

            ElseIf sResult <> "s" Then

                ' Drop the status character; each row then ends with a carriage return, so the
                ' last split element is empty and the loop stops at Length - 2.
                sResult = sResult.Substring(1)

                Data = sResult.Split(vbCr)

                For i = 0 To Data.Length - 2

                    ' Field indexes follow the SELECT order: 0 code, 3 ocode, 4 name, 6 compname.
                    Temp = Data(i).Split(vbTab)
                    g_sLogginUCode = IIf(IsDBNull(Temp(0)), "", Temp(0))     '사원코드
                    g_sLogginUName = IIf(IsDBNull(Temp(4)), "", Temp(4))    '사원명
                    g_iLogginOCode = Val(IIf(IsDBNull(Temp(3)), "", Temp(3))) '중앙회코드
                    g_sLogginOName = IIf(IsDBNull(Temp(6)), "", Temp(6))    '중앙회명

                Next

                ' The ID is always remembered; the password is kept only when the save box is
                ' checked.
                Call SetOptionValue("LoginID", UCase(TxtLoginID.Text))

                If ChkSave.Checked = True Then
                    Call SetOptionValue("LoginPW", UCase(TxtLoginPW.Text))
                    Call SetOptionValue("LoginSave", "1")
                Else
                    Call SetOptionValue("LoginPW", "")
                    Call SetOptionValue("LoginSave", "0")
                End If

                g_bSucc = True

                Option_Variable()

                Me.Close()

            Else
                MyMsgBox("아이디나 패스워드가 잘못 되었습니다.")
            End If

            Cursor.Current = System.Windows.Forms.Cursors.Default

            Exit Sub

        Catch ex As Exception

            MyMsgBox("로그인 실패!!!")
            Exit Sub

        Finally

            Cursor.Current = System.Windows.Forms.Cursors.Default

        End Try

    End Sub

    Private Function EndDay_Check() As Boolean

        Dim bResult As Boolean = False
        Dim sSQL, sResult As String

        Try
            sSQL = ""

            sSQL = sSQL & g_sLogginDBName + vbTab + vbTab + "999" + vbTab + "1" + vbCr

            sResult = GetSQLResult(sSQL)

            ' On success the reply holds an IP address with tabs and carriage returns removed,
            ' which replaces SockIp.
            If Microsoft.VisualBasic.Left(sResult, 1) = "s" Then
                SockIp = System.Net.IPAddress.Parse(Replace(Replace(sResult.Substring(1), vbTab, ""), vbCr, ""))
                bResult = True
            Else
                bResult = False
            End If

        Catch ex As Exception
            ' Any failure, including an unparseable address, clears SockIp and fails the check.
            SockIp = Nothing    '서버 연결여부 초기화
            bResult = False
        End Try


        Return bResult

    End Function

End Class
