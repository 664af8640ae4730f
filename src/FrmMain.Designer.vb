<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '폼이 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtOffice As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents labVer As System.Windows.Forms.Label
    Friend WithEvents ImgBtnOrder As ImageButton
    Friend WithEvents ImgBtnManage As ImageButton
    Friend WithEvents ImgBtnOption As ImageButton
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtOffice = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtUser = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.labVer = New System.Windows.Forms.Label
        Me.ImgBtnOption = New MJ_AsMate.ImageButton
        Me.ImgBtnManage = New MJ_AsMate.ImageButton
        Me.ImgBtnOrder = New MJ_AsMate.ImageButton
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem1.Text = "메뉴"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "환경설정"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "AS접수내역확인"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "AS처리내역등록"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "닫기"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(64, Byte), CType(192, Byte))
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(9, 192)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(222, 54)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.TxtOffice)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.TxtUser)
        Me.Panel2.Location = New System.Drawing.Point(2, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(218, 50)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Location = New System.Drawing.Point(3, 26)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(72, 21)
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(224, Byte), CType(255, Byte))
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(1, 1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(70, 19)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 14)
        Me.Label1.Text = "소속사업장"
        '
        'TxtOffice
        '
        Me.TxtOffice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtOffice.Location = New System.Drawing.Point(77, 26)
        Me.TxtOffice.Name = "TxtOffice"
        Me.TxtOffice.Size = New System.Drawing.Size(138, 21)
        Me.TxtOffice.TabIndex = 10
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.Panel24)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(72, 21)
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(224, Byte), CType(255, Byte))
        Me.Panel24.Controls.Add(Me.Label3)
        Me.Panel24.Location = New System.Drawing.Point(1, 1)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(70, 19)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 14)
        Me.Label3.Text = "접속직원명"
        '
        'TxtUser
        '
        Me.TxtUser.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtUser.Location = New System.Drawing.Point(77, 3)
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.Size = New System.Drawing.Size(138, 21)
        Me.TxtUser.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(95, 248)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 16)
        Me.Label4.Text = "www.vendor.example"
        '
        'labVer
        '
        Me.labVer.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.labVer.ForeColor = System.Drawing.Color.Gray
        Me.labVer.Location = New System.Drawing.Point(6, 248)
        Me.labVer.Name = "labVer"
        Me.labVer.Size = New System.Drawing.Size(87, 18)
        Me.labVer.Text = "Ver. 1.1.1"
        '
        'ImgBtnOption
        '
        Me.ImgBtnOption.InputImage = CType(resources.GetObject("ImgBtnOption.InputImage"), System.Drawing.Image)
        Me.ImgBtnOption.Location = New System.Drawing.Point(10, 130)
        Me.ImgBtnOption.Name = "ImgBtnOption"
        Me.ImgBtnOption.Size = New System.Drawing.Size(220, 52)
        Me.ImgBtnOption.TabIndex = 17
        Me.ImgBtnOption.Text = "ImageButton1"
        '
        'ImgBtnManage
        '
        Me.ImgBtnManage.InputImage = CType(resources.GetObject("ImgBtnManage.InputImage"), System.Drawing.Image)
        Me.ImgBtnManage.Location = New System.Drawing.Point(10, 72)
        Me.ImgBtnManage.Name = "ImgBtnManage"
        Me.ImgBtnManage.Size = New System.Drawing.Size(220, 52)
        Me.ImgBtnManage.TabIndex = 13
        Me.ImgBtnManage.Text = "ImageButton1"
        '
        'ImgBtnOrder
        '
        Me.ImgBtnOrder.InputImage = CType(resources.GetObject("ImgBtnOrder.InputImage"), System.Drawing.Image)
        Me.ImgBtnOrder.Location = New System.Drawing.Point(9, 14)
        Me.ImgBtnOrder.Name = "ImgBtnOrder"
        Me.ImgBtnOrder.Size = New System.Drawing.Size(220, 52)
        Me.ImgBtnOrder.TabIndex = 9
        Me.ImgBtnOrder.Text = "ImageButton1"
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.ImgBtnOption)
        Me.Controls.Add(Me.ImgBtnManage)
        Me.Controls.Add(Me.ImgBtnOrder)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.labVer)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmMain"
        Me.Text = "FrmMain"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
