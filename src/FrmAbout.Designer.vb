<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.LabName = New System.Windows.Forms.Label
        Me.LabVer = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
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
        'LabName
        '
        Me.LabName.Location = New System.Drawing.Point(10, 60)
        Me.LabName.Name = "LabName"
        Me.LabName.Size = New System.Drawing.Size(220, 20)
        Me.LabName.Text = "AS메이트"
        '
        'LabVer
        '
        Me.LabVer.Location = New System.Drawing.Point(10, 84)
        Me.LabVer.Name = "LabVer"
        Me.LabVer.Size = New System.Drawing.Size(220, 20)
        Me.LabVer.Text = "Ver."
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(80, 120)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(80, 24)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "닫기"
        '
        'FrmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LabName)
        Me.Controls.Add(Me.LabVer)
        Me.Controls.Add(Me.BtnClose)
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmAbout"
        Me.Text = "AS메이트"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents LabName As System.Windows.Forms.Label
    Friend WithEvents LabVer As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
