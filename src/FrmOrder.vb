' Shows a list of service visit orders fetched from the server and lets the user open, inspect or
' claim one. The user picks a date range with the pickers or a preset menu, a status filter and an
' optional order code. BtnSelect then builds a tab and carriage-return framed SQL request, sends
' it through GetSQLResult and parses the reply into the shared DataTable DT, which is bound to
' DGMain. GradeReset must run once at load before any search, because Load_Main fills rows by
' column index. The COL_ constants, the DataTable columns, the grid column styles and the SELECT
' field order must all stay aligned.
Imports MJ_AsMate.ModTransServer
Imports MJ_AsMate.ModMain
Imports System.Data.SqlServerCe
Imports Microsoft.VisualBasic

Public Class FrmOrder

#Region " 변수 설정 "
    ''' <summary>
    ''' These indexes must match the column order in GradeReset and the field order of the SELECT in
    ''' Load_Main.
    ''' </summary>
    Private Const COL_구분 = 0
    Private Const COL_방문예정일 = 1
    Private Const COL_시간 = 2
    Private Const COL_고객명 = 3
    Private Const COL_상품명 = 4
    Private Const COL_주소1 = 5
    Private Const COL_주소2 = 6
    Private Const COL_비고 = 7
    Private Const COL_처리자 = 8
    Private Const COL_코드 = 9
    Private Const COL_고객코드 = 10
    ''' <summary>
    ''' Row count from the latest search. Select_Grid sets it to 0 first, so a failed or empty
    ''' search leaves 0.
    ''' </summary>
    Private m_RowCount As Integer

    ''' <summary>
    ''' DT is created under the table name "Order". The grid table style's MappingName and the
    ''' DTS.Tables("Order") lookup in BtnChois both depend on that name.
    ''' </summary>
    Dim DTS As New DataSet
    Dim DT As New DataTable("Order")
#End Region


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    Private Sub FrmOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
        CmbGubun.Items.Clear()
        CmbGubun.Items.Add("전체")
        CmbGubun.Items.Add("대기")
        CmbGubun.Items.Add("완료")
        ' Index 1 selects the pending filter by default. The item order here must match the Select
        ' Case indices in Load_Main: 0 is all, 1 is state 0, 2 is state 9.
        CmbGubun.SelectedIndex = 1
        Int_date()

        ' Builds DT's columns and the grid style once. Every later search only clears and refills
        ' rows.
        GradeReset(Me.DGMain, Me.DTS, Me.DT)

        Me.Show()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Columns are added only here. A second call would throw on duplicate column names, and the
    ''' empty Catch would swallow it. The column names must equal the MappingName values in
    ''' CreateStyleTrade, or those grid columns stay unbound.
    ''' </summary>
    Private Sub GradeReset(ByRef DG1 As System.Windows.Forms.DataGrid, ByRef DTS As System.Data.DataSet, ByRef DT As System.Data.DataTable)
        Try
            DT.Columns.Add(New DataColumn("구분", GetType(String)))
            DT.Columns.Add(New DataColumn("방문예정일", GetType(String)))
            DT.Columns.Add(New DataColumn("시간", GetType(String)))
            DT.Columns.Add(New DataColumn("고객명", GetType(String)))
            DT.Columns.Add(New DataColumn("상품명", GetType(String)))
            DT.Columns.Add(New DataColumn("주소1", GetType(String)))
            DT.Columns.Add(New DataColumn("주소2", GetType(String)))
            DT.Columns.Add(New DataColumn("비고", GetType(String)))
            DT.Columns.Add(New DataColumn("처리자", GetType(String)))
            DT.Columns.Add(New DataColumn("코드", GetType(String)))
            DT.Columns.Add(New DataColumn("고객코드", GetType(String)))
            DTS.Tables.Add(DT)

            DG1.DataSource = DT
            DG_Degign(DG1)

            CreateStyleTrade(DG1)
            DT.Clear()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds one table style for the table named "Order" and replaces any earlier style, so
    ''' calling it after each search never stacks styles. The order in which the styles are added
    ''' sets the grid column index, which DGMain(row, COL_x) uses elsewhere.
    ''' </summary>
    Private Sub CreateStyleTrade(ByRef DG1 As System.Windows.Forms.DataGrid)
        Dim myTableStyle As New DataGridTableStyle()
        myTableStyle.MappingName = "Order"

        ' ------------ 첫번째 그리드 ------------
        Dim objgs01 As New DataGridTextBoxColumn()
        With objgs01
            .HeaderText = "구분"
            .MappingName = "구분"
            .Width = 30
            .NullText = ""
        End With
        Dim objgs02 As New DataGridTextBoxColumn()
        With objgs02
            .HeaderText = "방문예정일"
            .MappingName = "방문예정일"
            .Width = 70
            .NullText = ""
        End With
        Dim objgs03 As New DataGridTextBoxColumn()
        With objgs03
            .HeaderText = "시간"
            .MappingName = "시간"
            .Width = 36
            .NullText = ""
        End With
        Dim objgs04 As New DataGridTextBoxColumn()
        With objgs04
            .HeaderText = "고객명"
            .MappingName = "고객명"
            .Width = 70
            .NullText = ""
        End With
        Dim objgs05 As New DataGridTextBoxColumn()
        With objgs05
            .HeaderText = "상품명"
            .MappingName = "상품명"
            .Width = 100
            .NullText = ""
        End With
        Dim objgs06 As New DataGridTextBoxColumn()
        With objgs06
            .HeaderText = "주소1"
            .MappingName = "주소1"
            .Width = 100
            .NullText = ""
        End With
        Dim objgs07 As New DataGridTextBoxColumn()
        With objgs07
            .HeaderText = "주소2"
            .MappingName = "주소2"
            .Width = 100
            .NullText = ""
        End With
        Dim objgs08 As New DataGridTextBoxColumn()
        With objgs08
            .HeaderText = "비고"
            .MappingName = "비고"
            .Width = 100
            .NullText = ""
        End With
        Dim objgs09 As New DataGridTextBoxColumn()
        With objgs09
            .HeaderText = "처리자"
            .MappingName = "처리자"
            ' A width of 0 hides 처리자, 코드 and 고객코드 from view. GetCode, BtnDetail and BtnCus can
            ' still read them through the grid indexer.
            .Width = 0
            .NullText = ""
        End With
        Dim objgs10 As New DataGridTextBoxColumn()
        With objgs10
            .HeaderText = "코드"
            .MappingName = "코드"
            .Width = 0
            .NullText = ""
        End With
        Dim objgs11 As New DataGridTextBoxColumn()
        With objgs11
            .HeaderText = "고객코드"
            .MappingName = "고객코드"
            .Width = 0
            .NullText = ""
        End With

        myTableStyle.GridColumnStyles.Add(objgs01)
        myTableStyle.GridColumnStyles.Add(objgs02)
        myTableStyle.GridColumnStyles.Add(objgs03)
        myTableStyle.GridColumnStyles.Add(objgs04)
        myTableStyle.GridColumnStyles.Add(objgs05)
        myTableStyle.GridColumnStyles.Add(objgs06)
        myTableStyle.GridColumnStyles.Add(objgs07)
        myTableStyle.GridColumnStyles.Add(objgs08)
        myTableStyle.GridColumnStyles.Add(objgs09)
        myTableStyle.GridColumnStyles.Add(objgs10)
        myTableStyle.GridColumnStyles.Add(objgs11)
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(myTableStyle)
    End Sub


    ''' <summary>
    ''' Sets both pickers to today.
    ''' </summary>
    Private Sub Int_date()
        '오늘 날자.
        Dim DtDateFrom As Date = Date.Now
        DTdate1.Format = DateTimePickerFormat.Custom
        DTdate1.CustomFormat = "yyyy-MM-dd"

        DTdate2.Format = DateTimePickerFormat.Custom
        DTdate2.CustomFormat = "yyyy-MM-dd"

        ' Formatting to a date-only string and converting back to Date drops the time of day, so
        ' the picker value is midnight. The preset menu handlers use the same pattern.
        DTdate1.Value = Format(DtDateFrom, "yyyy-MM-dd")
        DTdate2.Value = Format(DtDateFrom, "yyyy-MM-dd")
    End Sub

    Private Sub BtnPer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPer.Click
        ' Opens the preset-range context menu just below the button. The offset is relative to
        ' BtnPer.
        ContextMenu1.Show(Me.BtnPer, New Point(-30, 22))
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        DTdate1.Value = Format(Today, "yyyy-MM-dd")
        DTdate2.Value = Format(Today, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim dtFrom As Date
        Dim dtTo As Date
        Dim dtNow As Date

        dtNow = Date.Now
        ' DayOfWeek counts Sunday as 0. The week starts on Monday: Wednesday (3) moves back 2 days
        ' and Sunday (0) back 6.
        dtFrom = dtNow.AddDays(-((Today.DayOfWeek + 6) Mod 7))
        dtTo = Today

        DTdate1.Value = Format(dtFrom, "yyyy-MM-dd")
        DTdate2.Value = Format(dtTo, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim dtFrom As Date
        Dim dtTo As Date
        Dim dtNow As Date

        dtNow = Date.Now
        ' Steps back to the 1st of the current month. For example, on 15 March, AddDays(-14) gives
        ' 1 March; DaysInMonth is 31, so dtTo becomes 1 March + 30 = 31 March.
        dtFrom = dtNow.AddDays(-dtNow.Day + 1)
        dtTo = dtFrom.AddDays(DateTime.DaysInMonth(dtNow.Year, dtNow.Month) - 1)

        DTdate1.Value = Format(dtFrom, "yyyy-MM-dd")
        DTdate2.Value = Format(dtTo, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        ' Covers the whole current year. The "yyyy-01-01" and "yyyy-12-31" strings are converted
        ' to Date when assigned.
        DTdate1.Value = Today.ToString("yyyy") + "-01-01"
        DTdate2.Value = Today.ToString("yyyy") + "-12-31"
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Dim dtFrom As Date
        Dim dtTo As Date
        Dim dtNow As Date

        dtNow = Date.Now
        ' Range runs from seven days before now through today, so it spans eight calendar days
        ' including both ends.
        dtFrom = dtNow.AddDays(-7)
        dtTo = Format(Today, "yyyy-MM-dd")

        DTdate1.Value = Format(dtFrom, "yyyy-MM-dd")
        DTdate2.Value = Format(dtTo, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim dtFrom As Date
        Dim dtTo As Date
        Dim dtNow As Date

        dtNow = Date.Now
        ' AddMonths clamps to the month's last valid day. On 31 March the range starts on 28 or 29
        ' February.
        dtFrom = dtNow.AddMonths(-1)
        dtTo = Format(Today, "yyyy-MM-dd")

        DTdate1.Value = Format(dtFrom, "yyyy-MM-dd")
        DTdate2.Value = Format(dtTo, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim dtFrom As Date
        Dim dtTo As Date
        Dim dtNow As Date

        dtNow = Date.Now
        dtFrom = dtNow.AddMonths(-6)
        dtTo = Format(Today, "yyyy-MM-dd")

        DTdate1.Value = Format(dtFrom, "yyyy-MM-dd")
        DTdate2.Value = Format(dtTo, "yyyy-MM-dd")
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Dim dtFrom As Date
        Dim dtTo As Date
        Dim dtNow As Date

        dtNow = Date.Now
        dtFrom = dtNow.AddMonths(-12)
        dtTo = Format(Today, "yyyy-MM-dd")

        DTdate1.Value = Format(dtFrom, "yyyy-MM-dd")
        DTdate2.Value = Format(dtTo, "yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' Runs the search with a wait cursor, then shows the timed notice panel whether or not any
    ''' rows came back.
    ''' </summary>
    Private Sub Select_Grid()
        Cursor.Current = Cursors.WaitCursor
        m_RowCount = 0
        m_RowCount = Load_Main(Me.DGMain)
        Cursor.Current = Cursors.Default

        MessageSelect()

    End Sub

    Private Function Load_Main(ByRef DG1 As System.Windows.Forms.DataGrid) As Integer

        Try

            Dim strData As String
            Dim Result As String

            DT.Clear()

            strData = ""

            ' The first line is a header with the database name, user code and two fixed request
            ' fields, tab-separated and ended by vbCr. The SQL text follows it.
            strData &= g_sLogginDBName & vbTab & g_sLogginUCode & vbTab & "002" & vbTab & "11" & vbCr
            strData &= " SELECT "
            strData &= " s.state "
            strData &= ", s.resvdate2 "
            strData &= ", s.resvtime2 "
            strData &= ", c.compname "
            strData &= ", p.name "
            strData &= ", c.addr1 "
            strData &= ", c.addr2 "
            strData &= ", s.dealbigo "
            strData &= ", s.charge "
            strData &= ", s.code "
            strData &= ", c.code as ccode "
            strData &= " FROM aslist_m as s, product as p, customer as c "
            strData &= " WHERE s.ccode = c.code "
            strData &= " AND s.pcode = p.code "
            ' Both bounds are inclusive. With both pickers on the same day, only that day's visits
            ' match.
            strData &= " AND s.resvdate2 >= '" & DataFormatChange(DTdate1.Value.ToShortDateString) & "' "
            strData &= " AND s.resvdate2 <= '" & DataFormatChange(DTdate2.Value.ToShortDateString) & "' "
            If Trim(TxtRec.Text) <> "" Then
                ' Val reads only the leading number. For example, "12ab" searches code 12, and
                ' "abc" searches code 0.
                strData &= " AND s.code = " & Val(TxtRec.Text) & ""
            End If
            Select Case CmbGubun.SelectedIndex
                Case 0
                Case 1
                    strData &= " AND s.state = 0 "
                Case 2
                    strData &= " AND s.state = 9 "
            End Select
            ' Newest codes come first, capped at 100 rows by the server.
            strData &= " ORDER BY s.code DESC "
            strData &= " LIMIT 100 "

            Result = GetSQLResult(strData)
            ' The first character of the reply is a status. "e" means error and leaves DT cleared.
            ' An empty reply makes Substring throw, and the Catch below reports it.
            If Result.Substring(0, 1) = "e" Then
                MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Exit Function
            Else
                ' A bare "s" means no rows; DT stays empty and the function returns 0. Otherwise
                ' the one-character status prefix is removed before parsing.
                If Result <> "s" Then
                    Result = Result.Substring(1)
                    Dim aryRow_Data() As String
                    Dim aryRow() As String
                    ' Drops the final row separator. Otherwise Split yields an empty last row,
                    ' whose single field would make aryRow(COL_처리자) throw and abort the whole load.
                    If Strings.Right(Result, 1) = vbCr Then
                        Result = Strings.Left(Result, Len(Result) - 1)
                    End If
                    aryRow_Data = Result.Split(vbCr)

                    Dim cnt1 As Integer
                    For cnt1 = 0 To aryRow_Data.Length - 1
                        ' Fields arrive in SELECT order, so the same COL_ constant indexes both
                        ' aryRow and NewRow. For example, dealbigo is field 7 (COL_비고) and charge
                        ' is field 8 (COL_처리자).
                        aryRow = aryRow_Data(cnt1).Split(vbTab)
                        ' Pending rows (state "0") that already have a handler (COL_처리자) are
                        ' skipped, so the list shows only unclaimed pending orders. The server's
                        ' 100-row limit applies before this filter, so fewer than 100 rows can
                        ' appear.
                        If IIf(IsDBNull(aryRow(COL_구분)) = True, "", aryRow(COL_구분)) = "0" And IIf(IsDBNull(aryRow(COL_처리자)) = True, "", aryRow(COL_처리자)) <> "" Then
                            Continue For
                        End If
                        Dim NewRow As DataRow = DT.NewRow()
                        If IIf(IsDBNull(aryRow(COL_구분)) = True, "", aryRow(COL_구분)) = "0" Then
                            NewRow(COL_구분) = "대기"
                        ElseIf IIf(IsDBNull(aryRow(COL_구분)) = True, "", aryRow(COL_구분)) = "9" Then
                            NewRow(COL_구분) = "완료"
                        Else
                            ' Any state other than 0 or 9 is shown as "???".
                            NewRow(COL_구분) = "???"
                        End If
                        NewRow(COL_방문예정일) = IIf(IsDBNull(aryRow(COL_방문예정일)) = True, "", aryRow(COL_방문예정일))
                        NewRow(COL_시간) = IIf(IsDBNull(aryRow(COL_시간)) = True, "", aryRow(COL_시간))
                        NewRow(COL_고객명) = IIf(IsDBNull(aryRow(COL_고객명)) = True, "", aryRow(COL_고객명))
                        NewRow(COL_상품명) = IIf(IsDBNull(aryRow(COL_상품명)) = True, "", aryRow(COL_상품명))
                        NewRow(COL_주소1) = IIf(IsDBNull(aryRow(COL_주소1)) = True, "", aryRow(COL_주소1))
                        NewRow(COL_주소2) = IIf(IsDBNull(aryRow(COL_주소2)) = True, "", aryRow(COL_주소2))
                        NewRow(COL_처리자) = IIf(IsDBNull(aryRow(COL_처리자)) = True, "", aryRow(COL_처리자))
                        NewRow(COL_비고) = IIf(IsDBNull(aryRow(COL_비고)) = True, "", aryRow(COL_비고))
                        NewRow(COL_코드) = IIf(IsDBNull(aryRow(COL_코드)) = True, "", aryRow(COL_코드))
                        NewRow(COL_고객코드) = IIf(IsDBNull(aryRow(COL_고객코드)) = True, "", aryRow(COL_고객코드))

                        DT.Rows.Add(NewRow)
                    Next

                    ' Rebinding and restyling after the fill makes the grid show the refreshed
                    ' rows with the hidden columns kept at width 0.
                    DG1.DataSource = DT
                    DG_Degign(DG1)

                    ' --------- 그리드 스타일 지정
                    CreateStyleTrade(DG1)
                    ' This is the only assignment of the return value. Every other path returns
                    ' the Integer default of 0.
                    Load_Main = DT.Rows.Count
                End If
            End If

        Catch ex As Exception
            ' An exception, such as a row with too few fields, stops the loop. Rows added before
            ' it stay in DT.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Shows the notice panel and starts Timer1. Timer1_Tick hides the panel and stops the timer,
    ''' so the notice disappears after g_nTimerTime.
    ''' </summary>
    Private Sub MessageSelect()
        Try
            PnlSelect.Location = New Point(50, 114)
            PnlSelect.Visible = True
            Timer1.Interval = g_nTimerTime
            Timer1.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Focus is moved to the grid so the text box never keeps it and the keypad opens again on the
    ''' next tap. While g_bNumView is off, the box only takes g_sNum and no dialog opens. The keypad
    ''' opens once the focus change has finished: Mono raises GotFocus again for the same tap.
    ''' </summary>
    Private Sub TxtRec_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRec.GotFocus
        Me.BeginInvoke(New MethodInvoker(AddressOf ShowNum))
    End Sub

    Private Sub ShowNum()
        If g_bNumView = True Then
            g_sNum = TxtRec.Text
            FrmNum.ShowDialog()
        End If
        ' TxtRec always takes g_sNum, whether or not the keypad dialog ran.
        TxtRec.Text = g_sNum
        DGMain.Focus()
        ' Sets g_bNumView back to True, so the next focus on TxtRec opens the keypad again.
        g_bNumView = True
    End Sub


    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' Clears the box, then focuses it. That focus goes through TxtRec_GotFocus, so the keypad
        ' opens on an empty value.
        TxtRec.Text = ""
        TxtRec.Focus()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            PnlSelect.Visible = False
            Timer1.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        Select_Grid()
    End Sub

    Private Sub BtnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetail.Click
        ' The checks run in order: any rows, a nonzero order code, then a nonblank customer code.
        ' The first one that fails shows its message and stops.
        If Me.DT.Rows.Count = 0 Then
            MyMsgBox("내역이 없습니다.")
            Exit Sub
        End If

        Dim LCode As Long
        ' Val turns the empty string that GetCode returns on failure into 0, which the next check
        ' rejects.
        LCode = Val(GetCode())
        If LCode = 0 Then
            MyMsgBox("코드가 정확하지 않습니다.")
            Exit Sub
        End If
        Dim sCusCode As String
        sCusCode = DGMain(DGMain.CurrentCell.RowNumber, COL_고객코드).ToString
        If Trim(sCusCode) = "" Then
            MyMsgBox("고객코드가 정확하지 않습니다.")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' Both codes are set on the default form instance before FrmLoad, so FrmLoad sees this
        ' row's values before the dialog opens.
        FrmOrder_Detail.m_nASCode = LCode
        FrmOrder_Detail.m_sCusCode = sCusCode
        FrmOrder_Detail.FrmLoad()
        FrmOrder_Detail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the hidden 코드 column of the current grid row. On any exception it shows the message
    ''' and returns "".
    ''' </summary>
    Private Function GetCode() As String
        Dim nRow As Integer
        Try
            nRow = DGMain.CurrentCell.RowNumber
            GetCode = DGMain(nRow, COL_코드).ToString
        Catch ex As Exception
            GetCode = ""
            MsgBox(ex.Message)
        End Try

    End Function

    Private Sub DGMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGMain.CurrentCellChanged
        Dim nRow As Integer
        nRow = Me.DGMain.CurrentCell.RowNumber
        ' Highlights the whole row of the current cell, so the row the buttons act on is visible.
        DGMain.Select(nRow)
    End Sub

    Private Sub DGMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGMain.DoubleClick
        ' A double-click runs the same checks and opens the same detail dialog as BtnDetail.
        BtnDetail_Click(sender, e)
    End Sub

    Private Sub BtnChois_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChois.Click
        If Me.DT.Rows.Count = 0 Then
            MyMsgBox("내역이 없습니다.")
            Exit Sub
        End If
        ' Completed orders cannot be claimed. The check reads the display text that Load_Main
        ' mapped from state 9.
        If DGMain(DGMain.CurrentCell.RowNumber, COL_구분).ToString = "완료" Then
            MyMsgBox("이미 완료 되어진 AS 입니다.")
            Exit Sub
        End If

        Dim LCode As Long
        LCode = Val(GetCode())
        If LCode = 0 Then
            MyMsgBox("코드가 정확하지 않습니다.")
            Exit Sub
        End If
        ' Re-reads the handler field from the server instead of the grid. An order claimed since
        ' the last search is then refused even though the grid still lists it.
        If GetRecordSVR("aslist_m", "charge", "code = " & LCode) <> "" Then
            MyMsgBox("이미 선택 되어진 AS 입니다.")
            Exit Sub
        Else
            ' The default button is the second one, No, so an accidental Enter does not claim the
            ' order.
            If (MessageBox.Show("해당 AS를 선택 하시겠습니까?", "AS선택", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes) Then
                If SendChois(LCode.ToString, "1") = True Then
                    MyMsgBox("선택완료")
                    ' On success, the claimed row is deleted through the grid's currency manager
                    ' at the current row index, so it disappears from the list. Because the row is
                    ' removed from DT, DT.Rows.Count drops as well.
                    CType(BindingContext(DTS.Tables("Order")), CurrencyManager).List(Me.DGMain.CurrentCell.RowNumber).Delete()
                Else
                    MyMsgBox("선택오류!!!")
                End If
            End If
        End If
    End Sub

    Private Sub BtnCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCus.Click
        ' Same checks as BtnDetail but in a different order: the customer code is checked before
        ' the order code. FrmCusinfo gets both codes before FrmLoad runs.
        If Me.DT.Rows.Count = 0 Then
            MyMsgBox("내역이 없습니다.")
            Exit Sub
        End If
        Dim sCusCode As String
        sCusCode = DGMain(DGMain.CurrentCell.RowNumber, COL_고객코드).ToString
        If Trim(sCusCode) = "" Then
            MyMsgBox("고객코드가 정확하지 않습니다.")
            Exit Sub
        End If

        Dim LCode As Long
        LCode = Val(GetCode())
        If LCode = 0 Then
            MyMsgBox("AS코드가 정확하지 않습니다.")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        FrmCusinfo.m_sCusCode = sCusCode
        FrmCusinfo.m_nASCode = LCode
        FrmCusinfo.FrmLoad()
        FrmCusinfo.ShowDialog()
    End Sub

End Class
