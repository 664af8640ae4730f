Imports System.IO
Imports System.Data.SqlServerCe

''' <summary>
''' Jobs 1 and 2: the start (local store, single-instance check) and the first-run registration.
''' </summary>
Public Class StartTests
    Private ReadOnly m_sDb As String = Path.Combine(APP_Path, "DBS", "dbMain.sdf")

    <Fact>
    Public Sub FirstRunMakesTheLocalStoreWithOptionsAndPdacard()
        If Directory.Exists(Path.Combine(APP_Path, "DBS")) Then Directory.Delete(Path.Combine(APP_Path, "DBS"), True)

        g_sLogginDBName = ""
        Assert.True(InitApp())

        Assert.True(File.Exists(m_sDb))
        Assert.Equal("", g_sLogginDBName)
        Assert.Equal("기본", GetOptionValue("Nothing", "기본"))
        Assert.True(SetOptionValue("PrtMemo", "it's 감사"))
        Assert.True(SetOptionValue("PrtMemo", "다음에 또"))
        Assert.Equal("다음에 또", GetOptionValue("PrtMemo"))
        Assert.Equal(1L, GetSQLCount("options", "code = 'PrtMemo'"))
        Assert.True(SQLEXECUTE("INSERT INTO pdacard (gubun, appprice) VALUES (0, 1000)"))
        Assert.True(SQLEXECUTE("INSERT INTO pdacard (gubun, appprice) VALUES (1, 2000)"))
        Assert.Equal(1L, GetSQLCount("pdacard", "code = 2 AND appprice = 2000"))
        ' A second CreateDB on an existing store fails, as SQL Server Compact's does.
        Assert.False(CreateDB())
        Assert.False(SQLEXECUTE("SELECT * FROM nowhere"))
        ' Without its table a setting can't be stored, and says so.
        Assert.True(SQLEXECUTE("DROP TABLE options"))
        Try
            Assert.Equal(0L, GetSQLCount("options"))
            Assert.False(SetOptionValue("PrtMemo", "감사"))
        Finally
            Directory.Delete(Path.Combine(APP_Path, "DBS"), True)
        End Try
    End Sub

    <Fact>
    Public Sub RegistrationRefusesAnEmptyNameAndKeepsAName()
        InitApp()
        Using modal As New Modal()
            Dim frm As New FrmAttestation
            frm.Show()
            frm.BtnOk.PerformClick()
            Assert.Equal({"DB명을 입력해 주십시요"}, modal.Messages)
            Assert.True(frm.Visible)
            Assert.False(g_bAttestation)

            frm.TxtDBName.Text = " asmate "
            frm.BtnOk.PerformClick()
            Assert.True(g_bAttestation)
            Assert.False(frm.Visible)
        End Using
        Assert.Equal("asmate", g_sLogginDBName)
        g_sLogginDBName = ""
        InitApp()
        Assert.Equal("asmate", g_sLogginDBName)

        Dim frm2 As New FrmAttestation
        frm2.Show()
        frm2.BtnClose.PerformClick()
        Assert.False(g_bAttestation)
    End Sub

    <Fact>
    Public Sub SecondStartSaysItIsRunningAndOpensNoLogin()
        InitApp()
        SetOptionValue("DBName", "asmate")
        g_sLogginDBName = ""
        g_bAttestation = False
        Dim first As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(APP_Path, "MJ_AsMate.exe") & """") With {.UseShellExecute = False})
        Try
            Threading.Thread.Sleep(5000)
            Assert.False(first.HasExited)
            Using modal As New Modal()
                ModMain.main()
                Assert.Equal({"이미 프로그램 실행중입니다."}, modal.Messages)
                Assert.Empty(modal.Forms)
                Assert.False(g_bAttestation)
                ' main ends the program with Application.Exit; a dialog takes the quit it leaves.
                Dim drain As New Form
                drain.ShowDialog()
            End Using
        Finally
            first.Kill()
        End Try
    End Sub
End Class
