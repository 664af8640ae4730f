''' <summary>
''' Shows the logged-in user's service visits in a date range that are still at state 0, and
''' launches detail, handling, customer and cancel actions on the selected row. On load, GradeReset
''' builds the table "Manage", adds it to DTS and binds it to DGMain, and Int_date sets both date
''' pickers to today. BtnSelect sends a text request holding SQL through GetSQLResult, and Load_Main
''' parses the tab and carriage-return separated reply into DT. Each action reads its keys from
''' hidden grid columns, so those columns must keep the positions in the COL_ constants. The menu
''' items only set the two pickers; a new query still needs BtnSelect.
''' </summary>
Public Class FrmManage
    ''' <summary>
    ''' These positions are used three ways: as field indexes in each reply row, as DataRow column
    ''' indexes, and as grid column indexes in DGMain.Item. The order of the columns in GradeReset,
    ''' the SELECT list and CreateStyleTrade must all match them.
    ''' </summary>
    Private Const COL_구분 As Integer = 0
    Private Const COL_방문예정일 As Integer = 1
    Private Const COL_시간 As Integer = 2
    Private Const COL_고객명 As Integer = 3
    Private Const COL_상품명 As Integer = 4
    Private Const COL_비고 As Integer = 5
    Private Const COL_코드 As Integer = 6
    Private Const COL_고객코드 As Integer = 7

    ''' <summary>
    ''' Holds the row count returned by the last Load_Main call, or 0 when that load failed or
    ''' returned nothing.
    ''' </summary>
    Dim m_RowCount As Integer

    Dim DTS As New DataSet
    ''' <summary>
    ''' DT is the one table behind the grid for the form's lifetime. Each query clears it and
    ''' refills it rather than replacing it, so the DTS lookup in BtnCancle_Click keeps finding it.
    ''' </summary>
    Dim DT As New DataTable("Manage")

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    Private Sub FrmManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
        Int_date()
        Call GradeReset(DGMain, DTS, DT)
        Me.Show()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub GradeReset(ByRef DG1 As DataGrid, ByRef dataset As DataSet, ByRef dt As DataTable)
        Try
            ' Columns are added in COL_ constant order, so newrow(COL_x) in Load_Main fills the
            ' column of the same name.
            dt.Columns.Add(New DataColumn("구분", GetType(String)))
            dt.Columns.Add(New DataColumn("방문예정일", GetType(String)))
            dt.Columns.Add(New DataColumn("시간", GetType(String)))
            dt.Columns.Add(New DataColumn("고객명", GetType(String)))
            dt.Columns.Add(New DataColumn("상품명", GetType(String)))
            dt.Columns.Add(New DataColumn("비고", GetType(String)))
            dt.Columns.Add(New DataColumn("코드", GetType(String)))
            dt.Columns.Add(New DataColumn("고객코드", GetType(String)))

            ' DTS must own the table so BtnCancle_Click can reach it by the name "Manage" through
            ' the BindingContext.
            DTS.Tables.Add(dt)
            DG1.DataSource = dt
            DG_Degign(DG1)
            Call CreateStyleTrade(DG1)
            dt.Clear()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CreateStyleTrade(ByRef DG1 As DataGrid)
        '///////////////////////////////////////////////////////////////////////////////
        '/// 그리드 이벤트 :  스타일 이벤트 및 
        '///                  그리드 열 이벤트를 생성한다.
        '///////////////////////////////////////////////////////////////////////////////
        Dim myTableStyle As New DataGridTableStyle
        'DataGrid안의 DataTable
        myTableStyle.MappingName = "Manage"

        '//////////////////////////////////////////////////////////////////////////
        '//  속성 상태 추가
        Dim col_state As New DataGridTextBoxColumn
        col_state.HeaderText = "구분"
        col_state.MappingName = "구분"
        col_state.Width = 30
        col_state.NullText = ""
        '//////////////////////////////////////////////////////////////////////////
        '//  방문예정
        Dim col_date1 As New DataGridTextBoxColumn
        col_date1.HeaderText = "방문예정일"
        col_date1.MappingName = "방문예정일"
        col_date1.Width = 70
        col_date1.NullText = ""

        '//////////////////////////////////////////////////////////////////////////
        '//  속성 시간
        Dim col_time As New DataGridTextBoxColumn
        col_time.HeaderText = "시간"
        col_time.MappingName = "시간"
        col_time.Width = 36
        col_time.NullText = ""

        '//////////////////////////////////////////////////////////////////////////
        '//  고객명
        Dim col_cusname As New DataGridTextBoxColumn
        col_cusname.HeaderText = "고객명"
        col_cusname.MappingName = "고객명"
        col_cusname.Width = 70
        col_cusname.NullText = ""

        '//////////////////////////////////////////////////////////////////////////
        '//  속성 제품명
        Dim col_item As New DataGridTextBoxColumn
        col_item.HeaderText = "상품명"
        col_item.MappingName = "상품명"
        col_item.Width = 100
        col_item.NullText = ""

        '//////////////////////////////////////////////////////////////////////////
        '//  속성 비고
        Dim col_bigo As New DataGridTextBoxColumn
        col_bigo.HeaderText = "비고"
        col_bigo.MappingName = "비고"
        col_bigo.Width = 100
        col_bigo.NullText = ""

        '//////////////////////////////////////////////////////////////////////////
        '//  속성 코드
        Dim col_code As New DataGridTextBoxColumn
        col_code.HeaderText = "코드"
        col_code.MappingName = "코드"
        col_code.Width = 0
        col_code.NullText = ""

        '//////////////////////////////////////////////////////////////////////////
        '//  속성 고객코드
        Dim col_ccode As New DataGridTextBoxColumn
        col_ccode.HeaderText = "고객코드"
        col_ccode.MappingName = "고객코드"
        col_ccode.Width = 0
        col_ccode.NullText = ""

        ' Styles are added in COL_ order, so the grid column index used by DGMain.Item equals the
        ' COL_ constant. Setting the width of 코드 and 고객코드 to 0 hides them, but GetCode and the
        ' action buttons can still read them.
        myTableStyle.GridColumnStyles.Add(col_state)
        myTableStyle.GridColumnStyles.Add(col_date1)
        myTableStyle.GridColumnStyles.Add(col_time)
        myTableStyle.GridColumnStyles.Add(col_cusname)
        myTableStyle.GridColumnStyles.Add(col_item)
        myTableStyle.GridColumnStyles.Add(col_bigo)
        myTableStyle.GridColumnStyles.Add(col_code)
        myTableStyle.GridColumnStyles.Add(col_ccode)
        ' The styles are cleared first because Load_Main calls this method after every query. A
        ' second style with the same MappingName cannot be added while the first is still present.
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(myTableStyle)
    End Sub

    Private Sub Int_date()
        Dim currentDate As DateTime = Date.Now

        Me.DTdate1.Format = DateTimePickerFormat.Custom
        Me.DTdate1.CustomFormat = "yyyy-MM-dd"
        Me.DTdate2.Format = DateTimePickerFormat.Custom
        Me.DTdate2.CustomFormat = "yyyy-MM-dd"

        ' The formatted string is converted back to a Date, so both pickers start at midnight
        ' today.
        Me.DTdate1.Value = Format(currentDate, "yyyy-MM-dd")
        Me.DTdate2.Value = Format(currentDate, "yyyy-MM-dd")
    End Sub

    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        Call Select_Grid()
    End Sub
    Private Sub Select_Grid()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        m_RowCount = 0
        ' Load_Main returns 0 on any failure or empty reply, so the count never holds a stale
        ' value from an earlier query.
        m_RowCount = Load_Main(DGMain)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' The timed panel appears after every query, including one that failed or found no rows.
        Call MessageSelect()
    End Sub
    Private Function Load_Main(ByRef DG1 As DataGrid) As Integer
        Try

            Dim sResult As String
            Dim sInRec As String

            ' Old rows are dropped before the request is sent, so the grid is empty if the request
            ' fails.
            DT.Clear()
            '//////////////////////////////////////////////////
            '//  조회 데이타
            sInRec = ""
            ' The request is a header line ending in a carriage return, followed by the SQL text.
            ' The header carries the logged-in database name, the user code and two fixed fields.
            sInRec = sInRec & g_sLogginDBName & vbTab & g_sLogginUCode & vbTab & "002" & vbTab & "8" & vbCr

            sInRec = sInRec & " SELECT "
            sInRec = sInRec & " s.state "         '// 구분
            sInRec = sInRec & ", s.resvdate2 "        '// 방문예정일
            sInRec = sInRec & ", s.resvtime2 "        '// 시간
            sInRec = sInRec & ", c.compname "     '// 고객명
            sInRec = sInRec & ", p.name "         '// 상품명
            sInRec = sInRec & ", s.dealbigo "      '// 비고
            sInRec = sInRec & ", s.code "      '// 코드
            sInRec = sInRec & ", c.code as ccode "   '// 고객코드
            sInRec = sInRec & " FROM aslist_m as s, product as p, customer as c "
            sInRec = sInRec & " WHERE s.ccode = c.code "
            sInRec = sInRec & " AND s.pcode = p.code "
            ' Both bounds come from the pickers' date part, passed through DataFormatChange, and
            ' compare as text against resvdate2. Both ends are inclusive.
            sInRec = sInRec & " AND s.resvdate2 >= '" & DataFormatChange(DTdate1.Value.ToShortDateString) & "' "
            sInRec = sInRec & " AND s.resvdate2 <= '" & DataFormatChange(DTdate2.Value.ToShortDateString) & "' "

            sInRec = sInRec & " AND s.state = 0 "

            ' Single quotes in the user code are doubled, so the code stays inside the SQL
            ' literal. Only rows assigned to the logged-in user are returned, at most 100 of them.
            sInRec = sInRec & " AND s.charge = '" & Replace(g_sLogginUCode, "'", "''") & "' "
            sInRec = sInRec & " LIMIT 100 "

            sResult = GetSQLResult(sInRec)

            ' The first character of the reply is a status marker. "e" means an error and a reply
            ' of just "s" means no rows; both return 0. An empty reply makes Substring throw, and
            ' the Catch below then shows the message and returns 0.
            If sResult.Substring(0, 1) = "e" Then
                '//에러 발생표시
                MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Return 0
            ElseIf sResult = "s" Then
                Exit Function
            End If
            ' The status character is dropped whatever it is. For example,
            ' "sA<tab>B<cr>C<tab>D<cr>" becomes two rows after the single trailing carriage return
            ' is trimmed.
            sResult = sResult.Substring(1)

            Dim arData() As String

            ' Only one trailing carriage return is removed, so that the split does not produce an
            ' empty last row. Any fewer than eight fields in a row make the indexing below throw,
            ' which ends the whole load in the Catch.
            If Microsoft.VisualBasic.Right(sResult, 1) = Chr(13) Then
                sResult = Microsoft.VisualBasic.Left(sResult, Len(sResult) - 1)
            End If
            Dim arDataRow() As String
            arDataRow = sResult.Split(Chr(13))
            For ii = 0 To arDataRow.Length - 1
                '/// Call에서 온 데이터를 송신데이터 전문형태로 변환시킨후 \r로 ROW를 구분 ROW 단위로 변환
                arData = arDataRow(ii).Split(Chr(9))
                Dim newrow As DataRow
                newrow = DT.NewRow
                '/// 구분
                If IIf(IsDBNull(arData(COL_구분)), "", arData(COL_구분)) = "0" Then
                    newrow(COL_구분) = "대기"
                ElseIf IIf(IsDBNull(arData(COL_구분)), "", arData(COL_구분)) = "9" Then
                    newrow(COL_구분) = "완료"
                Else
                    newrow(COL_구분) = "???"
                End If
                '/// 방문예정일
                newrow(COL_방문예정일) = IIf(IsDBNull(arData(COL_방문예정일)), "", arData(COL_방문예정일))
                '/// 시간
                newrow(COL_시간) = IIf(IsDBNull(arData(COL_시간)), "", arData(COL_시간))
                '/// 고객명
                newrow(COL_고객명) = IIf(IsDBNull(arData(COL_고객명)), "", arData(COL_고객명))
                '/// 상품명
                newrow(COL_상품명) = IIf(IsDBNull(arData(COL_상품명)), "", arData(COL_상품명))
                '/// 비고
                newrow(COL_비고) = IIf(IsDBNull(arData(COL_비고)), "", arData(COL_비고))
                '/// 코드
                newrow(COL_코드) = IIf(IsDBNull(arData(COL_코드)), "", arData(COL_코드))
                '/// 고객코드
                newrow(COL_고객코드) = IIf(IsDBNull(arData(COL_고객코드)), "", arData(COL_고객코드))
                DT.Rows.Add(newrow)
            Next ii

            ' The table is rebound and restyled after every load, which is why CreateStyleTrade
            ' clears the existing styles first.
            DG1.DataSource = DT
            '/// 그리드 디자인설정
            DG_Degign(DG1)
            '/// 스타일 설정
            CreateStyleTrade(DG1)

            Return DT.Rows.Count
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub MessageSelect()
        Try
            Me.PnlSelect.Location = New System.Drawing.Point(50, 114)
            Me.PnlSelect.Visible = True
            ' The panel is shown once per query. Timer1_Tick hides it and stops the timer on the
            ' first tick.
            Timer1.Interval = g_nTimerTime    '// 2,000 = 2초
            Timer1.Enabled = True             '// 타이머 가동
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Me.PnlSelect.Visible = False
            ' Disabling the timer makes the panel message a one-shot until the next query restarts
            ' it.
            Timer1.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        '금일조회
        Me.DTdate1.Value = Format(Today, "yyyy-MM-dd")
        Me.DTdate2.Value = Format(Today, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        '금주조회
        Dim FirstDay As Date
        Dim LastDay As Date
        Dim currentDate As DateTime = Date.Now

        ' The week starts on Monday: on a Wednesday (3) this steps back 2 days, and on a Sunday (0)
        ' back 6. The range always ends today.
        FirstDay = currentDate.AddDays(-((Today.DayOfWeek + 6) Mod 7))

        LastDay = Today

        Me.DTdate1.Value = Format(FirstDay, "yyyy-MM-dd")
        Me.DTdate2.Value = Format(LastDay, "yyyy-MM-dd")

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        '금월조회
        Dim FirstDay As Date
        Dim LastDay As Date
        Dim currentDate As DateTime = Date.Now
        ' The range runs from the 1st to the last day of the month, past today. For example, on
        ' the 15th of a 30-day month, the start is today minus 15 plus 1, the 1st, and the end is
        ' the 1st plus 29 days, the 30th.
        FirstDay = currentDate.AddDays(-(currentDate.Day) + 1)
        LastDay = FirstDay.AddDays((Date.DaysInMonth(currentDate.Year, currentDate.Month) - 1))
        Me.DTdate1.Value = Format(FirstDay, "yyyy-MM-dd")
        Me.DTdate2.Value = Format(LastDay, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        '금년조회
        Me.DTdate1.Value = Today.ToString("yyyy") & "-01-01"
        Me.DTdate2.Value = Today.ToString("yyyy") & "-12-31"
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        '최근 1주일
        Dim FirstDay As Date = Date.Now.AddDays(-7)
        Dim LastDay As Date = Format(Today, "yyyy-MM-dd")

        Me.DTdate1.Value = Format(FirstDay, "yyyy-MM-dd")
        Me.DTdate2.Value = Format(LastDay, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        '최근 1개월
        Dim FirstDay As Date = Date.Now.AddMonths(-1)
        Dim LastDay As Date = Format(Today, "yyyy-MM-dd")

        Me.DTdate1.Value = Format(FirstDay, "yyyy-MM-dd")
        Me.DTdate2.Value = Format(LastDay, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        '최근 6개월
        Dim FirstDay As Date = Date.Now.AddMonths(-6)
        Dim LastDay As Date = Format(Today, "yyyy-MM-dd")

        Me.DTdate1.Value = Format(FirstDay, "yyyy-MM-dd")
        Me.DTdate2.Value = Format(LastDay, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        '최근 1년
        Dim FirstDay As Date = Date.Now.AddMonths(-12)
        Dim LastDay As Date = Format(Today, "yyyy-MM-dd")

        Me.DTdate1.Value = Format(FirstDay, "yyyy-MM-dd")
        Me.DTdate2.Value = Format(LastDay, "yyyy-MM-dd")
    End Sub

    Private Sub BtnPer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPer.Click
        '/// 조회 버튼
        Me.ContextMenu1.Show(Me.BtnPer, New System.Drawing.Point(0 - 30, 20 + 4))
    End Sub

    Private Sub BtnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancle.Click
        '/// AS기사 재정의
        If DT.Rows.Count = 0 Then
            MyMsgBox("내역이 없습니다.")
            Exit Sub
        End If
        Dim nMainCode As Long
        nMainCode = Val(GetCode())
        If nMainCode = 0 Then
            MyMsgBox("코드가 정확하지 않습니다.")
            Exit Sub
        End If

        ' Button2 is the default, so pressing Enter answers No and nothing is sent.
        If MessageBox.Show("해당 AS를 선택 취소 하시겠습니까?", "AS 취소", MessageBoxButtons.YesNo, _
               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            ' The row is removed locally only when SendChois reports success. The rows were added
            ' with Rows.Add and never accepted, so Delete removes them from DT outright.
            If SendChois(nMainCode.ToString, "2") Then
                MyMsgBox("선택 취소 완료")
                ' The grid row number indexes the grid's own list, in the order it shows. The row
                ' is removed locally instead of re-querying.
                CType(BindingContext(DTS.Tables("Manage")), CurrencyManager).List(DGMain.CurrentCell.RowNumber).Delete()
            Else
                MyMsgBox("취소오류!!!")
                Exit Sub
            End If
        End If
    End Sub

    Private Function GetCode() As String
        Try
            '//현재 Row
            Dim nRow As Integer = DGMain.CurrentCell.RowNumber
            ' Reads the hidden 코드 column of the current row through the grid, so it follows the
            ' order the grid shows.
            GetCode = (DGMain.Item(nRow, COL_코드)).ToString
        Catch ex As Exception
            GetCode = ""
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub DGMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGMain.CurrentCellChanged
        '/// 커서 변경시
        Dim n As Integer = DGMain.CurrentCell.RowNumber
        ' Selects the whole row, so the highlight follows the current cell and matches the row the
        ' action buttons read.
        DGMain.Select(n)
    End Sub

    Private Sub BtnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetail.Click
        If DT.Rows.Count = 0 Then
            MyMsgBox("내역이 없습니다.")
            Exit Sub
        End If
        Dim nCode As Long
        nCode = Val(GetCode())
        If nCode = 0 Then
            MyMsgBox("코드가 정확하지 않습니다.")
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The code is set before FrmLoad runs, because that load sees the code assigned here.
        FrmOrder_Detail.m_nASCode = nCode
        FrmOrder_Detail.FrmLoad()
        FrmOrder_Detail.ShowDialog()
    End Sub

    Private Sub BtnManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnManage.Click
        If DT.Rows.Count = 0 Then
            MyMsgBox("내역이 없습니다.")
            Exit Sub
        End If

        Dim nCode As Long
        nCode = Val(GetCode())
        If nCode = 0 Then
            MyMsgBox("코드가 정확하지 않습니다.")
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The AS number, the hidden customer code and the visible customer name are all taken from
        ' the current grid row before the dialog opens.
        FrmFix.nASnum = nCode
        FrmFix.m_sCcode = (DGMain.Item(DGMain.CurrentCell.RowNumber, COL_고객코드)).ToString
        FrmFix.m_sCname = (DGMain.Item(DGMain.CurrentCell.RowNumber, COL_고객명)).ToString
        FrmFix.ShowDialog()
        ' After the dialog closes, the list is queried again, so rows whose state changed drop
        ' out. This also shows the timed panel.
        Call BtnSelect_Click(sender, e)
    End Sub

    Private Sub BtnCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCus.Click
        '/// 고객조회
        If DT.Rows.Count = 0 Then
            MyMsgBox("내역이 없습니다.")
            Exit Sub
        End If
        Dim cuscode As String = (DGMain.Item(DGMain.CurrentCell.RowNumber, COL_고객코드)).ToString
        ' The customer code is checked only for blank text, not for a numeric value, unlike the
        ' code checks in the other actions.
        If Trim(cuscode) = "" Then
            MyMsgBox("고객코드가 정확하지 않습니다.")
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        FrmCusinfo.m_sCusCode = cuscode
        FrmCusinfo.FrmLoad()
        FrmCusinfo.ShowDialog()
    End Sub

End Class
