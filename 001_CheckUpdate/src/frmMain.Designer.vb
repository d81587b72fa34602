<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPecent = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.txtDownloadLog = New System.Windows.Forms.TextBox
        Me.pBar = New System.Windows.Forms.ProgressBar
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblPecent)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnStart)
        Me.GroupBox1.Controls.Add(Me.txtDownloadLog)
        Me.GroupBox1.Controls.Add(Me.pBar)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(567, 276)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "桌面待办事宜管理　升级"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(488, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "升级程序需要到互联网的连接，请确保您已联接到互联网。然后点击 [启动] 按钮。"
        '
        'lblPecent
        '
        Me.lblPecent.AutoSize = True
        Me.lblPecent.Location = New System.Drawing.Point(519, 79)
        Me.lblPecent.Name = "lblPecent"
        Me.lblPecent.Size = New System.Drawing.Size(17, 12)
        Me.lblPecent.TabIndex = 10
        Me.lblPecent.Text = "0%"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(138, 50)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(126, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "关闭"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStart.Location = New System.Drawing.Point(6, 50)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(126, 23)
        Me.btnStart.TabIndex = 8
        Me.btnStart.Text = "启动"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'txtDownloadLog
        '
        Me.txtDownloadLog.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtDownloadLog.Location = New System.Drawing.Point(3, 100)
        Me.txtDownloadLog.Multiline = True
        Me.txtDownloadLog.Name = "txtDownloadLog"
        Me.txtDownloadLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDownloadLog.Size = New System.Drawing.Size(561, 173)
        Me.txtDownloadLog.TabIndex = 7
        '
        'pBar
        '
        Me.pBar.Location = New System.Drawing.Point(6, 79)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(507, 15)
        Me.pBar.TabIndex = 6
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 300)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "桌面待办事宜管理(LormeLio.com) 升级程序"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents txtDownloadLog As System.Windows.Forms.TextBox
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPecent As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
