''' <summary>
''' Read-only view of one AS. m_nASCode must be set before FrmLoad, because the query only runs
''' from there. m_sCusCode is set by FrmOrder but not needed: the AS names its customer.
''' </summary>
Public Class FrmOrder_Detail
    Public m_nASCode As Long
    Public m_sCusCode As String

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, MenuItem2.Click
        Me.Close()
    End Sub

    Public Sub FrmLoad()
        Try
            Me.Text = g_sAppName
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ViewDetail()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ViewDetail()
        Dim sLBuf As String
        Dim sSQL As String
        Dim saRtn As String()

        Try
            For Each ctl As Control In Me.Controls
                If TypeOf ctl Is TextBox Then ctl.Text = ""
            Next

            sSQL = g_sLogginDBName + vbTab + g_sLogginUCode + vbTab + "002" + vbTab + "12" + vbCr
            sSQL = sSQL + " SELECT s.code, s.state, s.resvdate2, s.resvtime2, c.compname, p.name "
            sSQL = sSQL + ", c.addr1, c.addr2, c.telno1, c.hpno, s.charge, s.dealbigo "
            sSQL = sSQL + " FROM aslist_m as s, product as p, customer as c "
            sSQL = sSQL + " WHERE s.ccode = c.code "
            sSQL = sSQL + " AND s.pcode = p.code "
            sSQL = sSQL + " AND s.code = " & m_nASCode

            sLBuf = GetSQLResult(sSQL)
            ' "e" is an error; "s" alone means no such AS, so the boxes stay blank.
            If sLBuf.Substring(0, 1) = "e" Then
                MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Exit Sub
            ElseIf sLBuf <> "s" Then
                sLBuf = sLBuf.Substring(1)
                If Strings.Right(sLBuf, 1) = vbCr Then
                    sLBuf = Strings.Left(sLBuf, Len(sLBuf) - 1)
                End If
                saRtn = sLBuf.Split(vbTab)
                TxtCode.Text = saRtn(0)
                If saRtn(1) = "0" Then
                    TxtGubun.Text = "대기"
                ElseIf saRtn(1) = "9" Then
                    TxtGubun.Text = "완료"
                Else
                    TxtGubun.Text = "???"
                End If
                TxtDate.Text = saRtn(2)
                TxtTime.Text = saRtn(3)
                TxtName.Text = saRtn(4)
                TxtProd.Text = saRtn(5)
                TxtAddr.Text = saRtn(6) + " " + saRtn(7)
                TxtTel.Text = saRtn(8)
                TxtHP.Text = saRtn(9)
                TxtCharge.Text = saRtn(10)
                TxtBigo.Text = saRtn(11)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
