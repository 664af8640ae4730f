Imports System.IO

''' <summary>
''' Jobs 16 to 18: the deposit, the receipt on the printer stand-in, and the settings.
''' </summary>
Public Class ReceiptTests
    Private ReadOnly m_sDriver As String = Path.Combine(APP_Path, "Porti_IrDA.dll")
    Private ReadOnly m_sPrinted As String = Path.Combine(APP_Path, "Woosim_print.txt")

    Public Sub New()
        SignIn()
    End Sub

    Private Function OpenFixWithRows() As FrmFix
        Dim fix As New FrmFix With {.nASnum = 1003, .m_sCcode = "C003", .m_sCname = "대한문구"}
        fix.Show()
        fix.TxtPname.Text = "냉장고"
        fix.BtnProd.PerformClick()
        fix.TxtMoney.Text = "35000"
        fix.BtnInsert.PerformClick()
        fix.TxtMoney.Text = "12500"
        fix.BtnInsert.PerformClick()
        fix.TxtMoney.Text = "9000"
        fix.ChkFree.Checked = True
        fix.BtnInsert.PerformClick()
        Return fix
    End Function

    <Fact>
    Public Sub DepositRefusesZeroAndRecordsTheAmount()
        Dim before As Long = GetSQLCount("pdacard", "username = '대한문구' AND appprice = 30000")
        Dim shown As New List(Of String)
        Using modal As New Modal(Sub(f)
                                     If TypeOf f Is FrmNum Then
                                         CType(f, FrmNum).BtnNum3.PerformClick()
                                         CType(f, FrmNum).BtnNum00.PerformClick()
                                         CType(f, FrmNum).BtnNum00.PerformClick()
                                         CType(f, FrmNum).BtnApply.PerformClick()
                                         Exit Sub
                                     End If
                                     Dim rcv As FrmReceive = CType(f, FrmReceive)
                                     shown.Add(rcv.TxtName.Text & "|" & rcv.TxtCode.Text & "|" & rcv.TxtMoney.Text)
                                     rcv.BtnSave.PerformClick()
                                     shown.Add(rcv.Visible.ToString())
                                     TapAt(rcv.TxtMoney)
                                     rcv.BtnSave.PerformClick()
                                     If rcv.Visible Then rcv.BtnClose.PerformClick()
                                 End Sub)
            Dim fix As New FrmFix With {.nASnum = 1003, .m_sCcode = "C003", .m_sCname = "대한문구"}
            fix.Show()
            fix.BtnReceipt.PerformClick()
            fix.BtnReceipt.PerformClick()
            fix.Close()
            Assert.Equal({"입금액을 입력해 주십시요.", "입금 내역이 저장 되었습니다.", "입금액을 입력해 주십시요.", "입금 내역이 저장 되었습니다."}, modal.Messages)
            Assert.Equal({"FrmReceive", "FrmNum", "FrmReceive", "FrmNum"}, modal.Forms)
        End Using
        Assert.Equal({"대한문구|C003|", "True", "대한문구|C003|", "True"}, shown)
        Assert.Equal(before + 2, GetSQLCount("pdacard", "username = '대한문구' AND appprice = 30000 AND gubun = 0 AND appdate LIKE '" & Format(Now, "yyyy-MM-dd") & " %'"))
    End Sub

    <Fact>
    Public Sub ReceiptPrintsSupplierCustomerRowsTotalAndMemo()
        If File.Exists(m_sDriver) Then File.Delete(m_sDriver)
        If File.Exists(m_sPrinted) Then File.Delete(m_sPrinted)
        SetOptionValue("PrtMemo", "또 찾아주세요")
        Option_Variable()
        Dim fix As FrmFix = OpenFixWithRows()
        Using modal As New Modal()
            ' Mono keeps a driver it could not load for the rest of the run, so the case without
            ' the driver is the settings' own (SettingsShowStoreAndReload).
            Dim opt As New FrmOption
            opt.FrmLoad()
            opt.Show()
            opt.BtnSave.PerformClick()
            Assert.True(File.Exists(m_sDriver))

            fix.BtnPrt.PerformClick()
            Assert.Equal({"출력 데이타 전송35Byte"}, modal.Messages)
        End Using
        Dim sReceipt As String = File.ReadAllText(m_sPrinted)
        fix.Close()
        For Each sLine As String In {"공  급  자:명진테크", "사업장  NO:123-45-67890", "공급받는자:대한문구", "주      소:성남시 분당구 판교로 3 2층",
                                     "상  품  명:냉장고 RF-900", "금      액:12500", "유  무  상:무상", "합계:     47,500", "또 찾아주세요"}
            Assert.Contains(sLine & vbLf, sReceipt)
        Next
        Assert.Matches("발행시간: \d{4}-\d\d-\d\d  " & Format(Now, "HH") & ":\d\d:\d\d", sReceipt)
    End Sub

    <Fact>
    Public Sub SettingsShowStoreAndReload()
        For Each sKey As String In {"PDAKind", "PrtKind", "PrtPORT", "PrtRATE", "PrtPRO", "PrtMemo"}
            SQLEXECUTE("DELETE FROM options WHERE code = '" & sKey & "'")
        Next
        Dim opt As New FrmOption
        opt.FrmLoad()
        opt.Show()
        Assert.Equal("삼성전자 M4650|Woosim_Basic|COM1|9600 BPS|USE|감사합니다.",
                     String.Join("|", opt.CmbPdaKind.Text, opt.CmbPrtKind.Text, opt.CmbPrtPort.Text, opt.CmbPrtRate.Text, opt.CmbPrtPro.Text, opt.TxtMemo.Text))
        opt.CmbPrtPort.SelectedIndex = 2
        opt.CmbPrtRate.SelectedIndex = 4
        opt.CmbPrtPro.SelectedIndex = 1
        opt.TxtMemo.Text = "늘 고맙습니다"
        opt.BtnCancle.PerformClick()
        Assert.Equal("0", GetOptionValue("PrtPORT", "0"))

        opt = New FrmOption
        opt.FrmLoad()
        opt.Show()
        opt.CmbPrtPort.SelectedIndex = 2
        opt.CmbPrtRate.SelectedIndex = 4
        opt.CmbPrtPro.SelectedIndex = 1
        opt.TxtMemo.Text = "늘 고맙습니다"
        opt.BtnSave.PerformClick()
        Assert.False(opt.Visible)
        Assert.Equal("2|4|1|늘 고맙습니다", String.Join("|", GetOptionValue("PrtPORT"), GetOptionValue("PrtRATE"), GetOptionValue("PrtPRO"), GetOptionValue("PrtMemo")))
        Assert.Equal("2|4|1|늘 고맙습니다", String.Join("|", g_iPrtPORT, g_iPrtRATE, g_iPrtPRO, g_sPrtMemo))

        opt = New FrmOption
        opt.FrmLoad()
        opt.Show()
        Assert.Equal("COM3|115200 BPS|NOT USE", String.Join("|", opt.CmbPrtPort.Text, opt.CmbPrtRate.Text, opt.CmbPrtPro.Text))

        ' Without the driver to copy nothing is stored and the form stays.
        Dim sSource As String = Path.Combine(APP_Path, "Print", "Porti_삼성_M4650.dll")
        File.Move(sSource, sSource & ".away")
        Try
            Using modal As New Modal()
                opt.CmbPrtPort.SelectedIndex = 5
                opt.BtnSave.PerformClick()
                Assert.Single(modal.Messages)
            End Using
        Finally
            File.Move(sSource & ".away", sSource)
        End Try
        Assert.True(opt.Visible)
        Assert.Equal("2", GetOptionValue("PrtPORT"))
        opt.Close()
    End Sub
End Class
