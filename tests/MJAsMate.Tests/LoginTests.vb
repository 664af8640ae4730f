Imports System.IO
Imports System.Net

''' <summary>
''' Jobs 3 to 5: login up to the licence check, About, and the reinstall download.
''' </summary>
Public Class LoginTests

    Public Sub New()
        SignIn()
    End Sub

    <Fact>
    Public Sub LoginShowsSavedIdRefusesEmptyIdAndEndsAtTheExpiryCheck()
        SetOptionValue("LoginSave", "1")
        SetOptionValue("LoginID", "KIM")
        SetOptionValue("LoginPW", "1234")
        SockIp = Nothing
        Using modal As New Modal()
            Dim frm As New FrmLogin
            frm.Show()
            Assert.Equal("KIM", frm.TxtLoginID.Text)
            Assert.Equal("1234", frm.TxtLoginPW.Text)
            Assert.True(frm.ChkSave.Checked)

            frm.TxtLoginID.Text = " "
            frm.ImgBtnLogin.PerformClick()
            frm.TxtLoginID.Text = "kim"
            frm.ImgBtnLogin.PerformClick()

            Assert.Equal({"아이디를 입력해 주십시요", "만료기간이 지났습니다. 만료기간 확인 후 재 접속 하세요."}, modal.Messages)
            Assert.Equal("127.0.0.1", SockIp.ToString())
            Assert.False(g_bSucc)
            frm.Close()
        End Using

        SetOptionValue("LoginSave", "0")
        Dim frm2 As New FrmLogin
        frm2.Show()
        Assert.Equal("", frm2.TxtLoginID.Text)
        Assert.False(frm2.ChkSave.Checked)
        frm2.Close()
    End Sub

    <Fact>
    Public Sub LoginFailsWhenTheServerCannotBeReached()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:9")
        Using modal As New Modal()
            Dim frm As New FrmLogin
            frm.Show()
            frm.TxtLoginID.Text = "kim"
            frm.ImgBtnLogin.PerformClick()
            Assert.Equal({"인증서버 IP 체크 오류", "인증서버 IP 체크 오류, 인터넷 연결을 확인 후 재시도 하세요."}, modal.Messages)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Dim sShown As String = ""
        Using modal As New Modal(Sub(f)
                                     sShown = CType(f, FrmAbout).LabName.Text & " " & CType(f, FrmAbout).LabVer.Text
                                     CType(f, FrmAbout).BtnClose.PerformClick()
                                 End Sub)
            Dim frm As New FrmLogin
            frm.Show()
            frm.MenuItem3.PerformClick()
            frm.Close()
        End Using
        Assert.Equal("AS메이트 Ver. 2.2.6", sShown)
    End Sub

    <Fact>
    Public Sub ReinstallDownloadsThePackageFromTheVendorSite()
        Dim sCab As String = Path.Combine(APP_Path, "MJ_AsMate.CAB")
        If File.Exists(sCab) Then File.Delete(sCab)
        Using modal As New Modal()
            Dim frm As New FrmLogin
            frm.Show()
            ' Mono can't shell-open the downloaded .CAB: Process.Start throws after the download.
            Assert.Throws(Of ComponentModel.Win32Exception)(Sub() frm.MenuItem4.PerformClick())
            Assert.Equal({"최진버젼으로 재설치 하시겠습니까?"}, modal.Messages)
            frm.Close()
        End Using
        Assert.True(g_bInternet)
        Assert.StartsWith("Placeholder package", File.ReadAllText(sCab))

        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:9")
        Using modal As New Modal()
            DownLoad("http://www.vendor.example/download/MJ_AsMate.CAB")
            Assert.Equal({"인터넷 연결을 확인 후 재시도 하세요."}, modal.Messages)
        End Using
        Assert.False(g_bInternet)
    End Sub
End Class
