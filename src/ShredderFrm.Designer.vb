Partial Class ShredderFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public WithEvents optSecurity1 As System.Windows.Forms.RadioButton
    Public WithEvents optSecurity0 As System.Windows.Forms.RadioButton
    Public WithEvents _Label_3 As System.Windows.Forms.Label
    Public WithEvents _fraFrame_3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdNuke As System.Windows.Forms.Button
    Public WithEvents cmdRefresh As System.Windows.Forms.Button
    Public WithEvents chkGlobal As System.Windows.Forms.CheckBox
    Public WithEvents chkNoMove As System.Windows.Forms.CheckBox
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents _fraFrame_2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdAdd As System.Windows.Forms.Button
    Public WithEvents lstExt As System.Windows.Forms.ListBox
    Public WithEvents txtExtension As System.Windows.Forms.TextBox
    Public WithEvents chkFilter As System.Windows.Forms.CheckBox
    Public WithEvents _Label_6 As System.Windows.Forms.Label
    Public WithEvents _Label_5 As System.Windows.Forms.Label
    Public WithEvents _fraFrame_1 As System.Windows.Forms.GroupBox
    Public WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Public WithEvents _Label_1 As System.Windows.Forms.Label
    Public WithEvents _fraFrame_0 As System.Windows.Forms.GroupBox
    Public WithEvents tmrWatch As System.Windows.Forms.Timer
    Public WithEvents cmdShred As System.Windows.Forms.Button
    Public WithEvents lstFiles As System.Windows.Forms.ListBox
    Public WithEvents labSID As System.Windows.Forms.Label
    Public WithEvents labUser As System.Windows.Forms.Label
    Public WithEvents _Label_4 As System.Windows.Forms.Label
    Public WithEvents imgIcon As System.Windows.Forms.PictureBox
    Public WithEvents _Label_2 As System.Windows.Forms.Label
    Public WithEvents labCount As System.Windows.Forms.Label
    Public WithEvents _Label_0 As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents imgBins As System.Windows.Forms.ImageList
    Friend WithEvents imgDrives As System.Windows.Forms.ImageList
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatImagePanel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatPanelProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lstDrives As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents NSAUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TaskbarMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShutdownMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShredRecycleBinMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShredFreeSpaceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateOnStartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplashScreenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAdvancedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpTopicsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tmrStatus As System.Windows.Forms.Timer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatInfoPanel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents imgMisc As System.Windows.Forms.ImageList
    Friend WithEvents picEnabled As System.Windows.Forms.PictureBox
    Friend WithEvents ShutdownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShredderFrm))
        Me._fraFrame_3 = New System.Windows.Forms.GroupBox()
        Me.NSAUpDown = New System.Windows.Forms.NumericUpDown()
        Me.optSecurity1 = New System.Windows.Forms.RadioButton()
        Me.optSecurity0 = New System.Windows.Forms.RadioButton()
        Me._Label_3 = New System.Windows.Forms.Label()
        Me.cmdNuke = New System.Windows.Forms.Button()
        Me._fraFrame_2 = New System.Windows.Forms.GroupBox()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.chkGlobal = New System.Windows.Forms.CheckBox()
        Me.chkNoMove = New System.Windows.Forms.CheckBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me._fraFrame_1 = New System.Windows.Forms.GroupBox()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lstExt = New System.Windows.Forms.ListBox()
        Me.txtExtension = New System.Windows.Forms.TextBox()
        Me.chkFilter = New System.Windows.Forms.CheckBox()
        Me._Label_6 = New System.Windows.Forms.Label()
        Me._Label_5 = New System.Windows.Forms.Label()
        Me._fraFrame_0 = New System.Windows.Forms.GroupBox()
        Me.lstDrives = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imgDrives = New System.Windows.Forms.ImageList(Me.components)
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me._Label_1 = New System.Windows.Forms.Label()
        Me.picEnabled = New System.Windows.Forms.PictureBox()
        Me.tmrWatch = New System.Windows.Forms.Timer(Me.components)
        Me.cmdShred = New System.Windows.Forms.Button()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.labSID = New System.Windows.Forms.Label()
        Me.labUser = New System.Windows.Forms.Label()
        Me._Label_4 = New System.Windows.Forms.Label()
        Me.imgIcon = New System.Windows.Forms.PictureBox()
        Me._Label_2 = New System.Windows.Forms.Label()
        Me.labCount = New System.Windows.Forms.Label()
        Me._Label_0 = New System.Windows.Forms.Label()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TaskbarMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShutdownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.imgBins = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatImagePanel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatPanelProgress = New System.Windows.Forms.ToolStripProgressBar()
        Me.StatInfoPanel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToTrayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShutdownMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShredRecycleBinMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShredFreeSpaceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateOnStartMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplashScreenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAdvancedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpTopicsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgMisc = New System.Windows.Forms.ImageList(Me.components)
        Me._fraFrame_3.SuspendLayout()
        CType(Me.NSAUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._fraFrame_2.SuspendLayout()
        Me._fraFrame_1.SuspendLayout()
        Me._fraFrame_0.SuspendLayout()
        CType(Me.picEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TaskbarMenu.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        '_fraFrame_3
        '
        Me._fraFrame_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraFrame_3.Controls.Add(Me.NSAUpDown)
        Me._fraFrame_3.Controls.Add(Me.optSecurity1)
        Me._fraFrame_3.Controls.Add(Me.optSecurity0)
        Me._fraFrame_3.Controls.Add(Me._Label_3)
        Me._fraFrame_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_3.ForeColor = System.Drawing.Color.Blue
        Me._fraFrame_3.Location = New System.Drawing.Point(443, 141)
        Me._fraFrame_3.Name = "_fraFrame_3"
        Me._fraFrame_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_3.Size = New System.Drawing.Size(175, 126)
        Me._fraFrame_3.TabIndex = 29
        Me._fraFrame_3.TabStop = False
        Me._fraFrame_3.Text = "Security Level"
        '
        'NSAUpDown
        '
        Me.NSAUpDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NSAUpDown.Location = New System.Drawing.Point(130, 79)
        Me.NSAUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NSAUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NSAUpDown.Name = "NSAUpDown"
        Me.NSAUpDown.Size = New System.Drawing.Size(39, 20)
        Me.NSAUpDown.TabIndex = 9
        Me.NSAUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NSAUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optSecurity1
        '
        Me.optSecurity1.BackColor = System.Drawing.SystemColors.Control
        Me.optSecurity1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSecurity1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSecurity1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSecurity1.Location = New System.Drawing.Point(8, 42)
        Me.optSecurity1.Name = "optSecurity1"
        Me.optSecurity1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSecurity1.Size = New System.Drawing.Size(157, 32)
        Me.optSecurity1.TabIndex = 8
        Me.optSecurity1.TabStop = True
        Me.optSecurity1.Text = "NSA Compliant (Multiple Overwrites)"
        Me.optSecurity1.UseVisualStyleBackColor = False
        '
        'optSecurity0
        '
        Me.optSecurity0.BackColor = System.Drawing.SystemColors.Control
        Me.optSecurity0.Checked = True
        Me.optSecurity0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSecurity0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSecurity0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSecurity0.Location = New System.Drawing.Point(8, 19)
        Me.optSecurity0.Name = "optSecurity0"
        Me.optSecurity0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSecurity0.Size = New System.Drawing.Size(155, 21)
        Me.optSecurity0.TabIndex = 7
        Me.optSecurity0.TabStop = True
        Me.optSecurity0.Text = "Quick (Single Pass)"
        Me.optSecurity0.UseVisualStyleBackColor = False
        '
        '_Label_3
        '
        Me._Label_3.AutoSize = True
        Me._Label_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_3.Location = New System.Drawing.Point(23, 81)
        Me._Label_3.Name = "_Label_3"
        Me._Label_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_3.Size = New System.Drawing.Size(101, 14)
        Me._Label_3.TabIndex = 30
        Me._Label_3.Text = "Number Of Passes:"
        '
        'cmdNuke
        '
        Me.cmdNuke.BackColor = System.Drawing.Color.Red
        Me.cmdNuke.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNuke.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuke.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNuke.Location = New System.Drawing.Point(569, 328)
        Me.cmdNuke.Name = "cmdNuke"
        Me.cmdNuke.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNuke.Size = New System.Drawing.Size(49, 25)
        Me.cmdNuke.TabIndex = 12
        Me.cmdNuke.TabStop = False
        Me.cmdNuke.Text = "Delete"
        Me.cmdNuke.UseVisualStyleBackColor = False
        '
        '_fraFrame_2
        '
        Me._fraFrame_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraFrame_2.Controls.Add(Me.cmdRefresh)
        Me._fraFrame_2.Controls.Add(Me.chkGlobal)
        Me._fraFrame_2.Controls.Add(Me.chkNoMove)
        Me._fraFrame_2.Controls.Add(Me.cmdApply)
        Me._fraFrame_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_2.ForeColor = System.Drawing.Color.Blue
        Me._fraFrame_2.Location = New System.Drawing.Point(77, 402)
        Me._fraFrame_2.Name = "_fraFrame_2"
        Me._fraFrame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_2.Size = New System.Drawing.Size(541, 57)
        Me._fraFrame_2.TabIndex = 23
        Me._fraFrame_2.TabStop = False
        Me._fraFrame_2.Text = "Recycle Bin Options"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRefresh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRefresh.Location = New System.Drawing.Point(328, 32)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRefresh.Size = New System.Drawing.Size(77, 21)
        Me.cmdRefresh.TabIndex = 16
        Me.cmdRefresh.TabStop = False
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseVisualStyleBackColor = False
        Me.cmdRefresh.Visible = False
        '
        'chkGlobal
        '
        Me.chkGlobal.BackColor = System.Drawing.SystemColors.Control
        Me.chkGlobal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGlobal.Enabled = False
        Me.chkGlobal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGlobal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGlobal.Location = New System.Drawing.Point(14, 16)
        Me.chkGlobal.Name = "chkGlobal"
        Me.chkGlobal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGlobal.Size = New System.Drawing.Size(149, 33)
        Me.chkGlobal.TabIndex = 13
        Me.chkGlobal.TabStop = False
        Me.chkGlobal.Text = "Use One Setting For All Drives"
        Me.chkGlobal.UseVisualStyleBackColor = False
        '
        'chkNoMove
        '
        Me.chkNoMove.BackColor = System.Drawing.SystemColors.Control
        Me.chkNoMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNoMove.Enabled = False
        Me.chkNoMove.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoMove.Location = New System.Drawing.Point(176, 16)
        Me.chkNoMove.Name = "chkNoMove"
        Me.chkNoMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNoMove.Size = New System.Drawing.Size(129, 33)
        Me.chkNoMove.TabIndex = 14
        Me.chkNoMove.TabStop = False
        Me.chkNoMove.Text = "Do Not Move Files To Recycle Bin"
        Me.chkNoMove.UseVisualStyleBackColor = False
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(328, 10)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(77, 21)
        Me.cmdApply.TabIndex = 15
        Me.cmdApply.TabStop = False
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = False
        Me.cmdApply.Visible = False
        '
        '_fraFrame_1
        '
        Me._fraFrame_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraFrame_1.Controls.Add(Me.cmdDel)
        Me._fraFrame_1.Controls.Add(Me.cmdAdd)
        Me._fraFrame_1.Controls.Add(Me.lstExt)
        Me._fraFrame_1.Controls.Add(Me.txtExtension)
        Me._fraFrame_1.Controls.Add(Me.chkFilter)
        Me._fraFrame_1.Controls.Add(Me._Label_6)
        Me._fraFrame_1.Controls.Add(Me._Label_5)
        Me._fraFrame_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_1.Location = New System.Drawing.Point(78, 141)
        Me._fraFrame_1.Name = "_fraFrame_1"
        Me._fraFrame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_1.Size = New System.Drawing.Size(359, 126)
        Me._fraFrame_1.TabIndex = 19
        Me._fraFrame_1.TabStop = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel.ImageKey = "Delete"
        Me.cmdDel.Location = New System.Drawing.Point(272, 46)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(81, 24)
        Me.cmdDel.TabIndex = 6
        Me.cmdDel.Text = "Delete"
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd.ImageKey = "Add"
        Me.cmdAdd.Location = New System.Drawing.Point(272, 18)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(81, 24)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'lstExt
        '
        Me.lstExt.BackColor = System.Drawing.SystemColors.Window
        Me.lstExt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstExt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstExt.ItemHeight = 14
        Me.lstExt.Location = New System.Drawing.Point(136, 46)
        Me.lstExt.Name = "lstExt"
        Me.lstExt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstExt.Size = New System.Drawing.Size(129, 74)
        Me.lstExt.Sorted = True
        Me.lstExt.TabIndex = 5
        '
        'txtExtension
        '
        Me.txtExtension.AcceptsReturn = True
        Me.txtExtension.BackColor = System.Drawing.SystemColors.Window
        Me.txtExtension.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExtension.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtension.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExtension.Location = New System.Drawing.Point(136, 20)
        Me.txtExtension.MaxLength = 32
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExtension.Size = New System.Drawing.Size(129, 20)
        Me.txtExtension.TabIndex = 3
        '
        'chkFilter
        '
        Me.chkFilter.AutoSize = True
        Me.chkFilter.BackColor = System.Drawing.SystemColors.Control
        Me.chkFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFilter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFilter.ForeColor = System.Drawing.Color.Blue
        Me.chkFilter.Location = New System.Drawing.Point(8, 0)
        Me.chkFilter.Name = "chkFilter"
        Me.chkFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFilter.Size = New System.Drawing.Size(130, 18)
        Me.chkFilter.TabIndex = 2
        Me.chkFilter.Text = "Use File Type Filter"
        Me.chkFilter.UseVisualStyleBackColor = False
        '
        '_Label_6
        '
        Me._Label_6.AutoSize = True
        Me._Label_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_6.Location = New System.Drawing.Point(8, 46)
        Me._Label_6.Name = "_Label_6"
        Me._Label_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_6.Size = New System.Drawing.Size(108, 14)
        Me._Label_6.TabIndex = 21
        Me._Label_6.Text = "Protected File Types:"
        '
        '_Label_5
        '
        Me._Label_5.AutoSize = True
        Me._Label_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_5.Location = New System.Drawing.Point(8, 23)
        Me._Label_5.Name = "_Label_5"
        Me._Label_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_5.Size = New System.Drawing.Size(129, 14)
        Me._Label_5.TabIndex = 20
        Me._Label_5.Text = "New File Type Extension:"
        Me._Label_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_fraFrame_0
        '
        Me._fraFrame_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraFrame_0.Controls.Add(Me.lstDrives)
        Me._fraFrame_0.Controls.Add(Me.chkEnabled)
        Me._fraFrame_0.Controls.Add(Me._Label_1)
        Me._fraFrame_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_0.Location = New System.Drawing.Point(77, 32)
        Me._fraFrame_0.Name = "_fraFrame_0"
        Me._fraFrame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_0.Size = New System.Drawing.Size(541, 103)
        Me._fraFrame_0.TabIndex = 18
        Me._fraFrame_0.TabStop = False
        '
        'lstDrives
        '
        Me.lstDrives.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstDrives.FullRowSelect = True
        Me.lstDrives.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstDrives.Location = New System.Drawing.Point(8, 33)
        Me.lstDrives.MultiSelect = False
        Me.lstDrives.Name = "lstDrives"
        Me.lstDrives.Size = New System.Drawing.Size(527, 64)
        Me.lstDrives.SmallImageList = Me.imgDrives
        Me.lstDrives.TabIndex = 1
        Me.lstDrives.UseCompatibleStateImageBehavior = False
        Me.lstDrives.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Drive"
        Me.ColumnHeader1.Width = 94
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Type"
        Me.ColumnHeader2.Width = 118
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Recycle Bin Location"
        Me.ColumnHeader3.Width = 103
        '
        'imgDrives
        '
        Me.imgDrives.ImageStream = CType(resources.GetObject("imgDrives.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgDrives.TransparentColor = System.Drawing.Color.Transparent
        Me.imgDrives.Images.SetKeyName(0, "HardDrive.ico")
        Me.imgDrives.Images.SetKeyName(1, "Floppy.ico")
        Me.imgDrives.Images.SetKeyName(2, "CD-Rom.ico")
        Me.imgDrives.Images.SetKeyName(3, "Network.ico")
        '
        'chkEnabled
        '
        Me.chkEnabled.AutoSize = True
        Me.chkEnabled.BackColor = System.Drawing.SystemColors.Control
        Me.chkEnabled.Checked = True
        Me.chkEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEnabled.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabled.ForeColor = System.Drawing.Color.Blue
        Me.chkEnabled.Location = New System.Drawing.Point(9, 0)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEnabled.Size = New System.Drawing.Size(129, 18)
        Me.chkEnabled.TabIndex = 0
        Me.chkEnabled.Text = "Shredding Enabled"
        Me.chkEnabled.UseVisualStyleBackColor = False
        '
        '_Label_1
        '
        Me._Label_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_1.Location = New System.Drawing.Point(8, 20)
        Me._Label_1.Name = "_Label_1"
        Me._Label_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_1.Size = New System.Drawing.Size(193, 13)
        Me._Label_1.TabIndex = 22
        Me._Label_1.Text = "Recycle Bins:"
        '
        'picEnabled
        '
        Me.picEnabled.BackColor = System.Drawing.Color.Transparent
        Me.picEnabled.InitialImage = Nothing
        Me.picEnabled.Location = New System.Drawing.Point(588, 26)
        Me.picEnabled.Name = "picEnabled"
        Me.picEnabled.Size = New System.Drawing.Size(24, 24)
        Me.picEnabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEnabled.TabIndex = 44
        Me.picEnabled.TabStop = False
        '
        'cmdShred
        '
        Me.cmdShred.BackColor = System.Drawing.Color.Red
        Me.cmdShred.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShred.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShred.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShred.Location = New System.Drawing.Point(569, 297)
        Me.cmdShred.Name = "cmdShred"
        Me.cmdShred.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShred.Size = New System.Drawing.Size(49, 25)
        Me.cmdShred.TabIndex = 11
        Me.cmdShred.TabStop = False
        Me.cmdShred.Text = "Shred"
        Me.cmdShred.UseVisualStyleBackColor = False
        '
        'lstFiles
        '
        Me.lstFiles.BackColor = System.Drawing.SystemColors.Window
        Me.lstFiles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFiles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFiles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFiles.ItemHeight = 14
        Me.lstFiles.Location = New System.Drawing.Point(78, 297)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFiles.Size = New System.Drawing.Size(482, 74)
        Me.lstFiles.TabIndex = 10
        Me.lstFiles.TabStop = False
        '
        'labSID
        '
        Me.labSID.BackColor = System.Drawing.SystemColors.Control
        Me.labSID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labSID.Cursor = System.Windows.Forms.Cursors.Default
        Me.labSID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labSID.Location = New System.Drawing.Point(108, 383)
        Me.labSID.Name = "labSID"
        Me.labSID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labSID.Size = New System.Drawing.Size(337, 16)
        Me.labSID.TabIndex = 10
        Me.labSID.Text = "SID"
        '
        'labUser
        '
        Me.labUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.labUser.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labUser.Location = New System.Drawing.Point(108, 4)
        Me.labUser.Name = "labUser"
        Me.labUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labUser.Size = New System.Drawing.Size(501, 17)
        Me.labUser.TabIndex = 17
        Me.labUser.Text = "USER"
        '
        '_Label_4
        '
        Me._Label_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_4.ForeColor = System.Drawing.Color.Blue
        Me._Label_4.Location = New System.Drawing.Point(68, 4)
        Me._Label_4.Name = "_Label_4"
        Me._Label_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_4.Size = New System.Drawing.Size(41, 17)
        Me._Label_4.TabIndex = 16
        Me._Label_4.Text = "User:"
        Me._Label_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgIcon
        '
        Me.imgIcon.BackgroundImage = CType(resources.GetObject("imgIcon.BackgroundImage"), System.Drawing.Image)
        Me.imgIcon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIcon.ErrorImage = CType(resources.GetObject("imgIcon.ErrorImage"), System.Drawing.Image)
        Me.imgIcon.Image = CType(resources.GetObject("imgIcon.Image"), System.Drawing.Image)
        Me.imgIcon.InitialImage = CType(resources.GetObject("imgIcon.InitialImage"), System.Drawing.Image)
        Me.imgIcon.Location = New System.Drawing.Point(-1, 24)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(73, 434)
        Me.imgIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgIcon.TabIndex = 39
        Me.imgIcon.TabStop = False
        '
        '_Label_2
        '
        Me._Label_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_2.ForeColor = System.Drawing.Color.Blue
        Me._Label_2.Location = New System.Drawing.Point(75, 280)
        Me._Label_2.Name = "_Label_2"
        Me._Label_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_2.Size = New System.Drawing.Size(198, 14)
        Me._Label_2.TabIndex = 15
        Me._Label_2.Text = "Files Selected for Shredding:"
        '
        'labCount
        '
        Me.labCount.BackColor = System.Drawing.SystemColors.Control
        Me.labCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.labCount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labCount.Location = New System.Drawing.Point(451, 383)
        Me.labCount.Name = "labCount"
        Me.labCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labCount.Size = New System.Drawing.Size(109, 16)
        Me.labCount.TabIndex = 13
        Me.labCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labCount.Visible = False
        '
        '_Label_0
        '
        Me._Label_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_0.ForeColor = System.Drawing.Color.Blue
        Me._Label_0.Location = New System.Drawing.Point(75, 383)
        Me._Label_0.Name = "_Label_0"
        Me._Label_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_0.Size = New System.Drawing.Size(28, 16)
        Me._Label_0.TabIndex = 11
        Me._Label_0.Text = "SID:"
        Me._Label_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.TaskbarMenu
        Me.NotifyIcon.Text = "Incinerator"
        Me.NotifyIcon.Visible = True
        '
        'TaskbarMenu
        '
        Me.TaskbarMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropertiesToolStripMenuItem, Me.ToolStripMenuItem1, Me.EnableToolStripMenuItem, Me.ToolStripSeparator1, Me.ShutdownToolStripMenuItem})
        Me.TaskbarMenu.Name = "TaskbarMenu"
        Me.TaskbarMenu.Size = New System.Drawing.Size(197, 82)
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PropertiesToolStripMenuItem.Text = "Incinerator Properties..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(193, 6)
        '
        'EnableToolStripMenuItem
        '
        Me.EnableToolStripMenuItem.Checked = True
        Me.EnableToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableToolStripMenuItem.Name = "EnableToolStripMenuItem"
        Me.EnableToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.EnableToolStripMenuItem.Text = "Enable Incinerator"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(193, 6)
        '
        'ShutdownToolStripMenuItem
        '
        Me.ShutdownToolStripMenuItem.Name = "ShutdownToolStripMenuItem"
        Me.ShutdownToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ShutdownToolStripMenuItem.Text = "Shutdown"
        '
        'imgBins
        '
        Me.imgBins.ImageStream = CType(resources.GetObject("imgBins.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgBins.TransparentColor = System.Drawing.Color.Transparent
        Me.imgBins.Images.SetKeyName(0, "I16b.gif")
        Me.imgBins.Images.SetKeyName(1, "I16b.gif")
        Me.imgBins.Images.SetKeyName(2, "I16r.gif")
        Me.imgBins.Images.SetKeyName(3, "G16b.gif")
        Me.imgBins.Images.SetKeyName(4, "I16.gif")
        Me.imgBins.Images.SetKeyName(5, "I16g.gif")
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatImagePanel, Me.StatPanelProgress, Me.StatInfoPanel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 467)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(626, 22)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 40
        Me.StatusBar.Text = "StatusStrip1"
        '
        'StatImagePanel
        '
        Me.StatImagePanel.AutoSize = False
        Me.StatImagePanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StatImagePanel.Name = "StatImagePanel"
        Me.StatImagePanel.Size = New System.Drawing.Size(18, 17)
        Me.StatImagePanel.Text = "P1"
        '
        'StatPanelProgress
        '
        Me.StatPanelProgress.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.StatPanelProgress.Name = "StatPanelProgress"
        Me.StatPanelProgress.Size = New System.Drawing.Size(150, 16)
        Me.StatPanelProgress.Visible = False
        '
        'StatInfoPanel
        '
        Me.StatInfoPanel.Name = "StatInfoPanel"
        Me.StatInfoPanel.Size = New System.Drawing.Size(593, 17)
        Me.StatInfoPanel.Spring = True
        Me.StatInfoPanel.Text = "Info Panel"
        Me.StatInfoPanel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip
        '
        Me.MenuStrip.BackgroundImage = CType(resources.GetObject("MenuStrip.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.ToolsMenuItem, Me.OptionsMenuItem, Me.HelpMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(626, 24)
        Me.MenuStrip.TabIndex = 42
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToTrayMenuItem, Me.ToolStripMenuItem2, Me.ShutdownMenuItem})
        Me.FileMenuItem.Name = "FileMenuItem"
        Me.FileMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileMenuItem.Text = "File"
        '
        'SendToTrayMenuItem
        '
        Me.SendToTrayMenuItem.Image = CType(resources.GetObject("SendToTrayMenuItem.Image"), System.Drawing.Image)
        Me.SendToTrayMenuItem.Name = "SendToTrayMenuItem"
        Me.SendToTrayMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SendToTrayMenuItem.Text = "Send To Tray"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 6)
        '
        'ShutdownMenuItem
        '
        Me.ShutdownMenuItem.Image = CType(resources.GetObject("ShutdownMenuItem.Image"), System.Drawing.Image)
        Me.ShutdownMenuItem.Name = "ShutdownMenuItem"
        Me.ShutdownMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ShutdownMenuItem.Text = "Shutdown"
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShredRecycleBinMenuItem, Me.ShredFreeSpaceMenuItem})
        Me.ToolsMenuItem.Name = "ToolsMenuItem"
        Me.ToolsMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsMenuItem.Text = "Tools"
        '
        'ShredRecycleBinMenuItem
        '
        Me.ShredRecycleBinMenuItem.Image = CType(resources.GetObject("ShredRecycleBinMenuItem.Image"), System.Drawing.Image)
        Me.ShredRecycleBinMenuItem.Name = "ShredRecycleBinMenuItem"
        Me.ShredRecycleBinMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ShredRecycleBinMenuItem.Text = "Shred Recycle Bin Now"
        '
        'ShredFreeSpaceMenuItem
        '
        Me.ShredFreeSpaceMenuItem.Image = CType(resources.GetObject("ShredFreeSpaceMenuItem.Image"), System.Drawing.Image)
        Me.ShredFreeSpaceMenuItem.Name = "ShredFreeSpaceMenuItem"
        Me.ShredFreeSpaceMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ShredFreeSpaceMenuItem.Text = "Shred Free Space"
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuMenuItem, Me.ActivateOnStartMenuItem, Me.SplashScreenMenuItem, Me.ShowAdvancedMenuItem})
        Me.OptionsMenuItem.Name = "OptionsMenuItem"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsMenuItem.Text = "Options"
        '
        'ContextMenuMenuItem
        '
        Me.ContextMenuMenuItem.Checked = True
        Me.ContextMenuMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ContextMenuMenuItem.Name = "ContextMenuMenuItem"
        Me.ContextMenuMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.ContextMenuMenuItem.Text = "Enable Context Menu"
        Me.ContextMenuMenuItem.Visible = False
        '
        'ActivateOnStartMenuItem
        '
        Me.ActivateOnStartMenuItem.Checked = True
        Me.ActivateOnStartMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ActivateOnStartMenuItem.Name = "ActivateOnStartMenuItem"
        Me.ActivateOnStartMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.ActivateOnStartMenuItem.Text = "Activate On System Start"
        '
        'SplashScreenMenuItem
        '
        Me.SplashScreenMenuItem.Checked = True
        Me.SplashScreenMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SplashScreenMenuItem.Name = "SplashScreenMenuItem"
        Me.SplashScreenMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.SplashScreenMenuItem.Text = "Show Splash Screen"
        '
        'ShowAdvancedMenuItem
        '
        Me.ShowAdvancedMenuItem.Checked = True
        Me.ShowAdvancedMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowAdvancedMenuItem.Name = "ShowAdvancedMenuItem"
        Me.ShowAdvancedMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.ShowAdvancedMenuItem.Text = "Show Advanced Info"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpTopicsMenuItem, Me.ToolStripMenuItem3, Me.AboutMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenuItem.Text = "Help"
        '
        'HelpTopicsMenuItem
        '
        Me.HelpTopicsMenuItem.Image = CType(resources.GetObject("HelpTopicsMenuItem.Image"), System.Drawing.Image)
        Me.HelpTopicsMenuItem.Name = "HelpTopicsMenuItem"
        Me.HelpTopicsMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.HelpTopicsMenuItem.Text = "Help Topics"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(164, 6)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AboutMenuItem.Text = "About Incinerator"
        '
        'tmrStatus
        '
        Me.tmrStatus.Enabled = True
        '
        'imgMisc
        '
        Me.imgMisc.ImageStream = CType(resources.GetObject("imgMisc.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgMisc.TransparentColor = System.Drawing.Color.Transparent
        Me.imgMisc.Images.SetKeyName(0, "Check")
        Me.imgMisc.Images.SetKeyName(1, "Error")
        Me.imgMisc.Images.SetKeyName(2, "Help")
        Me.imgMisc.Images.SetKeyName(3, "Block")
        Me.imgMisc.Images.SetKeyName(4, "Down")
        Me.imgMisc.Images.SetKeyName(5, "Config")
        Me.imgMisc.Images.SetKeyName(6, "Add")
        Me.imgMisc.Images.SetKeyName(7, "Delete")
        Me.imgMisc.Images.SetKeyName(8, "AddS")
        Me.imgMisc.Images.SetKeyName(9, "DeleteS")
        '
        'ShredderFrm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(626, 489)
        Me.Controls.Add(Me.picEnabled)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.labSID)
        Me.Controls.Add(Me._fraFrame_2)
        Me.Controls.Add(Me._fraFrame_3)
        Me.Controls.Add(Me._fraFrame_1)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.cmdNuke)
        Me.Controls.Add(Me._fraFrame_0)
        Me.Controls.Add(Me.labUser)
        Me.Controls.Add(Me._Label_4)
        Me.Controls.Add(Me.imgIcon)
        Me.Controls.Add(Me.cmdShred)
        Me.Controls.Add(Me._Label_2)
        Me.Controls.Add(Me._Label_0)
        Me.Controls.Add(Me.labCount)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(10, 56)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "ShredderFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Incinerator"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me._fraFrame_3.ResumeLayout(False)
        Me._fraFrame_3.PerformLayout()
        CType(Me.NSAUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me._fraFrame_2.ResumeLayout(False)
        Me._fraFrame_1.ResumeLayout(False)
        Me._fraFrame_1.PerformLayout()
        Me._fraFrame_0.ResumeLayout(False)
        Me._fraFrame_0.PerformLayout()
        CType(Me.picEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TaskbarMenu.ResumeLayout(False)
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
