<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdd
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdd))
        Me.GbMain = New System.Windows.Forms.GroupBox
        Me.chkSaveToWeb = New System.Windows.Forms.CheckBox
        Me.lblRemainNums = New System.Windows.Forms.Label
        Me.RadioLow = New System.Windows.Forms.RadioButton
        Me.radioNormal = New System.Windows.Forms.RadioButton
        Me.radioHigh = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.wb = New System.Windows.Forms.WebBrowser
        Me.TSC = New System.Windows.Forms.ToolStripContainer
        Me.Ts2 = New System.Windows.Forms.ToolStrip
        Me.Ts2HyperLink = New System.Windows.Forms.ToolStripButton
        Me.Ts2UnLink = New System.Windows.Forms.ToolStripButton
        Me.Ts2ClearFormat = New System.Windows.Forms.ToolStripButton
        Me.Ts2Preview = New System.Windows.Forms.ToolStripButton
        Me.Ts2Edit = New System.Windows.Forms.ToolStripButton
        Me.Ts2Status = New System.Windows.Forms.ToolStripLabel
        Me.TSEdit = New System.Windows.Forms.ToolStrip
        Me.TsSave = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.TsCut = New System.Windows.Forms.ToolStripButton
        Me.TsCopy = New System.Windows.Forms.ToolStripButton
        Me.TsPaste = New System.Windows.Forms.ToolStripButton
        Me.TsDel = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.fFontName = New System.Windows.Forms.ToolStripComboBox
        Me.TsFontSize = New System.Windows.Forms.ToolStripDropDownButton
        Me.fs1 = New System.Windows.Forms.ToolStripMenuItem
        Me.fs2 = New System.Windows.Forms.ToolStripMenuItem
        Me.fs3 = New System.Windows.Forms.ToolStripMenuItem
        Me.fs4 = New System.Windows.Forms.ToolStripMenuItem
        Me.fs5 = New System.Windows.Forms.ToolStripMenuItem
        Me.fs6 = New System.Windows.Forms.ToolStripMenuItem
        Me.fs7 = New System.Windows.Forms.ToolStripMenuItem
        Me.fBold = New System.Windows.Forms.ToolStripButton
        Me.TsFontItalic = New System.Windows.Forms.ToolStripButton
        Me.TsUnderLine = New System.Windows.Forms.ToolStripButton
        Me.TsFontColor = New System.Windows.Forms.ToolStripButton
        Me.TsBackColor = New System.Windows.Forms.ToolStripButton
        Me.fAlignLeft = New System.Windows.Forms.ToolStripButton
        Me.TsAlignCenter = New System.Windows.Forms.ToolStripButton
        Me.TsAlignRight = New System.Windows.Forms.ToolStripButton
        Me.chkAlert = New System.Windows.Forms.CheckBox
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.dtpStart = New System.Windows.Forms.DateTimePicker
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rtMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.rtFontColor = New System.Windows.Forms.ToolStripMenuItem
        Me.rtFontSize = New System.Windows.Forms.ToolStripMenuItem
        Me.CD = New System.Windows.Forms.ColorDialog
        Me.FD = New System.Windows.Forms.FontDialog
        Me.GbMain.SuspendLayout()
        Me.TSC.ContentPanel.SuspendLayout()
        Me.TSC.TopToolStripPanel.SuspendLayout()
        Me.TSC.SuspendLayout()
        Me.Ts2.SuspendLayout()
        Me.TSEdit.SuspendLayout()
        Me.rtMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbMain
        '
        Me.GbMain.Controls.Add(Me.chkSaveToWeb)
        Me.GbMain.Controls.Add(Me.lblRemainNums)
        Me.GbMain.Controls.Add(Me.RadioLow)
        Me.GbMain.Controls.Add(Me.radioNormal)
        Me.GbMain.Controls.Add(Me.radioHigh)
        Me.GbMain.Controls.Add(Me.Label9)
        Me.GbMain.Controls.Add(Me.wb)
        Me.GbMain.Controls.Add(Me.TSC)
        Me.GbMain.Controls.Add(Me.chkAlert)
        Me.GbMain.Controls.Add(Me.dtpEnd)
        Me.GbMain.Controls.Add(Me.dtpStart)
        Me.GbMain.Controls.Add(Me.btnCancel)
        Me.GbMain.Controls.Add(Me.btnSave)
        Me.GbMain.Controls.Add(Me.Label4)
        Me.GbMain.Controls.Add(Me.Label3)
        Me.GbMain.Controls.Add(Me.Label2)
        Me.GbMain.Controls.Add(Me.txtTitle)
        Me.GbMain.Controls.Add(Me.Label1)
        Me.GbMain.Location = New System.Drawing.Point(13, 13)
        Me.GbMain.Name = "GbMain"
        Me.GbMain.Size = New System.Drawing.Size(536, 413)
        Me.GbMain.TabIndex = 0
        Me.GbMain.TabStop = False
        Me.GbMain.Text = "详细信息"
        '
        'chkSaveToWeb
        '
        Me.chkSaveToWeb.AutoSize = True
        Me.chkSaveToWeb.Checked = True
        Me.chkSaveToWeb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveToWeb.Location = New System.Drawing.Point(13, 388)
        Me.chkSaveToWeb.Name = "chkSaveToWeb"
        Me.chkSaveToWeb.Size = New System.Drawing.Size(108, 16)
        Me.chkSaveToWeb.TabIndex = 37
        Me.chkSaveToWeb.Text = "同时保存到网上"
        Me.chkSaveToWeb.UseVisualStyleBackColor = True
        '
        'lblRemainNums
        '
        Me.lblRemainNums.AutoSize = True
        Me.lblRemainNums.Location = New System.Drawing.Point(474, 20)
        Me.lblRemainNums.Name = "lblRemainNums"
        Me.lblRemainNums.Size = New System.Drawing.Size(17, 12)
        Me.lblRemainNums.TabIndex = 36
        Me.lblRemainNums.Text = "20"
        '
        'RadioLow
        '
        Me.RadioLow.AutoSize = True
        Me.RadioLow.Location = New System.Drawing.Point(165, 41)
        Me.RadioLow.Name = "RadioLow"
        Me.RadioLow.Size = New System.Drawing.Size(35, 16)
        Me.RadioLow.TabIndex = 4
        Me.RadioLow.Text = "低"
        Me.RadioLow.UseVisualStyleBackColor = True
        '
        'radioNormal
        '
        Me.radioNormal.AutoSize = True
        Me.radioNormal.Checked = True
        Me.radioNormal.Location = New System.Drawing.Point(124, 41)
        Me.radioNormal.Name = "radioNormal"
        Me.radioNormal.Size = New System.Drawing.Size(35, 16)
        Me.radioNormal.TabIndex = 3
        Me.radioNormal.TabStop = True
        Me.radioNormal.Text = "中"
        Me.radioNormal.UseVisualStyleBackColor = True
        '
        'radioHigh
        '
        Me.radioHigh.AutoSize = True
        Me.radioHigh.Location = New System.Drawing.Point(83, 41)
        Me.radioHigh.Name = "radioHigh"
        Me.radioHigh.Size = New System.Drawing.Size(35, 16)
        Me.radioHigh.TabIndex = 2
        Me.radioHigh.Text = "高"
        Me.radioHigh.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "重要级别："
        '
        'wb
        '
        Me.wb.IsWebBrowserContextMenuEnabled = False
        Me.wb.Location = New System.Drawing.Point(12, 209)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.Size = New System.Drawing.Size(452, 115)
        Me.wb.TabIndex = 8
        '
        'TSC
        '
        '
        'TSC.ContentPanel
        '
        Me.TSC.ContentPanel.Controls.Add(Me.Ts2)
        Me.TSC.ContentPanel.Size = New System.Drawing.Size(521, 38)
        Me.TSC.Location = New System.Drawing.Point(9, 140)
        Me.TSC.Name = "TSC"
        Me.TSC.Size = New System.Drawing.Size(521, 63)
        Me.TSC.TabIndex = 1
        Me.TSC.Text = "ToolStripContainer1"
        '
        'TSC.TopToolStripPanel
        '
        Me.TSC.TopToolStripPanel.Controls.Add(Me.TSEdit)
        '
        'Ts2
        '
        Me.Ts2.Dock = System.Windows.Forms.DockStyle.None
        Me.Ts2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ts2HyperLink, Me.Ts2UnLink, Me.Ts2ClearFormat, Me.Ts2Preview, Me.Ts2Edit, Me.Ts2Status})
        Me.Ts2.Location = New System.Drawing.Point(4, 0)
        Me.Ts2.Name = "Ts2"
        Me.Ts2.Size = New System.Drawing.Size(178, 25)
        Me.Ts2.TabIndex = 0
        Me.Ts2.Text = "ToolStrip1"
        '
        'Ts2HyperLink
        '
        Me.Ts2HyperLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ts2HyperLink.Image = My.Resources.Resources.InsertHyperlinkHS
        Me.Ts2HyperLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ts2HyperLink.Name = "Ts2HyperLink"
        Me.Ts2HyperLink.Size = New System.Drawing.Size(23, 22)
        Me.Ts2HyperLink.Text = "创建超链接"
        '
        'Ts2UnLink
        '
        Me.Ts2UnLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ts2UnLink.Image = My.Resources.Resources.Web
        Me.Ts2UnLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ts2UnLink.Name = "Ts2UnLink"
        Me.Ts2UnLink.Size = New System.Drawing.Size(23, 22)
        Me.Ts2UnLink.Text = "取消超链接"
        '
        'Ts2ClearFormat
        '
        Me.Ts2ClearFormat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ts2ClearFormat.Image = My.Resources.Resources.RestartHS
        Me.Ts2ClearFormat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ts2ClearFormat.Name = "Ts2ClearFormat"
        Me.Ts2ClearFormat.Size = New System.Drawing.Size(23, 22)
        Me.Ts2ClearFormat.Text = "清除格式"
        '
        'Ts2Preview
        '
        Me.Ts2Preview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ts2Preview.Image = My.Resources.Resources.PrintPreviewHS
        Me.Ts2Preview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ts2Preview.Name = "Ts2Preview"
        Me.Ts2Preview.Size = New System.Drawing.Size(23, 22)
        Me.Ts2Preview.Text = "预览"
        '
        'Ts2Edit
        '
        Me.Ts2Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ts2Edit.Image = My.Resources.Resources.EditInformationHS
        Me.Ts2Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ts2Edit.Name = "Ts2Edit"
        Me.Ts2Edit.Size = New System.Drawing.Size(23, 22)
        Me.Ts2Edit.Text = "编辑"
        '
        'Ts2Status
        '
        Me.Ts2Status.Name = "Ts2Status"
        Me.Ts2Status.Size = New System.Drawing.Size(53, 22)
        Me.Ts2Status.Text = "编辑状态"
        '
        'TSEdit
        '
        Me.TSEdit.Dock = System.Windows.Forms.DockStyle.None
        Me.TSEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsSave, Me.toolStripSeparator, Me.TsCut, Me.TsCopy, Me.TsPaste, Me.TsDel, Me.toolStripSeparator1, Me.fFontName, Me.TsFontSize, Me.fBold, Me.TsFontItalic, Me.TsUnderLine, Me.TsFontColor, Me.TsBackColor, Me.fAlignLeft, Me.TsAlignCenter, Me.TsAlignRight})
        Me.TSEdit.Location = New System.Drawing.Point(3, 0)
        Me.TSEdit.Name = "TSEdit"
        Me.TSEdit.Size = New System.Drawing.Size(473, 25)
        Me.TSEdit.TabIndex = 31
        Me.TSEdit.Text = "ToolStrip1"
        '
        'TsSave
        '
        Me.TsSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsSave.Image = CType(resources.GetObject("TsSave.Image"), System.Drawing.Image)
        Me.TsSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsSave.Name = "TsSave"
        Me.TsSave.Size = New System.Drawing.Size(23, 22)
        Me.TsSave.Text = "仅保存"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'TsCut
        '
        Me.TsCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsCut.Image = CType(resources.GetObject("TsCut.Image"), System.Drawing.Image)
        Me.TsCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsCut.Name = "TsCut"
        Me.TsCut.Size = New System.Drawing.Size(23, 22)
        Me.TsCut.Text = "剪切"
        '
        'TsCopy
        '
        Me.TsCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsCopy.Image = CType(resources.GetObject("TsCopy.Image"), System.Drawing.Image)
        Me.TsCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsCopy.Name = "TsCopy"
        Me.TsCopy.Size = New System.Drawing.Size(23, 22)
        Me.TsCopy.Text = "复制"
        '
        'TsPaste
        '
        Me.TsPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsPaste.Image = CType(resources.GetObject("TsPaste.Image"), System.Drawing.Image)
        Me.TsPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsPaste.Name = "TsPaste"
        Me.TsPaste.Size = New System.Drawing.Size(23, 22)
        Me.TsPaste.Text = "粘贴"
        '
        'TsDel
        '
        Me.TsDel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsDel.Image = My.Resources.Resources.Delete
        Me.TsDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsDel.Name = "TsDel"
        Me.TsDel.Size = New System.Drawing.Size(23, 22)
        Me.TsDel.Text = "删除"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'fFontName
        '
        Me.fFontName.Name = "fFontName"
        Me.fFontName.Size = New System.Drawing.Size(121, 25)
        '
        'TsFontSize
        '
        Me.TsFontSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsFontSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fs1, Me.fs2, Me.fs3, Me.fs4, Me.fs5, Me.fs6, Me.fs7})
        Me.TsFontSize.Image = My.Resources.Resources.FontDialogHS
        Me.TsFontSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsFontSize.Name = "TsFontSize"
        Me.TsFontSize.Size = New System.Drawing.Size(29, 22)
        Me.TsFontSize.Text = "字体大小"
        '
        'fs1
        '
        Me.fs1.Name = "fs1"
        Me.fs1.Size = New System.Drawing.Size(88, 22)
        Me.fs1.Text = "1号"
        '
        'fs2
        '
        Me.fs2.Name = "fs2"
        Me.fs2.Size = New System.Drawing.Size(88, 22)
        Me.fs2.Text = "2号"
        '
        'fs3
        '
        Me.fs3.Name = "fs3"
        Me.fs3.Size = New System.Drawing.Size(88, 22)
        Me.fs3.Text = "3号"
        '
        'fs4
        '
        Me.fs4.Name = "fs4"
        Me.fs4.Size = New System.Drawing.Size(88, 22)
        Me.fs4.Text = "4号"
        '
        'fs5
        '
        Me.fs5.Name = "fs5"
        Me.fs5.Size = New System.Drawing.Size(88, 22)
        Me.fs5.Text = "5号"
        '
        'fs6
        '
        Me.fs6.Name = "fs6"
        Me.fs6.Size = New System.Drawing.Size(88, 22)
        Me.fs6.Text = "6号"
        '
        'fs7
        '
        Me.fs7.Name = "fs7"
        Me.fs7.Size = New System.Drawing.Size(88, 22)
        Me.fs7.Text = "7号"
        '
        'fBold
        '
        Me.fBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.fBold.Image = My.Resources.Resources.Bold
        Me.fBold.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.fBold.Name = "fBold"
        Me.fBold.Size = New System.Drawing.Size(23, 22)
        Me.fBold.Text = "粗体"
        '
        'TsFontItalic
        '
        Me.TsFontItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsFontItalic.Image = My.Resources.Resources.ItalicHS
        Me.TsFontItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsFontItalic.Name = "TsFontItalic"
        Me.TsFontItalic.Size = New System.Drawing.Size(23, 22)
        Me.TsFontItalic.Text = "斜体"
        '
        'TsUnderLine
        '
        Me.TsUnderLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsUnderLine.Image = My.Resources.Resources.underline
        Me.TsUnderLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsUnderLine.Name = "TsUnderLine"
        Me.TsUnderLine.Size = New System.Drawing.Size(23, 22)
        Me.TsUnderLine.Text = "ToolStripButton1"
        '
        'TsFontColor
        '
        Me.TsFontColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsFontColor.Image = My.Resources.Resources.Forecolor
        Me.TsFontColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsFontColor.Name = "TsFontColor"
        Me.TsFontColor.Size = New System.Drawing.Size(23, 22)
        Me.TsFontColor.Text = "字体颜色"
        '
        'TsBackColor
        '
        Me.TsBackColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsBackColor.Image = My.Resources.Resources.Color_font
        Me.TsBackColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsBackColor.Name = "TsBackColor"
        Me.TsBackColor.Size = New System.Drawing.Size(23, 22)
        Me.TsBackColor.Text = "字体背景颜色"
        '
        'fAlignLeft
        '
        Me.fAlignLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.fAlignLeft.Image = My.Resources.Resources.AlignTableCellMiddleLeftJust
        Me.fAlignLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.fAlignLeft.Name = "fAlignLeft"
        Me.fAlignLeft.Size = New System.Drawing.Size(23, 22)
        Me.fAlignLeft.Text = "左对齐"
        '
        'TsAlignCenter
        '
        Me.TsAlignCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsAlignCenter.Image = My.Resources.Resources.AlignTableCellMiddleCenter
        Me.TsAlignCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsAlignCenter.Name = "TsAlignCenter"
        Me.TsAlignCenter.Size = New System.Drawing.Size(23, 22)
        Me.TsAlignCenter.Text = "居中对齐"
        '
        'TsAlignRight
        '
        Me.TsAlignRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsAlignRight.Image = My.Resources.Resources.AlignTableCellMiddleRight
        Me.TsAlignRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsAlignRight.Name = "TsAlignRight"
        Me.TsAlignRight.Size = New System.Drawing.Size(23, 22)
        Me.TsAlignRight.Text = "右对齐"
        '
        'chkAlert
        '
        Me.chkAlert.AutoSize = True
        Me.chkAlert.Location = New System.Drawing.Point(306, 70)
        Me.chkAlert.Name = "chkAlert"
        Me.chkAlert.Size = New System.Drawing.Size(48, 16)
        Me.chkAlert.TabIndex = 7
        Me.chkAlert.Text = "提醒"
        Me.chkAlert.UseVisualStyleBackColor = True
        '
        'dtpEnd
        '
        Me.dtpEnd.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd.Location = New System.Drawing.Point(81, 97)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.ShowUpDown = True
        Me.dtpEnd.Size = New System.Drawing.Size(200, 21)
        Me.dtpEnd.TabIndex = 6
        '
        'dtpStart
        '
        Me.dtpStart.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart.Location = New System.Drawing.Point(81, 70)
        Me.dtpStart.Name = "dtpStart"
        Me.dtpStart.ShowUpDown = True
        Me.dtpStart.Size = New System.Drawing.Size(200, 21)
        Me.dtpStart.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(306, 384)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "取  消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(167, 384)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "保存并关闭"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "备　　注："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "结束时间："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "起始时间："
        '
        'txtTitle
        '
        Me.txtTitle.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtTitle.Location = New System.Drawing.Point(81, 17)
        Me.txtTitle.MaxLength = 20
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(387, 21)
        Me.txtTitle.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "标　　题："
        '
        'rtMenu
        '
        Me.rtMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rtFontColor, Me.rtFontSize})
        Me.rtMenu.Name = "rtMenu"
        Me.rtMenu.Size = New System.Drawing.Size(119, 48)
        '
        'rtFontColor
        '
        Me.rtFontColor.Name = "rtFontColor"
        Me.rtFontColor.Size = New System.Drawing.Size(118, 22)
        Me.rtFontColor.Text = "字体颜色"
        '
        'rtFontSize
        '
        Me.rtFontSize.Name = "rtFontSize"
        Me.rtFontSize.Size = New System.Drawing.Size(118, 22)
        Me.rtFontSize.Text = "字体大小"
        '
        'frmAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(561, 438)
        Me.Controls.Add(Me.GbMain)
        Me.KeyPreview = True
        Me.Name = "frmAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加新的待办事宜"
        Me.GbMain.ResumeLayout(False)
        Me.GbMain.PerformLayout()
        Me.TSC.ContentPanel.ResumeLayout(False)
        Me.TSC.ContentPanel.PerformLayout()
        Me.TSC.TopToolStripPanel.ResumeLayout(False)
        Me.TSC.TopToolStripPanel.PerformLayout()
        Me.TSC.ResumeLayout(False)
        Me.TSC.PerformLayout()
        Me.Ts2.ResumeLayout(False)
        Me.Ts2.PerformLayout()
        Me.TSEdit.ResumeLayout(False)
        Me.TSEdit.PerformLayout()
        Me.rtMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbMain As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rtMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents rtFontColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtFontSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CD As System.Windows.Forms.ColorDialog
    Friend WithEvents FD As System.Windows.Forms.FontDialog
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkAlert As System.Windows.Forms.CheckBox
    Friend WithEvents TSC As System.Windows.Forms.ToolStripContainer
    Friend WithEvents TSEdit As System.Windows.Forms.ToolStrip
    Friend WithEvents fBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents fAlignLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents TsAlignCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsAlignRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsBackColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsFontColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsFontItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsFontSize As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents fs1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fs2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fs3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fs4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fs5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fs6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fs7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fFontName As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents RadioLow As System.Windows.Forms.RadioButton
    Friend WithEvents radioNormal As System.Windows.Forms.RadioButton
    Friend WithEvents radioHigh As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Ts2 As System.Windows.Forms.ToolStrip
    Friend WithEvents Ts2HyperLink As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ts2UnLink As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ts2ClearFormat As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsUnderLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ts2Preview As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ts2Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ts2Status As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblRemainNums As System.Windows.Forms.Label
    Friend WithEvents chkSaveToWeb As System.Windows.Forms.CheckBox
End Class
