<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFix
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFix))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtASnum = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtPname = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtRname = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtTname = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtMemo = New System.Windows.Forms.TextBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtMoney = New System.Windows.Forms.TextBox
        Me.BtnProd = New System.Windows.Forms.Button
        Me.BtnResion = New System.Windows.Forms.Button
        Me.BtnResult = New System.Windows.Forms.Button
        Me.ChkFree = New System.Windows.Forms.CheckBox
        Me.BtnDel = New System.Windows.Forms.Button
        Me.BtnInsert = New System.Windows.Forms.Button
        Me.BtnReceipt = New System.Windows.Forms.Button
        Me.BtnPrt = New System.Windows.Forms.Button
        Me.BtnSend = New System.Windows.Forms.Button
        Me.TxtPcode = New System.Windows.Forms.TextBox
        Me.TxtRcode = New System.Windows.Forms.TextBox
        Me.TxtTcode = New System.Windows.Forms.TextBox
        Me.Panel63 = New System.Windows.Forms.Panel
        Me.DGMain = New System.Windows.Forms.DataGrid
        Me.BtnPClear = New System.Windows.Forms.Button
        Me.BtnRClear = New System.Windows.Forms.Button
        Me.BtnTClear = New System.Windows.Forms.Button
        Me.PnlSave = New System.Windows.Forms.Panel
        Me.PicSave = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.PnlDel = New System.Windows.Forms.Panel
        Me.PicDel = New System.Windows.Forms.PictureBox
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel63.SuspendLayout()
        Me.PnlSave.SuspendLayout()
        Me.PnlDel.SuspendLayout()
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
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Controls.Add(Me.Panel19)
        Me.Panel18.Location = New System.Drawing.Point(3, 3)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(68, 21)
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel19.Controls.Add(Me.Label9)
        Me.Panel19.Location = New System.Drawing.Point(1, 1)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(66, 19)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 14)
        Me.Label9.Text = "AS번호"
        '
        'TxtASnum
        '
        Me.TxtASnum.BackColor = System.Drawing.Color.White
        Me.TxtASnum.Location = New System.Drawing.Point(73, 3)
        Me.TxtASnum.MaxLength = 40
        Me.TxtASnum.Name = "TxtASnum"
        Me.TxtASnum.ReadOnly = True
        Me.TxtASnum.Size = New System.Drawing.Size(164, 21)
        Me.TxtASnum.TabIndex = 108
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(3, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(68, 21)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(66, 19)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 14)
        Me.Label1.Text = "상품명"
        '
        'TxtPname
        '
        Me.TxtPname.Location = New System.Drawing.Point(73, 26)
        Me.TxtPname.MaxLength = 40
        Me.TxtPname.Name = "TxtPname"
        Me.TxtPname.Size = New System.Drawing.Size(118, 21)
        Me.TxtPname.TabIndex = 110
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Location = New System.Drawing.Point(3, 49)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(68, 21)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(66, 19)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 14)
        Me.Label2.Text = "원인코드"
        '
        'TxtRname
        '
        Me.TxtRname.Location = New System.Drawing.Point(73, 49)
        Me.TxtRname.MaxLength = 40
        Me.TxtRname.Name = "TxtRname"
        Me.TxtRname.Size = New System.Drawing.Size(118, 21)
        Me.TxtRname.TabIndex = 113
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Location = New System.Drawing.Point(3, 72)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(68, 21)
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(66, 19)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 14)
        Me.Label3.Text = "결과코드"
        '
        'TxtTname
        '
        Me.TxtTname.Location = New System.Drawing.Point(73, 72)
        Me.TxtTname.MaxLength = 40
        Me.TxtTname.Name = "TxtTname"
        Me.TxtTname.Size = New System.Drawing.Size(118, 21)
        Me.TxtTname.TabIndex = 116
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Location = New System.Drawing.Point(3, 95)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(68, 21)
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Location = New System.Drawing.Point(1, 1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(66, 19)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 14)
        Me.Label4.Text = "AS메모"
        '
        'TxtMemo
        '
        Me.TxtMemo.Location = New System.Drawing.Point(73, 95)
        Me.TxtMemo.MaxLength = 40
        Me.TxtMemo.Name = "TxtMemo"
        Me.TxtMemo.Size = New System.Drawing.Size(164, 21)
        Me.TxtMemo.TabIndex = 119
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Location = New System.Drawing.Point(3, 118)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(68, 21)
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Location = New System.Drawing.Point(1, 1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(66, 19)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 14)
        Me.Label5.Text = "금액"
        '
        'TxtMoney
        '
        Me.TxtMoney.Location = New System.Drawing.Point(73, 118)
        Me.TxtMoney.MaxLength = 40
        Me.TxtMoney.Name = "TxtMoney"
        Me.TxtMoney.Size = New System.Drawing.Size(96, 21)
        Me.TxtMoney.TabIndex = 122
        '
        'BtnProd
        '
        Me.BtnProd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnProd.Location = New System.Drawing.Point(210, 26)
        Me.BtnProd.Name = "BtnProd"
        Me.BtnProd.Size = New System.Drawing.Size(27, 21)
        Me.BtnProd.TabIndex = 124
        Me.BtnProd.Text = "..."
        '
        'BtnResion
        '
        Me.BtnResion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnResion.Location = New System.Drawing.Point(210, 49)
        Me.BtnResion.Name = "BtnResion"
        Me.BtnResion.Size = New System.Drawing.Size(27, 21)
        Me.BtnResion.TabIndex = 125
        Me.BtnResion.Text = "..."
        '
        'BtnResult
        '
        Me.BtnResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnResult.Location = New System.Drawing.Point(210, 72)
        Me.BtnResult.Name = "BtnResult"
        Me.BtnResult.Size = New System.Drawing.Size(27, 21)
        Me.BtnResult.TabIndex = 126
        Me.BtnResult.Text = "..."
        '
        'ChkFree
        '
        Me.ChkFree.Location = New System.Drawing.Point(181, 119)
        Me.ChkFree.Name = "ChkFree"
        Me.ChkFree.Size = New System.Drawing.Size(55, 20)
        Me.ChkFree.TabIndex = 127
        Me.ChkFree.Text = "무상"
        '
        'BtnDel
        '
        Me.BtnDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnDel.Location = New System.Drawing.Point(50, 141)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(44, 20)
        Me.BtnDel.TabIndex = 132
        Me.BtnDel.Text = "삭제"
        '
        'BtnInsert
        '
        Me.BtnInsert.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnInsert.Location = New System.Drawing.Point(3, 141)
        Me.BtnInsert.Name = "BtnInsert"
        Me.BtnInsert.Size = New System.Drawing.Size(45, 20)
        Me.BtnInsert.TabIndex = 131
        Me.BtnInsert.Text = "등록"
        '
        'BtnReceipt
        '
        Me.BtnReceipt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnReceipt.Location = New System.Drawing.Point(96, 141)
        Me.BtnReceipt.Name = "BtnReceipt"
        Me.BtnReceipt.Size = New System.Drawing.Size(44, 20)
        Me.BtnReceipt.TabIndex = 130
        Me.BtnReceipt.Text = "입금"
        '
        'BtnPrt
        '
        Me.BtnPrt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPrt.Location = New System.Drawing.Point(142, 141)
        Me.BtnPrt.Name = "BtnPrt"
        Me.BtnPrt.Size = New System.Drawing.Size(47, 20)
        Me.BtnPrt.TabIndex = 129
        Me.BtnPrt.Text = "영수증"
        '
        'BtnSend
        '
        Me.BtnSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSend.Location = New System.Drawing.Point(191, 141)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(46, 20)
        Me.BtnSend.TabIndex = 128
        Me.BtnSend.Text = "전송"
        '
        'TxtPcode
        '
        Me.TxtPcode.Location = New System.Drawing.Point(163, 26)
        Me.TxtPcode.MaxLength = 40
        Me.TxtPcode.Name = "TxtPcode"
        Me.TxtPcode.Size = New System.Drawing.Size(28, 21)
        Me.TxtPcode.TabIndex = 133
        Me.TxtPcode.Visible = False
        '
        'TxtRcode
        '
        Me.TxtRcode.Location = New System.Drawing.Point(163, 49)
        Me.TxtRcode.MaxLength = 40
        Me.TxtRcode.Name = "TxtRcode"
        Me.TxtRcode.Size = New System.Drawing.Size(28, 21)
        Me.TxtRcode.TabIndex = 134
        Me.TxtRcode.Visible = False
        '
        'TxtTcode
        '
        Me.TxtTcode.Location = New System.Drawing.Point(163, 72)
        Me.TxtTcode.MaxLength = 40
        Me.TxtTcode.Name = "TxtTcode"
        Me.TxtTcode.Size = New System.Drawing.Size(28, 21)
        Me.TxtTcode.TabIndex = 135
        Me.TxtTcode.Visible = False
        '
        'Panel63
        '
        Me.Panel63.BackColor = System.Drawing.Color.Gray
        Me.Panel63.Controls.Add(Me.DGMain)
        Me.Panel63.Location = New System.Drawing.Point(3, 163)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(234, 103)
        '
        'DGMain
        '
        Me.DGMain.BackgroundColor = System.Drawing.Color.White
        Me.DGMain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGMain.Location = New System.Drawing.Point(1, 1)
        Me.DGMain.Name = "DGMain"
        Me.DGMain.Size = New System.Drawing.Size(232, 101)
        Me.DGMain.TabIndex = 29
        '
        'BtnPClear
        '
        Me.BtnPClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnPClear.Location = New System.Drawing.Point(193, 26)
        Me.BtnPClear.Name = "BtnPClear"
        Me.BtnPClear.Size = New System.Drawing.Size(15, 21)
        Me.BtnPClear.TabIndex = 142
        Me.BtnPClear.Text = "C"
        '
        'BtnRClear
        '
        Me.BtnRClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnRClear.Location = New System.Drawing.Point(193, 49)
        Me.BtnRClear.Name = "BtnRClear"
        Me.BtnRClear.Size = New System.Drawing.Size(15, 21)
        Me.BtnRClear.TabIndex = 143
        Me.BtnRClear.Text = "C"
        '
        'BtnTClear
        '
        Me.BtnTClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnTClear.Location = New System.Drawing.Point(193, 72)
        Me.BtnTClear.Name = "BtnTClear"
        Me.BtnTClear.Size = New System.Drawing.Size(15, 21)
        Me.BtnTClear.TabIndex = 144
        Me.BtnTClear.Text = "C"
        '
        'PnlSave
        '
        Me.PnlSave.BackColor = System.Drawing.Color.White
        Me.PnlSave.Controls.Add(Me.PicSave)
        Me.PnlSave.Location = New System.Drawing.Point(290, 113)
        Me.PnlSave.Name = "PnlSave"
        Me.PnlSave.Size = New System.Drawing.Size(150, 42)
        Me.PnlSave.Visible = False
        '
        'PicSave
        '
        Me.PicSave.Image = CType(resources.GetObject("PicSave.Image"), System.Drawing.Image)
        Me.PicSave.Location = New System.Drawing.Point(0, 0)
        Me.PicSave.Name = "PicSave"
        Me.PicSave.Size = New System.Drawing.Size(150, 42)
        '
        'Timer1
        '
        '
        'PnlDel
        '
        Me.PnlDel.BackColor = System.Drawing.Color.White
        Me.PnlDel.Controls.Add(Me.PicDel)
        Me.PnlDel.Location = New System.Drawing.Point(290, 65)
        Me.PnlDel.Name = "PnlDel"
        Me.PnlDel.Size = New System.Drawing.Size(150, 42)
        Me.PnlDel.Visible = False
        '
        'PicDel
        '
        Me.PicDel.Image = CType(resources.GetObject("PicDel.Image"), System.Drawing.Image)
        Me.PicDel.Location = New System.Drawing.Point(0, 0)
        Me.PicDel.Name = "PicDel"
        Me.PicDel.Size = New System.Drawing.Size(150, 42)
        '
        'FrmFix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.PnlDel)
        Me.Controls.Add(Me.PnlSave)
        Me.Controls.Add(Me.BtnTClear)
        Me.Controls.Add(Me.BtnRClear)
        Me.Controls.Add(Me.BtnPClear)
        Me.Controls.Add(Me.Panel63)
        Me.Controls.Add(Me.TxtTcode)
        Me.Controls.Add(Me.TxtRcode)
        Me.Controls.Add(Me.TxtPcode)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.BtnInsert)
        Me.Controls.Add(Me.BtnReceipt)
        Me.Controls.Add(Me.BtnPrt)
        Me.Controls.Add(Me.BtnSend)
        Me.Controls.Add(Me.ChkFree)
        Me.Controls.Add(Me.BtnResult)
        Me.Controls.Add(Me.BtnResion)
        Me.Controls.Add(Me.BtnProd)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.TxtMemo)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.TxtTname)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TxtRname)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TxtPname)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.TxtASnum)
        Me.Controls.Add(Me.TxtMoney)
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmFix"
        Me.Text = "FrmFix"
        Me.Panel18.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel63.ResumeLayout(False)
        Me.PnlSave.ResumeLayout(False)
        Me.PnlDel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtASnum As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtPname As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtRname As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTname As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtMoney As System.Windows.Forms.TextBox
    Friend WithEvents BtnProd As System.Windows.Forms.Button
    Friend WithEvents BtnResion As System.Windows.Forms.Button
    Friend WithEvents BtnResult As System.Windows.Forms.Button
    Friend WithEvents ChkFree As System.Windows.Forms.CheckBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnInsert As System.Windows.Forms.Button
    Friend WithEvents BtnReceipt As System.Windows.Forms.Button
    Friend WithEvents BtnPrt As System.Windows.Forms.Button
    Friend WithEvents BtnSend As System.Windows.Forms.Button
    Friend WithEvents TxtPcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtRcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtTcode As System.Windows.Forms.TextBox
    Friend WithEvents Panel63 As System.Windows.Forms.Panel
    Friend WithEvents DGMain As System.Windows.Forms.DataGrid
    Friend WithEvents BtnPClear As System.Windows.Forms.Button
    Friend WithEvents BtnRClear As System.Windows.Forms.Button
    Friend WithEvents BtnTClear As System.Windows.Forms.Button
    Friend WithEvents PnlSave As System.Windows.Forms.Panel
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PnlDel As System.Windows.Forms.Panel
    Friend WithEvents PicDel As System.Windows.Forms.PictureBox
End Class
