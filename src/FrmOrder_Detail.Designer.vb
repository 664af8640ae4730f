<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOrder_Detail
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtCode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtGubun = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtDate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtTime = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtProd = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtAddr = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtTel = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtHP = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtCharge = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtBigo = New System.Windows.Forms.TextBox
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
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 18)
        Me.Label1.Text = "AS번호"
        '
        'TxtCode
        '
        Me.TxtCode.Location = New System.Drawing.Point(75, 6)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(155, 21)
        Me.TxtCode.TabIndex = 0
        Me.TxtCode.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 18)
        Me.Label2.Text = "구분"
        '
        'TxtGubun
        '
        Me.TxtGubun.Location = New System.Drawing.Point(75, 29)
        Me.TxtGubun.Name = "TxtGubun"
        Me.TxtGubun.Size = New System.Drawing.Size(155, 21)
        Me.TxtGubun.TabIndex = 1
        Me.TxtGubun.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(5, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 18)
        Me.Label3.Text = "방문예정일"
        '
        'TxtDate
        '
        Me.TxtDate.Location = New System.Drawing.Point(75, 52)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(155, 21)
        Me.TxtDate.TabIndex = 2
        Me.TxtDate.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 18)
        Me.Label4.Text = "시간"
        '
        'TxtTime
        '
        Me.TxtTime.Location = New System.Drawing.Point(75, 75)
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.Size = New System.Drawing.Size(155, 21)
        Me.TxtTime.TabIndex = 3
        Me.TxtTime.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 18)
        Me.Label5.Text = "고객명"
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(75, 98)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(155, 21)
        Me.TxtName.TabIndex = 4
        Me.TxtName.ReadOnly = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 18)
        Me.Label6.Text = "상품명"
        '
        'TxtProd
        '
        Me.TxtProd.Location = New System.Drawing.Point(75, 121)
        Me.TxtProd.Name = "TxtProd"
        Me.TxtProd.Size = New System.Drawing.Size(155, 21)
        Me.TxtProd.TabIndex = 5
        Me.TxtProd.ReadOnly = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(5, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 18)
        Me.Label7.Text = "주소"
        '
        'TxtAddr
        '
        Me.TxtAddr.Location = New System.Drawing.Point(75, 144)
        Me.TxtAddr.Name = "TxtAddr"
        Me.TxtAddr.Size = New System.Drawing.Size(155, 21)
        Me.TxtAddr.TabIndex = 6
        Me.TxtAddr.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 169)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 18)
        Me.Label8.Text = "전화"
        '
        'TxtTel
        '
        Me.TxtTel.Location = New System.Drawing.Point(75, 167)
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(155, 21)
        Me.TxtTel.TabIndex = 7
        Me.TxtTel.ReadOnly = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(5, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 18)
        Me.Label9.Text = "핸드폰"
        '
        'TxtHP
        '
        Me.TxtHP.Location = New System.Drawing.Point(75, 190)
        Me.TxtHP.Name = "TxtHP"
        Me.TxtHP.Size = New System.Drawing.Size(155, 21)
        Me.TxtHP.TabIndex = 8
        Me.TxtHP.ReadOnly = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(5, 215)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 18)
        Me.Label10.Text = "처리자"
        '
        'TxtCharge
        '
        Me.TxtCharge.Location = New System.Drawing.Point(75, 213)
        Me.TxtCharge.Name = "TxtCharge"
        Me.TxtCharge.Size = New System.Drawing.Size(155, 21)
        Me.TxtCharge.TabIndex = 9
        Me.TxtCharge.ReadOnly = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(5, 238)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 18)
        Me.Label11.Text = "비고"
        '
        'TxtBigo
        '
        Me.TxtBigo.Location = New System.Drawing.Point(75, 236)
        Me.TxtBigo.Name = "TxtBigo"
        Me.TxtBigo.Size = New System.Drawing.Size(155, 46)
        Me.TxtBigo.TabIndex = 10
        Me.TxtBigo.ReadOnly = True
        Me.TxtBigo.Multiline = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(150, 285)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(80, 24)
        Me.BtnClose.TabIndex = 11
        Me.BtnClose.Text = "닫기"
        '
        'FrmOrder_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtGubun)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtTime)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtProd)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtAddr)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtTel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtHP)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtCharge)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtBigo)
        Me.Controls.Add(Me.BtnClose)
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmOrder_Detail"
        Me.Text = "AS메이트"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtGubun As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtTime As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtProd As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtTel As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtHP As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtBigo As System.Windows.Forms.TextBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
