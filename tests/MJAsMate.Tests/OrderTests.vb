Imports System.Net

''' <summary>
''' Jobs 6 to 11: main screen, AS reception list, detail, claim, customer view and keypad.
''' </summary>
Public Class OrderTests

    Public Sub New()
        SignIn()
        ResetSample()
    End Sub

    Private Function OpenOrder(ByVal iGubun As Integer) As FrmOrder
        Dim frm As New FrmOrder
        frm.Show()
        frm.DTdate1.Value = Today.AddDays(-3)
        frm.DTdate2.Value = Today.AddDays(3)
        frm.CmbGubun.SelectedIndex = iGubun
        frm.BtnSelect.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub MainShowsSignInAndOpensTheScreensAndAsksBeforeClosing()
        Dim frm As New FrmMain
        frm.Show()
        Assert.Equal("김기사", frm.TxtUser.Text)
        Assert.Equal("명진테크", frm.TxtOffice.Text)
        Assert.Equal("Ver. 2.2.6", frm.labVer.Text)

        Dim opened As New List(Of String)
        For Each open As Action In New Action() {AddressOf frm.ImgBtnOrder.PerformClick, AddressOf frm.MenuItem4.PerformClick,
                                                 AddressOf frm.ImgBtnManage.PerformClick, AddressOf frm.MenuItem5.PerformClick,
                                                 AddressOf frm.ImgBtnOption.PerformClick, AddressOf frm.MenuItem3.PerformClick}
            open()
            Dim top As Form = Application.OpenForms.Cast(Of Form)().Last()
            opened.Add(top.Name)
            top.Close()
        Next
        Assert.Equal({"FrmOrder", "FrmOrder", "FrmManage", "FrmManage", "FrmOption", "FrmOption"}, opened)

        Using modal As New Modal With {.Answer = DialogResult.No}
            frm.MenuItem2.PerformClick()
            Assert.True(frm.Visible)
            modal.Answer = DialogResult.Yes
            frm.MenuItem2.PerformClick()
            Assert.Equal({"프로그램을 종료 하시겠습니까?", "프로그램을 종료 하시겠습니까?"}, modal.Messages)
        End Using
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Public Sub PeriodPresetsSetTheDates()
        Dim frm As New FrmOrder
        frm.Show()
        frm.MenuItem5.PerformClick()
        Assert.Equal(Today, frm.DTdate1.Value)
        Assert.Equal(Today, frm.DTdate2.Value)
        AssertPeriods({frm.MenuItem6, frm.MenuItem7, frm.MenuItem8, frm.MenuItem10, frm.MenuItem11, frm.MenuItem12, frm.MenuItem13}, frm.DTdate1, frm.DTdate2)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ListFiltersByStatusAndAsNumberAndLeavesOutClaimedPending()
        Dim frm As FrmOrder = OpenOrder(0)
        Assert.Equal("1004,1002,1001", Codes(frm.DGMain))
        Assert.True(frm.PnlSelect.Visible)
        frm.CmbGubun.SelectedIndex = 1
        frm.BtnSelect.PerformClick()
        Assert.Equal("1002,1001", Codes(frm.DGMain))
        frm.CmbGubun.SelectedIndex = 2
        frm.BtnSelect.PerformClick()
        Assert.Equal("1004", Codes(frm.DGMain))
        Assert.Equal("완료", frm.DGMain(0, 0).ToString())

        frm.CmbGubun.SelectedIndex = 0
        Using modal As New Modal(Sub(f)
                                     Dim num As FrmNum = CType(f, FrmNum)
                                     num.BtnNum1.PerformClick()
                                     num.BtnNum00.PerformClick()
                                     num.BtnNum2.PerformClick()
                                     num.BtnApply.PerformClick()
                                 End Sub)
            frm.DGMain.Focus()
            TapAt(frm.TxtRec)
            Assert.Equal("1002", frm.TxtRec.Text)
            frm.BtnSelect.PerformClick()
            Assert.Equal("1002", Codes(frm.DGMain))

            modal.OnForm = Sub(f) CType(f, FrmNum).BtnClose.PerformClick()
            frm.BtnClear.PerformClick()
            Application.DoEvents()
            Assert.Equal({"FrmNum", "FrmNum"}, modal.Forms)
        End Using
        Assert.Equal("", frm.TxtRec.Text)
        frm.BtnSelect.PerformClick()
        Assert.Equal("1004,1002,1001", Codes(frm.DGMain))

        frm.DTdate1.Value = Today.AddDays(10)
        frm.DTdate2.Value = Today.AddDays(11)
        frm.BtnSelect.PerformClick()
        Assert.Equal("", Codes(frm.DGMain))
        Using modal As New Modal()
            frm.BtnDetail.PerformClick()
            frm.BtnChois.PerformClick()
            frm.BtnCus.PerformClick()
            Assert.Equal({"내역이 없습니다.", "내역이 없습니다.", "내역이 없습니다."}, modal.Messages)
        End Using

        SockIp = IPAddress.Parse("127.0.0.3")
        Using modal As New Modal()
            frm.BtnSelect.PerformClick()
            Assert.Equal({"전송데이타에 문제가 발생했습니다."}, modal.Messages)
        End Using
        frm.Close()
    End Sub

    <Fact>
    Public Sub DetailAndCustomerShowTheRow()
        Dim frm As FrmOrder = OpenOrder(0)
        frm.DGMain.CurrentCell = New DataGridCell(2, 0)
        Dim shown As New List(Of String)
        Using modal As New Modal(Sub(f)
                                     If TypeOf f Is FrmOrder_Detail Then
                                         Dim d As FrmOrder_Detail = CType(f, FrmOrder_Detail)
                                         shown.Add(String.Join("|", d.TxtCode.Text, d.TxtGubun.Text, d.TxtName.Text, d.TxtProd.Text, d.TxtAddr.Text, d.TxtHP.Text, d.TxtBigo.Text))
                                         d.BtnClose.PerformClick()
                                     Else
                                         Dim c As FrmCusinfo = CType(f, FrmCusinfo)
                                         shown.Add(String.Join("|", c.TxtCode.Text, c.TxtName.Text, c.TxtTel.Text, c.TxtDam.Text))
                                         c.MenuItem2.PerformClick()
                                     End If
                                 End Sub)
            frm.BtnDetail.PerformClick()
            frm.BtnCus.PerformClick()
            Assert.Empty(modal.Messages)
        End Using
        Assert.Equal({"1001|대기|한빛식당|냉장고 RF-900|서울시 강남구 역삼로 1 1층|010-1234-0001|전원이 안 켜짐",
                      "C001|한빛식당|02-111-1111|김기사"}, shown)

        SockIp = IPAddress.Parse("127.0.0.3")
        Using modal As New Modal()
            Dim detail As FrmOrder_Detail = MJ_AsMate.My.MyProject.Forms.FrmOrder_Detail
            detail.m_nASCode = 1002
            detail.FrmLoad()
            Assert.Equal({"전송데이타에 문제가 발생했습니다."}, modal.Messages)
            Assert.Equal("", detail.TxtCode.Text)
        End Using
        frm.Close()
    End Sub

    <Fact>
    Public Sub ClaimRefusesCompletedAndTakenRowsAndClaimsAFreeOne()
        Dim frm As FrmOrder = OpenOrder(0)
        Using modal As New Modal()
            frm.DGMain.CurrentCell = New DataGridCell(0, 0)
            frm.BtnChois.PerformClick()
            Sql("UPDATE aslist_m SET charge = 'U02' WHERE code = 1001")
            frm.DGMain.CurrentCell = New DataGridCell(2, 0)
            frm.BtnChois.PerformClick()
            frm.DGMain.CurrentCell = New DataGridCell(1, 0)
            frm.BtnChois.PerformClick()
            Assert.Equal({"이미 완료 되어진 AS 입니다.", "이미 선택 되어진 AS 입니다.", "해당 AS를 선택 하시겠습니까?", "선택완료"}, modal.Messages)
        End Using
        Assert.Equal("1004,1001", Codes(frm.DGMain))
        Assert.Equal("U01", GetRecordSVR("aslist_m", "charge", "code = 1002"))

        ' The server can't be reached: nothing is claimed and the row stays.
        SockIp = IPAddress.Parse("127.0.0.3")
        Using modal As New Modal()
            frm.DGMain.CurrentCell = New DataGridCell(1, 0)
            frm.BtnChois.PerformClick()
            Assert.Equal({"해당 AS를 선택 하시겠습니까?", "선택오류!!!"}, modal.Messages)
        End Using
        Assert.Equal("1004,1001", Codes(frm.DGMain))

        ' Sorted by time with a header tap, the first row shown is 1001: that one goes.
        SockIp = IPAddress.Loopback
        Sql("UPDATE aslist_m SET charge = '' WHERE code = 1001")
        TapHeader(frm.DGMain, 2)
        frm.DGMain.CurrentCell = New DataGridCell(0, 0)
        Using modal As New Modal()
            frm.BtnChois.PerformClick()
        End Using
        Assert.Equal("1004", Codes(frm.DGMain))
        frm.Close()
    End Sub

    <Fact>
    Public Sub KeypadBuildsTheNumber()
        Dim num As New FrmNum
        num.Show()
        For Each b As Button In {num.BtnNum3, num.BtnNum4, num.BtnNum5, num.BtnNum6, num.BtnNum7, num.BtnNum8, num.BtnNum9, num.BtnNum0, num.BtnNum00, num.BtnNumZum, num.BtnNum5}
            b.PerformClick()
        Next
        Assert.Equal("3456789000.5", num.TxtNum.Text)
        num.BtnBack.PerformClick()
        num.BtnMinus.PerformClick()
        num.BtnMinus.PerformClick()
        Assert.Equal("-3456789000.", num.TxtNum.Text)
        num.BtnApply.PerformClick()
        Assert.Equal("-3456789000", g_sNum)
        Assert.False(g_bNumView)

        num = New FrmNum
        num.Show()
        num.BtnNum1.PerformClick()
        num.BtnDel.PerformClick()
        num.BtnBack.PerformClick()
        num.BtnApply.PerformClick()
        Assert.Equal("0", g_sNum)
        g_bNumView = True
        num = New FrmNum
        num.Show()
        num.BtnClose.PerformClick()
        Assert.False(g_bNumView)
        g_bNumView = True
    End Sub
End Class
