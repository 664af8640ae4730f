' Collects after-service entries for one service number into an in-memory table shown in a grid,
' then either sends them as one tab- and CR-delimited message through GetSQLResult or prints them
' as a receipt through the printer DLL. Load builds the twelve string columns and their grid
' style. The search buttons fill paired name and code boxes through FrmProdSearch and FrmCode, and
' BtnInsert turns the boxes into a row. The COL_ constants tie the column order in GradeReset, the
' style order in CreateStyleTrade, and every row read and write together. Closing the form empties
' the table's columns and the DataSet so the next Load can add them again, and the caller's
' nASnum, m_sCcode and m_sCname are read from Load onward.
Imports System.Data.DataSet
Imports System.Windows.Forms
Imports System.Data.SqlServerCe
Imports System.Timers
Imports System.Runtime.InteropServices

Public Class FrmFix
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds DT only. BtnSend_Click empties its rows through DTS.Clear, and DGClearAll removes the
    ''' table from it on close.
    ''' </summary>
    Dim DTS As New DataSet
    ''' <summary>
    ''' The name "ASinsert" must equal ts.MappingName in CreateStyleTrade, or the grid does not
    ''' apply that style and the hidden code columns become visible.
    ''' </summary>
    Dim DT As New DataTable("ASinsert")

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

    Private Sub FrmFix_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Call DGClearAll()
    End Sub

    ''' <summary>
    ''' Load adds the columns and the table again. Re-adding a column name that already exists, or a
    ''' table that already belongs to a DataSet, throws, so both are cleared when the form closes.
    ''' A sort set by a header tap would outlive its column and break the next entry, so it goes first.
    ''' </summary>
    Private Sub DGClearAll()
        Try
            ' BindingContext(DT) gives the CurrencyManager the grid is bound through, and its List
            ' is the DataView the grid shows, so the sort is cleared on the same view the header
            ' taps changed.
            CType(CType(BindingContext(DT), CurrencyManager).List, DataView).Sort = ""
            DT.Columns.Clear()
            DTS.Tables.Clear()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: GradeReset must run before any row is added, and CtrReset blanks TxtASnum, so
    ''' nASnum is written only after it.
    ''' </summary>
    Private Sub FrmFix_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
        Call GradeReset(DGMain, DTS, DT)
        Call CtrReset()
        ' nASnum is a Long, so a caller that never sets it shows "0", which is not blank and
        ' passes BtnInsert's service number check.
        TxtASnum.Text = nASnum
        BtnInsert.Focus()
        Me.Show()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Columns are added in COL_ index order, which BtnInsert, BtnSend and Woosim_Basic use, so new
    ''' columns go at the end. Amount is a string column.
    ''' </summary>
    Private Sub GradeReset(ByRef DG1 As DataGrid, ByRef DTS As DataSet, ByRef DT As DataTable)
        Try

            '**************************************************************************
            DT.Columns.Add(New DataColumn("상품명", GetType(String)))
            DT.Columns.Add(New DataColumn("원인코드", GetType(String)))
            DT.Columns.Add(New DataColumn("결과코드", GetType(String)))
            DT.Columns.Add(New DataColumn("금액", GetType(String)))
            DT.Columns.Add(New DataColumn("메모", GetType(String)))
            DT.Columns.Add(New DataColumn("유무상", GetType(String)))
            DT.Columns.Add(New DataColumn("상품코드", GetType(String)))
            DT.Columns.Add(New DataColumn("원인code", GetType(String)))
            DT.Columns.Add(New DataColumn("결과code", GetType(String)))
            DT.Columns.Add(New DataColumn("유무상코드", GetType(String)))
            DT.Columns.Add(New DataColumn("코드", GetType(String)))
            DT.Columns.Add(New DataColumn("고객코드", GetType(String)))
            DTS.Tables.Add(DT)
            ' Binding to DT itself makes BindingContext(DT) return the same manager that
            ' DGClearAll and BtnDel_Click use.
            DG1.DataSource = DT
            Call DG_Degign(DG1)
            ' The table style replaces the default layout. Without it the grid would show all
            ' twelve columns under their raw names.
            CreateStyleTrade(DG1)
            DT.Clear()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one style with the six shown columns first (70+80+80+50+100+40 = 420 pixels) and the
    ''' six code columns at width 0. The code columns stay in the grid, so DGMain.Item can still
    ''' read them by COL_ index.
    ''' </summary>
    Private Sub CreateStyleTrade(ByRef DG1 As DataGrid)
        Dim ts As New DataGridTableStyle

        ts.MappingName = "ASinsert"
        '************************************************************
        Dim col_pname As New DataGridTextBoxColumn
        col_pname.HeaderText = "상품명"
        col_pname.MappingName = "상품명"
        col_pname.Width = 70
        ' An empty NullText shows a DBNull cell as blank instead of the default "(null)".
        col_pname.NullText = ""
        Dim col_rname As New DataGridTextBoxColumn
        col_rname.HeaderText = "원인코드"
        col_rname.MappingName = "원인코드"
        col_rname.Width = 80
        col_rname.NullText = ""
        Dim col_tname As New DataGridTextBoxColumn
        col_tname.HeaderText = "결과코드"
        col_tname.MappingName = "결과코드"
        col_tname.Width = 80
        col_tname.NullText = ""
        Dim col_money As New DataGridTextBoxColumn
        col_money.HeaderText = "금액"
        col_money.MappingName = "금액"
        col_money.Width = 50
        col_money.NullText = ""
        Dim col_memo As New DataGridTextBoxColumn
        col_memo.HeaderText = "메모"
        col_memo.MappingName = "메모"
        col_memo.Width = 100
        col_memo.NullText = ""
        Dim col_free As New DataGridTextBoxColumn
        col_free.HeaderText = "유무상"
        col_free.MappingName = "유무상"
        col_free.Width = 40
        col_free.NullText = ""
        Dim col_pcode As New DataGridTextBoxColumn
        col_pcode.HeaderText = "상품코드"
        col_pcode.MappingName = "상품코드"
        col_pcode.Width = 0
        col_pcode.NullText = ""
        Dim col_rcode As New DataGridTextBoxColumn
        col_rcode.HeaderText = "원인code"
        col_rcode.MappingName = "원인code"
        col_rcode.Width = 0
        col_rcode.NullText = ""
        Dim col_tcode As New DataGridTextBoxColumn
        col_tcode.HeaderText = "결과code"
        col_tcode.MappingName = "결과code"
        col_tcode.Width = 0
        col_tcode.NullText = ""
        Dim col_freecode As New DataGridTextBoxColumn
        col_freecode.HeaderText = "유무상코드"
        col_freecode.MappingName = "유무상코드"
        col_freecode.Width = 0
        col_freecode.NullText = ""
        Dim col_code As New DataGridTextBoxColumn
        col_code.HeaderText = "코드"
        col_code.MappingName = "코드"
        col_code.Width = 0
        col_code.NullText = ""
        Dim col_ccode As New DataGridTextBoxColumn
        col_ccode.HeaderText = "고객코드"
        col_ccode.MappingName = "고객코드"
        col_ccode.Width = 0
        col_ccode.NullText = ""

        ' The order of these Adds sets the grid column index that DGMain.Item uses, so it must
        ' follow the COL_ constants.
        ts.GridColumnStyles.Add(col_pname)
        ts.GridColumnStyles.Add(col_rname)
        ts.GridColumnStyles.Add(col_tname)
        ts.GridColumnStyles.Add(col_money)
        ts.GridColumnStyles.Add(col_memo)
        ts.GridColumnStyles.Add(col_free)
        ts.GridColumnStyles.Add(col_pcode)
        ts.GridColumnStyles.Add(col_rcode)
        ts.GridColumnStyles.Add(col_tcode)
        ts.GridColumnStyles.Add(col_freecode)
        ts.GridColumnStyles.Add(col_code)
        ts.GridColumnStyles.Add(col_ccode)

        ' Cleared first so that only one style maps "ASinsert" on the grid.
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(ts)

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Closing raises Closed, which runs DGClearAll.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blanks every box, including the service number and product. It runs only at Load, before
    ''' nASnum is copied in.
    ''' </summary>
    Private Sub CtrReset()
        TxtASnum.Text = ""
        TxtPname.Text = ""
        TxtPcode.Text = ""
        TxtRname.Text = ""
        TxtRcode.Text = ""
        TxtTname.Text = ""
        TxtTcode.Text = ""
        TxtMemo.Text = ""
        TxtMoney.Text = ""
        ChkFree.Checked = False
    End Sub

    ''' <summary>
    ''' Keeps the service number and the product pair, so after each insert the next row for the
    ''' same product needs only a new cause, result, amount and memo.
    ''' </summary>
    Private Sub CtrResetManage()
        TxtRname.Text = ""
        TxtRcode.Text = ""
        TxtTname.Text = ""
        TxtTcode.Text = ""
        TxtMemo.Text = ""
        TxtMoney.Text = ""
        ChkFree.Checked = False
    End Sub

#Region " 분류,결과,원인,제조사 검색 "

    '제품명 검색
    Private Sub BtnProd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProd.Click


        ' Cause and result are cleared first because FrmCode looks them up by TxtPcode, so earlier
        ' picks belong to the previous product.
        Call CtrResetManage()
        ' The typed product name is the search term. In case 1 the selection is read straight from
        ' FrmProdSearch without showing it here. In case 2 the dialog is shown first. Any other
        ' result changes nothing.
        Dim iRes As Long = FrmProdSearch.InitForm(TxtPname.Text)
        Select Case iRes
            Case 0 '등록할 코드가 없음
                Call MyMsgBox("검색된 상품이 없습니다.")
            Case 1 '있던 코드를 선택한 경우
                If FrmProdSearch.bSelect = True Then
                    TxtPname.Text = FrmProdSearch.sPname
                    TxtPcode.Text = FrmProdSearch.sPcode
                End If
            Case 2 '처음 등록할 코드를 선택한 경우
                FrmProdSearch.ShowDialog()
                If FrmProdSearch.bSelect = True Then
                    TxtPname.Text = FrmProdSearch.sPname
                    TxtPcode.Text = FrmProdSearch.sPcode
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Each clear button blanks both the name and its code. A blank product code makes BtnInsert
    ''' refuse the row, and a blank cause or result code makes it store the placeholder text instead
    ''' of the name.
    ''' </summary>
    Private Sub BtnPClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPClear.Click
        TxtPname.Text = ""
        TxtPcode.Text = ""
        TxtPname.Focus()
    End Sub

    Private Sub BtnRClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRClear.Click
        TxtRname.Text = ""
        TxtRcode.Text = ""
        TxtRname.Focus()
    End Sub

    Private Sub BtnTClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTClear.Click
        TxtTname.Text = ""
        TxtTcode.Text = ""
        TxtTname.Focus()
    End Sub

    '원인 검색
    Private Sub BtnResion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnResion.Click
        ' FrmCode is queried by product code, so no lookup runs until a product has been picked.
        If Trim(TxtPcode.Text) = "" Then
            MyMsgBox("상품을 먼저 검색하세요.")
            Exit Sub
        End If
        ' The typed cause name is the filter. The second argument is 1 here and 2 in
        ' BtnResult_Click, and that is the only argument that differs between the two lookups.
        Dim iRes As Long = FrmCode.InitForm(TxtPcode.Text, 1, TxtRname.Text)
        Select Case iRes
            Case 0 '등록할 코드가 없음
                MyMsgBox("검색된 원인코드가 없습니다.")
            Case 1 '있던 코드를 선택한 경우
                If FrmCode.m_bSelect = True Then
                    TxtRname.Text = FrmCode.m_sCodeName
                    TxtRcode.Text = FrmCode.m_sCodeCode
                End If
            Case 2 '처음 등록할 코드를 선택한 경우
                FrmCode.ShowDialog()
                If FrmCode.m_bSelect = True Then
                    TxtRname.Text = FrmCode.m_sCodeName
                    TxtRcode.Text = FrmCode.m_sCodeCode
                End If
        End Select
    End Sub

    '결과 검색
    Private Sub BtnResult_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnResult.Click
        If Trim(TxtPcode.Text) = "" Then
            MyMsgBox("상품을 먼저 검색하세요.")
            Exit Sub
        End If
        Dim iRes As Long = FrmCode.InitForm(TxtPcode.Text, 2, TxtTname.Text)
        Select Case iRes
            Case 0 '등록할 코드 없음
                MyMsgBox("검색된 결과코드가 없습니다.")
            Case 1 '있던 코드를 선택한 경우
                If FrmCode.m_bSelect = True Then
                    TxtTname.Text = FrmCode.m_sCodeName
                    TxtTcode.Text = FrmCode.m_sCodeCode
                    ' A result pick also fills the amount from m_dCodeAmount, converted to text,
                    ' and overwrites any amount typed before. A cause pick leaves the amount
                    ' alone.
                    TxtMoney.Text = FrmCode.m_dCodeAmount
                End If
            Case 2 '처음 등록할 코드는 선택한 경우
                FrmCode.ShowDialog()
                If FrmCode.m_bSelect = True Then
                    TxtTname.Text = FrmCode.m_sCodeName
                    TxtTcode.Text = FrmCode.m_sCodeCode
                    TxtMoney.Text = FrmCode.m_dCodeAmount
                End If
        End Select
    End Sub

#End Region

    '제품명 검색
    Private Sub TxtPname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPname.KeyDown
        ' Enter runs the same search as the button, with the box's current text as the filter.
        If e.KeyCode = Keys.Enter Then
            Call BtnProd_Click(sender, e)
        End If
    End Sub

    '원인코드 검색
    Private Sub TxtRname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRname.KeyDown
        ' Enter runs the cause search, which still needs a product code first.
        If e.KeyCode = Keys.Enter Then
            Call BtnResion_Click(sender, e)
        End If
    End Sub

    '결과코드 검색
    Private Sub TxtTname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTname.KeyDown
        ' Enter runs the result search, which may also overwrite the amount.
        If e.KeyCode = Keys.Enter Then
            Call BtnResult_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The keypad opens unless g_bNumView is False, and the flag is set back to True afterwards, so
    ''' False suppresses it for one focus only. Moving focus to the grid lets the next tap on the
    ''' box raise GotFocus again. The keypad opens once the focus change has finished: Mono raises
    ''' GotFocus again for the same tap.
    ''' </summary>
    Private Sub TxtMoney_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMoney.GotFocus
        Me.BeginInvoke(New MethodInvoker(AddressOf ShowNum))
    End Sub

    ''' <summary>
    ''' g_sNum carries the amount both ways. It is seeded from the box, edited by FrmNum and written
    ''' back. When g_bNumView is False the seeding is skipped, so the box takes whatever g_sNum
    ''' already held.
    ''' </summary>
    Private Sub ShowNum()
        If g_bNumView = True Then
            g_sNum = TxtMoney.Text
            FrmNum.ShowDialog()
        End If
        TxtMoney.Text = g_sNum
        DGMain.Focus()
        g_bNumView = True
    End Sub

    Private Sub BtnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnInsert.Click
        Try
            ' The checks run in order and stop at the first failure, each with its own message.
            If Trim(TxtASnum.Text) = "" Then
                MyMsgBox("AS번호가 정상적이지 않습니다.")
                Exit Sub
            End If
            If Trim(TxtPname.Text) = "" Then
                MyMsgBox("상품을 검색 하세요.")
                Exit Sub
            End If
            If Trim(TxtPcode.Text) = "" Then
                MyMsgBox("상품을 검색 하세요.")
                Exit Sub
            End If
            Dim sRcode As String
            ' The test is on the code but the shown column gets the name. For example, code ""
            ' with name "abc" stores the placeholder in 원인코드 and "" in 원인code.
            If Trim(TxtRcode.Text) = "" Then
                sRcode = "원인코드 미정"
            Else
                sRcode = TxtRname.Text
            End If

            Dim sTcode As String
            If Trim(TxtTcode.Text) = "" Then
                sTcode = "결과코드 미정"
            Else
                sTcode = TxtTname.Text
            End If

            Dim DR As DataRow
            DR = DT.NewRow
            DR.Item(COL_상품명) = TxtPname.Text
            DR.Item(COL_원인코드) = sRcode
            DR.Item(COL_결과코드) = sTcode
            ' Val parses only the leading number, so "1,500" stores 1 and "abc" stores 0. The
            ' Double is kept as text in the string column.
            DR.Item(COL_금액) = Val(TxtMoney.Text)
            DR.Item(COL_메모) = TxtMemo.Text
            ' The code column gets "1" for free and "0" for paid. Woosim_Basic adds only the "0"
            ' rows to its total.
            If ChkFree.Checked = True Then
                DR.Item(COL_유무상) = "무상"
                DR.Item(COL_유무상코드) = "1"
            Else
                DR.Item(COL_유무상) = "유상"
                DR.Item(COL_유무상코드) = "0"
            End If
            DR.Item(COL_상품코드) = TxtPcode.Text
            DR.Item(COL_원인code) = TxtRcode.Text
            DR.Item(COL_결과code) = TxtTcode.Text
            DR.Item(COL_코드) = TxtASnum.Text
            DR.Item(COL_고객코드) = m_sCcode
            ' The new row appears in the grid at once. A header sort can show rows in a different
            ' order from DT.Rows, and the send and print loops read through the grid.
            DT.Rows.Add(DR)
            ' The product and service number stay for the next entry, and a timed panel confirms
            ' the save.
            Call CtrResetManage()
            Call MesaageSave()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the save panel at a fixed point. Timer1 hides it after g_nTimerTime. The delete
    ''' message shares the same timer and point.
    ''' </summary>
    Private Sub MesaageSave()
        Try
            PnlSave.Location = New System.Drawing.Point(50, 114)
            PnlSave.Visible = True
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One tick hides both panels and stops the timer, so each message lasts for a single interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            PnlSave.Visible = False
            PnlDel.Visible = False
            Timer1.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        If DT.Rows.Count = 0 Then
            MyMsgBox("삭제 할 데이터가 없습니다.")
            Exit Sub
        End If
        ' Button2, "No", is the default, so accepting the default leaves the row in place.
        If MessageBox.Show("선택된 자료를 정말로 삭제 하시겠습니까?", "삭제", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        End If
        ' Rows are never accepted, so Delete on an added row removes it from the table outright.
        ' The grid row number indexes the grid's own list, in the order it shows.
        ' Removing the row lowers DT.Rows.Count, which the send and print loops use.
        CType(BindingContext(DT), CurrencyManager).List(DGMain.CurrentCell.RowNumber).Delete() '행 삭제하기
        Call MessageDel()
    End Sub

    Private Sub MessageDel()
        Try
            PnlDel.Location = New System.Drawing.Point(50, 114)
            PnlDel.Visible = True
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DGMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGMain.CurrentCellChanged
        ' Selecting the whole current row makes the highlighted row the one BtnDel_Click deletes,
        ' since it uses CurrentCell.RowNumber.
        Dim iRow As Integer = DGMain.CurrentCell.RowNumber
        DGMain.Select(iRow)
    End Sub

#Region " 판매 데이타 전송 "
    ''' <summary>
    ''' Builds one message: a header line of DB name, user code, "110" and "0", then one line per
    ''' row with code, product code, cause code, result code, amount, free/paid code, customer code
    ''' and memo, all tab-separated. Lines are joined by CR with none after the last, so two rows
    ''' give header CR row1 CR row2.
    ''' </summary>
    Private Sub BtnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSend.Click

        Try

            Dim Ret As String     '전송 결과
            Dim i As Integer
            Dim SqlStr As String
            If DT.Rows.Count = 0 Then
                MyMsgBox("전송 데이타가 없습니다.")
                Exit Sub
            End If
            If MessageBox.Show("처리 내용을 전송하시겠습니까?", "전송", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            SqlStr = ""
            ' The header closes with CR even when only one row follows, so the line count is
            ' always the row count plus one.
            SqlStr &= g_sLogginDBName & Chr(9) & g_sLogginUCode & Chr(9) & "110" & Chr(9) & "0" & Chr(13)
            For i = 0 To DT.Rows.Count - 1
                ' Row i of the grid follows the grid's shown order. All eight fields of a line
                ' come from the same grid row, so each line stays whole even after a sort.
                SqlStr &= DGMain.Item(i, COL_코드).ToString & Chr(9)
                SqlStr &= DGMain.Item(i, COL_상품코드).ToString & Chr(9)
                SqlStr &= DGMain.Item(i, COL_원인code).ToString & Chr(9)
                SqlStr &= DGMain.Item(i, COL_결과code).ToString & Chr(9)
                SqlStr &= DGMain.Item(i, COL_금액).ToString & Chr(9)
                SqlStr &= DGMain.Item(i, COL_유무상코드).ToString & Chr(9)
                SqlStr &= DGMain.Item(i, COL_고객코드).ToString & Chr(9)
                If i = DT.Rows.Count - 1 Then
                    SqlStr &= DGMain.Item(i, COL_메모).ToString
                Else
                    SqlStr &= DGMain.Item(i, COL_메모).ToString & Chr(13)
                End If
            Next
            Ret = GetSQLResult(SqlStr)
            ' A reply that starts with "e" is a failure and keeps the rows. Any other reply is
            ' reported as sent and clears the rows. DTS.Clear empties the rows but keeps the
            ' columns and the grid binding.
            If Strings.Left(Ret, 1) = "e" Then
                MyMsgBox("전송에 실패하였습니다.")
            Else
                MyMsgBox("전송 완료 되었습니다")
                DTS.Clear()
            End If
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Finally runs on every exit from the Try, including the early Exit Subs and a thrown
            ' call, so the wait cursor never stays on.
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Hands the same customer code and name this form was given to FrmReceive and shows it
    ''' modally. The table here is not touched.
    ''' </summary>
    Private Sub BtnReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReceipt.Click '입금처리 클릭
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        FrmReceive.m_CusName = m_sCname
        FrmReceive.m_CusCode = m_sCcode
        FrmReceive.ShowDialog()
    End Sub


#Region " 영수증 출력 "
    ''' <summary>
    ''' Only g_iPrtKind 0 prints. Any other value returns with no message.
    ''' </summary>
    Private Sub BtnPrt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrt.Click
        If DT.Rows.Count = 0 Then
            MessageBox.Show("출력할 데이터가 없습니다.")
            Exit Sub
        End If

        If g_iPrtKind = 0 Then   'Woosim 프린터
            Call Woosim_Basic()
        End If

    End Sub


    '*****************************************************
    ' 사용 프린터 명 : Woosim CW-100
    ' 사용 프로그램 : Visual Basic 2005
    '*****************************************************
    <DllImport("Porti_IrDA.dll", EntryPoint:="InitPrinter")> _
    Public Shared Function InitPrinter(ByVal sPortName As String, ByVal BaudRate As Integer, ByVal Protocol As Boolean) As Integer
    End Function
    '         사용하고자 하는 PortName,   사용하고자 하는 Boudrate,   false=IrDA Port를 초기화, 
    '리턴값은 초기화 성공 실패 여부 확인 int

    <DllImport("Porti_IrDA.dll", EntryPoint:="ControlCommand")> _
    Public Shared Function ControlCommand(ByVal Cmd() As Byte, ByVal Length As Integer) As Integer
    End Function


    ''' <summary>
    ''' Woosim_Basic passes font value 0 for body lines, 3 for the title and 2 for the total line.
    ''' Its emphasis flag is True for rules and headings and False for values.
    ''' </summary>
    <DllImport("Porti_IrDA.dll", EntryPoint:="SaveSpool")> _
    Public Shared Function SaveSpool(ByVal strData As String, ByVal FontValue As Integer, ByVal Emphasis As Boolean) As Integer
    End Function
    '             문자열,   문자의 크기(0,1 작은문자 / 2,3 )

    <DllImport("Porti_IrDA.dll", EntryPoint:="PrintSpool")> _
    Public Shared Function PrintSpool(ByVal Delete_Spool As Boolean) As Integer
    End Function
    '            true : 출력후 메모리 클리어
    '문제점 : 동적으로(?) 메모리 할당 한다. 그래서 spool을 많이 보낼수록 메모리가 없어져 HP가 켜지지 않는 경우가 발생한다.
    '         그래서 출력후 true값을 주어 메모리 클리어 시킬필요가 있다.

    <DllImport("Porti_IrDA.dll", EntryPoint:="CardRead")> _
    Public Shared Sub CardRead(ByVal Track2 As Boolean)
    End Sub

    <DllImport("Porti_IrDA.dll", EntryPoint:="CardCancel")> _
    Public Shared Sub CardCancel()
    End Sub

    <DllImport("Porti_IrDA.dll", EntryPoint:="ClosePrinter")> _
    Public Shared Function ClosePrinter() As Boolean
    End Function

    Public Declare Function Close_Printer Lib "Porti_IrDA.dll" () As Boolean


#Region "전역변수"
    ''' <summary>
    ''' Each index must match the column order in GradeReset and the style order in
    ''' CreateStyleTrade. BtnInsert writes the row by them, and BtnSend and Woosim_Basic read the
    ''' grid by them.
    ''' </summary>
    Private Const COL_상품명 As Integer = 0
    Private Const COL_원인코드 As Integer = 1
    Private Const COL_결과코드 As Integer = 2
    Private Const COL_금액 As Integer = 3
    Private Const COL_메모 As Integer = 4
    Private Const COL_유무상 As Integer = 5
    Private Const COL_상품코드 As Integer = 6
    Private Const COL_원인code As Integer = 7
    Private Const COL_결과code As Integer = 8
    Private Const COL_유무상코드 As Integer = 9
    Private Const COL_코드 As Integer = 10
    Private Const COL_고객코드 As Integer = 11
    ''' <summary>
    ''' Set by the caller: nASnum is read once in Load. m_sCcode is written into every row, used in
    ''' the customer lookup and passed to FrmReceive. m_sCname is only passed to FrmReceive.
    ''' </summary>
    Public nASnum As Long
    Public m_sCcode As String
    Public m_sCname As String
#End Region

    ''' <summary>
    ''' Looks up the supplier (office code 1) and the customer by m_sCcode, opens the printer,
    ''' spools the receipt and prints it. Any exception is shown as a message.
    ''' </summary>
    Private Sub Woosim_Basic()

        Dim i As Integer
        '프린터 변수
        Dim BaudRate As Integer       'printer baudrate 
        Dim PrtRes As Integer         'SaveSpool 함수의 리턴값 : printer로 전송한 byte수 

        Dim sPrtName As String = ""   '프린터 포트명, "" : 자동검색, 각 시스템별로 generic /TEXT ONLY 이름을 넣어주면 찾아간다.
        Dim str As String

        Dim Protocol As Boolean       'true일 경우 NAK/ACK 적용
        'false(IR 통신 or No 데이터 폭주에 따른 프린터 버퍼문제)
        Dim command(2) As Byte        '프린터로 전송되는 값


        '******************************************************************
        ' 본사, 고객사 정보 관련 Configure
        '******************************************************************
        Dim Gong_Name As String = ""      '공급자 이름
        Dim Gong_Ceo As String = ""       '대표자 
        Dim Gong_Jumno As String = ""     '사업장 번호
        Dim Gong_Addr As String = ""      '주소 
        Dim Gong_Tel As String = ""
        Dim Gong_Hp As String = ""


        Dim Ceo_Name As String = ""      '공급받는자 이름
        Dim Ceo_Ceo As String = ""       '대표자 
        Dim Ceo_Addr As String = ""      '주소 
        Dim Ceo_Tel As String = ""

        ' Running total of paid rows only, summed from each row's amount text through Val.
        Dim Hap As Double = 0
        Try

            Dim sSQL As String = ""
            ' The first line uses the same four-field tab header as BtnSend_Click, with different
            ' third and fourth fields, and the SELECT text follows after the CR.
            sSQL &= g_sLogginDBName & Chr(9) & g_sLogginUCode & Chr(9) & "002" & Chr(9) & "7" & Chr(13)
            sSQL &= "SELECT "
            sSQL &= " compname "
            sSQL &= ",ceoname "
            sSQL &= ",compsn "
            sSQL &= ",addr1 "
            sSQL &= ",addr2 "
            sSQL &= ",telno1 "
            sSQL &= ",hpno "
            sSQL &= " FROM office WHERE code = 1"

            str = GetSQLResult(sSQL)
            ' Reply rules: a first character of "e" means error, and "s" alone means no row was
            ' found. Otherwise the first character is dropped and the rest is tab-separated fields
            ' with an optional trailing CR. An empty reply makes Substring throw, and the Catch
            ' then ends the receipt with its message.
            If str.Substring(0, 1) = "e" Then
                MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Exit Sub
            Else
                ' On "s" the supplier fields stay empty and the receipt still prints, with blank
                ' supplier lines.
                If str = "s" Then
                Else
                    str = str.Substring(1)
                    If Microsoft.VisualBasic.Right(str, 1) = Chr(13) Then
                        str = Microsoft.VisualBasic.Left(str, Len(str) - 1)
                    End If
                    Dim records() As String = str.Split(Chr(9))
                    ' Fields follow the SELECT column order. Fewer than seven fields makes an
                    ' index throw, and the Catch ends the receipt. For example, addr1 "A" and
                    ' addr2 "B" print as "A B".
                    Gong_Name = records(0)
                    Gong_Ceo = records(1)
                    Gong_Jumno = records(2)
                    Gong_Addr = records(3) & " " & records(4)
                    Gong_Tel = records(5)
                    Gong_Hp = records(6)
                End If
            End If
            '************************************************************
            '받는자(고객사) 조회

            sSQL = ""
            sSQL &= g_sLogginDBName & Chr(9) & g_sLogginUCode & Chr(9) & "002" & Chr(9) & "5" & Chr(13)
            sSQL &= "SELECT "
            sSQL &= " compname "
            sSQL &= ",ceoname "
            sSQL &= ",addr1 "
            sSQL &= ",addr2 "
            sSQL &= ",telno1 "
            sSQL &= " FROM customer "
            ' Single quotes are doubled so the code stays inside the literal. For example, O'K is
            ' sent as 'O''K'.
            sSQL &= " WHERE code = '" & Replace(m_sCcode, "'", "''") & "' "

            str = GetSQLResult(sSQL)
            If str.Substring(0, 1) = "e" Then
                MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Exit Sub
            Else
                ' As with the supplier, "s" leaves the customer lines blank but printing goes on.
                If str = "s" Then
                Else
                    str = str.Substring(1)
                    If Microsoft.VisualBasic.Right(str, 1) = Chr(13) Then
                        str = Microsoft.VisualBasic.Left(str, Len(str) - 1)
                    End If
                    Dim records() As String = str.Split(Chr(9))
                    Ceo_Name = records(0)
                    Ceo_Ceo = records(1)
                    Ceo_Addr = records(2) & " " & records(3)
                    Ceo_Tel = records(4)
                End If
            End If

            ' g_iPrtRATE 0 to 4 picks 9600 to 115200. Any other value leaves BaudRate at 0.
            Select Case g_iPrtRATE
                Case 0
                    BaudRate = 9600
                Case 1
                    BaudRate = 19200
                Case 2
                    BaudRate = 38400
                Case 3
                    BaudRate = 57600
                Case 4
                    BaudRate = 115200
            End Select
            ' Any g_iPrtPRO other than 0 or 1 leaves Protocol at its default of False.
            Select Case g_iPrtPRO
                Case 0
                    Protocol = True
                Case 1
                    Protocol = False
            End Select

            ' The return values of InitPrinter and ControlCommand are not read. Only PrintSpool's
            ' return decides the success message.
            InitPrinter(sPrtName, BaudRate, Protocol)


            command(0) = &H1B
            command(1) = &H20
            command(2) = &H0
            ' The three command bytes go to the printer as one control command before any text is
            ' spooled.
            ControlCommand(command, 3)
            '*************************************************
            PrtRes = SaveSpool(Chr(10), 0, False)
            PrtRes = SaveSpool("영 수 증" & Chr(10), 3, True)
            ' "HH" is the 24-hour clock, so 13:05 prints as 13:05.
            PrtRes = SaveSpool("발행시간: " & Format(Now(), "yyyy-MM-dd  HH:mm:ss") & Chr(10), 0, False)
            PrtRes = SaveSpool("================================" & Chr(10), 0, True)
            PrtRes = SaveSpool("         공    급    자         " & Chr(10), 0, True)
            PrtRes = SaveSpool("================================" & Chr(10), 0, True)
            PrtRes = SaveSpool("공  급  자:" & Gong_Name & Chr(10), 0, False)
            PrtRes = SaveSpool("사업장  NO:" & Gong_Jumno & Chr(10), 0, False)
            PrtRes = SaveSpool("대  표  자:" & Gong_Ceo & Chr(10), 0, False)
            PrtRes = SaveSpool("주      소:" & Gong_Addr & Chr(10), 0, False)
            PrtRes = SaveSpool("전화  번호:" & Gong_Tel & Chr(10), 0, False)
            PrtRes = SaveSpool("핸  드  폰:" & Gong_Hp & Chr(10), 0, False)
            PrtRes = SaveSpool("================================" & Chr(10), 0, True)
            PrtRes = SaveSpool("         공 금 받 는 자         " & Chr(10), 0, True)
            PrtRes = SaveSpool("================================" & Chr(10), 0, True)
            PrtRes = SaveSpool("공급받는자:" & Ceo_Name & Chr(10), 0, False)
            PrtRes = SaveSpool("대  표  자:" & Ceo_Ceo & Chr(10), 0, False)
            PrtRes = SaveSpool("주      소:" & Ceo_Addr & Chr(10), 0, False)
            PrtRes = SaveSpool("전화  번호:" & Ceo_Tel & Chr(10), 0, False)
            PrtRes = SaveSpool("================================" & Chr(10), 0, True)
            PrtRes = SaveSpool("           AS  내  역           " & Chr(10), 0, True)
            PrtRes = SaveSpool("================================" & Chr(10), 0, True)
            ' Reads grid rows in their shown order. The dashed separator goes between rows, not
            ' after the last, so the total follows the last row directly.
            For i = 0 To DT.Rows.Count - 1
                PrtRes = SaveSpool("상  품  명:" & DGMain.Item(i, COL_상품명).ToString & Chr(10), 0, False)
                PrtRes = SaveSpool("원인  코드:" & DGMain.Item(i, COL_원인코드).ToString & Chr(10), 0, False)
                PrtRes = SaveSpool("결과  코드:" & DGMain.Item(i, COL_결과코드).ToString & Chr(10), 0, False)
                PrtRes = SaveSpool("금      액:" & DGMain.Item(i, COL_금액).ToString & Chr(10), 0, False)
                PrtRes = SaveSpool("유  무  상:" & DGMain.Item(i, COL_유무상).ToString & Chr(10), 0, False)
                If i <> (DT.Rows.Count - 1) Then
                    PrtRes = SaveSpool("--------------------------------" & Chr(10), 0, True)
                End If

                ' The grid value is compared as text with "0". For example, paid 1500, free 2000
                ' and paid 500 give Hap 2000, which prints as "2,000" padded left to 11
                ' characters.
                If DGMain.Item(i, COL_유무상코드) = "0" Then
                    Hap = Hap + Val(DGMain.Item(i, COL_금액))
                End If
            Next
            ' "#,##0" drops decimals and groups thousands. A total wider than 11 characters is not
            ' padded.
            PrtRes = SaveSpool("합계:" & Format(Hap, "#,##0").PadLeft(11) & Chr(10) & Chr(10), 2, True)


            ' The footer memo and its rule print only when g_sPrtMemo is not empty.
            If g_sPrtMemo <> "" Then
                PrtRes = SaveSpool("================================" & Chr(10), 0, True)
                PrtRes = SaveSpool(g_sPrtMemo & Chr(10), 0, False)
            End If
            PrtRes = SaveSpool("================================" & Chr(10), 0, True)
            PrtRes = SaveSpool(" " & Chr(10), 0, False)
            PrtRes = SaveSpool("서명:" & Chr(10), 0, False)
            PrtRes = SaveSpool(" " & Chr(10), 0, False)
            PrtRes = SaveSpool("================================" & Chr(10) & Chr(10) & Chr(10), 0, True)
            ' PrintSpool's result above zero counts as success. PrtRes holds only the last
            ' SaveSpool call's return, the final rule line, not the whole receipt.
            If PrintSpool(True) > 0 Then
                MessageBox.Show("출력 데이타 전송" & PrtRes.ToString & "Byte")
            Else
                MessageBox.Show("출력에 실패했습니다.")
                ' ClosePrinter runs on the failure path before the early return and on the success
                ' path below it.
                ClosePrinter()
                Exit Sub
            End If

            ClosePrinter()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
