<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmManage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmManage))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.BtnPer = New System.Windows.Forms.Button()
        Me.DTdate2 = New System.Windows.Forms.DateTimePicker()
        Me.DTdate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel63 = New System.Windows.Forms.Panel()
        Me.DGMain = New System.Windows.Forms.DataGrid()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.BtnManage = New System.Windows.Forms.Button()
        Me.BtnCancle = New System.Windows.Forms.Button()
        Me.BtnCus = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer()
        Me.PnlSelect = New System.Windows.Forms.Panel()
        Me.PicSelect = New System.Windows.Forms.PictureBox()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.BtnDetail = New System.Windows.Forms.Button()
        Me.Panel63.SuspendLayout()
        Me.PnlSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "메뉴"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "닫기"
        '
        'BtnPer
        '
        Me.BtnPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPer.Location = New System.Drawing.Point(223, 2)
        Me.BtnPer.Name = "BtnPer"
        Me.BtnPer.Size = New System.Drawing.Size(14, 22)
        Me.BtnPer.TabIndex = 105
        Me.BtnPer.Text = "P"
        '
        'DTdate2
        '
        Me.DTdate2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTdate2.Location = New System.Drawing.Point(138, 2)
        Me.DTdate2.Name = "DTdate2"
        Me.DTdate2.Size = New System.Drawing.Size(83, 22)
        Me.DTdate2.TabIndex = 104
        '
        'DTdate1
        '
        Me.DTdate1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTdate1.Location = New System.Drawing.Point(40, 2)
        Me.DTdate1.Name = "DTdate1"
        Me.DTdate1.Size = New System.Drawing.Size(83, 22)
        Me.DTdate1.TabIndex = 103
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(125, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 17)
        Me.Label1.Text = "~"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.Text = "기간 :"
        '
        'Panel63
        '
        Me.Panel63.BackColor = System.Drawing.Color.Gray
        Me.Panel63.Controls.Add(Me.DGMain)
        Me.Panel63.Location = New System.Drawing.Point(3, 48)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(234, 218)
        '
        'DGMain
        '
        Me.DGMain.BackgroundColor = System.Drawing.Color.White
        Me.DGMain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGMain.Location = New System.Drawing.Point(1, 1)
        Me.DGMain.Name = "DGMain"
        Me.DGMain.Size = New System.Drawing.Size(232, 216)
        Me.DGMain.TabIndex = 29
        '
        'BtnSelect
        '
        Me.BtnSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSelect.Location = New System.Drawing.Point(3, 26)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(45, 20)
        Me.BtnSelect.TabIndex = 113
        Me.BtnSelect.Text = "조회"
        '
        'BtnManage
        '
        Me.BtnManage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnManage.Location = New System.Drawing.Point(145, 26)
        Me.BtnManage.Name = "BtnManage"
        Me.BtnManage.Size = New System.Drawing.Size(44, 20)
        Me.BtnManage.TabIndex = 112
        Me.BtnManage.Text = "처리"
        '
        'BtnCancle
        '
        Me.BtnCancle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnCancle.Location = New System.Drawing.Point(191, 26)
        Me.BtnCancle.Name = "BtnCancle"
        Me.BtnCancle.Size = New System.Drawing.Size(46, 20)
        Me.BtnCancle.TabIndex = 111
        Me.BtnCancle.Text = "취소"
        '
        'BtnCus
        '
        Me.BtnCus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnCus.Location = New System.Drawing.Point(96, 26)
        Me.BtnCus.Name = "BtnCus"
        Me.BtnCus.Size = New System.Drawing.Size(47, 20)
        Me.BtnCus.TabIndex = 110
        Me.BtnCus.Text = "고객"
        '
        'Timer1
        '
        '
        'PnlSelect
        '
        Me.PnlSelect.BackColor = System.Drawing.Color.White
        Me.PnlSelect.Controls.Add(Me.PicSelect)
        Me.PnlSelect.Location = New System.Drawing.Point(312, 115)
        Me.PnlSelect.Name = "PnlSelect"
        Me.PnlSelect.Size = New System.Drawing.Size(150, 42)
        Me.PnlSelect.Visible = False
        '
        'PicSelect
        '
        Me.PicSelect.Image = CType(resources.GetObject("PicSelect.Image"), System.Drawing.Image)
        Me.PicSelect.Location = New System.Drawing.Point(0, 0)
        Me.PicSelect.Name = "PicSelect"
        Me.PicSelect.Size = New System.Drawing.Size(150, 42)
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem5)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem6)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem7)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem8)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem9)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem10)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem11)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem12)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem13)
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "금일조회"
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = "금주조회"
        '
        'MenuItem7
        '
        Me.MenuItem7.Text = "금월조회"
        '
        'MenuItem8
        '
        Me.MenuItem8.Text = "금년조회"
        '
        'MenuItem9
        '
        Me.MenuItem9.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Text = "최근 1주일"
        '
        'MenuItem11
        '
        Me.MenuItem11.Text = "최근 1개월"
        '
        'MenuItem12
        '
        Me.MenuItem12.Text = "최근 6개월"
        '
        'MenuItem13
        '
        Me.MenuItem13.Text = "최근 1년"
        '
        'BtnDetail
        '
        Me.BtnDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnDetail.Location = New System.Drawing.Point(50, 26)
        Me.BtnDetail.Name = "BtnDetail"
        Me.BtnDetail.Size = New System.Drawing.Size(44, 20)
        Me.BtnDetail.TabIndex = 117
        Me.BtnDetail.Text = "상세"
        '
        'FrmManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.BtnDetail)
        Me.Controls.Add(Me.PnlSelect)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.BtnManage)
        Me.Controls.Add(Me.BtnCancle)
        Me.Controls.Add(Me.BtnCus)
        Me.Controls.Add(Me.Panel63)
        Me.Controls.Add(Me.BtnPer)
        Me.Controls.Add(Me.DTdate2)
        Me.Controls.Add(Me.DTdate1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmManage"
        Me.Text = "FrmManage"
        Me.Panel63.ResumeLayout(False)
        Me.PnlSelect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents BtnPer As System.Windows.Forms.Button
    Friend WithEvents DTdate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTdate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel63 As System.Windows.Forms.Panel
    Friend WithEvents DGMain As System.Windows.Forms.DataGrid
    Friend WithEvents BtnSelect As System.Windows.Forms.Button
    Friend WithEvents BtnManage As System.Windows.Forms.Button
    Friend WithEvents BtnCancle As System.Windows.Forms.Button
    Friend WithEvents BtnCus As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PnlSelect As System.Windows.Forms.Panel
    Friend WithEvents PicSelect As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents BtnDetail As System.Windows.Forms.Button
End Class
