Imports System.Net

''' <summary>
''' Jobs 12 to 15: my AS list, giving back a claim, the processing entry with its searches, and
''' sending it.
''' </summary>
Public Class ManageTests

    Public Sub New()
        SignIn()
        ResetSample()
    End Sub

    Private Function OpenManage() As FrmManage
        Dim frm As New FrmManage
        frm.Show()
        frm.DTdate1.Value = Today.AddDays(-3)
        frm.DTdate2.Value = Today.AddDays(3)
        frm.BtnSelect.PerformClick()
        Return frm
    End Function

    Private Function OpenFix() As FrmFix
        Dim frm As New FrmFix With {.nASnum = 1003, .m_sCcode = "C003", .m_sCname = "대한문구"}
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub MyListShowsThePendingClaimsOfTheUserInThePeriod()
        Sql("UPDATE aslist_m SET charge = 'U01' WHERE code = 1002")
        Dim frm As FrmManage = OpenManage()
        Assert.Equal("1002,1003", Codes(frm.DGMain))
        Assert.True(frm.PnlSelect.Visible)
        frm.MenuItem5.PerformClick()
        frm.BtnSelect.PerformClick()
        Assert.Equal("1003", Codes(frm.DGMain))
        Assert.Equal("대기", frm.DGMain(0, 0).ToString())

        AssertPeriods({frm.MenuItem6, frm.MenuItem7, frm.MenuItem8, frm.MenuItem10, frm.MenuItem11, frm.MenuItem12, frm.MenuItem13}, frm.DTdate1, frm.DTdate2)

        g_sLogginUCode = "U02"
        frm.MenuItem13.PerformClick()
        frm.BtnSelect.PerformClick()
        Assert.Equal("1005", Codes(frm.DGMain))

        SockIp = IPAddress.Parse("127.0.0.3")
        Using modal As New Modal()
            frm.BtnSelect.PerformClick()
            Assert.Equal({"전송데이타에 문제가 발생했습니다."}, modal.Messages)
        End Using
        frm.Close()
    End Sub

    <Fact>
    Public Sub GiveBackReleasesTheClaim()
        Dim frm As FrmManage = OpenManage()
        Using modal As New Modal With {.Answer = DialogResult.No}
            frm.BtnCancle.PerformClick()
            Assert.Equal("1003", Codes(frm.DGMain))
            modal.Answer = DialogResult.Yes
            frm.BtnCancle.PerformClick()
            Assert.Equal({"해당 AS를 선택 취소 하시겠습니까?", "해당 AS를 선택 취소 하시겠습니까?", "선택 취소 완료"}, modal.Messages)
        End Using
        Assert.Equal("", Codes(frm.DGMain))
        Assert.Equal("", GetRecordSVR("aslist_m", "charge", "code = 1003"))
        Using modal As New Modal()
            frm.BtnDetail.PerformClick()
            frm.BtnCus.PerformClick()
            frm.BtnManage.PerformClick()
            frm.BtnCancle.PerformClick()
            Assert.Equal({"내역이 없습니다.", "내역이 없습니다.", "내역이 없습니다.", "내역이 없습니다."}, modal.Messages)
        End Using

        ResetSample()
        frm.BtnSelect.PerformClick()
        SockIp = IPAddress.Parse("127.0.0.3")
        Using modal As New Modal()
            frm.BtnCancle.PerformClick()
            Assert.Equal({"해당 AS를 선택 취소 하시겠습니까?", "취소오류!!!"}, modal.Messages)
        End Using
        Assert.Equal("1003", Codes(frm.DGMain))

        ' Sorted by date with a header tap, the first row shown is 1003: that one goes.
        SockIp = IPAddress.Loopback
        Sql("UPDATE aslist_m SET charge = 'U01' WHERE code = 1002")
        frm.BtnSelect.PerformClick()
        TapHeader(frm.DGMain, 1)
        frm.DGMain.CurrentCell = New DataGridCell(0, 0)
        Using modal As New Modal()
            frm.BtnCancle.PerformClick()
        End Using
        Assert.Equal("1002", Codes(frm.DGMain))
        Assert.Equal("", GetRecordSVR("aslist_m", "charge", "code = 1003"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DetailAndCustomerShowTheClaimedRow()
        Dim frm As FrmManage = OpenManage()
        Dim shown As New List(Of String)
        Using modal As New Modal(Sub(f)
                                     If TypeOf f Is FrmOrder_Detail Then
                                         Dim d As FrmOrder_Detail = CType(f, FrmOrder_Detail)
                                         shown.Add(String.Join("|", d.TxtCode.Text, d.TxtGubun.Text, d.TxtTime.Text, d.TxtTel.Text, d.TxtCharge.Text))
                                         d.MenuItem2.PerformClick()
                                     Else
                                         Dim c As FrmCusinfo = CType(f, FrmCusinfo)
                                         shown.Add(String.Join("|", c.TxtCode.Text, c.TxtName.Text, c.TxtAddr1.Text))
                                         c.BtnClose.PerformClick()
                                     End If
                                 End Sub)
            frm.BtnDetail.PerformClick()
            frm.BtnCus.PerformClick()
        End Using
        Assert.Equal({"1003|대기|16:30|031-333-3333|U01", "C003|대한문구|13500 성남시 분당구 판교로 3"}, shown)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ProcessOpensTheEntryForTheRowAndSendingCompletesTheAs()
        Sql("UPDATE aslist_m SET charge = 'U01' WHERE code = 1001")
        Dim frm As FrmManage = OpenManage()
        Dim seen As New List(Of String)
        Using modal As New Modal(Sub(f)
                                     Dim fix As FrmFix = CType(f, FrmFix)
                                     seen.Add(fix.TxtASnum.Text & "|" & fix.m_sCname)
                                     fix.TxtPname.Text = "냉장고"
                                     fix.BtnProd.PerformClick()
                                     fix.BtnInsert.PerformClick()
                                     fix.BtnInsert.PerformClick()
                                     TapHeader(fix.DGMain, 0)
                                     fix.BtnSend.PerformClick()
                                     fix.MenuItem2.PerformClick()
                                 End Sub)
            frm.DGMain.CurrentCell = New DataGridCell(1, 0)
            frm.BtnManage.PerformClick()
            Assert.Equal("1001", Codes(frm.DGMain))
            ' The same form opened a second time works as the first time.
            frm.BtnManage.PerformClick()
            Assert.Equal({"처리 내용을 전송하시겠습니까?", "전송 완료 되었습니다", "처리 내용을 전송하시겠습니까?", "전송 완료 되었습니다"}, modal.Messages)
        End Using
        Assert.Equal({"1003|대한문구", "1001|한빛식당"}, seen)
        Assert.Equal("", Codes(frm.DGMain))
        Assert.Equal("s9" & vbCr & "9" & vbCr, Sql("SELECT state FROM aslist_m WHERE code IN (1001, 1003)"))
        Assert.Equal("s1001" & vbTab & "2" & vbCr & "1003" & vbTab & "2" & vbCr, Sql("SELECT mcode, COUNT(*) FROM aslist_d WHERE pcode = 'P01' GROUP BY mcode ORDER BY mcode"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ProductSearchTakesOneMatchListsSeveralAndSaysWhenNone()
        Dim fix As FrmFix = OpenFix()
        Dim picks As New Queue(Of Action(Of FrmProdSearch))
        picks.Enqueue(Sub(p)
                          p.DGMain.CurrentCell = New DataGridCell(2, 0)
                          p.BtnSelect.PerformClick()
                      End Sub)
        ' A header tap sorts the list and a tap below the rows picks nothing; the next list comes
        ' unsorted.
        picks.Enqueue(Sub(p)
                          TapHeader(p.DGMain, 1)
                          TapAt(p.DGMain, 50, p.DGMain.Height - 30)
                          p.BtnClose.PerformClick()
                      End Sub)
        picks.Enqueue(Sub(p) TapRow(p.DGMain, 1))
        picks.Enqueue(Sub(p) p.BtnClose.PerformClick())
        picks.Enqueue(Sub(p) p.MenuItem1.PerformClick())
        Using modal As New Modal(Sub(f) picks.Dequeue()(CType(f, FrmProdSearch)))
            fix.TxtPname.Text = "없는 상품"
            fix.BtnProd.PerformClick()
            fix.TxtPname.Text = "냉장고"
            fix.BtnProd.PerformClick()
            Assert.Equal("냉장고 RF-900|P01", fix.TxtPname.Text & "|" & fix.TxtPcode.Text)
            fix.TxtPname.Text = ""
            fix.BtnProd.PerformClick()
            Assert.Equal("에어컨 AC-20|P02", fix.TxtPname.Text & "|" & fix.TxtPcode.Text)
            fix.TxtPname.Text = ""
            fix.BtnProd.PerformClick()
            Assert.Equal("|P02", fix.TxtPname.Text & "|" & fix.TxtPcode.Text)
            fix.BtnProd.PerformClick()
            Assert.Equal("세탁기 WM-15|P03", fix.TxtPname.Text & "|" & fix.TxtPcode.Text)
            fix.TxtPname.Text = ""
            fix.BtnProd.PerformClick()
            Assert.Equal("|P03", fix.TxtPname.Text & "|" & fix.TxtPcode.Text)
            fix.BtnProd.PerformClick()
            Assert.Equal({"검색된 상품이 없습니다."}, modal.Messages)
            Assert.Equal(5, modal.Forms.Count)
        End Using
        Assert.Equal("냉장고 RF-900|P01", fix.TxtPname.Text & "|" & fix.TxtPcode.Text)
        fix.BtnPClear.PerformClick()
        Assert.Equal("|", fix.TxtPname.Text & "|" & fix.TxtPcode.Text)
        fix.Close()
    End Sub

    <Fact>
    Public Sub CauseAndResultSearchesNeedAProductAndBringTheAmount()
        Dim fix As FrmFix = OpenFix()
        Dim headers As New List(Of String)
        Dim picks As New Queue(Of Action(Of FrmCode))
        picks.Enqueue(Sub(c)
                          c.DGMain.CurrentCell = New DataGridCell(1, 0)
                          c.MenuItem1.PerformClick()
                      End Sub)
        picks.Enqueue(Sub(c)
                          TapHeader(c.DGMain, 1)
                          TapAt(c.DGMain, 50, c.DGMain.Height - 30)
                          c.BtnClose.PerformClick()
                      End Sub)
        picks.Enqueue(Sub(c)
                          headers.Add(c.DGMain.TableStyles(0).GridColumnStyles(1).HeaderText)
                          TapRow(c.DGMain, 1)
                      End Sub)
        picks.Enqueue(Sub(c) c.BtnClose.PerformClick())
        Using modal As New Modal(Sub(f) picks.Dequeue()(CType(f, FrmCode)))
            fix.BtnResion.PerformClick()
            fix.BtnResult.PerformClick()
            fix.TxtPcode.Text = "P03"
            fix.BtnResion.PerformClick()
            fix.TxtPcode.Text = "P01"
            fix.BtnResion.PerformClick()
            Assert.Equal("냉매 누설|2", fix.TxtRname.Text & "|" & fix.TxtRcode.Text)
            fix.TxtRname.Text = ""
            fix.BtnResion.PerformClick()
            Assert.Equal("|2", fix.TxtRname.Text & "|" & fix.TxtRcode.Text)
            fix.BtnResult.PerformClick()
            Assert.Equal("냉매 충전|12|50000", fix.TxtTname.Text & "|" & fix.TxtTcode.Text & "|" & fix.TxtMoney.Text)
            fix.BtnResult.PerformClick()
            Assert.Equal("냉매 충전|12", fix.TxtTname.Text & "|" & fix.TxtTcode.Text)
            fix.TxtPcode.Text = "P02"
            fix.TxtTname.Text = ""
            fix.BtnResult.PerformClick()
            Assert.Equal("필터 청소|13|15000", fix.TxtTname.Text & "|" & fix.TxtTcode.Text & "|" & fix.TxtMoney.Text)
            Assert.Equal({"상품을 먼저 검색하세요.", "상품을 먼저 검색하세요.", "검색된 원인코드가 없습니다."}, modal.Messages)
        End Using
        Assert.Equal({"AS 결과코드"}, headers)
        fix.BtnRClear.PerformClick()
        fix.BtnTClear.PerformClick()
        Assert.Equal("|||", fix.TxtRname.Text & "|" & fix.TxtRcode.Text & "|" & fix.TxtTname.Text & "|" & fix.TxtTcode.Text)
        fix.Close()
    End Sub

    <Fact>
    Public Sub EntryAddsAndRemovesRowsAndSendingNeedsTheServer()
        Dim fix As FrmFix = OpenFix()
        Using modal As New Modal()
            fix.BtnDel.PerformClick()
            fix.BtnSend.PerformClick()
            fix.BtnPrt.PerformClick()
            Assert.Equal({"삭제 할 데이터가 없습니다.", "전송 데이타가 없습니다.", "출력할 데이터가 없습니다."}, modal.Messages)
        End Using
        Using modal As New Modal(Sub(f)
                                     Dim num As FrmNum = CType(f, FrmNum)
                                     num.BtnNum2.PerformClick()
                                     num.BtnNum5.PerformClick()
                                     num.BtnNum00.PerformClick()
                                     num.BtnNum0.PerformClick()
                                     num.BtnApply.PerformClick()
                                 End Sub)
            fix.BtnInsert.PerformClick()
            fix.TxtPname.Text = "냉장고"
            fix.BtnProd.PerformClick()
            fix.TxtASnum.Text = ""
            fix.BtnInsert.PerformClick()
            fix.TxtASnum.Text = "1003"
            fix.DGMain.Focus()
            TapAt(fix.TxtMoney)
            fix.TxtMemo.Text = "콤프레셔 교체"
            fix.BtnInsert.PerformClick()
            fix.ChkFree.Checked = True
            fix.TxtRname.Text = "냉매 누설"
            fix.TxtRcode.Text = "2"
            fix.BtnInsert.PerformClick()
            Assert.Equal({"상품을 검색 하세요.", "AS번호가 정상적이지 않습니다."}, modal.Messages)
            Assert.Equal({"FrmNum"}, modal.Forms)
        End Using
        Dim dt As DataTable = CType(fix.DGMain.DataSource, DataTable)
        Assert.Equal("냉장고 RF-900|원인코드 미정|결과코드 미정|25000|콤프레셔 교체|유상|P01|||0|1003|C003", String.Join("|", dt.Rows(0).ItemArray))
        Assert.Equal("0|무상|1", String.Join("|", dt.Rows(1)(3), dt.Rows(1)(5), dt.Rows(1)(9)))
        Assert.Equal("", fix.TxtMoney.Text)

        Using modal As New Modal With {.Answer = DialogResult.No}
            ' Sorted by cause with a header tap, the first row shown is the free one: that one goes.
            TapHeader(fix.DGMain, 1)
            fix.DGMain.CurrentCell = New DataGridCell(0, 0)
            fix.BtnDel.PerformClick()
            Assert.Equal(2, dt.Rows.Count)
            modal.Answer = DialogResult.Yes
            fix.BtnDel.PerformClick()
            Assert.Equal("25000", dt.Rows(0)(3))

            ' The server can't be reached: the rows stay to be sent again.
            SockIp = IPAddress.Parse("127.0.0.3")
            fix.BtnSend.PerformClick()
            Assert.Equal(1, dt.Rows.Count)
            SockIp = IPAddress.Loopback
            modal.Answer = DialogResult.No
            fix.BtnSend.PerformClick()
            Assert.Equal({"선택된 자료를 정말로 삭제 하시겠습니까?", "선택된 자료를 정말로 삭제 하시겠습니까?",
                          "처리 내용을 전송하시겠습니까?", "전송에 실패하였습니다.", "처리 내용을 전송하시겠습니까?"}, modal.Messages)
        End Using
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("s0" & vbCr, Sql("SELECT state FROM aslist_m WHERE code = 1003"))
        fix.Close()
    End Sub
End Class
