' Shows one customer's details in text boxes. A caller sets m_sCusCode and then calls FrmLoad,
' which titles and places the form and runs ViewDetail under a wait cursor. ViewDetail sends a
' header line and a SQL query through GetSQLResult, then copies the tab-separated reply fields
' into the text boxes by column position. The Close menu item and the Close button both just close
' the form.
Imports System.Data.SqlServerCe
Public Class FrmCusinfo
    Public m_nASCode As Long
    ''' <summary>
    ''' Customer code that ViewDetail looks up; set it before calling FrmLoad, because a blank code
    ''' stops the lookup with a message.
    ''' </summary>
    Public m_sCusCode As String
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Entry point after m_sCusCode is set; any exception raised here is swallowed without a
    ''' message.
    ''' </summary>
    Public Sub FrmLoad()
        Try
            Me.Text = g_sAppName
            Me.Location = New Point(10, 30)
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ViewDetail()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmCusinfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.BtnClose.Focus()
            Me.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ViewDetail()
        Dim sLBuf As String
        Dim sSQL As String
        Dim saRtn As String()

        Try

            If Trim(m_sCusCode) = "" Then
                MyMsgBox("코드가 정확하지 않습니다.")
                Exit Sub
            End If

            ''       조건 넣고 데이터 가져온다..
            sSQL = ""
            ' The first line, ended by vbCr, carries the login database name, the user code and
            ' two fixed fields, tab-separated, ahead of the query text.
            sSQL += g_sLogginDBName + vbTab + g_sLogginUCode + vbTab + "002" + vbTab + "16" + vbCr

            sSQL = sSQL + " SELECT "
            sSQL = sSQL + " c.code "
            sSQL = sSQL + ", c.compname "
            sSQL = sSQL + ", c.compalias "
            sSQL = sSQL + ", c.ceoname "
            sSQL = sSQL + ", c.compsn "
            sSQL = sSQL + ", c.telno1 "
            sSQL = sSQL + ", c.fax "
            sSQL = sSQL + ", c.hpno "
            sSQL = sSQL + ", c.zipcode "
            sSQL = sSQL + ", c.addr1 "
            sSQL = sSQL + ", c.addr2 "
            sSQL = sSQL + ", c.status "
            sSQL = sSQL + ", c.item "
            sSQL = sSQL + ", c.bigo "
            sSQL = sSQL + ", l.name "
            sSQL = sSQL + ", c.email "
            ' 조건 절..
            sSQL = sSQL + " FROM customer as c, local_user as l "
            sSQL = sSQL + " WHERE c.charge = l.code "
            ' Doubling single quotes keeps the code inside the string literal, e.g. O'Neil is sent
            ' as 'O''Neil'.
            sSQL = sSQL + " AND c.code = '" & Replace(m_sCusCode, "'", "''") & "' "
            ' 전송..
            sLBuf = GetSQLResult(sSQL)
            ' The reply's first character is a status: "e" aborts with a message, and a bare "s"
            ' leaves the boxes unchanged. Any other reply has its first character dropped before
            ' it is parsed. An empty reply makes Substring throw, and the Catch shows that
            ' exception's message.
            If sLBuf.Substring(0, 1) = "e" Then
                MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Exit Sub
            ElseIf sLBuf = "s" Then
            Else
                sLBuf = sLBuf.Substring(1)
                If Strings.Right(sLBuf, 1) = vbCr Then
                    sLBuf = Strings.Left(sLBuf, Len(sLBuf) - 1)
                End If
                ' Fields follow the SELECT column order, so index 14 is the name from local_user
                ' and 15 is the email; changing the column list shifts these indexes.
                saRtn = sLBuf.Split(vbTab)
                ' 데이타 붙인다..
                TxtCode.Text = saRtn(0)                             '   code
                TxtName.Text = saRtn(1)                             '   compname
                TxtName2.Text = saRtn(2)                            '   compalias
                TxtCEO.Text = saRtn(3)                              '   ceoname
                TxtTel.Text = saRtn(5)                              '   telno1
                TxtHP.Text = saRtn(7)                               '   Hpno
                TxtFax.Text = saRtn(6)                              '   Fax
                ' Zip code (8) and the first address line (9) share one box, separated by a space.
                TxtAddr1.Text = saRtn(8) + " " + saRtn(9)           '    ZipCode, Addr1
                TxtAddr2.Text = saRtn(10)                           '   Addr2
                TxtMail.Text = saRtn(15)                            '   email
                TxtSaupja.Text = saRtn(4)                           '   compsn
                TxtUpte.Text = saRtn(11)                            '   status
                TxtUpjong.Text = saRtn(12)                          '   item
                TxtDam.Text = saRtn(14)                             '   name
                TxtBigo.Text = saRtn(13)                            '   bigo
            End If 'If sLBuf.Substring(0, 1) = "e" Then
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BtnAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
