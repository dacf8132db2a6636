<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BruteForceSpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HIGHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MEDIUMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LOWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ULTRA1msToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HIGHToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NORMALToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LOWToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowInTaskbarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreatedByMTalbetorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HttpswwwtalbetorsoftwarenlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusOKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.tmr_statuscheck = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.q3 = New System.Windows.Forms.PictureBox()
        Me.q2 = New System.Windows.Forms.PictureBox()
        Me.q1 = New System.Windows.Forms.PictureBox()
        Me.aniButSTOP = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.q3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.q2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.q1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(9, 80)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(174, 20)
        Me.TextBox1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightGray
        Me.Button1.Location = New System.Drawing.Point(228, 79)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(42, 22)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "结束"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(6, 19)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(327, 290)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "指定进程名称:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "选择一个进程:"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.LightGray
        Me.Button2.Location = New System.Drawing.Point(103, 315)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(154, 22)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Force End"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.LightGray
        Me.Button4.Location = New System.Drawing.Point(6, 338)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(251, 22)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "强制关闭!"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(217, 207)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(81, 121)
        Me.ListBox2.TabIndex = 8
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.AboutToolStripMenuItem, Me.StatusOKToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(360, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenuToolStripMenuItem.Text = "菜单"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.ExitToolStripMenuItem.Text = "退出"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BruteForceSpeedToolStripMenuItem, Me.RefreshRateToolStripMenuItem, Me.ToolStripSeparator1, Me.AlwaysOnTopToolStripMenuItem, Me.ShowInTaskbarToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "设置"
        '
        'BruteForceSpeedToolStripMenuItem
        '
        Me.BruteForceSpeedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HIGHToolStripMenuItem, Me.MEDIUMToolStripMenuItem, Me.LOWToolStripMenuItem})
        Me.BruteForceSpeedToolStripMenuItem.Name = "BruteForceSpeedToolStripMenuItem"
        Me.BruteForceSpeedToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.BruteForceSpeedToolStripMenuItem.Text = "强制速度"
        '
        'HIGHToolStripMenuItem
        '
        Me.HIGHToolStripMenuItem.Name = "HIGHToolStripMenuItem"
        Me.HIGHToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.HIGHToolStripMenuItem.Text = "高"
        '
        'MEDIUMToolStripMenuItem
        '
        Me.MEDIUMToolStripMenuItem.Checked = True
        Me.MEDIUMToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MEDIUMToolStripMenuItem.Name = "MEDIUMToolStripMenuItem"
        Me.MEDIUMToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.MEDIUMToolStripMenuItem.Text = "正常"
        '
        'LOWToolStripMenuItem
        '
        Me.LOWToolStripMenuItem.Name = "LOWToolStripMenuItem"
        Me.LOWToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.LOWToolStripMenuItem.Text = "低"
        '
        'RefreshRateToolStripMenuItem
        '
        Me.RefreshRateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ULTRA1msToolStripMenuItem, Me.HIGHToolStripMenuItem1, Me.NORMALToolStripMenuItem, Me.LOWToolStripMenuItem1})
        Me.RefreshRateToolStripMenuItem.Name = "RefreshRateToolStripMenuItem"
        Me.RefreshRateToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.RefreshRateToolStripMenuItem.Text = "刷新率"
        '
        'ULTRA1msToolStripMenuItem
        '
        Me.ULTRA1msToolStripMenuItem.Name = "ULTRA1msToolStripMenuItem"
        Me.ULTRA1msToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ULTRA1msToolStripMenuItem.Text = "极端! (1ms)"
        '
        'HIGHToolStripMenuItem1
        '
        Me.HIGHToolStripMenuItem1.Checked = True
        Me.HIGHToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HIGHToolStripMenuItem1.Name = "HIGHToolStripMenuItem1"
        Me.HIGHToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.HIGHToolStripMenuItem1.Text = "高"
        '
        'NORMALToolStripMenuItem
        '
        Me.NORMALToolStripMenuItem.Name = "NORMALToolStripMenuItem"
        Me.NORMALToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.NORMALToolStripMenuItem.Text = "正常"
        '
        'LOWToolStripMenuItem1
        '
        Me.LOWToolStripMenuItem1.Name = "LOWToolStripMenuItem1"
        Me.LOWToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.LOWToolStripMenuItem1.Text = "低"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(163, 6)
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.Checked = True
        Me.AlwaysOnTopToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AlwaysOnTopToolStripMenuItem.Name = "AlwaysOnTopToolStripMenuItem"
        Me.AlwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AlwaysOnTopToolStripMenuItem.Text = "总在最前面"
        '
        'ShowInTaskbarToolStripMenuItem
        '
        Me.ShowInTaskbarToolStripMenuItem.Checked = True
        Me.ShowInTaskbarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowInTaskbarToolStripMenuItem.Name = "ShowInTaskbarToolStripMenuItem"
        Me.ShowInTaskbarToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ShowInTaskbarToolStripMenuItem.Text = "在任务栏中显示"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreatedByMTalbetorToolStripMenuItem, Me.ToolStripSeparator2, Me.HttpswwwtalbetorsoftwarenlToolStripMenuItem, Me.ToolStripSeparator3, Me.DonateToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "关于"
        '
        'CreatedByMTalbetorToolStripMenuItem
        '
        Me.CreatedByMTalbetorToolStripMenuItem.Name = "CreatedByMTalbetorToolStripMenuItem"
        Me.CreatedByMTalbetorToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CreatedByMTalbetorToolStripMenuItem.Text = "由 M.Talbetor 创建"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'HttpswwwtalbetorsoftwarenlToolStripMenuItem
        '
        Me.HttpswwwtalbetorsoftwarenlToolStripMenuItem.Name = "HttpswwwtalbetorsoftwarenlToolStripMenuItem"
        Me.HttpswwwtalbetorsoftwarenlToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.HttpswwwtalbetorsoftwarenlToolStripMenuItem.Text = "由 th_drameza 汉化"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(225, 6)
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.DonateToolStripMenuItem.Text = "捐赠并支持网站"
        '
        'StatusOKToolStripMenuItem
        '
        Me.StatusOKToolStripMenuItem.BackColor = System.Drawing.Color.PaleGreen
        Me.StatusOKToolStripMenuItem.Name = "StatusOKToolStripMenuItem"
        Me.StatusOKToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.StatusOKToolStripMenuItem.Text = "状态: OK!"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 10
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 536)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(360, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 23
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel3.Text = "启动: --"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(67, 17)
        Me.ToolStripStatusLabel4.Text = "停止: --"
        '
        'ListBox3
        '
        Me.ListBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.HorizontalScrollbar = True
        Me.ListBox3.Location = New System.Drawing.Point(6, 19)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(326, 342)
        Me.ListBox3.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "新启动:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(5, 108)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(348, 2)
        Me.Panel1.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "保持关闭:"
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.HorizontalScrollbar = True
        Me.ListBox4.Location = New System.Drawing.Point(6, 19)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(326, 342)
        Me.ListBox4.Sorted = True
        Me.ListBox4.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.ListBox4, """它一直在运行!""")
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.LightGray
        Me.Button6.Location = New System.Drawing.Point(7, 361)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(250, 22)
        Me.Button6.TabIndex = 30
        Me.Button6.Text = "添加保持关闭的选择项"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(286, 367)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(46, 18)
        Me.Button7.TabIndex = 31
        Me.Button7.Text = "清除"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(286, 367)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(46, 18)
        Me.Button8.TabIndex = 32
        Me.Button8.Text = "清除"
        Me.ToolTip1.SetToolTip(Me.Button8, """保持关闭 - 从列表中移除所有项目?""")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'ListBox5
        '
        Me.ListBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.HorizontalScrollbar = True
        Me.ListBox5.Location = New System.Drawing.Point(6, 19)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(326, 342)
        Me.ListBox5.TabIndex = 35
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "已停止进程:"
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(286, 367)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(46, 18)
        Me.Button9.TabIndex = 37
        Me.Button9.Text = "清除"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(239, 367)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(46, 18)
        Me.Button5.TabIndex = 40
        Me.Button5.Text = "REM"
        Me.ToolTip1.SetToolTip(Me.Button5, """保持关闭: 移除选择?""")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(263, 319)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(70, 64)
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, """停止选择的进程""")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.Location = New System.Drawing.Point(1, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 6)
        Me.Label5.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.Label5, """CPU 负载指示""")
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.LightGray
        Me.Button10.Location = New System.Drawing.Point(272, 79)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 22)
        Me.Button10.TabIndex = 38
        Me.Button10.Text = "保持关闭!"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightGray
        Me.Button3.Location = New System.Drawing.Point(6, 315)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(91, 22)
        Me.Button3.TabIndex = 39
        Me.Button3.Text = "更新列表"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'tmr_statuscheck
        '
        Me.tmr_statuscheck.Enabled = True
        Me.tmr_statuscheck.Interval = 5000
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(5, 116)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(348, 417)
        Me.TabControl1.TabIndex = 41
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.ListBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(340, 391)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "正在运行的进程 (0)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ListBox3)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(340, 391)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "启动 (0)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ListBox5)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(340, 391)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "停止 (0)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ListBox4)
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Button8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(340, 391)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "保持关闭 (0)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'q3
        '
        Me.q3.BackgroundImage = CType(resources.GetObject("q3.BackgroundImage"), System.Drawing.Image)
        Me.q3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.q3.Location = New System.Drawing.Point(690, 42)
        Me.q3.Name = "q3"
        Me.q3.Size = New System.Drawing.Size(35, 35)
        Me.q3.TabIndex = 43
        Me.q3.TabStop = False
        Me.q3.Visible = False
        '
        'q2
        '
        Me.q2.BackgroundImage = CType(resources.GetObject("q2.BackgroundImage"), System.Drawing.Image)
        Me.q2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.q2.Location = New System.Drawing.Point(649, 42)
        Me.q2.Name = "q2"
        Me.q2.Size = New System.Drawing.Size(35, 35)
        Me.q2.TabIndex = 42
        Me.q2.TabStop = False
        Me.q2.Visible = False
        '
        'q1
        '
        Me.q1.BackgroundImage = CType(resources.GetObject("q1.BackgroundImage"), System.Drawing.Image)
        Me.q1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.q1.Location = New System.Drawing.Point(608, 42)
        Me.q1.Name = "q1"
        Me.q1.Size = New System.Drawing.Size(35, 35)
        Me.q1.TabIndex = 41
        Me.q1.TabStop = False
        Me.q1.Visible = False
        '
        'aniButSTOP
        '
        Me.aniButSTOP.Interval = 250
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DimGray
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(297, 549)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(52, 8)
        Me.Panel2.TabIndex = 44
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(300, 536)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "CPU 负载"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.LightGray
        Me.Button11.Location = New System.Drawing.Point(184, 79)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(44, 22)
        Me.Button11.TabIndex = 46
        Me.Button11.Text = "启动"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(5, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 20)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "ForceEnd"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(217, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 13)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "随时关注进程!"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(360, 558)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.q3)
        Me.Controls.Add(Me.q2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.q1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Talbetor - ForceEnd"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.q3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.q2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.q1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
        Call ResourceLoader.load_resources(Me)
    End Sub

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BruteForceSpeedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HIGHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MEDIUMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LOWToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HIGHToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NORMALToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LOWToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlwaysOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ULTRA1msToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreatedByMTalbetorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HttpswwwtalbetorsoftwarenlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusOKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmr_statuscheck As System.Windows.Forms.Timer
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents q2 As System.Windows.Forms.PictureBox
    Friend WithEvents q1 As System.Windows.Forms.PictureBox
    Friend WithEvents q3 As System.Windows.Forms.PictureBox
    Friend WithEvents aniButSTOP As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ShowInTaskbarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
