' Looks up codes from the ascode table for one pcode and one part number, shows up to 100 matches
' in a grid and hands the chosen code, name and, for part 2, amount back through public fields.
' InitForm is the entry point: it resets the results, rebuilds the table columns through
' DGClearAll and GradeReset, then loads rows through Select_Grid and Load_Main. The table DT is
' shared by every step, and its column order must match the COL_ constants. Selection can be
' automatic when exactly one row matches, or made by the button, menu or a tap on a grid cell.
Imports System
Imports System.Windows.Forms
Imports System.Windows.Forms.DataGrid

Public Class FrmCode

    ''' <summary>
    ''' Positional indexes into DT rows and grid cells; they follow the order in which GradeReset
    ''' adds the columns.
    ''' </summary>
    Private Const COL_코드 As Integer = 0
    Private Const COL_코드명 As Integer = 1
    Private Const COL_금액 As Integer = 2

    Public m_sSearchTxt As String = ""  '검색 문자열
    Public m_sPcode As String = ""
    Public m_iGubun As Integer = 0
    Public m_bSelect As Boolean = False
    Public m_sCodeName As String = ""
    Public m_sCodeCode As String = ""
    Public m_dCodeAmount As Double = 0

    Private m_RowCount As Integer

    Private DTS As New DataSet()
    Private DT As New DataTable("Code")

    ''' <summary>
    ''' Returns 0 when nothing matched or the load failed, 1 when exactly one row matched and was
    ''' stored in the result fields, and 2 when several rows are left in the grid for the user to
    ''' choose from.
    ''' </summary>
    Public Function InitForm(ByVal sPcode As String, ByVal iGubun As Integer, Optional ByVal sData1 As String = "") As Long

        Dim lReturnValue As Long = 0
        m_RowCount = 0
        m_sCodeName = ""
        m_sCodeCode = ""
        m_dCodeAmount = 0

        m_sPcode = sPcode
        m_iGubun = iGubun
        m_sSearchTxt = sData1
        ' Columns must be removed and rebuilt every call because the second column's name changes
        ' with iGubun.
        Call DGClearAll()
        Call GradeReset(DGMain, DTS, DT)
        Call Select_Grid()

        If m_RowCount = 1 Then
            ' On a single match the grid is emptied again after its values are copied, so only the
            ' result fields carry the answer.
            If SelectRow(0) = True Then lReturnValue = 1 Else Call MyMsgBox("데이터에 문제가 있어 해당 상품를 찾을 수 없습니다.") : lReturnValue = 0
            Call DGClearAll()
        ElseIf m_RowCount > 1 Then
            lReturnValue = 2
        End If

        InitForm = lReturnValue

    End Function

    Private Sub Select_Grid()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor   '마우스에 모래시계 모양을 만들어 사용자에게 신뢰성을 심어준다.

        m_RowCount = 0
        m_RowCount = Load_Main(DGMain)

        System.Windows.Forms.Cursor.Current = Cursors.Default  '마우스를 기존 모양의 커서로 변경한다.
    End Sub

     
    ''' <summary>
    ''' Returns the number of rows loaded, or 0 on a transmission error, on an exception or when the
    ''' reply is just "s", in which case DT stays empty.
    ''' </summary>
    Private Function Load_Main(ByRef DG1 As DataGrid) As Integer
        Dim sResult As String
        Dim sSQL As String
        Dim sFields() As String
        Dim DR As DataRow
        Dim sRows() As String
        Dim i As Integer

        Try
            DT.Clear()

            sSQL = ""
            ' The request begins with a tab-separated header line ended by a carriage return, and
            ' the SQL text follows it.
            sSQL = sSQL & g_sLogginDBName & vbTab & g_sLogginUCode & vbTab & "002" & vbTab & "3" & vbCr
            sSQL = sSQL & " SELECT a.code, a.name, a.amount "
            sSQL = sSQL & " FROM ascode as a "
            sSQL = sSQL & " WHERE 1 = 1 "
            ' Single quotes are doubled so the text stays inside the literal, e.g. O'Neil becomes
            ' 'O''Neil'.
            sSQL = sSQL & " AND a.pcode = '" & Replace(m_sPcode, "'", "''") & "' "
            sSQL = sSQL & " AND a.part = " & CStr(m_iGubun)
            If Trim(m_sSearchTxt) <> "" Then
                ' For a search text of 12 this adds AND (a.name like '%12%' OR a.code = 12).
                sSQL = sSQL & " AND (a.name like '%" & Replace(m_sSearchTxt, "'", "''") & "%' "
                ' Only a number is also matched against the code.
                If IsNumeric(m_sSearchTxt) Then sSQL = sSQL & " OR a.code = " & CStr(Val(m_sSearchTxt))
                sSQL = sSQL & ")"
            End If
            sSQL = sSQL & " ORDER BY a.code "
            ' Caps the reply at 100 rows, so a broad search can leave matches unshown.
            sSQL = sSQL & " LIMIT 100 "

            sResult = GetSQLResult(sSQL)
            ' The first character of the reply is a status; "e" marks a failure.
            If sResult.Substring(0, 1) = "e" Then
                Call MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Load_Main = 0
                Exit Function
            End If

            ' Any other reply drops the status character and a trailing carriage return, then
            ' splits rows on CR and fields on TAB.
            If sResult <> "s" Then
                sResult = sResult.Substring(1)
                If Microsoft.VisualBasic.Right(sResult, 1) = vbCr Then
                    sResult = Microsoft.VisualBasic.Left(sResult, Len(sResult) - 1)
                End If
                sRows = sResult.Split(Chr(13))
                For i = 0 To sRows.Length - 1
                    sFields = sRows(i).Split(Chr(9))
                    DR = DT.NewRow()
                    ' Fields are read by position, so the reply's column order must be code, name,
                    ' amount.
                    DR(COL_코드) = IIf(IsDBNull(sFields(COL_코드)), "", sFields(COL_코드))
                    DR(COL_코드명) = IIf(IsDBNull(sFields(COL_코드명)), "", sFields(COL_코드명))
                    DR(COL_금액) = IIf(IsDBNull(sFields(COL_금액)), "", sFields(COL_금액))
                    DT.Rows.Add(DR)
                Next

                '화면 및 컬럼 제목 설정.
                DG1.DataSource = DT
                Call DG_Degign(DG1)
                Call CreateStyleTrade(DG1)
                Load_Main = DT.Rows.Count
            End If

        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Copies one row into the result fields; a negative row leaves them unchanged and returns
    ''' False.
    ''' </summary>
    Private Function SelectRow(ByVal Row As Long) As Boolean

        If Row < 0 Then Exit Function

        m_sCodeName = DGMain.Item(Row, COL_코드명).ToString
        m_sCodeCode = DGMain.Item(Row, COL_코드).ToString
        ' The amount is read only for part 2; otherwise it keeps the 0 set by InitForm.
        If m_iGubun = 2 Then
            m_dCodeAmount = Val(DGMain.Item(Row, COL_금액))
        End If
        m_bSelect = True

        SelectRow = True
    End Function


    Private Sub DGClearAll()
        ' reset records
        Try
            ' A sort set by a header tap would outlive its column and break the next list.
            CType(CType(BindingContext(DT), CurrencyManager).List, DataView).Sort = ""
            ' Removing the columns and detaching the table lets GradeReset add them again without
            ' a duplicate-name error.
            DT.Columns.Clear()
            DTS.Tables.Clear()
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The second column is named after m_iGubun, and CreateStyleTrade must build the same name for
    ''' its style to bind.
    ''' </summary>
    Private Sub GradeReset(ByRef DG1 As DataGrid, ByRef DTS As DataSet, ByRef DT As DataTable)
        Dim sColumn1 As String = ""

        Try
            Select Case m_iGubun
                Case 0
                    sColumn1 = "AS 접수코드"
                Case 1
                    sColumn1 = "AS 원인코드"
                Case 2
                    sColumn1 = "AS 결과코드"
            End Select

            DT.Columns.Add(New DataColumn("코드", GetType(System.String)))
            DT.Columns.Add(New DataColumn(sColumn1, GetType(System.String)))
            DT.Columns.Add(New DataColumn("금액", GetType(System.String)))
            DTS.Tables.Add(DT)
            DG1.DataSource = DT

            Call DG_Degign(DG1)
            Call CreateStyleTrade(DG1)

            ' Leaves the columns in place with no rows until Load_Main fills them.
            DT.Clear()

        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

    End Sub
    Private Sub CreateStyleTrade(ByRef DG1 As DataGrid)

        Dim TS1 As New DataGridTableStyle()

        Dim TB_코드 As DataGridTextBoxColumn
        Dim TB_코드명 As DataGridTextBoxColumn

        ' Must equal the DataTable name "Code" or the grid ignores this style.
        TS1.MappingName = "Code"

        Dim sCol As String = ""
        Select Case m_iGubun
            Case 0
                sCol = "AS 접수코드"
            Case 1
                sCol = "AS 원인코드"
            Case 2
                sCol = "AS 결과코드"
        End Select
        '품번...
        TB_코드 = New DataGridTextBoxColumn
        With TB_코드
            .HeaderText = "코드"
            .MappingName = "코드"
            .Width = 30
            .NullText = ""
        End With
        TS1.GridColumnStyles.Add(TB_코드)

        TB_코드명 = New DataGridTextBoxColumn
        With TB_코드명
            .HeaderText = sCol
            .MappingName = sCol
            .Width = 125
            .NullText = ""
        End With
        TS1.GridColumnStyles.Add(TB_코드명)
        ' The amount column exists in DT for every part but is shown only for part 2.
        If m_iGubun = 2 Then
            Dim TB_금액 As DataGridTextBoxColumn = New DataGridTextBoxColumn
            With TB_금액
                .HeaderText = "금액"
                .MappingName = "금액"
                .Width = 50
                .NullText = ""
            End With
            TS1.GridColumnStyles.Add(TB_금액)
        End If

        ' Clearing first keeps a single style for "Code", since each load adds a fresh one.
        DG1.TableStyles.Clear()
        DG1.TableStyles.Add(TS1)

    End Sub

    ''' <summary>
    ''' Leaving m_bSelect False tells the caller that nothing was chosen.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        m_bSelect = False
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        m_bSelect = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Emptying the columns on close means the next InitForm always starts from a bare table.
    ''' </summary>
    Private Sub FrmCode_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Call DGClearAll()
    End Sub

    Private Sub FrmCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
        BtnClose.Focus()
        Me.Show()
    End Sub


    ''' <summary>
    ''' Uses the grid's current cell, so this takes whichever row last held focus.
    ''' </summary>
    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click, MenuItem1.Click
        m_sCodeName = DGMain.Item(DGMain.CurrentCell.RowNumber, COL_코드명).ToString
        m_sCodeCode = DGMain.Item(DGMain.CurrentCell.RowNumber, COL_코드).ToString
        If m_iGubun = 2 Then
            m_dCodeAmount = Val(DGMain.Item(DGMain.CurrentCell.RowNumber, COL_금액))
        End If
        m_bSelect = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Commits the tapped row at once and closes, unlike the button, which takes the current row on
    ''' demand.
    ''' </summary>
    Private Sub DGMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGMain.Click
        '선택된 DataGrid Row설정...
        Dim Row As Integer = DGMain.CurrentCell.RowNumber
        If Row < 0 Then Exit Sub
        ' A tap on a header or below the rows picks nothing.
        If DGMain.HitTest(DGMain.PointToClient(Control.MousePosition)).Type <> DataGrid.HitTestType.Cell Then Exit Sub
        ' Highlights the row before its values are copied and the form closes.
        DGMain.Select(Row)

        m_sCodeName = DGMain.Item(Row, COL_코드명).ToString
        m_sCodeCode = DGMain.Item(Row, COL_코드).ToString
        If m_iGubun = 2 Then
            m_dCodeAmount = Val(DGMain.Item(Row, COL_금액))
        End If

        m_bSelect = True
        Me.Close()

    End Sub
End Class
