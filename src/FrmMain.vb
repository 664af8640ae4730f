Option Strict On
Option Explicit On

Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '초기화 코드는 InitializeComponent() 호출 다음에
        'InitializeComponent() 호출 뒤에 추가하세요.

    End Sub

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The sign-in globals are read once at load, so later changes to them don't show here.
        Me.Text = g_sAppName
        TxtUser.Text = g_sLogginUName
        TxtOffice.Text = g_sLogginOName
        labVer.Text = g_sVersion

        Me.Show()

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' The default button is No, so pressing Enter on the prompt keeps the app open.
        If MessageBox.Show("프로그램을 종료 하시겠습니까?", "프로그램종료", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub


    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Menu items call the button handlers so both paths open screens the same way.
        ImgBtnOrder_Click(sender, e)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ImgBtnManage_Click(sender, e)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ImgBtnOption_Click(sender, e)
    End Sub

    Private Sub ImgBtnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgBtnOrder.Click
        Cursor.Current = Cursors.WaitCursor

        ' Each click builds a new form, so repeated clicks open separate windows.
        Dim frmW As New FrmOrder
        frmW.Show()

    End Sub

    Private Sub ImgBtnManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgBtnManage.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frmW As New FrmManage
        frmW.Show()

    End Sub

    Private Sub ImgBtnOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgBtnOption.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frmW As New FrmOption
        frmW.FrmLoad()
        frmW.Show()

    End Sub

End Class
