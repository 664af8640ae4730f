Imports System.Data.SqlServerCe
Imports System.Text						   'StringBuilder

Public Class FrmProdSearch

    ''' <summary>
    ''' Column indexes into each reply row's tab-separated fields and into DT's columns. Both follow
    ''' the SELECT order name, norm, code, so changing the query's column order means changing these
    ''' too.
    ''' </summary>
    Const COL_상품명 As Integer = 0
    Const COL_규격 As Integer = 1
    Const COL_코드 As Integer = 2

    ''' <summary>
    ''' InitForm sets this text, and Load_Main narrows the query with it unless it is blank.
    ''' </summary>
    Public sSearchTxt As String = ""
    ''' <summary>
    ''' Each path that takes a row sets this True, and the close button and MenuItem2 set it False.
    ''' The caller should read sPname and sPcode only when it is True.
    ''' </summary>
    Public bSelect As Boolean = False


    Public sPname As String = ""
    Public sPcode As String = ""


    ''' <summary>
    ''' Number of rows from the last Load_Main, or 0 after an error or an empty reply.
    ''' </summary>
    Private m_RowCount As Integer

    ''' <summary>
    ''' DTS only holds DT. GradeReset adds DT to it and DGClearAll takes it out again, so those two
    ''' calls must alternate.
    ''' </summary>
    Private DTS As New DataSet
    Private DT As New DataTable("Product")


    ''' <summary>
    ''' Returns 1 when the search found exactly one row and its values were copied into sPname and
    ''' sPcode, and 2 when several rows are left in the grid for the user. Otherwise it returns 0.
    ''' For example, three matches stay listed and the result is 2.
    ''' </summary>
    Public Function InitForm(Optional ByVal sData1 As String = "") As Long
        Dim lRtn As Long = 0

        m_RowCount = 0
        sPname = ""
        sPcode = ""

        sSearchTxt = sData1

        '--------------------------------
        '   매출으로 갈땐 한건이면 자동으로 넘어 간다 
        '--------------------------------
        Me.DGClearAll()
        ' Clearing first lets GradeReset add the same column names and table again without a
        ' duplicate-name error on a repeated InitForm.
        GradeReset(DGMain, DTS, DT)

        Select_Grid() '그리드에 자료를 입력한다 

        If m_RowCount = 1 Then
            If Me.SelectRow(0) = True Then
                lRtn = 1
            Else
                MyMsgBox("데이터에 문제가 있어 해당 상품를 찾을 수 없습니다.")
                lRtn = 0
            End If
            ' After the single row is taken, the grid is emptied again so the next InitForm can
            ' rebuild it.
            Me.DGClearAll()
        ElseIf m_RowCount > 1 Then
            lRtn = 2
        End If

        InitForm = lRtn

    End Function


    ''' <summary>
    ''' A negative Row returns False and leaves sPname, sPcode and bSelect unchanged.
    ''' </summary>
    Private Function SelectRow(ByVal Row As Long) As Boolean
        SelectRow = False

        If Row >= 0 Then
            sPname = DGMain.Item(Row, COL_상품명).ToString
            sPcode = DGMain.Item(Row, COL_코드).ToString
            bSelect = True
            SelectRow = True
        End If
    End Function

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        bSelect = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Emptying DT on close lets a later InitForm on this same form rebuild its columns.
    ''' </summary>
    Private Sub FrmProdSearch_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.DGClearAll()
    End Sub

    Private Sub DGClearAll()
        Try
            ' A sort set by a header tap would outlive its column and break the next list.
            CType(CType(BindingContext(DT), CurrencyManager).List, DataView).Sort = ""
            DT.Columns.Clear()
            DTS.Tables.Clear()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FrmProdSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
        BtnClose.Focus()

        Me.Show()
    End Sub

    '상품전체정보 입력 
    Private Sub Select_Grid()
        Cursor.Current = Cursors.WaitCursor

        m_RowCount = 0

        ' Load_Main yields 0 on an error, on a reply of "s" alone and on a caught exception, since
        ' Exit Function returns the Integer default.
        m_RowCount = Load_Main(DGMain)

        Cursor.Current = Cursors.Default
    End Sub


#Region "상품 목록 조회"
    Private Function Load_Main(ByRef DG1 As DataGrid) As Integer
        Dim sResult As String
        Dim sData As String
        Dim sRows() As String
        Dim sFields() As String
        Dim R As DataRow
        Dim i As Integer

        Try

            ' Only the rows are removed here; the columns made by GradeReset stay.
            DT.Clear()

            sData = ""
            ' The request begins with a tab-separated header line of login database name, user
            ' code and two fixed fields, ended by a carriage return; the SQL text follows it.
            sData = sData & g_sLogginDBName & Chr(9) & g_sLogginUCode & Chr(9) & "002" & Chr(9) & "3" & Chr(13)

            sData = sData & " SELECT p.name, p.norm, p.code "
            sData = sData & " FROM product as p "
            ' The always-true condition lets each later filter begin with AND.
            sData = sData & " WHERE 1 = 1 "
            sData = sData & " AND p.hidden = 0 "

            If Trim(Me.sSearchTxt) <> "" Then
                ' Each single quote is doubled so the text stays inside the SQL string literal,
                ' for example O'Brien becomes O''Brien.
                Dim sSearch As String = Replace(Me.sSearchTxt, "'", "''")
                ' A name containing the text anywhere matches, and so does a bcode exactly equal
                ' to it.
                sData = sData & " AND (p.name like '%" & sSearch & "%' "
                sData = sData & " OR p.bcode = '" & sSearch & "' "
                sData = sData & ")"
            End If


            sData = sData & " ORDER BY p.name "
            sData = sData & " LIMIT 100 "

            sResult = GetSQLResult(sData)

            If sResult.Substring(0, 1) = "e" Then
                MyMsgBox("전송데이타에 문제가 발생했습니다.")
                Return 0
            End If

            ' A good reply is "s" followed by rows split by carriage returns and fields split by
            ' tabs. For example, "sPen\t10\tA1\r" gives one row Pen, 10, A1.
            If sResult <> "s" Then
                '정상데이타(앞에's'제거) 
                sResult = sResult.Substring(1)

                ' Dropping the final carriage return keeps Split from adding an empty last row.
                If Strings.Right(sResult, 1) = Chr(13) Then
                    sResult = Strings.Left(sResult, Len(sResult) - 1)
                End If

                sRows = sResult.Split(Chr(13))
                For i = 0 To sRows.Length - 1
                    sFields = sRows(i).Split(Chr(9))
                    R = DT.NewRow

                    R(COL_상품명) = IIf(IsDBNull(sFields(COL_상품명)) = True, "", sFields(COL_상품명))
                    R(COL_규격) = IIf(IsDBNull(sFields(COL_규격)) = True, "", sFields(COL_규격))
                    R(COL_코드) = IIf(IsDBNull(sFields(COL_코드)) = True, "", sFields(COL_코드))

                    DT.Rows.Add(R)
                Next i
                ' The grid is bound and styled again after the rows are filled.
                DG1.DataSource = DT
                DG_Degign(DG1)
                Call CreateStyleTrade(DG1)

                Return DT.Rows.Count
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try

    End Function

#End Region

    ''' <summary>
    ''' The three column names must equal the MappingNames in CreateStyleTrade, and DT must keep the
    ''' table name "Product".
    ''' </summary>
    Private Sub GradeReset(ByRef DG1 As DataGrid, ByRef DTS As DataSet, ByRef DT As DataTable)

        Try
            'table1 설정
            DT.Columns.Add(New DataColumn("상품명", GetType(String)))
            DT.Columns.Add(New DataColumn("규격", GetType(String)))
            DT.Columns.Add(New DataColumn("코드", GetType(String)))

            DTS.Tables.Add(DT)

            DG1.DataSource = DT

            Call DG_Degign(DG1)
            Call CreateStyleTrade(DG1)

            Call DT.Clear()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This style applies only because its MappingName equals DT's table name "Product".
    ''' </summary>
    Private Sub CreateStyleTrade(ByRef DG1 As DataGrid)
        'table1 스타일 정의
        Dim myTableStyle As New DataGridTableStyle
        Dim TB_상품명 As New DataGridTextBoxColumn
        Dim TB_규격 As New DataGridTextBoxColumn
        Dim TB_코드 As New DataGridTextBoxColumn

        myTableStyle.MappingName = "Product"

        '상세정보 Grid 의 column 설정 
        TB_상품명.HeaderText = "상품명"
        TB_상품명.MappingName = "상품명"
        TB_상품명.Width = 150
        TB_상품명.NullText = ""

        TB_규격.HeaderText = "규격"
        TB_규격.MappingName = "규격"
        TB_규격.Width = 55
        TB_규격.NullText = ""

        TB_코드.HeaderText = "코드"
        TB_코드.MappingName = "코드"
        ' A width of 0 hides the code column, but DGMain.Item can still read the code from it.
        TB_코드.Width = 0
        TB_코드.NullText = ""

        ' add styles to grid
        myTableStyle.GridColumnStyles.Add(TB_상품명)
        myTableStyle.GridColumnStyles.Add(TB_규격)
        myTableStyle.GridColumnStyles.Add(TB_코드)

        '-------------------------------------------------
        '   적용 
        '--------------------------------------------------
        DG1.TableStyles.Clear()
        ' Clearing first means a repeated call replaces the style rather than adding a second
        ' style for the same table.
        DG1.TableStyles.Add(myTableStyle)
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Call DT.Clear()

        bSelect = False
        Me.Close()
    End Sub

    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        ' The row that holds the current cell is the one taken.
        sPname = DGMain.Item(DGMain.CurrentCell.RowNumber, COL_상품명).ToString
        sPcode = DGMain.Item(DGMain.CurrentCell.RowNumber, COL_코드).ToString
        bSelect = True
        Me.Close()
    End Sub

    Private Sub DGMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGMain.Click
        Dim iRow As Integer
        iRow = DGMain.CurrentCell.RowNumber
        ' A negative row number means there is no current row to take.
        If iRow < 0 Then
            Exit Sub
        End If
        ' A tap on a header or below the rows picks nothing.
        If DGMain.HitTest(DGMain.PointToClient(Control.MousePosition)).Type <> DataGrid.HitTestType.Cell Then Exit Sub
        ' Only a tap on a data cell reaches this point, and that row is taken at once before the
        ' form closes.
        DGMain.Select(iRow)

        sPname = DGMain.Item(iRow, COL_상품명).ToString
        sPcode = DGMain.Item(iRow, COL_코드).ToString
        bSelect = True
        Me.Close()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' This menu item works the same as the select button.
        BtnSelect_Click(sender, e)
    End Sub

    Private Sub DGMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGMain.CurrentCellChanged

    End Sub
End Class
