<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.PnlMain = New System.Windows.Forms.Panel
        Me.LabVer = New System.Windows.Forms.Label
        Me.Labwww = New System.Windows.Forms.Label
        Me.ImgBtnLogin = New MJ_AsMate.ImageButton
        Me.ChkSave = New System.Windows.Forms.CheckBox
        Me.TxtLoginPW = New System.Windows.Forms.TextBox
        Me.TxtLoginID = New System.Windows.Forms.TextBox
        Me.PicMain = New System.Windows.Forms.PictureBox
        Me.PnlMain.SuspendLayout()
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
        Me.MenuItem1.Text = "메뉴"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "About"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "최신버젼 재설치"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "닫기"
        '
        'PnlMain
        '
        Me.PnlMain.Controls.Add(Me.LabVer)
        Me.PnlMain.Controls.Add(Me.Labwww)
        Me.PnlMain.Controls.Add(Me.ImgBtnLogin)
        Me.PnlMain.Controls.Add(Me.ChkSave)
        Me.PnlMain.Controls.Add(Me.TxtLoginPW)
        Me.PnlMain.Controls.Add(Me.TxtLoginID)
        Me.PnlMain.Controls.Add(Me.PicMain)
        Me.PnlMain.Location = New System.Drawing.Point(0, 0)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(240, 268)
        '
        'LabVer
        '
        Me.LabVer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabVer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabVer.Location = New System.Drawing.Point(158, 105)
        Me.LabVer.Name = "LabVer"
        Me.LabVer.Size = New System.Drawing.Size(73, 15)
        Me.LabVer.Text = "Ver 1.1.1"
        '
        'Labwww
        '
        Me.Labwww.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Labwww.ForeColor = System.Drawing.Color.Gray
        Me.Labwww.Location = New System.Drawing.Point(8, 238)
        Me.Labwww.Name = "Labwww"
        Me.Labwww.Size = New System.Drawing.Size(142, 16)
        Me.Labwww.Text = "www.vendor.example"
        '
        'ImgBtnLogin
        '
        Me.ImgBtnLogin.InputImage = CType(resources.GetObject("ImgBtnLogin.InputImage"), System.Drawing.Image)
        Me.ImgBtnLogin.Location = New System.Drawing.Point(165, 144)
        Me.ImgBtnLogin.Name = "ImgBtnLogin"
        Me.ImgBtnLogin.Size = New System.Drawing.Size(58, 48)
        Me.ImgBtnLogin.TabIndex = 9
        Me.ImgBtnLogin.Text = "ImageButton1"
        '
        'ChkSave
        '
        Me.ChkSave.Location = New System.Drawing.Point(58, 199)
        Me.ChkSave.Name = "ChkSave"
        Me.ChkSave.Size = New System.Drawing.Size(100, 20)
        Me.ChkSave.TabIndex = 7
        Me.ChkSave.Text = "ID PW 저장"
        '
        'TxtLoginPW
        '
        Me.TxtLoginPW.Location = New System.Drawing.Point(49, 171)
        Me.TxtLoginPW.Name = "TxtLoginPW"
        Me.TxtLoginPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtLoginPW.Size = New System.Drawing.Size(112, 21)
        Me.TxtLoginPW.TabIndex = 4
        '
        'TxtLoginID
        '
        Me.TxtLoginID.Location = New System.Drawing.Point(49, 144)
        Me.TxtLoginID.Name = "TxtLoginID"
        Me.TxtLoginID.Size = New System.Drawing.Size(112, 21)
        Me.TxtLoginID.TabIndex = 3
        '
        'PicMain
        '
        Me.PicMain.Image = CType(resources.GetObject("PicMain.Image"), System.Drawing.Image)
        Me.PicMain.Location = New System.Drawing.Point(0, 0)
        Me.PicMain.Name = "PicMain"
        Me.PicMain.Size = New System.Drawing.Size(240, 268)
        '
        'FrmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.PnlMain)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmLogin"
        Me.Text = "AS메이트"
        Me.PnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents PicMain As System.Windows.Forms.PictureBox
    Friend WithEvents TxtLoginPW As System.Windows.Forms.TextBox
    Friend WithEvents TxtLoginID As System.Windows.Forms.TextBox
    Friend WithEvents ChkSave As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ImgBtnLogin As MJ_AsMate.ImageButton
    Friend WithEvents Labwww As System.Windows.Forms.Label
    Friend WithEvents LabVer As System.Windows.Forms.Label
End Class
