Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.文件FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新建NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.退出XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.编辑PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.读频RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.写频WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.通信端口CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COMToolStripMenuItem = New System.Windows.Forms.ToolStripComboBox()
        Me.帮助HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于TCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripStatusLabel端口 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox接收频率 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox发射频率 = New System.Windows.Forms.TextBox()
        Me.Label差频方向 = New System.Windows.Forms.Label()
        Me.ComboBox差频方向 = New System.Windows.Forms.ComboBox()
        Me.Label差频值 = New System.Windows.Forms.Label()
        Me.TextBox差频值 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox亚音频解码 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox亚音频编码 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox发射功率 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox宽窄带 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox繁忙禁发 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox扫描添加 = New System.Windows.Forms.ComboBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.ComboBoxCompanding = New System.Windows.Forms.ComboBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.ComboBoxSCR = New System.Windows.Forms.ComboBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.ComboBox耳语 = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ComboBoxDTMF = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ComboBox倒频 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox静噪等级 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox声控增益 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox声控延时 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox超时禁发 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox自动关机 = New System.Windows.Forms.ComboBox()
        Me.Label消除尾音 = New System.Windows.Forms.Label()
        Me.ComboBox消除尾音 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox扫描模式 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboBox优先信道 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox工作模式 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox步进频率 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox背光灯 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox键盘锁 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBoxCall铃 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox发射结束音 = New System.Windows.Forms.ComboBox()
        Me.Label紧急呼叫开关 = New System.Windows.Forms.Label()
        Me.ComboBox紧急呼叫开关 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBox紧急信道 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox开机显示1 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox电子串号 = New System.Windows.Forms.TextBox()
        Me.CheckBox按键音 = New System.Windows.Forms.CheckBox()
        Me.CheckBox省电 = New System.Windows.Forms.CheckBox()
        Me.CheckBox键锁定 = New System.Windows.Forms.CheckBox()
        Me.CheckBox显示信道别名 = New System.Windows.Forms.CheckBox()
        Me.CheckBox启用收音机 = New System.Windows.Forms.CheckBox()
        Me.CheckBox收音机自动切换 = New System.Windows.Forms.CheckBox()
        Me.CheckBox扩频 = New System.Windows.Forms.CheckBox()
        Me.CheckBox频率模式开 = New System.Windows.Forms.CheckBox()
        Me.TextBox开机显示2 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ComboBox预载波时间 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox首位DTMF码延时 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox数码延时时间 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox数码间隔时间 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ComboBox特殊码延时 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBoxPTTID发射 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBoxPTTID = New System.Windows.Forms.TextBox()
        Me.CheckBox侧音 = New System.Windows.Forms.CheckBox()
        Me.CheckBox显示PTTID = New System.Windows.Forms.CheckBox()
        Me.Label密码 = New System.Windows.Forms.Label()
        Me.TextBox密码 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox写频密码 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox确认新密码 = New System.Windows.Forms.TextBox()
        Me.Button密码修改 = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox显示写频密码 = New System.Windows.Forms.TextBox()
        Me.Button读密码 = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CheckBox整机快捷键 = New System.Windows.Forms.CheckBox()
        Me.CheckBox写频快捷键Alt = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDebugMode = New System.Windows.Forms.CheckBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.ComboBox背光灯模式 = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox最小频率范围 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox最大频率范围 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox中频 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox参考晶体 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.NumericUpDown晶体偏差 = New System.Windows.Forms.NumericUpDown()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox进入省电 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TextBox省电接收 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox省电关闭 = New System.Windows.Forms.TextBox()
        Me.CheckBox高本振 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDCS解码取反 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.NumericUpDown待机低电 = New System.Windows.Forms.NumericUpDown()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.NumericUpDown待机1格 = New System.Windows.Forms.NumericUpDown()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.NumericUpDown待机2格 = New System.Windows.Forms.NumericUpDown()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.NumericUpDown发射低电 = New System.Windows.Forms.NumericUpDown()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.NumericUpDown发射1格 = New System.Windows.Forms.NumericUpDown()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.NumericUpDown发射2格 = New System.Windows.Forms.NumericUpDown()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.NumericUpDown最高电压 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.NumericUpDownSI_CTRL0 = New System.Windows.Forms.NumericUpDown()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.NumericUpDownSI_CTRL1 = New System.Windows.Forms.NumericUpDown()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.NumericUpDownAAF_G = New System.Windows.Forms.NumericUpDown()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.NumericUpDownVOC_CTRL = New System.Windows.Forms.NumericUpDown()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.NumericUpDownCOMP_T = New System.Windows.Forms.NumericUpDown()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.NumericUpDownCOMP_CTRL = New System.Windows.Forms.NumericUpDown()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.NumericUpDownFNG_TX = New System.Windows.Forms.NumericUpDown()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.NumericUpDownTX_G = New System.Windows.Forms.NumericUpDown()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.NumericUpDownFNG_RX = New System.Windows.Forms.NumericUpDown()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.NumericUpDown宽带幅度 = New System.Windows.Forms.NumericUpDown()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.NumericUpDown窄带幅度 = New System.Windows.Forms.NumericUpDown()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Whish_G = New System.Windows.Forms.NumericUpDown()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox宽带噪声开启阀值 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox宽带关闭阀值 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox窄带开启阀值 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox窄带关闭阀值 = New System.Windows.Forms.TextBox()
        Me.GroupBox调试宽带 = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox宽频偏 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox宽CTC频偏 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox宽DCS频偏 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox宽DTMF幅度 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox宽1750幅度 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox宽4095MHZ频偏 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox宽4550MHZ频偏 = New System.Windows.Forms.TextBox()
        Me.GroupBox调试窄带 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox窄频偏 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox窄CTC频偏 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox窄DCS频偏 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox窄DTMF幅度 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox窄1750幅度 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox窄4095MHZ频偏 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox窄4550MHZ频偏 = New System.Windows.Forms.TextBox()
        Me.GroupBox功率调试 = New System.Windows.Forms.GroupBox()
        Me.Label功率调整频率 = New System.Windows.Forms.Label()
        Me.TextBox低频率 = New System.Windows.Forms.TextBox()
        Me.TextBox中频率 = New System.Windows.Forms.TextBox()
        Me.TextBox高频率 = New System.Windows.Forms.TextBox()
        Me.Label低功率 = New System.Windows.Forms.Label()
        Me.NumericUpDownPowLDaoL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPowLDaoM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPowLDaoH = New System.Windows.Forms.NumericUpDown()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.NumericUpDownPowMDaoL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPowMDaoM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPowMDaoH = New System.Windows.Forms.NumericUpDown()
        Me.Label高功率 = New System.Windows.Forms.Label()
        Me.NumericUpDownPowHDaoL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPowHDaoM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPowHDaoH = New System.Windows.Forms.NumericUpDown()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.NumericUpDownFMDevL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownFMDevM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownFMDevH = New System.Windows.Forms.NumericUpDown()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBoxCTC低频率 = New System.Windows.Forms.TextBox()
        Me.TextBoxCTC中频率 = New System.Windows.Forms.TextBox()
        Me.TextBoxCTC高频率 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.NumericUpDownCTCLDevL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCTCLDevM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCTCLDevH = New System.Windows.Forms.NumericUpDown()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.NumericUpDownCTCMDevL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCTCMDevM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCTCMDevH = New System.Windows.Forms.NumericUpDown()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.NumericUpDownCTCHDevL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCTCHDevM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCTCHDevH = New System.Windows.Forms.NumericUpDown()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.NumericUpDownDCSDevL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownDCSDevM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownDCSDevH = New System.Windows.Forms.NumericUpDown()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.NumericUpDownLNAL = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownLNAM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownLNAH = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox中功率 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.NumericUpDownSQLOpen1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownSQLShut1 = New System.Windows.Forms.NumericUpDown()
        Me.Label调试静噪等级 = New System.Windows.Forms.Label()
        Me.NumericUpDownSQLOpen9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownSQLShut9 = New System.Windows.Forms.NumericUpDown()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.NumericUpDownVOXOpen1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownVOXShut1 = New System.Windows.Forms.NumericUpDown()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.NumericUpDownVOXOpen9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownVOXShut9 = New System.Windows.Forms.NumericUpDown()
        Me.Column接收频率 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column发射频率 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column亚音频解码 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column亚音频编码 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column发射功率 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column宽窄带 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column繁忙禁发 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column扫描添加 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column倒频 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column压扩 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column扰频 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column耳语 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnDTMF = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column信道别名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox调试宽带.SuspendLayout()
        Me.GroupBox调试窄带.SuspendLayout()
        Me.GroupBox功率调试.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件FToolStripMenuItem, Me.编辑PToolStripMenuItem, Me.帮助HToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.文件FToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新建NToolStripMenuItem, Me.打开OToolStripMenuItem, Me.保存SToolStripMenuItem, Me.ToolStripSeparator1, Me.退出XToolStripMenuItem})
        resources.ApplyResources(Me.文件FToolStripMenuItem, "文件FToolStripMenuItem")
        Me.文件FToolStripMenuItem.Name = "文件FToolStripMenuItem"
        resources.ApplyResources(Me.新建NToolStripMenuItem, "新建NToolStripMenuItem")
        Me.新建NToolStripMenuItem.Name = "新建NToolStripMenuItem"
        resources.ApplyResources(Me.打开OToolStripMenuItem, "打开OToolStripMenuItem")
        Me.打开OToolStripMenuItem.Name = "打开OToolStripMenuItem"
        resources.ApplyResources(Me.保存SToolStripMenuItem, "保存SToolStripMenuItem")
        Me.保存SToolStripMenuItem.Name = "保存SToolStripMenuItem"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.退出XToolStripMenuItem, "退出XToolStripMenuItem")
        Me.退出XToolStripMenuItem.Name = "退出XToolStripMenuItem"
        Me.编辑PToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.读频RToolStripMenuItem, Me.写频WToolStripMenuItem, Me.通信端口CToolStripMenuItem})
        resources.ApplyResources(Me.编辑PToolStripMenuItem, "编辑PToolStripMenuItem")
        Me.编辑PToolStripMenuItem.Name = "编辑PToolStripMenuItem"
        resources.ApplyResources(Me.读频RToolStripMenuItem, "读频RToolStripMenuItem")
        Me.读频RToolStripMenuItem.Name = "读频RToolStripMenuItem"
        resources.ApplyResources(Me.写频WToolStripMenuItem, "写频WToolStripMenuItem")
        Me.写频WToolStripMenuItem.Name = "写频WToolStripMenuItem"
        Me.通信端口CToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COMToolStripMenuItem})
        resources.ApplyResources(Me.通信端口CToolStripMenuItem, "通信端口CToolStripMenuItem")
        Me.通信端口CToolStripMenuItem.Name = "通信端口CToolStripMenuItem"
        Me.COMToolStripMenuItem.Name = "COMToolStripMenuItem"
        Me.帮助HToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于TCToolStripMenuItem})
        resources.ApplyResources(Me.帮助HToolStripMenuItem, "帮助HToolStripMenuItem")
        Me.帮助HToolStripMenuItem.Name = "帮助HToolStripMenuItem"
        resources.ApplyResources(Me.关于TCToolStripMenuItem, "关于TCToolStripMenuItem")
        Me.关于TCToolStripMenuItem.Name = "关于TCToolStripMenuItem"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripSeparator4, Me.ToolStripLabel2})
        Me.ToolStrip1.Name = "ToolStrip1"
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.Name = "ToolStripButton1"
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.Name = "ToolStripButton2"
        resources.ApplyResources(Me.ToolStripButton3, "ToolStripButton3")
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        Me.ToolStripButton4.Name = "ToolStripButton4"
        resources.ApplyResources(Me.ToolStripButton5, "ToolStripButton5")
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel端口})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStripStatusLabel端口.Name = "ToolStripStatusLabel端口"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage3.Controls.Add(Me.Label密码)
        Me.TabPage3.Controls.Add(Me.TextBox密码)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.TabPage3.Controls.Add(Me.TextBox写频密码)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.TextBox确认新密码)
        Me.TabPage3.Controls.Add(Me.Button密码修改)
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.TabPage3.Controls.Add(Me.TextBox显示写频密码)
        Me.TabPage3.Controls.Add(Me.Button读密码)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.GroupBox调试宽带)
        Me.TabPage4.Controls.Add(Me.GroupBox调试窄带)
        Me.TabPage4.Controls.Add(Me.GroupBox功率调试)
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column接收频率, Me.Column发射频率, Me.Column亚音频解码, Me.Column亚音频编码, Me.Column发射功率, Me.Column宽窄带, Me.Column繁忙禁发, Me.Column扫描添加, Me.Column倒频, Me.Column压扩, Me.Column扰频, Me.Column耳语, Me.ColumnDTMF, Me.Column信道别名})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        resources.ApplyResources(Me.Column接收频率, "Column接收频率")
        Me.Column接收频率.Name = "Column接收频率"
        Me.Column接收频率.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        resources.ApplyResources(Me.Column发射频率, "Column发射频率")
        Me.Column发射频率.Name = "Column发射频率"
        Me.Column发射频率.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        resources.ApplyResources(Me.Column亚音频解码, "Column亚音频解码")
        Me.Column亚音频解码.Items.AddRange(New Object() {"OFF", "63.0", "67.0", "69.3", "71.9", "74.4", "77.0", "79.7", "82.5", "85.4", "88.5", "91.5", "94.8", "97.4", "100.0", "103.5", "107.2", "110.9", "114.8", "118.8", "123.0", "127.3", "131.8", "136.5", "141.3", "146.2", "151.4", "156.7", "159.8", "162.2", "165.5", "167.9", "171.3", "173.8", "177.3", "179.9", "183.5", "186.2", "189.9", "192.8", "196.6", "199.5", "203.5", "206.5", "210.7", "218.1", "225.7", "229.1", "233.6", "241.8", "250.3", "254.1"})
        Me.Column亚音频解码.Name = "Column亚音频解码"
        resources.ApplyResources(Me.Column亚音频编码, "Column亚音频编码")
        Me.Column亚音频编码.Items.AddRange(New Object() {"OFF", "63.0", "67.0", "69.3", "71.9", "74.4", "77.0", "79.7", "82.5", "85.4", "88.5", "91.5", "94.8", "97.4", "100.0", "103.5", "107.2", "110.9", "114.8", "118.8", "123.0", "127.3", "131.8", "136.5", "141.3", "146.2", "151.4", "156.7", "159.8", "162.2", "165.5", "167.9", "171.3", "173.8", "177.3", "179.9", "183.5", "186.2", "189.9", "192.8", "196.6", "199.5", "203.5", "206.5", "210.7", "218.1", "225.7", "229.1", "233.6", "241.8", "250.3", "254.1"})
        Me.Column亚音频编码.Name = "Column亚音频编码"
        resources.ApplyResources(Me.Column发射功率, "Column发射功率")
        Me.Column发射功率.Items.AddRange(New Object() {"低", "高"})
        Me.Column发射功率.Name = "Column发射功率"
        resources.ApplyResources(Me.Column宽窄带, "Column宽窄带")
        Me.Column宽窄带.Items.AddRange(New Object() {"宽带", "窄带"})
        Me.Column宽窄带.Name = "Column宽窄带"
        resources.ApplyResources(Me.Column繁忙禁发, "Column繁忙禁发")
        Me.Column繁忙禁发.Items.AddRange(New Object() {"关闭", "载波", "信令"})
        Me.Column繁忙禁发.Name = "Column繁忙禁发"
        resources.ApplyResources(Me.Column扫描添加, "Column扫描添加")
        Me.Column扫描添加.Items.AddRange(New Object() {"删除", "添加"})
        Me.Column扫描添加.Name = "Column扫描添加"
        resources.ApplyResources(Me.Column倒频, "Column倒频")
        Me.Column倒频.Items.AddRange(New Object() {"关闭", "开启"})
        Me.Column倒频.Name = "Column倒频"
        resources.ApplyResources(Me.Column压扩, "Column压扩")
        Me.Column压扩.Items.AddRange(New Object() {"关闭", "开启"})
        Me.Column压扩.Name = "Column压扩"
        resources.ApplyResources(Me.Column扰频, "Column扰频")
        Me.Column扰频.Items.AddRange(New Object() {"关闭", "开启"})
        Me.Column扰频.Name = "Column扰频"
        resources.ApplyResources(Me.Column耳语, "Column耳语")
        Me.Column耳语.Items.AddRange(New Object() {"关闭", "开启"})
        Me.Column耳语.Name = "Column耳语"
        resources.ApplyResources(Me.ColumnDTMF, "ColumnDTMF")
        Me.ColumnDTMF.Items.AddRange(New Object() {"关闭", "开启"})
        Me.ColumnDTMF.Name = "ColumnDTMF"
        resources.ApplyResources(Me.Column信道别名, "Column信道别名")
        Me.Column信道别名.Name = "Column信道别名"
        Me.Column信道别名.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.TextBox接收频率)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.TextBox发射频率)
        Me.GroupBox4.Controls.Add(Me.Label差频方向)
        Me.GroupBox4.Controls.Add(Me.ComboBox差频方向)
        Me.GroupBox4.Controls.Add(Me.Label差频值)
        Me.GroupBox4.Controls.Add(Me.TextBox差频值)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.ComboBox亚音频解码)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.ComboBox亚音频编码)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.ComboBox发射功率)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.ComboBox宽窄带)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.ComboBox繁忙禁发)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.ComboBox扫描添加)
        Me.GroupBox4.Controls.Add(Me.Label95)
        Me.GroupBox4.Controls.Add(Me.ComboBoxCompanding)
        Me.GroupBox4.Controls.Add(Me.Label102)
        Me.GroupBox4.Controls.Add(Me.ComboBoxSCR)
        Me.GroupBox4.Controls.Add(Me.Label105)
        Me.GroupBox4.Controls.Add(Me.ComboBox耳语)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.ComboBoxDTMF)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.ComboBox倒频)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(960, 135)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 26)
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.TextBox接收频率.Location = New System.Drawing.Point(122, 22)
        Me.TextBox接收频率.Name = "TextBox接收频率"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(245, 26)
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.TextBox发射频率.Location = New System.Drawing.Point(357, 22)
        Me.TextBox发射频率.Name = "TextBox发射频率"
        Me.Label差频方向.AutoSize = True
        Me.Label差频方向.Location = New System.Drawing.Point(480, 26)
        resources.ApplyResources(Me.Label差频方向, "Label差频方向")
        Me.Label差频方向.Name = "Label差频方向"
        Me.ComboBox差频方向.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox差频方向.Items.AddRange(New Object() {"=", "+", "-", "3"})
        Me.ComboBox差频方向.Location = New System.Drawing.Point(592, 22)
        Me.ComboBox差频方向.Name = "ComboBox差频方向"
        Me.Label差频值.AutoSize = True
        Me.Label差频值.Location = New System.Drawing.Point(715, 26)
        resources.ApplyResources(Me.Label差频值, "Label差频值")
        Me.Label差频值.Name = "Label差频值"
        Me.TextBox差频值.Location = New System.Drawing.Point(827, 22)
        Me.TextBox差频值.Name = "TextBox差频值"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 53)
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.ComboBox亚音频解码.Items.AddRange(New Object() {"OFF", "63.0", "67.0", "69.3", "71.9", "74.4", "77.0", "79.7", "82.5", "85.4", "88.5", "91.5", "94.8", "97.4", "100.0", "103.5", "107.2", "110.9", "114.8", "118.8", "123.0", "127.3", "131.8", "136.5", "141.3", "146.2", "151.4", "156.7", "159.8", "162.2", "165.5", "167.9", "171.3", "173.8", "177.3", "179.9", "183.5", "186.2", "189.9", "192.8", "196.6", "199.5", "203.5", "206.5", "210.7", "218.1", "225.7", "229.1", "233.6", "241.8", "250.3", "254.1"})
        Me.ComboBox亚音频解码.Location = New System.Drawing.Point(122, 49)
        Me.ComboBox亚音频解码.Name = "ComboBox亚音频解码"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(245, 53)
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.ComboBox亚音频编码.Items.AddRange(New Object() {"OFF", "63.0", "67.0", "69.3", "71.9", "74.4", "77.0", "79.7", "82.5", "85.4", "88.5", "91.5", "94.8", "97.4", "100.0", "103.5", "107.2", "110.9", "114.8", "118.8", "123.0", "127.3", "131.8", "136.5", "141.3", "146.2", "151.4", "156.7", "159.8", "162.2", "165.5", "167.9", "171.3", "173.8", "177.3", "179.9", "183.5", "186.2", "189.9", "192.8", "196.6", "199.5", "203.5", "206.5", "210.7", "218.1", "225.7", "229.1", "233.6", "241.8", "250.3", "254.1"})
        Me.ComboBox亚音频编码.Location = New System.Drawing.Point(357, 49)
        Me.ComboBox亚音频编码.Name = "ComboBox亚音频编码"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(480, 53)
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.ComboBox发射功率.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox发射功率.Items.AddRange(New Object() {"低", "高"})
        Me.ComboBox发射功率.Location = New System.Drawing.Point(592, 49)
        Me.ComboBox发射功率.Name = "ComboBox发射功率"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(715, 53)
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.ComboBox宽窄带.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox宽窄带.Items.AddRange(New Object() {"宽带", "窄带"})
        Me.ComboBox宽窄带.Location = New System.Drawing.Point(827, 49)
        Me.ComboBox宽窄带.Name = "ComboBox宽窄带"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 80)
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.ComboBox繁忙禁发.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox繁忙禁发.Items.AddRange(New Object() {"关闭", "载波", "信令", "3"})
        Me.ComboBox繁忙禁发.Location = New System.Drawing.Point(122, 76)
        Me.ComboBox繁忙禁发.Name = "ComboBox繁忙禁发"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(245, 80)
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.ComboBox扫描添加.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox扫描添加.Items.AddRange(New Object() {"删除", "添加"})
        Me.ComboBox扫描添加.Location = New System.Drawing.Point(357, 76)
        Me.ComboBox扫描添加.Name = "ComboBox扫描添加"
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(480, 80)
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        Me.ComboBoxCompanding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompanding.Items.AddRange(New Object() {"关闭", "开启"})
        Me.ComboBoxCompanding.Location = New System.Drawing.Point(592, 76)
        Me.ComboBoxCompanding.Name = "ComboBoxCompanding"
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(715, 80)
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.Name = "Label102"
        Me.ComboBoxSCR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSCR.Items.AddRange(New Object() {"关闭", "开启"})
        Me.ComboBoxSCR.Location = New System.Drawing.Point(827, 76)
        Me.ComboBoxSCR.Name = "ComboBoxSCR"
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(10, 107)
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.Name = "Label105"
        Me.ComboBox耳语.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox耳语.Items.AddRange(New Object() {"关闭", "开启"})
        Me.ComboBox耳语.Location = New System.Drawing.Point(122, 103)
        Me.ComboBox耳语.Name = "ComboBox耳语"
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(245, 107)
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.ComboBoxDTMF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDTMF.Items.AddRange(New Object() {"关闭", "开启"})
        Me.ComboBoxDTMF.Location = New System.Drawing.Point(357, 103)
        Me.ComboBoxDTMF.Name = "ComboBoxDTMF"
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(480, 107)
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.ComboBox倒频.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox倒频.Items.AddRange(New Object() {"关闭", "开启"})
        Me.ComboBox倒频.Location = New System.Drawing.Point(592, 103)
        Me.ComboBox倒频.Name = "ComboBox倒频"
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox静噪等级)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ComboBox声控增益)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.ComboBox声控延时)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox超时禁发)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.ComboBox自动关机)
        Me.GroupBox1.Controls.Add(Me.Label消除尾音)
        Me.GroupBox1.Controls.Add(Me.ComboBox消除尾音)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ComboBox扫描模式)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.ComboBox优先信道)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ComboBox工作模式)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.ComboBox步进频率)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComboBox背光灯)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ComboBox键盘锁)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.ComboBoxCall铃)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboBox发射结束音)
        Me.GroupBox1.Controls.Add(Me.Label紧急呼叫开关)
        Me.GroupBox1.Controls.Add(Me.ComboBox紧急呼叫开关)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.ComboBox紧急信道)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TextBox开机显示1)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.TextBox电子串号)
        Me.GroupBox1.Controls.Add(Me.CheckBox按键音)
        Me.GroupBox1.Controls.Add(Me.CheckBox省电)
        Me.GroupBox1.Controls.Add(Me.CheckBox键锁定)
        Me.GroupBox1.Controls.Add(Me.CheckBox显示信道别名)
        Me.GroupBox1.Controls.Add(Me.CheckBox启用收音机)
        Me.GroupBox1.Controls.Add(Me.CheckBox收音机自动切换)
        Me.GroupBox1.Controls.Add(Me.CheckBox扩频)
        Me.GroupBox1.Controls.Add(Me.CheckBox频率模式开)
        Me.GroupBox1.Controls.Add(Me.TextBox开机显示2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 147)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(960, 216)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 26)
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ComboBox静噪等级.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox静噪等级.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox静噪等级.Location = New System.Drawing.Point(122, 22)
        Me.ComboBox静噪等级.Name = "ComboBox静噪等级"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(245, 26)
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ComboBox声控增益.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox声控增益.Items.AddRange(New Object() {"关闭", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox声控增益.Location = New System.Drawing.Point(357, 22)
        Me.ComboBox声控增益.Name = "ComboBox声控增益"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(480, 26)
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.ComboBox声控延时.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox声控延时.Items.AddRange(New Object() {"1S", "1.5S", "2S", "2.5S", "3S"})
        Me.ComboBox声控延时.Location = New System.Drawing.Point(592, 22)
        Me.ComboBox声控延时.Name = "ComboBox声控延时"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(715, 26)
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.ComboBox超时禁发.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox超时禁发.Items.AddRange(New Object() {"关闭", "30", "60", "90", "120", "150", "180", "210", "240"})
        Me.ComboBox超时禁发.Location = New System.Drawing.Point(827, 22)
        Me.ComboBox超时禁发.Name = "ComboBox超时禁发"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 53)
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.ComboBox自动关机.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox自动关机.Items.AddRange(New Object() {"关闭", "10M", "30M", "1H", "2H"})
        Me.ComboBox自动关机.Location = New System.Drawing.Point(122, 49)
        Me.ComboBox自动关机.Name = "ComboBox自动关机"
        Me.Label消除尾音.AutoSize = True
        Me.Label消除尾音.Location = New System.Drawing.Point(245, 53)
        resources.ApplyResources(Me.Label消除尾音, "Label消除尾音")
        Me.Label消除尾音.Name = "Label消除尾音"
        Me.ComboBox消除尾音.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox消除尾音.Items.AddRange(New Object() {"关闭", "120", "180", "3"})
        Me.ComboBox消除尾音.Location = New System.Drawing.Point(357, 49)
        Me.ComboBox消除尾音.Name = "ComboBox消除尾音"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(480, 53)
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.ComboBox扫描模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox扫描模式.Items.AddRange(New Object() {"CO", "TO", "SE", "3"})
        Me.ComboBox扫描模式.Location = New System.Drawing.Point(592, 49)
        Me.ComboBox扫描模式.Name = "ComboBox扫描模式"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(715, 53)
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.ComboBox优先信道.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox优先信道.Items.AddRange(New Object() {"关闭", "开启"})
        Me.ComboBox优先信道.Location = New System.Drawing.Point(827, 49)
        Me.ComboBox优先信道.Name = "ComboBox优先信道"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 80)
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.ComboBox工作模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox工作模式.Items.AddRange(New Object() {"信道", "频率", "MR", "3"})
        Me.ComboBox工作模式.Location = New System.Drawing.Point(122, 76)
        Me.ComboBox工作模式.Name = "ComboBox工作模式"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(245, 80)
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.ComboBox步进频率.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox步进频率.Items.AddRange(New Object() {"5", "6.25", "10", "12.5", "25"})
        Me.ComboBox步进频率.Location = New System.Drawing.Point(357, 76)
        Me.ComboBox步进频率.Name = "ComboBox步进频率"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(480, 80)
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ComboBox背光灯.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox背光灯.Items.AddRange(New Object() {"关闭", "开启", "自动", "3"})
        Me.ComboBox背光灯.Location = New System.Drawing.Point(592, 76)
        Me.ComboBox背光灯.Name = "ComboBox背光灯"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(715, 80)
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.ComboBox键盘锁.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox键盘锁.Items.AddRange(New Object() {"手动", "自动"})
        Me.ComboBox键盘锁.Location = New System.Drawing.Point(827, 76)
        Me.ComboBox键盘锁.Name = "ComboBox键盘锁"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 107)
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.ComboBoxCall铃.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCall铃.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ComboBoxCall铃.Location = New System.Drawing.Point(122, 103)
        Me.ComboBoxCall铃.Name = "ComboBoxCall铃"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(245, 107)
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.ComboBox发射结束音.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox发射结束音.Items.AddRange(New Object() {"关闭", "1", "2", "3"})
        Me.ComboBox发射结束音.Location = New System.Drawing.Point(357, 103)
        Me.ComboBox发射结束音.Name = "ComboBox发射结束音"
        Me.Label紧急呼叫开关.AutoSize = True
        Me.Label紧急呼叫开关.Location = New System.Drawing.Point(480, 107)
        resources.ApplyResources(Me.Label紧急呼叫开关, "Label紧急呼叫开关")
        Me.Label紧急呼叫开关.Name = "Label紧急呼叫开关"
        Me.ComboBox紧急呼叫开关.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox紧急呼叫开关.Items.AddRange(New Object() {"关闭", "开启", "2", "3"})
        Me.ComboBox紧急呼叫开关.Location = New System.Drawing.Point(592, 103)
        Me.ComboBox紧急呼叫开关.Name = "ComboBox紧急呼叫开关"
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(715, 107)
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        Me.ComboBox紧急信道.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox紧急信道.Items.AddRange(New Object() {"关闭", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199"})
        Me.ComboBox紧急信道.Location = New System.Drawing.Point(827, 103)
        Me.ComboBox紧急信道.Name = "ComboBox紧急信道"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 134)
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.TextBox开机显示1.Location = New System.Drawing.Point(122, 130)
        Me.TextBox开机显示1.Name = "TextBox开机显示1"
        Me.TextBox开机显示1.Size = New System.Drawing.Size(58, 21)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(245, 134)
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.TextBox电子串号.Location = New System.Drawing.Point(357, 130)
        Me.TextBox电子串号.Name = "TextBox电子串号"
        Me.CheckBox按键音.AutoSize = True
        Me.CheckBox按键音.Location = New System.Drawing.Point(10, 159)
        resources.ApplyResources(Me.CheckBox按键音, "CheckBox按键音")
        Me.CheckBox按键音.Name = "CheckBox按键音"
        Me.CheckBox省电.AutoSize = True
        Me.CheckBox省电.Location = New System.Drawing.Point(245, 159)
        resources.ApplyResources(Me.CheckBox省电, "CheckBox省电")
        Me.CheckBox省电.Name = "CheckBox省电"
        Me.CheckBox键锁定.AutoSize = True
        Me.CheckBox键锁定.Location = New System.Drawing.Point(480, 159)
        resources.ApplyResources(Me.CheckBox键锁定, "CheckBox键锁定")
        Me.CheckBox键锁定.Name = "CheckBox键锁定"
        Me.CheckBox显示信道别名.AutoSize = True
        Me.CheckBox显示信道别名.Location = New System.Drawing.Point(715, 159)
        resources.ApplyResources(Me.CheckBox显示信道别名, "CheckBox显示信道别名")
        Me.CheckBox显示信道别名.Name = "CheckBox显示信道别名"
        Me.CheckBox启用收音机.AutoSize = True
        Me.CheckBox启用收音机.Location = New System.Drawing.Point(10, 186)
        resources.ApplyResources(Me.CheckBox启用收音机, "CheckBox启用收音机")
        Me.CheckBox启用收音机.Name = "CheckBox启用收音机"
        Me.CheckBox收音机自动切换.AutoSize = True
        Me.CheckBox收音机自动切换.Location = New System.Drawing.Point(245, 186)
        resources.ApplyResources(Me.CheckBox收音机自动切换, "CheckBox收音机自动切换")
        Me.CheckBox收音机自动切换.Name = "CheckBox收音机自动切换"
        Me.CheckBox扩频.AutoSize = True
        Me.CheckBox扩频.Location = New System.Drawing.Point(480, 186)
        resources.ApplyResources(Me.CheckBox扩频, "CheckBox扩频")
        Me.CheckBox扩频.Name = "CheckBox扩频"
        Me.CheckBox频率模式开.AutoSize = True
        Me.CheckBox频率模式开.Checked = True
        Me.CheckBox频率模式开.Location = New System.Drawing.Point(715, 186)
        resources.ApplyResources(Me.CheckBox频率模式开, "CheckBox频率模式开")
        Me.CheckBox频率模式开.Name = "CheckBox频率模式开"
        Me.TextBox开机显示2.Location = New System.Drawing.Point(185, 130)
        Me.TextBox开机显示2.Name = "TextBox开机显示2"
        Me.TextBox开机显示2.Size = New System.Drawing.Size(58, 21)
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.ComboBox预载波时间)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.ComboBox首位DTMF码延时)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.ComboBox数码延时时间)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.ComboBox数码间隔时间)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.ComboBox特殊码延时)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.ComboBoxPTTID发射)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.TextBoxPTTID)
        Me.GroupBox3.Controls.Add(Me.CheckBox侧音)
        Me.GroupBox3.Controls.Add(Me.CheckBox显示PTTID)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 369)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(960, 108)
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 26)
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.ComboBox预载波时间.Items.AddRange(New Object() {"100", "200", "300", "400", "500", "600", "700", "800", "900", "1000"})
        Me.ComboBox预载波时间.Location = New System.Drawing.Point(122, 22)
        Me.ComboBox预载波时间.Name = "ComboBox预载波时间"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(245, 26)
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.ComboBox首位DTMF码延时.Items.AddRange(New Object() {"100", "200", "300", "400", "500", "600", "700", "800", "900", "1000"})
        Me.ComboBox首位DTMF码延时.Location = New System.Drawing.Point(357, 22)
        Me.ComboBox首位DTMF码延时.Name = "ComboBox首位DTMF码延时"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(480, 26)
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.ComboBox数码延时时间.Items.AddRange(New Object() {"100", "200", "300", "400", "500", "600", "700", "800", "900", "1000"})
        Me.ComboBox数码延时时间.Location = New System.Drawing.Point(592, 22)
        Me.ComboBox数码延时时间.Name = "ComboBox数码延时时间"
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(715, 26)
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.ComboBox数码间隔时间.Items.AddRange(New Object() {"100", "200", "300", "400", "500", "600", "700", "800", "900", "1000"})
        Me.ComboBox数码间隔时间.Location = New System.Drawing.Point(827, 22)
        Me.ComboBox数码间隔时间.Name = "ComboBox数码间隔时间"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 53)
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.ComboBox特殊码延时.Items.AddRange(New Object() {"100", "200", "300", "400", "500", "600", "700", "800", "900", "1000"})
        Me.ComboBox特殊码延时.Location = New System.Drawing.Point(122, 49)
        Me.ComboBox特殊码延时.Name = "ComboBox特殊码延时"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(245, 53)
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.ComboBoxPTTID发射.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPTTID发射.Items.AddRange(New Object() {"关闭", "BOT", "EOT", "BOTH"})
        Me.ComboBoxPTTID发射.Location = New System.Drawing.Point(357, 49)
        Me.ComboBoxPTTID发射.Name = "ComboBoxPTTID发射"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(480, 53)
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.TextBoxPTTID.Location = New System.Drawing.Point(592, 49)
        Me.TextBoxPTTID.Name = "TextBoxPTTID"
        Me.CheckBox侧音.AutoSize = True
        Me.CheckBox侧音.Location = New System.Drawing.Point(10, 78)
        resources.ApplyResources(Me.CheckBox侧音, "CheckBox侧音")
        Me.CheckBox侧音.Name = "CheckBox侧音"
        Me.CheckBox显示PTTID.AutoSize = True
        Me.CheckBox显示PTTID.Location = New System.Drawing.Point(245, 78)
        resources.ApplyResources(Me.CheckBox显示PTTID, "CheckBox显示PTTID")
        Me.CheckBox显示PTTID.Name = "CheckBox显示PTTID"
        Me.Label密码.AutoSize = True
        Me.Label密码.Location = New System.Drawing.Point(12, 19)
        resources.ApplyResources(Me.Label密码, "Label密码")
        Me.Label密码.Name = "Label密码"
        Me.TextBox密码.Location = New System.Drawing.Point(124, 15)
        Me.TextBox密码.Name = "TextBox密码"
        Me.Button1.Location = New System.Drawing.Point(236, 13)
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 23)
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(12, 59)
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        Me.TextBox写频密码.Location = New System.Drawing.Point(124, 55)
        Me.TextBox写频密码.Name = "TextBox写频密码"
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(12, 89)
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        Me.TextBox确认新密码.Location = New System.Drawing.Point(124, 85)
        Me.TextBox确认新密码.Name = "TextBox确认新密码"
        Me.Button密码修改.Location = New System.Drawing.Point(236, 83)
        resources.ApplyResources(Me.Button密码修改, "Button密码修改")
        Me.Button密码修改.Name = "Button密码修改"
        Me.Button密码修改.Size = New System.Drawing.Size(100, 23)
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(12, 119)
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        Me.TextBox显示写频密码.Location = New System.Drawing.Point(124, 115)
        Me.TextBox显示写频密码.Name = "TextBox显示写频密码"
        Me.Button读密码.Location = New System.Drawing.Point(236, 113)
        resources.ApplyResources(Me.Button读密码, "Button读密码")
        Me.Button读密码.Name = "Button读密码"
        Me.Button读密码.Size = New System.Drawing.Size(100, 23)
        Me.GroupBox7.Controls.Add(Me.Button2)
        Me.GroupBox7.Controls.Add(Me.Button3)
        Me.GroupBox7.Controls.Add(Me.Button4)
        Me.GroupBox7.Controls.Add(Me.CheckBox整机快捷键)
        Me.GroupBox7.Controls.Add(Me.CheckBox写频快捷键Alt)
        Me.GroupBox7.Controls.Add(Me.CheckBoxDebugMode)
        Me.GroupBox7.Controls.Add(Me.Label67)
        Me.GroupBox7.Controls.Add(Me.ComboBox背光灯模式)
        Me.GroupBox7.Location = New System.Drawing.Point(360, 6)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(360, 150)
        Me.GroupBox7.Visible = False
        Me.Button2.Location = New System.Drawing.Point(12, 22)
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 23)
        Me.Button3.Location = New System.Drawing.Point(12, 52)
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 23)
        Me.Button4.Location = New System.Drawing.Point(12, 82)
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 23)
        Me.CheckBox整机快捷键.AutoSize = True
        Me.CheckBox整机快捷键.Location = New System.Drawing.Point(140, 25)
        resources.ApplyResources(Me.CheckBox整机快捷键, "CheckBox整机快捷键")
        Me.CheckBox整机快捷键.Name = "CheckBox整机快捷键"
        Me.CheckBox写频快捷键Alt.AutoSize = True
        Me.CheckBox写频快捷键Alt.Location = New System.Drawing.Point(140, 55)
        resources.ApplyResources(Me.CheckBox写频快捷键Alt, "CheckBox写频快捷键Alt")
        Me.CheckBox写频快捷键Alt.Name = "CheckBox写频快捷键Alt"
        Me.CheckBoxDebugMode.AutoSize = True
        Me.CheckBoxDebugMode.Location = New System.Drawing.Point(140, 85)
        resources.ApplyResources(Me.CheckBoxDebugMode, "CheckBoxDebugMode")
        Me.CheckBoxDebugMode.Name = "CheckBoxDebugMode"
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(12, 119)
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        Me.ComboBox背光灯模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox背光灯模式.Items.AddRange(New Object() {"红", "绿", "蓝", "橙", "紫", "青", "白"})
        Me.ComboBox背光灯模式.Location = New System.Drawing.Point(140, 115)
        Me.ComboBox背光灯模式.Name = "ComboBox背光灯模式"
        Me.GroupBox8.Controls.Add(Me.Label85)
        Me.GroupBox8.Controls.Add(Me.TextBox最小频率范围)
        Me.GroupBox8.Controls.Add(Me.Label86)
        Me.GroupBox8.Controls.Add(Me.TextBox最大频率范围)
        Me.GroupBox8.Controls.Add(Me.Label88)
        Me.GroupBox8.Controls.Add(Me.TextBox中频)
        Me.GroupBox8.Controls.Add(Me.Label87)
        Me.GroupBox8.Controls.Add(Me.TextBox参考晶体)
        Me.GroupBox8.Controls.Add(Me.Label79)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown晶体偏差)
        Me.GroupBox8.Controls.Add(Me.Label89)
        Me.GroupBox8.Controls.Add(Me.TextBox进入省电)
        Me.GroupBox8.Controls.Add(Me.Label90)
        Me.GroupBox8.Controls.Add(Me.TextBox省电接收)
        Me.GroupBox8.Controls.Add(Me.Label91)
        Me.GroupBox8.Controls.Add(Me.TextBox省电关闭)
        Me.GroupBox8.Controls.Add(Me.CheckBox高本振)
        Me.GroupBox8.Controls.Add(Me.CheckBoxDCS解码取反)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 6)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(236, 280)
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(8, 24)
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        Me.TextBox最小频率范围.Location = New System.Drawing.Point(110, 20)
        Me.TextBox最小频率范围.Name = "TextBox最小频率范围"
        Me.TextBox最小频率范围.Text = "130.00000"
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(8, 50)
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        Me.TextBox最大频率范围.Location = New System.Drawing.Point(110, 46)
        Me.TextBox最大频率范围.Name = "TextBox最大频率范围"
        Me.TextBox最大频率范围.Text = "180.00000"
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(8, 76)
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        Me.TextBox中频.Location = New System.Drawing.Point(110, 72)
        Me.TextBox中频.Name = "TextBox中频"
        Me.TextBox中频.Text = "038.85000"
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(8, 102)
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        Me.TextBox参考晶体.Location = New System.Drawing.Point(110, 98)
        Me.TextBox参考晶体.Name = "TextBox参考晶体"
        Me.TextBox参考晶体.Text = "019.20000"
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(8, 128)
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        Me.NumericUpDown晶体偏差.Location = New System.Drawing.Point(110, 124)
        Me.NumericUpDown晶体偏差.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown晶体偏差.Name = "NumericUpDown晶体偏差"
        Me.NumericUpDown晶体偏差.Value = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(8, 154)
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        Me.TextBox进入省电.Location = New System.Drawing.Point(110, 150)
        Me.TextBox进入省电.Name = "TextBox进入省电"
        Me.TextBox进入省电.Text = "0"
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(8, 180)
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        Me.TextBox省电接收.Location = New System.Drawing.Point(110, 176)
        Me.TextBox省电接收.Name = "TextBox省电接收"
        Me.TextBox省电接收.Text = "0"
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(8, 206)
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        Me.TextBox省电关闭.Location = New System.Drawing.Point(110, 202)
        Me.TextBox省电关闭.Name = "TextBox省电关闭"
        Me.TextBox省电关闭.Text = "0"
        Me.CheckBox高本振.AutoSize = True
        Me.CheckBox高本振.Location = New System.Drawing.Point(8, 230)
        resources.ApplyResources(Me.CheckBox高本振, "CheckBox高本振")
        Me.CheckBox高本振.Name = "CheckBox高本振"
        Me.CheckBoxDCS解码取反.AutoSize = True
        Me.CheckBoxDCS解码取反.Location = New System.Drawing.Point(8, 256)
        resources.ApplyResources(Me.CheckBoxDCS解码取反, "CheckBoxDCS解码取反")
        Me.CheckBoxDCS解码取反.Name = "CheckBoxDCS解码取反"
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown待机低电)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown待机1格)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown待机2格)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown发射低电)
        Me.GroupBox6.Controls.Add(Me.Label60)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown发射1格)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown发射2格)
        Me.GroupBox6.Controls.Add(Me.Label62)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown最高电压)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 292)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(236, 204)
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(8, 24)
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        Me.NumericUpDown待机低电.Location = New System.Drawing.Point(110, 20)
        Me.NumericUpDown待机低电.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown待机低电.Name = "NumericUpDown待机低电"
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(8, 50)
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        Me.NumericUpDown待机1格.Location = New System.Drawing.Point(110, 46)
        Me.NumericUpDown待机1格.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown待机1格.Name = "NumericUpDown待机1格"
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(8, 76)
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        Me.NumericUpDown待机2格.Location = New System.Drawing.Point(110, 72)
        Me.NumericUpDown待机2格.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown待机2格.Name = "NumericUpDown待机2格"
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(8, 102)
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        Me.NumericUpDown发射低电.Location = New System.Drawing.Point(110, 98)
        Me.NumericUpDown发射低电.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown发射低电.Name = "NumericUpDown发射低电"
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(8, 128)
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        Me.NumericUpDown发射1格.Location = New System.Drawing.Point(110, 124)
        Me.NumericUpDown发射1格.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown发射1格.Name = "NumericUpDown发射1格"
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(8, 154)
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        Me.NumericUpDown发射2格.Location = New System.Drawing.Point(110, 150)
        Me.NumericUpDown发射2格.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown发射2格.Name = "NumericUpDown发射2格"
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(8, 180)
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        Me.NumericUpDown最高电压.Location = New System.Drawing.Point(110, 176)
        Me.NumericUpDown最高电压.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown最高电压.Name = "NumericUpDown最高电压"
        Me.GroupBox2.Controls.Add(Me.Label99)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownSI_CTRL0)
        Me.GroupBox2.Controls.Add(Me.Label100)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownSI_CTRL1)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownAAF_G)
        Me.GroupBox2.Controls.Add(Me.Label94)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownVOC_CTRL)
        Me.GroupBox2.Controls.Add(Me.Label101)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownCOMP_T)
        Me.GroupBox2.Controls.Add(Me.Label103)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownCOMP_CTRL)
        Me.GroupBox2.Controls.Add(Me.Label96)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownFNG_TX)
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownTX_G)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownFNG_RX)
        Me.GroupBox2.Controls.Add(Me.Label92)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown宽带幅度)
        Me.GroupBox2.Controls.Add(Me.Label93)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown窄带幅度)
        Me.GroupBox2.Controls.Add(Me.Label106)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_Whish_G)
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.TextBox宽带噪声开启阀值)
        Me.GroupBox2.Controls.Add(Me.Label68)
        Me.GroupBox2.Controls.Add(Me.TextBox宽带关闭阀值)
        Me.GroupBox2.Controls.Add(Me.Label71)
        Me.GroupBox2.Controls.Add(Me.TextBox窄带开启阀值)
        Me.GroupBox2.Controls.Add(Me.Label70)
        Me.GroupBox2.Controls.Add(Me.TextBox窄带关闭阀值)
        Me.GroupBox2.Location = New System.Drawing.Point(248, 6)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(236, 438)
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(8, 24)
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        Me.NumericUpDownSI_CTRL0.Location = New System.Drawing.Point(110, 20)
        Me.NumericUpDownSI_CTRL0.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownSI_CTRL0.Name = "NumericUpDownSI_CTRL0"
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(8, 50)
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.Name = "Label100"
        Me.NumericUpDownSI_CTRL1.Location = New System.Drawing.Point(110, 46)
        Me.NumericUpDownSI_CTRL1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownSI_CTRL1.Name = "NumericUpDownSI_CTRL1"
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(8, 76)
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.Name = "Label98"
        Me.NumericUpDownAAF_G.Location = New System.Drawing.Point(110, 72)
        Me.NumericUpDownAAF_G.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NumericUpDownAAF_G.Name = "NumericUpDownAAF_G"
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(8, 102)
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        Me.NumericUpDownVOC_CTRL.Location = New System.Drawing.Point(110, 98)
        Me.NumericUpDownVOC_CTRL.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NumericUpDownVOC_CTRL.Name = "NumericUpDownVOC_CTRL"
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(8, 128)
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.Name = "Label101"
        Me.NumericUpDownCOMP_T.Location = New System.Drawing.Point(110, 124)
        Me.NumericUpDownCOMP_T.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDownCOMP_T.Name = "NumericUpDownCOMP_T"
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(8, 154)
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.Name = "Label103"
        Me.NumericUpDownCOMP_CTRL.Location = New System.Drawing.Point(110, 150)
        Me.NumericUpDownCOMP_CTRL.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownCOMP_CTRL.Name = "NumericUpDownCOMP_CTRL"
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(8, 180)
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
        Me.NumericUpDownFNG_TX.Location = New System.Drawing.Point(110, 176)
        Me.NumericUpDownFNG_TX.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownFNG_TX.Name = "NumericUpDownFNG_TX"
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(8, 206)
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        Me.NumericUpDownTX_G.Location = New System.Drawing.Point(110, 202)
        Me.NumericUpDownTX_G.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NumericUpDownTX_G.Name = "NumericUpDownTX_G"
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(8, 232)
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        Me.NumericUpDownFNG_RX.Location = New System.Drawing.Point(110, 228)
        Me.NumericUpDownFNG_RX.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownFNG_RX.Name = "NumericUpDownFNG_RX"
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(8, 258)
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        Me.NumericUpDown宽带幅度.Location = New System.Drawing.Point(110, 254)
        Me.NumericUpDown宽带幅度.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown宽带幅度.Name = "NumericUpDown宽带幅度"
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(8, 284)
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
        Me.NumericUpDown窄带幅度.Location = New System.Drawing.Point(110, 280)
        Me.NumericUpDown窄带幅度.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown窄带幅度.Name = "NumericUpDown窄带幅度"
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(8, 310)
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.Name = "Label106"
        Me.NumericUpDown_Whish_G.Location = New System.Drawing.Point(110, 306)
        Me.NumericUpDown_Whish_G.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown_Whish_G.Name = "NumericUpDown_Whish_G"
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(8, 336)
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        Me.TextBox宽带噪声开启阀值.Location = New System.Drawing.Point(110, 332)
        Me.TextBox宽带噪声开启阀值.Name = "TextBox宽带噪声开启阀值"
        Me.TextBox宽带噪声开启阀值.Text = "64"
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(8, 362)
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        Me.TextBox宽带关闭阀值.Location = New System.Drawing.Point(110, 358)
        Me.TextBox宽带关闭阀值.Name = "TextBox宽带关闭阀值"
        Me.TextBox宽带关闭阀值.Text = "63"
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(8, 388)
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        Me.TextBox窄带开启阀值.Location = New System.Drawing.Point(110, 384)
        Me.TextBox窄带开启阀值.Name = "TextBox窄带开启阀值"
        Me.TextBox窄带开启阀值.Text = "52"
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(8, 414)
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        Me.TextBox窄带关闭阀值.Location = New System.Drawing.Point(110, 410)
        Me.TextBox窄带关闭阀值.Name = "TextBox窄带关闭阀值"
        Me.TextBox窄带关闭阀值.Text = "53"
        Me.GroupBox调试宽带.Controls.Add(Me.Label55)
        Me.GroupBox调试宽带.Controls.Add(Me.TextBox宽频偏)
        Me.GroupBox调试宽带.Controls.Add(Me.Label54)
        Me.GroupBox调试宽带.Controls.Add(Me.TextBox宽CTC频偏)
        Me.GroupBox调试宽带.Controls.Add(Me.Label35)
        Me.GroupBox调试宽带.Controls.Add(Me.TextBox宽DCS频偏)
        Me.GroupBox调试宽带.Controls.Add(Me.Label34)
        Me.GroupBox调试宽带.Controls.Add(Me.TextBox宽DTMF幅度)
        Me.GroupBox调试宽带.Controls.Add(Me.Label33)
        Me.GroupBox调试宽带.Controls.Add(Me.TextBox宽1750幅度)
        Me.GroupBox调试宽带.Controls.Add(Me.Label32)
        Me.GroupBox调试宽带.Controls.Add(Me.TextBox宽4095MHZ频偏)
        Me.GroupBox调试宽带.Controls.Add(Me.Label31)
        Me.GroupBox调试宽带.Controls.Add(Me.TextBox宽4550MHZ频偏)
        Me.GroupBox调试宽带.Location = New System.Drawing.Point(490, 6)
        resources.ApplyResources(Me.GroupBox调试宽带, "GroupBox调试宽带")
        Me.GroupBox调试宽带.Name = "GroupBox调试宽带"
        Me.GroupBox调试宽带.Size = New System.Drawing.Size(236, 204)
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 24)
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        Me.TextBox宽频偏.Location = New System.Drawing.Point(110, 20)
        Me.TextBox宽频偏.Name = "TextBox宽频偏"
        Me.TextBox宽频偏.Text = "0"
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(8, 50)
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.TextBox宽CTC频偏.Location = New System.Drawing.Point(110, 46)
        Me.TextBox宽CTC频偏.Name = "TextBox宽CTC频偏"
        Me.TextBox宽CTC频偏.Text = "0"
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 76)
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.TextBox宽DCS频偏.Location = New System.Drawing.Point(110, 72)
        Me.TextBox宽DCS频偏.Name = "TextBox宽DCS频偏"
        Me.TextBox宽DCS频偏.Text = "0"
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 102)
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        Me.TextBox宽DTMF幅度.Location = New System.Drawing.Point(110, 98)
        Me.TextBox宽DTMF幅度.Name = "TextBox宽DTMF幅度"
        Me.TextBox宽DTMF幅度.Text = "0"
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 128)
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.TextBox宽1750幅度.Location = New System.Drawing.Point(110, 124)
        Me.TextBox宽1750幅度.Name = "TextBox宽1750幅度"
        Me.TextBox宽1750幅度.Text = "0"
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 154)
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.TextBox宽4095MHZ频偏.Location = New System.Drawing.Point(110, 150)
        Me.TextBox宽4095MHZ频偏.Name = "TextBox宽4095MHZ频偏"
        Me.TextBox宽4095MHZ频偏.Text = "0"
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 180)
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        Me.TextBox宽4550MHZ频偏.Location = New System.Drawing.Point(110, 176)
        Me.TextBox宽4550MHZ频偏.Name = "TextBox宽4550MHZ频偏"
        Me.TextBox宽4550MHZ频偏.Text = "0"
        Me.GroupBox调试窄带.Controls.Add(Me.Label53)
        Me.GroupBox调试窄带.Controls.Add(Me.TextBox窄频偏)
        Me.GroupBox调试窄带.Controls.Add(Me.Label52)
        Me.GroupBox调试窄带.Controls.Add(Me.TextBox窄CTC频偏)
        Me.GroupBox调试窄带.Controls.Add(Me.Label51)
        Me.GroupBox调试窄带.Controls.Add(Me.TextBox窄DCS频偏)
        Me.GroupBox调试窄带.Controls.Add(Me.Label50)
        Me.GroupBox调试窄带.Controls.Add(Me.TextBox窄DTMF幅度)
        Me.GroupBox调试窄带.Controls.Add(Me.Label49)
        Me.GroupBox调试窄带.Controls.Add(Me.TextBox窄1750幅度)
        Me.GroupBox调试窄带.Controls.Add(Me.Label48)
        Me.GroupBox调试窄带.Controls.Add(Me.TextBox窄4095MHZ频偏)
        Me.GroupBox调试窄带.Controls.Add(Me.Label47)
        Me.GroupBox调试窄带.Controls.Add(Me.TextBox窄4550MHZ频偏)
        Me.GroupBox调试窄带.Location = New System.Drawing.Point(490, 216)
        resources.ApplyResources(Me.GroupBox调试窄带, "GroupBox调试窄带")
        Me.GroupBox调试窄带.Name = "GroupBox调试窄带"
        Me.GroupBox调试窄带.Size = New System.Drawing.Size(236, 204)
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 24)
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        Me.TextBox窄频偏.Location = New System.Drawing.Point(110, 20)
        Me.TextBox窄频偏.Name = "TextBox窄频偏"
        Me.TextBox窄频偏.Text = "0"
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(8, 50)
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        Me.TextBox窄CTC频偏.Location = New System.Drawing.Point(110, 46)
        Me.TextBox窄CTC频偏.Name = "TextBox窄CTC频偏"
        Me.TextBox窄CTC频偏.Text = "0"
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(8, 76)
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        Me.TextBox窄DCS频偏.Location = New System.Drawing.Point(110, 72)
        Me.TextBox窄DCS频偏.Name = "TextBox窄DCS频偏"
        Me.TextBox窄DCS频偏.Text = "0"
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(8, 102)
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        Me.TextBox窄DTMF幅度.Location = New System.Drawing.Point(110, 98)
        Me.TextBox窄DTMF幅度.Name = "TextBox窄DTMF幅度"
        Me.TextBox窄DTMF幅度.Text = "0"
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(8, 128)
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        Me.TextBox窄1750幅度.Location = New System.Drawing.Point(110, 124)
        Me.TextBox窄1750幅度.Name = "TextBox窄1750幅度"
        Me.TextBox窄1750幅度.Text = "0"
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 154)
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.TextBox窄4095MHZ频偏.Location = New System.Drawing.Point(110, 150)
        Me.TextBox窄4095MHZ频偏.Name = "TextBox窄4095MHZ频偏"
        Me.TextBox窄4095MHZ频偏.Text = "0"
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(8, 180)
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.TextBox窄4550MHZ频偏.Location = New System.Drawing.Point(110, 176)
        Me.TextBox窄4550MHZ频偏.Name = "TextBox窄4550MHZ频偏"
        Me.TextBox窄4550MHZ频偏.Text = "0"
        Me.GroupBox功率调试.Controls.Add(Me.Label功率调整频率)
        Me.GroupBox功率调试.Controls.Add(Me.TextBox低频率)
        Me.GroupBox功率调试.Controls.Add(Me.TextBox中频率)
        Me.GroupBox功率调试.Controls.Add(Me.TextBox高频率)
        Me.GroupBox功率调试.Controls.Add(Me.Label低功率)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowLDaoL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowLDaoM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowLDaoH)
        Me.GroupBox功率调试.Controls.Add(Me.Label104)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowMDaoL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowMDaoM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowMDaoH)
        Me.GroupBox功率调试.Controls.Add(Me.Label高功率)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowHDaoL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowHDaoM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownPowHDaoH)
        Me.GroupBox功率调试.Controls.Add(Me.Label72)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownFMDevL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownFMDevM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownFMDevH)
        Me.GroupBox功率调试.Controls.Add(Me.Label81)
        Me.GroupBox功率调试.Controls.Add(Me.TextBoxCTC低频率)
        Me.GroupBox功率调试.Controls.Add(Me.TextBoxCTC中频率)
        Me.GroupBox功率调试.Controls.Add(Me.TextBoxCTC高频率)
        Me.GroupBox功率调试.Controls.Add(Me.Label73)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCLDevL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCLDevM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCLDevH)
        Me.GroupBox功率调试.Controls.Add(Me.Label74)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCMDevL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCMDevM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCMDevH)
        Me.GroupBox功率调试.Controls.Add(Me.Label75)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCHDevL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCHDevM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownCTCHDevH)
        Me.GroupBox功率调试.Controls.Add(Me.Label82)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownDCSDevL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownDCSDevM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownDCSDevH)
        Me.GroupBox功率调试.Controls.Add(Me.Label77)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownLNAL)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownLNAM)
        Me.GroupBox功率调试.Controls.Add(Me.NumericUpDownLNAH)
        Me.GroupBox功率调试.Controls.Add(Me.CheckBox中功率)
        Me.GroupBox功率调试.Location = New System.Drawing.Point(732, 6)
        resources.ApplyResources(Me.GroupBox功率调试, "GroupBox功率调试")
        Me.GroupBox功率调试.Name = "GroupBox功率调试"
        Me.GroupBox功率调试.Size = New System.Drawing.Size(248, 334)
        Me.Label功率调整频率.AutoSize = True
        Me.Label功率调整频率.Location = New System.Drawing.Point(8, 24)
        resources.ApplyResources(Me.Label功率调整频率, "Label功率调整频率")
        Me.Label功率调整频率.Name = "Label功率调整频率"
        Me.TextBox低频率.Location = New System.Drawing.Point(76, 20)
        Me.TextBox低频率.Name = "TextBox低频率"
        Me.TextBox低频率.Size = New System.Drawing.Size(54, 21)
        Me.TextBox低频率.Text = "130"
        Me.TextBox中频率.Location = New System.Drawing.Point(133, 20)
        Me.TextBox中频率.Name = "TextBox中频率"
        Me.TextBox中频率.Size = New System.Drawing.Size(54, 21)
        Me.TextBox中频率.Text = "155"
        Me.TextBox高频率.Location = New System.Drawing.Point(190, 20)
        Me.TextBox高频率.Name = "TextBox高频率"
        Me.TextBox高频率.Size = New System.Drawing.Size(54, 21)
        Me.TextBox高频率.Text = "180"
        Me.Label低功率.AutoSize = True
        Me.Label低功率.Location = New System.Drawing.Point(8, 50)
        resources.ApplyResources(Me.Label低功率, "Label低功率")
        Me.Label低功率.Name = "Label低功率"
        Me.NumericUpDownPowLDaoL.Location = New System.Drawing.Point(76, 46)
        Me.NumericUpDownPowLDaoL.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowLDaoL.Name = "NumericUpDownPowLDaoL"
        Me.NumericUpDownPowLDaoL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownPowLDaoM.Location = New System.Drawing.Point(133, 46)
        Me.NumericUpDownPowLDaoM.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowLDaoM.Name = "NumericUpDownPowLDaoM"
        Me.NumericUpDownPowLDaoM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownPowLDaoH.Location = New System.Drawing.Point(190, 46)
        Me.NumericUpDownPowLDaoH.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowLDaoH.Name = "NumericUpDownPowLDaoH"
        Me.NumericUpDownPowLDaoH.Size = New System.Drawing.Size(54, 21)
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(8, 76)
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.Name = "Label104"
        Me.NumericUpDownPowMDaoL.Location = New System.Drawing.Point(76, 72)
        Me.NumericUpDownPowMDaoL.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowMDaoL.Name = "NumericUpDownPowMDaoL"
        Me.NumericUpDownPowMDaoL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownPowMDaoM.Location = New System.Drawing.Point(133, 72)
        Me.NumericUpDownPowMDaoM.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowMDaoM.Name = "NumericUpDownPowMDaoM"
        Me.NumericUpDownPowMDaoM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownPowMDaoH.Location = New System.Drawing.Point(190, 72)
        Me.NumericUpDownPowMDaoH.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowMDaoH.Name = "NumericUpDownPowMDaoH"
        Me.NumericUpDownPowMDaoH.Size = New System.Drawing.Size(54, 21)
        Me.Label高功率.AutoSize = True
        Me.Label高功率.Location = New System.Drawing.Point(8, 102)
        resources.ApplyResources(Me.Label高功率, "Label高功率")
        Me.Label高功率.Name = "Label高功率"
        Me.NumericUpDownPowHDaoL.Location = New System.Drawing.Point(76, 98)
        Me.NumericUpDownPowHDaoL.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowHDaoL.Name = "NumericUpDownPowHDaoL"
        Me.NumericUpDownPowHDaoL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownPowHDaoM.Location = New System.Drawing.Point(133, 98)
        Me.NumericUpDownPowHDaoM.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowHDaoM.Name = "NumericUpDownPowHDaoM"
        Me.NumericUpDownPowHDaoM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownPowHDaoH.Location = New System.Drawing.Point(190, 98)
        Me.NumericUpDownPowHDaoH.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPowHDaoH.Name = "NumericUpDownPowHDaoH"
        Me.NumericUpDownPowHDaoH.Size = New System.Drawing.Size(54, 21)
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(8, 128)
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        Me.NumericUpDownFMDevL.Location = New System.Drawing.Point(76, 124)
        Me.NumericUpDownFMDevL.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownFMDevL.Name = "NumericUpDownFMDevL"
        Me.NumericUpDownFMDevL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownFMDevM.Location = New System.Drawing.Point(133, 124)
        Me.NumericUpDownFMDevM.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownFMDevM.Name = "NumericUpDownFMDevM"
        Me.NumericUpDownFMDevM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownFMDevH.Location = New System.Drawing.Point(190, 124)
        Me.NumericUpDownFMDevH.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownFMDevH.Name = "NumericUpDownFMDevH"
        Me.NumericUpDownFMDevH.Size = New System.Drawing.Size(54, 21)
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(8, 154)
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        Me.TextBoxCTC低频率.Location = New System.Drawing.Point(76, 150)
        Me.TextBoxCTC低频率.Name = "TextBoxCTC低频率"
        Me.TextBoxCTC低频率.Size = New System.Drawing.Size(54, 21)
        Me.TextBoxCTC低频率.Text = "130"
        Me.TextBoxCTC中频率.Location = New System.Drawing.Point(133, 150)
        Me.TextBoxCTC中频率.Name = "TextBoxCTC中频率"
        Me.TextBoxCTC中频率.Size = New System.Drawing.Size(54, 21)
        Me.TextBoxCTC中频率.Text = "155"
        Me.TextBoxCTC高频率.Location = New System.Drawing.Point(190, 150)
        Me.TextBoxCTC高频率.Name = "TextBoxCTC高频率"
        Me.TextBoxCTC高频率.Size = New System.Drawing.Size(54, 21)
        Me.TextBoxCTC高频率.Text = "180"
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(8, 180)
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        Me.NumericUpDownCTCLDevL.Location = New System.Drawing.Point(76, 176)
        Me.NumericUpDownCTCLDevL.Name = "NumericUpDownCTCLDevL"
        Me.NumericUpDownCTCLDevL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownCTCLDevM.Location = New System.Drawing.Point(133, 176)
        Me.NumericUpDownCTCLDevM.Name = "NumericUpDownCTCLDevM"
        Me.NumericUpDownCTCLDevM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownCTCLDevH.Location = New System.Drawing.Point(190, 176)
        Me.NumericUpDownCTCLDevH.Name = "NumericUpDownCTCLDevH"
        Me.NumericUpDownCTCLDevH.Size = New System.Drawing.Size(54, 21)
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(8, 206)
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        Me.NumericUpDownCTCMDevL.Location = New System.Drawing.Point(76, 202)
        Me.NumericUpDownCTCMDevL.Name = "NumericUpDownCTCMDevL"
        Me.NumericUpDownCTCMDevL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownCTCMDevM.Location = New System.Drawing.Point(133, 202)
        Me.NumericUpDownCTCMDevM.Name = "NumericUpDownCTCMDevM"
        Me.NumericUpDownCTCMDevM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownCTCMDevH.Location = New System.Drawing.Point(190, 202)
        Me.NumericUpDownCTCMDevH.Name = "NumericUpDownCTCMDevH"
        Me.NumericUpDownCTCMDevH.Size = New System.Drawing.Size(54, 21)
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(8, 232)
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        Me.NumericUpDownCTCHDevL.Location = New System.Drawing.Point(76, 228)
        Me.NumericUpDownCTCHDevL.Name = "NumericUpDownCTCHDevL"
        Me.NumericUpDownCTCHDevL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownCTCHDevM.Location = New System.Drawing.Point(133, 228)
        Me.NumericUpDownCTCHDevM.Name = "NumericUpDownCTCHDevM"
        Me.NumericUpDownCTCHDevM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownCTCHDevH.Location = New System.Drawing.Point(190, 228)
        Me.NumericUpDownCTCHDevH.Name = "NumericUpDownCTCHDevH"
        Me.NumericUpDownCTCHDevH.Size = New System.Drawing.Size(54, 21)
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(8, 258)
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        Me.NumericUpDownDCSDevL.Location = New System.Drawing.Point(76, 254)
        Me.NumericUpDownDCSDevL.Name = "NumericUpDownDCSDevL"
        Me.NumericUpDownDCSDevL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownDCSDevM.Location = New System.Drawing.Point(133, 254)
        Me.NumericUpDownDCSDevM.Name = "NumericUpDownDCSDevM"
        Me.NumericUpDownDCSDevM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownDCSDevH.Location = New System.Drawing.Point(190, 254)
        Me.NumericUpDownDCSDevH.Name = "NumericUpDownDCSDevH"
        Me.NumericUpDownDCSDevH.Size = New System.Drawing.Size(54, 21)
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(8, 284)
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        Me.NumericUpDownLNAL.Location = New System.Drawing.Point(76, 280)
        Me.NumericUpDownLNAL.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownLNAL.Name = "NumericUpDownLNAL"
        Me.NumericUpDownLNAL.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownLNAM.Location = New System.Drawing.Point(133, 280)
        Me.NumericUpDownLNAM.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownLNAM.Name = "NumericUpDownLNAM"
        Me.NumericUpDownLNAM.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownLNAH.Location = New System.Drawing.Point(190, 280)
        Me.NumericUpDownLNAH.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownLNAH.Name = "NumericUpDownLNAH"
        Me.NumericUpDownLNAH.Size = New System.Drawing.Size(54, 21)
        Me.CheckBox中功率.AutoSize = True
        Me.CheckBox中功率.Location = New System.Drawing.Point(8, 308)
        resources.ApplyResources(Me.CheckBox中功率, "CheckBox中功率")
        Me.CheckBox中功率.Name = "CheckBox中功率"
        Me.GroupBox5.Controls.Add(Me.Label78)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownSQLOpen1)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownSQLShut1)
        Me.GroupBox5.Controls.Add(Me.Label调试静噪等级)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownSQLOpen9)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownSQLShut9)
        Me.GroupBox5.Controls.Add(Me.Label84)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownVOXOpen1)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownVOXShut1)
        Me.GroupBox5.Controls.Add(Me.Label83)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownVOXOpen9)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownVOXShut9)
        Me.GroupBox5.Location = New System.Drawing.Point(732, 346)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(248, 128)
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(8, 24)
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        Me.NumericUpDownSQLOpen1.Location = New System.Drawing.Point(133, 20)
        Me.NumericUpDownSQLOpen1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownSQLOpen1.Name = "NumericUpDownSQLOpen1"
        Me.NumericUpDownSQLOpen1.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownSQLShut1.Location = New System.Drawing.Point(190, 20)
        Me.NumericUpDownSQLShut1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownSQLShut1.Name = "NumericUpDownSQLShut1"
        Me.NumericUpDownSQLShut1.Size = New System.Drawing.Size(54, 21)
        Me.Label调试静噪等级.AutoSize = True
        Me.Label调试静噪等级.Location = New System.Drawing.Point(8, 50)
        resources.ApplyResources(Me.Label调试静噪等级, "Label调试静噪等级")
        Me.Label调试静噪等级.Name = "Label调试静噪等级"
        Me.NumericUpDownSQLOpen9.Location = New System.Drawing.Point(133, 46)
        Me.NumericUpDownSQLOpen9.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownSQLOpen9.Name = "NumericUpDownSQLOpen9"
        Me.NumericUpDownSQLOpen9.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownSQLShut9.Location = New System.Drawing.Point(190, 46)
        Me.NumericUpDownSQLShut9.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownSQLShut9.Name = "NumericUpDownSQLShut9"
        Me.NumericUpDownSQLShut9.Size = New System.Drawing.Size(54, 21)
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(8, 76)
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        Me.NumericUpDownVOXOpen1.Location = New System.Drawing.Point(133, 72)
        Me.NumericUpDownVOXOpen1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownVOXOpen1.Name = "NumericUpDownVOXOpen1"
        Me.NumericUpDownVOXOpen1.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownVOXShut1.Location = New System.Drawing.Point(190, 72)
        Me.NumericUpDownVOXShut1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownVOXShut1.Name = "NumericUpDownVOXShut1"
        Me.NumericUpDownVOXShut1.Size = New System.Drawing.Size(54, 21)
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(8, 102)
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        Me.NumericUpDownVOXOpen9.Location = New System.Drawing.Point(133, 98)
        Me.NumericUpDownVOXOpen9.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownVOXOpen9.Name = "NumericUpDownVOXOpen9"
        Me.NumericUpDownVOXOpen9.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDownVOXShut9.Location = New System.Drawing.Point(190, 98)
        Me.NumericUpDownVOXShut9.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownVOXShut9.Name = "NumericUpDownVOXShut9"
        Me.NumericUpDownVOXShut9.Size = New System.Drawing.Size(54, 21)
        Me.Timer1.Interval = 10
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        resources.ApplyResources(Me, "$this")
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox调试宽带.ResumeLayout(False)
        Me.GroupBox调试宽带.PerformLayout()
        Me.GroupBox调试窄带.ResumeLayout(False)
        Me.GroupBox调试窄带.PerformLayout()
        Me.GroupBox功率调试.ResumeLayout(False)
        Me.GroupBox功率调试.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox接收频率 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox发射频率 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox紧急信道 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCall铃 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CheckBox扩频 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox电子串号 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CheckBox显示功率菜单 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox启用收音机 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox屏蔽菜单 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox开机密码 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox优先信道 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ComboBox自动关机 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ComboBox声控延时 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CheckBox频率模式开 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox开机密码 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox倒频 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox消除尾音 As System.Windows.Forms.ComboBox
    Friend WithEvents Label消除尾音 As System.Windows.Forms.Label
    Friend WithEvents CheckBox键锁定 As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox宽窄带总设 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox开机显示1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox显示信道别名 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox开机显示2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox接收时间 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox收音机自动切换 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox步进频率 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox省电 As System.Windows.Forms.CheckBox
    Friend WithEvents Label接收时间 As System.Windows.Forms.Label
    Friend WithEvents CheckBox按键音 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox发射时间 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox键盘锁 As System.Windows.Forms.ComboBox
    Friend WithEvents Label发射时间 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox紧急呼叫开关 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox扫描模式 As System.Windows.Forms.ComboBox
    Friend WithEvents Label紧急呼叫开关 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox工作模式 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox发射结束音 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox超时禁发 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox背光灯 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox声控增益 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox静噪等级 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents CheckBox侧音 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox显示PTTID As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxPTTID As System.Windows.Forms.TextBox
End Class
