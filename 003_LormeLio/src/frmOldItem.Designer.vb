<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOldItem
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
        Dim ttvDelete As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("已删除")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOldItem))
        Me.SC1 = New System.Windows.Forms.SplitContainer
        Me.tvMain = New System.Windows.Forms.TreeView
        Me.SC2 = New System.Windows.Forms.SplitContainer
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtInfo = New System.Windows.Forms.RichTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.WBContent = New System.Windows.Forms.WebBrowser
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgListForTvMain = New System.Windows.Forms.ImageList(Me.components)
        Me.SC1.Panel1.SuspendLayout()
        Me.SC1.Panel2.SuspendLayout()
        Me.SC1.SuspendLayout()
        Me.SC2.Panel1.SuspendLayout()
        Me.SC2.Panel2.SuspendLayout()
        Me.SC2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SC1
        '
        Me.SC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC1.Location = New System.Drawing.Point(12, 12)
        Me.SC1.Margin = New System.Windows.Forms.Padding(12)
        Me.SC1.Name = "SC1"
        '
        'SC1.Panel1
        '
        Me.SC1.Panel1.Controls.Add(Me.tvMain)
        Me.SC1.Panel1.Padding = New System.Windows.Forms.Padding(4)
        '
        'SC1.Panel2
        '
        Me.SC1.Panel2.Controls.Add(Me.SC2)
        Me.SC1.Size = New System.Drawing.Size(706, 387)
        Me.SC1.SplitterDistance = 235
        Me.SC1.TabIndex = 0
        '
        'tvMain
        '
        Me.tvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMain.ImageIndex = 0
        Me.tvMain.ImageList = Me.ImgListForTvMain
        Me.tvMain.Location = New System.Drawing.Point(4, 4)
        Me.tvMain.Name = "tvMain"
        ttvDelete.Name = "tvDeleted"
        ttvDelete.Text = "已删除"
        Me.tvMain.Nodes.AddRange(New System.Windows.Forms.TreeNode() {ttvDelete})
        Me.tvMain.SelectedImageIndex = 0
        Me.tvMain.Size = New System.Drawing.Size(227, 379)
        Me.tvMain.TabIndex = 0
        '
        'SC2
        '
        Me.SC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC2.Location = New System.Drawing.Point(0, 0)
        Me.SC2.Name = "SC2"
        Me.SC2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SC2.Panel1
        '
        Me.SC2.Panel1.Controls.Add(Me.GroupBox1)
        Me.SC2.Panel1.Padding = New System.Windows.Forms.Padding(4)
        '
        'SC2.Panel2
        '
        Me.SC2.Panel2.Controls.Add(Me.GroupBox2)
        Me.SC2.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.SC2.Size = New System.Drawing.Size(467, 387)
        Me.SC2.SplitterDistance = 151
        Me.SC2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtInfo)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(459, 143)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "待办事宜基本信息"
        '
        'txtInfo
        '
        Me.txtInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInfo.Location = New System.Drawing.Point(3, 17)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(453, 123)
        Me.txtInfo.TabIndex = 0
        Me.txtInfo.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.WBContent)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox2.Size = New System.Drawing.Size(459, 224)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "待办事宜内容"
        '
        'WBContent
        '
        Me.WBContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WBContent.Location = New System.Drawing.Point(6, 20)
        Me.WBContent.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WBContent.Name = "WBContent"
        Me.WBContent.Size = New System.Drawing.Size(447, 198)
        Me.WBContent.TabIndex = 0
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "High.bmp")
        '
        'ImgListForTvMain
        '
        Me.ImgListForTvMain.ImageStream = CType(resources.GetObject("ImgListForTvMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgListForTvMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgListForTvMain.Images.SetKeyName(0, "folderopen.ico")
        Me.ImgListForTvMain.Images.SetKeyName(1, "textdoc.ico")
        Me.ImgListForTvMain.Images.SetKeyName(2, "WarningHS.png")
        Me.ImgListForTvMain.Images.SetKeyName(3, "INFO.ICO")
        Me.ImgListForTvMain.Images.SetKeyName(4, "user.ico")
        Me.ImgListForTvMain.Images.SetKeyName(5, "question.ico")
        Me.ImgListForTvMain.Images.SetKeyName(6, "otheroptions.ico")
        Me.ImgListForTvMain.Images.SetKeyName(7, "error.ico")
        Me.ImgListForTvMain.Images.SetKeyName(8, "globe.ico")
        Me.ImgListForTvMain.Images.SetKeyName(9, "users.ico")
        Me.ImgListForTvMain.Images.SetKeyName(10, "sound.ico")
        Me.ImgListForTvMain.Images.SetKeyName(11, "Webcontrol_CreateUserWizard.bmp")
        Me.ImgListForTvMain.Images.SetKeyName(12, "propertiesORoptions.ico")
        Me.ImgListForTvMain.Images.SetKeyName(13, "Note.ico")
        '
        'frmOldItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 411)
        Me.Controls.Add(Me.SC1)
        Me.Name = "frmOldItem"
        Me.Padding = New System.Windows.Forms.Padding(12)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查看已删除的待办事宜"
        Me.SC1.Panel1.ResumeLayout(False)
        Me.SC1.Panel2.ResumeLayout(False)
        Me.SC1.ResumeLayout(False)
        Me.SC2.Panel1.ResumeLayout(False)
        Me.SC2.Panel2.ResumeLayout(False)
        Me.SC2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SC1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SC2 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents txtInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents tvMain As System.Windows.Forms.TreeView
    Friend WithEvents WBContent As System.Windows.Forms.WebBrowser
    Friend WithEvents ImgListForTvMain As System.Windows.Forms.ImageList
End Class
