<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOrder
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents CmbGubun As System.Windows.Forms.ComboBox
    Friend WithEvents DTdate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTdate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnPer As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtRec As System.Windows.Forms.TextBox
    Friend WithEvents Panel63 As System.Windows.Forms.Panel
    Friend WithEvents DGMain As System.Windows.Forms.DataGrid
    Friend WithEvents BtnCus As System.Windows.Forms.Button
    Friend WithEvents BtnChois As System.Windows.Forms.Button
    Friend WithEvents BtnDetail As System.Windows.Forms.Button
    Friend WithEvents BtnSelect As System.Windows.Forms.Button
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
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents PnlSelect As System.Windows.Forms.Panel
    Friend WithEvents PicSelect As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TimerSelect As System.Windows.Forms.Timer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOrder))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.CmbGubun = New System.Windows.Forms.ComboBox
        Me.DTdate1 = New System.Windows.Forms.DateTimePicker
        Me.DTdate2 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnPer = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtRec = New System.Windows.Forms.TextBox
        Me.Panel63 = New System.Windows.Forms.Panel
        Me.DGMain = New System.Windows.Forms.DataGrid
        Me.BtnCus = New System.Windows.Forms.Button
        Me.BtnChois = New System.Windows.Forms.Button
        Me.BtnDetail = New System.Windows.Forms.Button
        Me.BtnSelect = New System.Windows.Forms.Button
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.BtnClear = New System.Windows.Forms.Button
        Me.PnlSelect = New System.Windows.Forms.Panel
        Me.PicSelect = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.Label3 = New System.Windows.Forms.Label
        Me.TimerSelect = New System.Windows.Forms.Timer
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
        'CmbGubun
        '
        Me.CmbGubun.Location = New System.Drawing.Point(34, 3)
        Me.CmbGubun.Name = "CmbGubun"
        Me.CmbGubun.Size = New System.Drawing.Size(51, 22)
        Me.CmbGubun.TabIndex = 1
        '
        'DTdate1
        '
        Me.DTdate1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTdate1.Location = New System.Drawing.Point(34, 26)
        Me.DTdate1.Name = "DTdate1"
        Me.DTdate1.Size = New System.Drawing.Size(86, 22)
        Me.DTdate1.TabIndex = 93
        '
        'DTdate2
        '
        Me.DTdate2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTdate2.Location = New System.Drawing.Point(134, 26)
        Me.DTdate2.Name = "DTdate2"
        Me.DTdate2.Size = New System.Drawing.Size(86, 22)
        Me.DTdate2.TabIndex = 94
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.[Bold])
        Me.Label1.Location = New System.Drawing.Point(121, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 17)
        Me.Label1.Text = "~"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.Text = "기간:"
        '
        'BtnPer
        '
        Me.BtnPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPer.Location = New System.Drawing.Point(222, 26)
        Me.BtnPer.Name = "BtnPer"
        Me.BtnPer.Size = New System.Drawing.Size(15, 22)
        Me.BtnPer.TabIndex = 100
        Me.BtnPer.Text = "P"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(88, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 20)
        Me.Label4.Text = "접수NO:"
        '
        'TxtRec
        '
        Me.TxtRec.Location = New System.Drawing.Point(135, 3)
        Me.TxtRec.Name = "TxtRec"
        Me.TxtRec.Size = New System.Drawing.Size(85, 21)
        Me.TxtRec.TabIndex = 103
        '
        'Panel63
        '
        Me.Panel63.BackColor = System.Drawing.Color.Gray
        Me.Panel63.Controls.Add(Me.DGMain)
        Me.Panel63.Location = New System.Drawing.Point(3, 72)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(234, 194)
        '
        'DGMain
        '
        Me.DGMain.BackgroundColor = System.Drawing.Color.White
        Me.DGMain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.DGMain.Location = New System.Drawing.Point(1, 1)
        Me.DGMain.Name = "DGMain"
        Me.DGMain.Size = New System.Drawing.Size(232, 192)
        Me.DGMain.TabIndex = 29
        '
        'BtnCus
        '
        Me.BtnCus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnCus.Location = New System.Drawing.Point(120, 50)
        Me.BtnCus.Name = "BtnCus"
        Me.BtnCus.Size = New System.Drawing.Size(58, 20)
        Me.BtnCus.TabIndex = 106
        Me.BtnCus.Text = "고객"
        '
        'BtnChois
        '
        Me.BtnChois.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnChois.Location = New System.Drawing.Point(180, 50)
        Me.BtnChois.Name = "BtnChois"
        Me.BtnChois.Size = New System.Drawing.Size(57, 20)
        Me.BtnChois.TabIndex = 107
        Me.BtnChois.Text = "선택"
        '
        'BtnDetail
        '
        Me.BtnDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnDetail.Location = New System.Drawing.Point(62, 50)
        Me.BtnDetail.Name = "BtnDetail"
        Me.BtnDetail.Size = New System.Drawing.Size(56, 20)
        Me.BtnDetail.TabIndex = 108
        Me.BtnDetail.Text = "상세"
        '
        'BtnSelect
        '
        Me.BtnSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSelect.Location = New System.Drawing.Point(3, 50)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(57, 20)
        Me.BtnSelect.TabIndex = 109
        Me.BtnSelect.Text = "조회"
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
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnClear.Location = New System.Drawing.Point(222, 3)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(15, 21)
        Me.BtnClear.TabIndex = 114
        Me.BtnClear.Text = "C"
        '
        'PnlSelect
        '
        Me.PnlSelect.BackColor = System.Drawing.Color.White
        Me.PnlSelect.Controls.Add(Me.PicSelect)
        Me.PnlSelect.Location = New System.Drawing.Point(301, 113)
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
        'Timer1
        '
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.Text = "구분:"
        '
        'FrmOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.PnlSelect)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.BtnDetail)
        Me.Controls.Add(Me.BtnChois)
        Me.Controls.Add(Me.BtnCus)
        Me.Controls.Add(Me.Panel63)
        Me.Controls.Add(Me.TxtRec)
        Me.Controls.Add(Me.BtnPer)
        Me.Controls.Add(Me.DTdate2)
        Me.Controls.Add(Me.DTdate1)
        Me.Controls.Add(Me.CmbGubun)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Menu = Me.mainMenu1
        Me.Name = "FrmOrder"
        Me.Text = "FrmOrder"
        Me.Panel63.ResumeLayout(False)
        Me.PnlSelect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
