' Declares the controls and components of the main Windows Forms window as fields: a menu strip,
' tool strip and status strip, a serial port, open and save file dialogs, a timer, tab pages and
' group boxes, and many combo boxes, text boxes, numeric up-downs, check boxes and grid columns.
' Each field after components is Friend WithEvents, so any method of Form1 can bind to its events
' with a Handles clause, and code in the same assembly can reach the control directly. The
' DesignerGenerated attribute marks the class for the Windows Forms designer, which rewrites these
' declarations when the form is edited, so hand edits here can be lost. The region near the end
' holds only comment headings and declares nothing.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new object to any of these WithEvents fields moves its Handles bindings to the
    ''' new instance, so handlers stop firing for the control that was replaced.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 文件FToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 编辑PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents 新建NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 退出XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 读频RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 写频WToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于TCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 通信端口CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' COMToolStripMenuItem is a ToolStripComboBox, not a menu item. Code must use combo members
    ''' such as Items, Text and SelectedIndex, and it raises no menu Click for a chosen entry.
    ''' </summary>
    Friend WithEvents COMToolStripMenuItem As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' SerialPort raises DataReceived and ErrorReceived on a worker thread, not the UI thread.
    ''' Handlers that touch any control on this form must go through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' ToolStripButton1 to ToolStripButton5 raise their own Click events, apart from the menu
    ''' items. A button and a menu entry doing the same job each need a handler, or one method that
    ''' lists both in its Handles clause.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The status label only displays text and raises no value events, so the port state it shows
    ''' changes only when code assigns its Text.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel端口 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' FileName from either dialog is meaningful only when ShowDialog returns DialogResult.OK.
    ''' After Cancel it keeps whatever it held before.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may update controls
    ''' directly, but slow work there freezes the form until it returns.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ToolStripLabel1 and ToolStripLabel2 are ToolStripButton instances despite their names, so
    ''' they are clickable and raise Click.
    ''' </summary>
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox密码 As System.Windows.Forms.TextBox
    Friend WithEvents Label密码 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A ComboBox's SelectedIndex is -1 while nothing is chosen. SelectedIndexChanged fires when
    ''' code sets the index as well as when the user picks, so loading values runs the same
    ''' handlers.
    ''' </summary>
    Friend WithEvents ComboBox差频方向 As System.Windows.Forms.ComboBox
    Friend WithEvents Label差频方向 As System.Windows.Forms.Label
    Friend WithEvents Label差频值 As System.Windows.Forms.Label
    Friend WithEvents TextBox差频值 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox扫描添加 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox繁忙禁发 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox发射功率 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox宽窄带 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox亚音频编码 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox亚音频解码 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal held between Minimum and Maximum. Assigning a value outside
    ''' that range throws ArgumentOutOfRangeException, and storing it in a Byte or Integer needs an
    ''' explicit conversion.
    ''' </summary>
    Friend WithEvents NumericUpDown待机低电 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    ''' <summary>
    ''' These text boxes return strings. Numeric use needs a parse step, and text that is not a
    ''' number makes Parse throw, while TryParse returns False.
    ''' </summary>
    Friend WithEvents TextBox最小频率范围 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox最大频率范围 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox中频 As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox参考晶体 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TextBox进入省电 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents TextBox省电接收 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents TextBox省电关闭 As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown窄带幅度 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown宽带幅度 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires when code sets Checked, not only on a user click. Filling the form from
    ''' stored values therefore triggers any check-box handlers.
    ''' </summary>
    Friend WithEvents CheckBox高本振 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDCS解码取反 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownFNG_RX As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownVOC_CTRL As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownFNG_TX As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownTX_G As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownAAF_G As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSI_CTRL0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSI_CTRL1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCOMP_T As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCOMP_CTRL As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSCR As System.Windows.Forms.ComboBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCompanding As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox写频快捷键Alt As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox整机快捷键 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownPowMDaoH As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPowMDaoM As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPowMDaoL As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents CheckBox中功率 As System.Windows.Forms.CheckBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Whish_G As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The grid columns from here on fix the cell type per column. Text columns accept any object
    ''' as Value, and a cell nobody has touched holds Nothing.
    ''' </summary>
    Friend WithEvents Column接收频率 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column发射频率 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewComboBoxColumn cell whose Value is not in the column's Items makes the grid
    ''' raise DataError. Values written into these columns must match an item exactly.
    ''' </summary>
    Friend WithEvents Column亚音频解码 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column亚音频编码 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column发射功率 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column宽窄带 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column繁忙禁发 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column扫描添加 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column倒频 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column压扩 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column扰频 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column耳语 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnDTMF As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' The alias column is a text column, so its Value is not limited by any item list. Length
    ''' checks depend on MaxInputLength or on the code that reads it.
    ''' </summary>
    Friend WithEvents Column信道别名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents ComboBox耳语 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CheckBoxDebugMode keeps its Checked state only in the control. The state is lost when the
    ''' form closes unless code stores it.
    ''' </summary>
    Friend WithEvents CheckBoxDebugMode As System.Windows.Forms.CheckBox

#Region "变量定义"
    '频率固定定义
    '第0字节变量声明
    '第1字节变量声明
    '信道变量
    '单键变量

#End Region

End Class
