<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOption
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.TCOption = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TxtMemo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbPdaKind = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbPrtKind = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CmbPrtPro = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.CmbPrtRate = New System.Windows.Forms.ComboBox
        Me.CmbPrtPort = New System.Windows.Forms.ComboBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnCancle = New System.Windows.Forms.Button
        Me.TCOption.SuspendLayout()
        Me.TabPage2.SuspendLayout()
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
        'TCOption
        '
        Me.TCOption.Controls.Add(Me.TabPage1)
        Me.TCOption.Controls.Add(Me.TabPage2)
        Me.TCOption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TCOption.Location = New System.Drawing.Point(0, 0)
        Me.TCOption.Name = "TCOption"
        Me.TCOption.SelectedIndex = 0
        Me.TCOption.Size = New System.Drawing.Size(240, 228)
        Me.TCOption.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(240, 203)
        Me.TabPage1.Text = "기본설정"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TxtMemo)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.CmbPdaKind)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.CmbPrtKind)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.CmbPrtPro)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.CmbPrtRate)
        Me.TabPage2.Controls.Add(Me.CmbPrtPort)
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(240, 203)
        Me.TabPage2.Text = "영수증"
        '
        'TxtMemo
        '
        Me.TxtMemo.Location = New System.Drawing.Point(98, 130)
        Me.TxtMemo.MaxLength = 100
        Me.TxtMemo.Multiline = True
        Me.TxtMemo.Name = "TxtMemo"
        Me.TxtMemo.Size = New System.Drawing.Size(120, 66)
        Me.TxtMemo.TabIndex = 41
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 20)
        Me.Label2.Text = "하단메모 :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbPdaKind
        '
        Me.CmbPdaKind.Location = New System.Drawing.Point(98, 10)
        Me.CmbPdaKind.Name = "CmbPdaKind"
        Me.CmbPdaKind.Size = New System.Drawing.Size(120, 22)
        Me.CmbPdaKind.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 20)
        Me.Label1.Text = "PDA :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbPrtKind
        '
        Me.CmbPrtKind.Location = New System.Drawing.Point(98, 34)
        Me.CmbPrtKind.Name = "CmbPrtKind"
        Me.CmbPrtKind.Size = New System.Drawing.Size(120, 22)
        Me.CmbPrtKind.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(7, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 20)
        Me.Label11.Text = "프린트 양식 :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.Text = "PROTOCOL : "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbPrtPro
        '
        Me.CmbPrtPro.Location = New System.Drawing.Point(98, 106)
        Me.CmbPrtPro.Name = "CmbPrtPro"
        Me.CmbPrtPro.Size = New System.Drawing.Size(120, 22)
        Me.CmbPrtPro.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 20)
        Me.Label9.Text = "BAUD RATE :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(45, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 20)
        Me.Label10.Text = "PORT :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbPrtRate
        '
        Me.CmbPrtRate.Location = New System.Drawing.Point(98, 82)
        Me.CmbPrtRate.Name = "CmbPrtRate"
        Me.CmbPrtRate.Size = New System.Drawing.Size(120, 22)
        Me.CmbPrtRate.TabIndex = 25
        '
        'CmbPrtPort
        '
        Me.CmbPrtPort.Location = New System.Drawing.Point(98, 58)
        Me.CmbPrtPort.Name = "CmbPrtPort"
        Me.CmbPrtPort.Size = New System.Drawing.Size(120, 22)
        Me.CmbPrtPort.TabIndex = 26
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSave.Location = New System.Drawing.Point(17, 238)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 20)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "저장"
        '
        'BtnCancle
        '
        Me.BtnCancle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnCancle.Location = New System.Drawing.Point(123, 238)
        Me.BtnCancle.Name = "BtnCancle"
        Me.BtnCancle.Size = New System.Drawing.Size(100, 20)
        Me.BtnCancle.TabIndex = 2
        Me.BtnCancle.Text = "닫기"
        '
        'FrmOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.BtnCancle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TCOption)
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmOption"
        Me.Text = "FrmOption"
        Me.TCOption.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TCOption As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancle As System.Windows.Forms.Button
    Friend WithEvents CmbPrtKind As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbPrtPro As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbPrtRate As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPrtPort As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPdaKind As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
