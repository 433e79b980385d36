<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFrm))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItem01 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.PanelWaiting = New System.Windows.Forms.Panel
        Me.PanelWait2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabelClientInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.BarA = New System.Windows.Forms.ToolStripStatusLabel
        Me.BarB = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabelInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.GroupBoxLock = New System.Windows.Forms.GroupBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem101 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem102 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem103 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem107 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem105 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem106 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem104 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem201 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem202 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem203 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem301 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem302 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem303 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem401 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem402 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem403 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem404 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem405 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem408 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem407 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem406 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem501 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem502 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem503 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem504 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem505 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem506 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem513 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem511 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem512 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem514 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem521 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem522 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem523 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem520 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem531 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem532 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem533 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem534 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem535 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem536 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem601 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem602 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem701 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem702 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem704 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem703 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem901 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemETM = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PanelWaiting.SuspendLayout()
        Me.PanelWait2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBoxLock.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 27)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(938, 142)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("", System.UriKind.Relative)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem01, Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(119, 32)
        '
        'MenuItem01
        '
        Me.MenuItem01.Name = "MenuItem01"
        Me.MenuItem01.Size = New System.Drawing.Size(118, 22)
        Me.MenuItem01.Text = "查看代码"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(115, 6)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "密码:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(73, 33)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox2.Size = New System.Drawing.Size(100, 21)
        Me.TextBox2.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(202, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "解锁"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        '
        'PanelWaiting
        '
        Me.PanelWaiting.BackColor = System.Drawing.Color.White
        Me.PanelWaiting.Controls.Add(Me.PanelWait2)
        Me.PanelWaiting.Location = New System.Drawing.Point(12, 33)
        Me.PanelWaiting.Name = "PanelWaiting"
        Me.PanelWaiting.Size = New System.Drawing.Size(509, 146)
        Me.PanelWaiting.TabIndex = 5
        '
        'PanelWait2
        '
        Me.PanelWait2.Controls.Add(Me.Label2)
        Me.PanelWait2.Controls.Add(Me.PictureBox1)
        Me.PanelWait2.Location = New System.Drawing.Point(152, 106)
        Me.PanelWait2.Name = "PanelWait2"
        Me.PanelWait2.Size = New System.Drawing.Size(157, 23)
        Me.PanelWait2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(25, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "数据载入中 . . ."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.waiting
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'LabelClientInfo
        '
        Me.LabelClientInfo.Name = "LabelClientInfo"
        Me.LabelClientInfo.Size = New System.Drawing.Size(0, 17)
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.BarA, Me.BarB, Me.StatusLabelInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 688)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1016, 22)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'BarA
        '
        Me.BarA.Name = "BarA"
        Me.BarA.Size = New System.Drawing.Size(17, 17)
        Me.BarA.Text = "  "
        '
        'BarB
        '
        Me.BarB.IsLink = True
        Me.BarB.Name = "BarB"
        Me.BarB.Size = New System.Drawing.Size(967, 17)
        Me.BarB.Spring = True
        Me.BarB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusLabelInfo
        '
        Me.StatusLabelInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusLabelInfo.Name = "StatusLabelInfo"
        Me.StatusLabelInfo.Size = New System.Drawing.Size(17, 17)
        Me.StatusLabelInfo.Text = "  "
        Me.StatusLabelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxLock
        '
        Me.GroupBoxLock.Controls.Add(Me.TextBox2)
        Me.GroupBoxLock.Controls.Add(Me.Label1)
        Me.GroupBoxLock.Controls.Add(Me.Button1)
        Me.GroupBoxLock.Location = New System.Drawing.Point(120, 250)
        Me.GroupBoxLock.Name = "GroupBoxLock"
        Me.GroupBoxLock.Size = New System.Drawing.Size(320, 81)
        Me.GroupBoxLock.TabIndex = 9
        Me.GroupBoxLock.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.BackgroundImage = My.Resources.Resources.toolbar
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem9, Me.MenuItemETM})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 27)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuItem1
        '
        Me.MenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem101, Me.ToolStripMenuItem2, Me.MenuItem102, Me.MenuItem103, Me.MenuItem107, Me.ToolStripMenuItem3, Me.MenuItem105, Me.MenuItem106, Me.ToolStripMenuItem8, Me.MenuItem104})
        Me.MenuItem1.Name = "MenuItem1"
        Me.MenuItem1.Size = New System.Drawing.Size(41, 23)
        Me.MenuItem1.Text = "文件"
        '
        'MenuItem101
        '
        Me.MenuItem101.Image = My.Resources.Resources._327
        Me.MenuItem101.Name = "MenuItem101"
        Me.MenuItem101.Size = New System.Drawing.Size(166, 22)
        Me.MenuItem101.Text = "个人资料"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(163, 6)
        '
        'MenuItem102
        '
        Me.MenuItem102.Name = "MenuItem102"
        Me.MenuItem102.Size = New System.Drawing.Size(166, 22)
        Me.MenuItem102.Text = "锁定客户端"
        '
        'MenuItem103
        '
        Me.MenuItem103.Name = "MenuItem103"
        Me.MenuItem103.Size = New System.Drawing.Size(166, 22)
        Me.MenuItem103.Text = "登记公司密钥"
        '
        'MenuItem107
        '
        Me.MenuItem107.Name = "MenuItem107"
        Me.MenuItem107.Size = New System.Drawing.Size(166, 22)
        Me.MenuItem107.Text = "切换到Guest(F12)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(163, 6)
        '
        'MenuItem105
        '
        Me.MenuItem105.Name = "MenuItem105"
        Me.MenuItem105.Size = New System.Drawing.Size(166, 22)
        Me.MenuItem105.Text = "操作日志"
        '
        'MenuItem106
        '
        Me.MenuItem106.Name = "MenuItem106"
        Me.MenuItem106.Size = New System.Drawing.Size(166, 22)
        Me.MenuItem106.Text = "回收站"
        Me.MenuItem106.Visible = False
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(163, 6)
        '
        'MenuItem104
        '
        Me.MenuItem104.Image = My.Resources.Resources._exit
        Me.MenuItem104.Name = "MenuItem104"
        Me.MenuItem104.Size = New System.Drawing.Size(166, 22)
        Me.MenuItem104.Text = "退出系统"
        '
        'MenuItem2
        '
        Me.MenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem201, Me.MenuItem202, Me.MenuItem203})
        Me.MenuItem2.Name = "MenuItem2"
        Me.MenuItem2.Size = New System.Drawing.Size(65, 23)
        Me.MenuItem2.Text = "房源管理"
        '
        'MenuItem201
        '
        Me.MenuItem201.Image = My.Resources.Resources.ecs101
        Me.MenuItem201.Name = "MenuItem201"
        Me.MenuItem201.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem201.Text = "房源列表(F1)"
        '
        'MenuItem202
        '
        Me.MenuItem202.Image = My.Resources.Resources.ecs102
        Me.MenuItem202.Name = "MenuItem202"
        Me.MenuItem202.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem202.Text = "房源跟进"
        '
        'MenuItem203
        '
        Me.MenuItem203.Image = My.Resources.Resources.ecs103
        Me.MenuItem203.Name = "MenuItem203"
        Me.MenuItem203.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem203.Text = "跟进任务"
        '
        'MenuItem3
        '
        Me.MenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem301, Me.MenuItem302, Me.MenuItem303})
        Me.MenuItem3.Name = "MenuItem3"
        Me.MenuItem3.Size = New System.Drawing.Size(65, 23)
        Me.MenuItem3.Text = "客源管理"
        '
        'MenuItem301
        '
        Me.MenuItem301.Image = My.Resources.Resources.ecs104
        Me.MenuItem301.Name = "MenuItem301"
        Me.MenuItem301.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem301.Text = "客源列表(F2)"
        '
        'MenuItem302
        '
        Me.MenuItem302.Image = My.Resources.Resources.ecs105
        Me.MenuItem302.Name = "MenuItem302"
        Me.MenuItem302.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem302.Text = "客源跟进"
        '
        'MenuItem303
        '
        Me.MenuItem303.Image = My.Resources.Resources.ecs106
        Me.MenuItem303.Name = "MenuItem303"
        Me.MenuItem303.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem303.Text = "跟进任务"
        '
        'MenuItem4
        '
        Me.MenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem401, Me.MenuItem402, Me.ToolStripMenuItem4, Me.MenuItem403, Me.MenuItem404, Me.ToolStripMenuItem5, Me.MenuItem405, Me.MenuItem408, Me.MenuItem407, Me.ToolStripMenuItem9, Me.MenuItem406})
        Me.MenuItem4.Name = "MenuItem4"
        Me.MenuItem4.Size = New System.Drawing.Size(65, 23)
        Me.MenuItem4.Text = "日常业务"
        '
        'MenuItem401
        '
        Me.MenuItem401.Image = My.Resources.Resources.ecs201
        Me.MenuItem401.Name = "MenuItem401"
        Me.MenuItem401.Size = New System.Drawing.Size(130, 22)
        Me.MenuItem401.Text = "收件箱"
        '
        'MenuItem402
        '
        Me.MenuItem402.Name = "MenuItem402"
        Me.MenuItem402.Size = New System.Drawing.Size(130, 22)
        Me.MenuItem402.Text = "新闻公告"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(127, 6)
        '
        'MenuItem403
        '
        Me.MenuItem403.Name = "MenuItem403"
        Me.MenuItem403.Size = New System.Drawing.Size(130, 22)
        Me.MenuItem403.Text = "发布情报"
        '
        'MenuItem404
        '
        Me.MenuItem404.Name = "MenuItem404"
        Me.MenuItem404.Size = New System.Drawing.Size(130, 22)
        Me.MenuItem404.Text = "发布公告"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(127, 6)
        '
        'MenuItem405
        '
        Me.MenuItem405.Image = My.Resources.Resources.ecs202
        Me.MenuItem405.Name = "MenuItem405"
        Me.MenuItem405.Size = New System.Drawing.Size(130, 22)
        Me.MenuItem405.Text = "每日活动量"
        '
        'MenuItem408
        '
        Me.MenuItem408.Image = My.Resources.Resources.ecs207
        Me.MenuItem408.Name = "MenuItem408"
        Me.MenuItem408.Size = New System.Drawing.Size(130, 22)
        Me.MenuItem408.Text = "每日考勤"
        '
        'MenuItem407
        '
        Me.MenuItem407.Name = "MenuItem407"
        Me.MenuItem407.Size = New System.Drawing.Size(130, 22)
        Me.MenuItem407.Text = "员工通讯录"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(127, 6)
        '
        'MenuItem406
        '
        Me.MenuItem406.Image = My.Resources.Resources.ecs206
        Me.MenuItem406.Name = "MenuItem406"
        Me.MenuItem406.Size = New System.Drawing.Size(130, 22)
        Me.MenuItem406.Text = "共享空间"
        '
        'MenuItem5
        '
        Me.MenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem501, Me.MenuItem502, Me.MenuItem503, Me.MenuItem504, Me.MenuItem505, Me.MenuItem506, Me.ToolStripMenuItem6, Me.MenuItem513, Me.MenuItem511, Me.MenuItem512, Me.MenuItem514, Me.ToolStripMenuItem7, Me.MenuItem521, Me.MenuItem522, Me.MenuItem523, Me.MenuItem520, Me.MenuItem531, Me.MenuItem532, Me.MenuItem533, Me.MenuItem534, Me.MenuItem535, Me.MenuItem536})
        Me.MenuItem5.Name = "MenuItem5"
        Me.MenuItem5.Size = New System.Drawing.Size(65, 23)
        Me.MenuItem5.Text = "报表专区"
        '
        'MenuItem501
        '
        Me.MenuItem501.Image = My.Resources.Resources.rep01
        Me.MenuItem501.Name = "MenuItem501"
        Me.MenuItem501.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem501.Text = "活动量明细"
        '
        'MenuItem502
        '
        Me.MenuItem502.Name = "MenuItem502"
        Me.MenuItem502.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem502.Text = "活动量统计"
        '
        'MenuItem503
        '
        Me.MenuItem503.Name = "MenuItem503"
        Me.MenuItem503.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem503.Text = "活动量日报"
        '
        'MenuItem504
        '
        Me.MenuItem504.Name = "MenuItem504"
        Me.MenuItem504.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem504.Text = "活动量周报"
        '
        'MenuItem505
        '
        Me.MenuItem505.Name = "MenuItem505"
        Me.MenuItem505.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem505.Text = "活动量月报"
        '
        'MenuItem506
        '
        Me.MenuItem506.Name = "MenuItem506"
        Me.MenuItem506.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem506.Text = "活动量对比图"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(139, 6)
        '
        'MenuItem513
        '
        Me.MenuItem513.Image = My.Resources.Resources.rep09
        Me.MenuItem513.Name = "MenuItem513"
        Me.MenuItem513.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem513.Text = "月度考勤统计"
        '
        'MenuItem511
        '
        Me.MenuItem511.Name = "MenuItem511"
        Me.MenuItem511.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem511.Text = "房源数据分析"
        '
        'MenuItem512
        '
        Me.MenuItem512.Name = "MenuItem512"
        Me.MenuItem512.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem512.Text = "客源数据分析"
        '
        'MenuItem514
        '
        Me.MenuItem514.Name = "MenuItem514"
        Me.MenuItem514.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem514.Text = "网络电话详单"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(139, 6)
        '
        'MenuItem521
        '
        Me.MenuItem521.Image = My.Resources.Resources.eas001
        Me.MenuItem521.Name = "MenuItem521"
        Me.MenuItem521.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem521.Text = "成交报告"
        '
        'MenuItem522
        '
        Me.MenuItem522.Name = "MenuItem522"
        Me.MenuItem522.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem522.Text = "收佣管理"
        '
        'MenuItem523
        '
        Me.MenuItem523.Name = "MenuItem523"
        Me.MenuItem523.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem523.Text = "案件查询"
        '
        'MenuItem520
        '
        Me.MenuItem520.Name = "MenuItem520"
        Me.MenuItem520.Size = New System.Drawing.Size(139, 6)
        '
        'MenuItem531
        '
        Me.MenuItem531.Image = My.Resources.Resources.etm31x
        Me.MenuItem531.Name = "MenuItem531"
        Me.MenuItem531.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem531.Text = "业绩统计图"
        '
        'MenuItem532
        '
        Me.MenuItem532.Image = My.Resources.Resources.etm32x
        Me.MenuItem532.Name = "MenuItem532"
        Me.MenuItem532.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem532.Text = "业绩统计表"
        '
        'MenuItem533
        '
        Me.MenuItem533.Image = My.Resources.Resources.etm33x
        Me.MenuItem533.Name = "MenuItem533"
        Me.MenuItem533.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem533.Text = "业绩排行榜"
        '
        'MenuItem534
        '
        Me.MenuItem534.Name = "MenuItem534"
        Me.MenuItem534.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem534.Text = "成交业绩明细"
        '
        'MenuItem535
        '
        Me.MenuItem535.Name = "MenuItem535"
        Me.MenuItem535.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem535.Text = "已收佣金明细"
        '
        'MenuItem536
        '
        Me.MenuItem536.Name = "MenuItem536"
        Me.MenuItem536.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem536.Text = "未收佣金明细"
        '
        'MenuItem6
        '
        Me.MenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem601, Me.MenuItem602})
        Me.MenuItem6.Name = "MenuItem6"
        Me.MenuItem6.Size = New System.Drawing.Size(65, 23)
        Me.MenuItem6.Text = "数据维护"
        '
        'MenuItem601
        '
        Me.MenuItem601.Image = My.Resources.Resources.ecs205
        Me.MenuItem601.Name = "MenuItem601"
        Me.MenuItem601.Size = New System.Drawing.Size(118, 22)
        Me.MenuItem601.Text = "房源查重"
        '
        'MenuItem602
        '
        Me.MenuItem602.Name = "MenuItem602"
        Me.MenuItem602.Size = New System.Drawing.Size(118, 22)
        Me.MenuItem602.Text = "客源查重"
        '
        'MenuItem7
        '
        Me.MenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem701, Me.MenuItem702, Me.ToolStripMenuItem10, Me.MenuItem704, Me.MenuItem703})
        Me.MenuItem7.Name = "MenuItem7"
        Me.MenuItem7.Size = New System.Drawing.Size(65, 23)
        Me.MenuItem7.Text = "业务设置"
        '
        'MenuItem701
        '
        Me.MenuItem701.Image = My.Resources.Resources.ecs901
        Me.MenuItem701.Name = "MenuItem701"
        Me.MenuItem701.Size = New System.Drawing.Size(118, 22)
        Me.MenuItem701.Text = "员工部门"
        '
        'MenuItem702
        '
        Me.MenuItem702.Image = My.Resources.Resources.ecs902
        Me.MenuItem702.Name = "MenuItem702"
        Me.MenuItem702.Size = New System.Drawing.Size(118, 22)
        Me.MenuItem702.Text = "楼盘字典"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(115, 6)
        Me.ToolStripMenuItem10.Visible = False
        '
        'MenuItem704
        '
        Me.MenuItem704.Name = "MenuItem704"
        Me.MenuItem704.Size = New System.Drawing.Size(118, 22)
        Me.MenuItem704.Text = "物业参数"
        Me.MenuItem704.Visible = False
        '
        'MenuItem703
        '
        Me.MenuItem703.Image = My.Resources.Resources.ecs903
        Me.MenuItem703.Name = "MenuItem703"
        Me.MenuItem703.Size = New System.Drawing.Size(118, 22)
        Me.MenuItem703.Text = "管理选项"
        '
        'MenuItem9
        '
        Me.MenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem901})
        Me.MenuItem9.Name = "MenuItem9"
        Me.MenuItem9.Size = New System.Drawing.Size(41, 23)
        Me.MenuItem9.Text = "帮助"
        Me.MenuItem9.Visible = False
        '
        'MenuItem901
        '
        Me.MenuItem901.Name = "MenuItem901"
        Me.MenuItem901.Size = New System.Drawing.Size(142, 22)
        Me.MenuItem901.Text = "关于房友软件"
        '
        'MenuItemETM
        '
        Me.MenuItemETM.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.MenuItemETM.Image = My.Resources.Resources.etm
        Me.MenuItemETM.Name = "MenuItemETM"
        Me.MenuItemETM.Size = New System.Drawing.Size(99, 23)
        Me.MenuItemETM.Text = "进入ETM系统"
        Me.MenuItemETM.Visible = False
        '
        'MainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 710)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PanelWaiting)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.GroupBoxLock)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(1022, 732)
        Me.Name = "MainFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[房友客户端]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PanelWaiting.ResumeLayout(False)
        Me.PanelWait2.ResumeLayout(False)
        Me.PanelWait2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBoxLock.ResumeLayout(False)
        Me.GroupBoxLock.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PanelWaiting As System.Windows.Forms.Panel
    Friend WithEvents PanelWait2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents LabelClientInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem101 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem104 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem201 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem202 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem203 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem301 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem302 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem303 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem102 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem103 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem901 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem401 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem402 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem403 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem404 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem405 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem501 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem502 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem503 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem504 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem505 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem506 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem511 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem512 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem521 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem522 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem523 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem520 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem531 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem532 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem533 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem534 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem535 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem536 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem601 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem602 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem406 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem701 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem702 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem703 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BarA As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BarB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusLabelInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuItemETM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxLock As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem105 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem106 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem704 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem107 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem407 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem408 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem513 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem514 As System.Windows.Forms.ToolStripMenuItem

End Class
