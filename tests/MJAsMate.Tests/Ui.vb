Imports System.Net
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs that open while it watches: a message box is read and answered with
''' Answer; one of the program's own forms is handed to OnForm, which must close it.
''' </summary>
Public Class Modal
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Forms As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Public OnForm As Action(Of Form)
    Private ReadOnly m_Timer As New Timer With {.Interval = 100}
    Private ReadOnly m_Busy As New HashSet(Of Form)

    Public Sub New(Optional ByVal onForm As Action(Of Form) = Nothing)
        Me.OnForm = onForm
        AddHandler m_Timer.Tick, AddressOf Tick
        m_Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
        If top Is Nothing Then Exit Sub
        If top.GetType().Name = "MessageBoxForm" Then
            Messages.Add(CStr(top.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(top)))
            top.DialogResult = Answer
        ElseIf Not m_Busy.Contains(top) Then
            ' A timer doesn't tick again inside its own Tick, so a new one answers the dialogs
            ' that OnForm opens in turn.
            Dim inner As New Timer With {.Interval = 100}
            AddHandler inner.Tick, AddressOf Tick
            inner.Start()
            m_Busy.Add(top)
            Forms.Add(top.Name)
            If OnForm Is Nothing Then top.Close() Else OnForm(top)
            m_Busy.Remove(top)
            inner.Dispose()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
    End Sub
End Class

Public Module Ui
    Public Const DbName As String = "asmate"

    ''' <summary>
    ''' Sets the sign-in globals as a successful login sets them (the licence stand-in refuses the
    ''' login itself), with the vendor site and the AS server at the stand-in on this machine.
    ''' </summary>
    Public Sub SignIn(Optional ByVal sUserCode As String = "U01", Optional ByVal sUserName As String = "김기사")
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:8088")
        ModMain.InitApp()
        ModMDB_Func.SetOptionValue("DBName", DbName)
        g_sAppName = "AS메이트"
        g_sLogginDBName = DbName
        g_sLogginUCode = sUserCode
        g_sLogginUName = sUserName
        g_iLogginOCode = 1
        g_sLogginOName = "명진테크"
        SockIp = IPAddress.Loopback
        ModMain.Option_Variable()
    End Sub

    ''' <summary>
    ''' Runs SQL on the stand-in's database to put the sample rows back before a test changes them.
    ''' </summary>
    Public Function Sql(ByVal sSql As String) As String
        Return GetSQLResult(DbName & vbTab & "U01" & vbTab & "002" & vbTab & "1" & vbCr & sSql)
    End Function

    Public Sub ResetSample()
        Sql("UPDATE aslist_m SET state = 0, charge = '' WHERE code IN (1001, 1002)")
        Sql("UPDATE aslist_m SET state = 0, charge = 'U01' WHERE code = 1003")
        Sql("DELETE FROM aslist_d")
    End Sub

    ''' <summary>
    ''' A tap at x, y on a control as the mouse gives it under Mono: the pointer moves there, the
    ''' button goes down and up, then what they queue runs.
    ''' </summary>
    Public Sub TapAt(ByVal ctl As Control, Optional ByVal x As Integer = 5, Optional ByVal y As Integer = 5)
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        Cursor.Position = ctl.PointToScreen(New Drawing.Point(x, y))
        wndProc.Invoke(ctl, {Message.Create(ctl.Handle, &H201, New IntPtr(1), New IntPtr(y << 16 Or x))})
        wndProc.Invoke(ctl, {Message.Create(ctl.Handle, &H202, IntPtr.Zero, New IntPtr(y << 16 Or x))})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A tap on a column's header, which sorts the grid by it, and a tap on a row.
    ''' </summary>
    Public Sub TapHeader(ByVal grid As DataGrid, ByVal nCol As Integer)
        TapAt(grid, grid.GetCellBounds(0, nCol).Left + 5, grid.GetCellBounds(0, nCol).Top - 5)
    End Sub

    Public Sub TapRow(ByVal grid As DataGrid, ByVal nRow As Integer)
        TapAt(grid, grid.GetCellBounds(nRow, 0).Left + 5, grid.GetCellBounds(nRow, 0).Top + 5)
    End Sub

    ''' <summary>
    ''' The AS codes a list shows, in its order.
    ''' </summary>
    Public Function Codes(ByVal grid As DataGrid) As String
        Dim dt As DataTable = CType(grid.DataSource, DataTable)
        Return String.Join(",", dt.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).Select(Function(r) r("코드").ToString()))
    End Function

    ''' <summary>
    ''' What the period menu's 금주, 금월, 금년, 최근 1주일, 1개월, 6개월 and 1년 give, in that order.
    ''' </summary>
    Public Sub AssertPeriods(ByVal items As MenuItem(), ByVal from As DateTimePicker, ByVal till As DateTimePicker)
        Dim expected As Date()() = {
            New Date() {Today.AddDays(-((Today.DayOfWeek + 6) Mod 7)), Today},
            New Date() {New Date(Today.Year, Today.Month, 1), New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month))},
            New Date() {New Date(Today.Year, 1, 1), New Date(Today.Year, 12, 31)},
            New Date() {Today.AddDays(-7), Today},
            New Date() {Today.AddMonths(-1), Today},
            New Date() {Today.AddMonths(-6), Today},
            New Date() {Today.AddMonths(-12), Today}}
        For i As Integer = 0 To items.Length - 1
            items(i).PerformClick()
            Assert.Equal(expected(i)(0), from.Value)
            Assert.Equal(expected(i)(1), till.Value)
        Next
    End Sub
End Module
