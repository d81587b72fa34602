<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpSkin = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.picListForeColor = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.picListBackColor = New System.Windows.Forms.PictureBox
        Me.cmbShowTime = New System.Windows.Forms.ComboBox
        Me.chkShowTime = New System.Windows.Forms.CheckBox
        Me.btnRestorePos = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.tpNet = New System.Windows.Forms.TabPage
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.chkEnableToNet = New System.Windows.Forms.CheckBox
        Me.tpGroup = New System.Windows.Forms.TabPage
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.fd = New System.Windows.Forms.FontDialog
        Me.Cd = New System.Windows.Forms.ColorDialog
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.tpSkin.SuspendLayout()
        CType(Me.picListForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picListBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpNet.SuspendLayout()
        Me.tpGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpSkin)
        Me.TabControl1.Controls.Add(Me.tpNet)
        Me.TabControl1.Controls.Add(Me.tpGroup)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(500, 249)
        Me.TabControl1.TabIndex = 0
        '
        'tpSkin
        '
        Me.tpSkin.Controls.Add(Me.Label2)
        Me.tpSkin.Controls.Add(Me.picListForeColor)
        Me.tpSkin.Controls.Add(Me.Label1)
        Me.tpSkin.Controls.Add(Me.picListBackColor)
        Me.tpSkin.Controls.Add(Me.cmbShowTime)
        Me.tpSkin.Controls.Add(Me.chkShowTime)
        Me.tpSkin.Controls.Add(Me.btnRestorePos)
        Me.tpSkin.Controls.Add(Me.Label8)
        Me.tpSkin.Controls.Add(Me.Label7)
        Me.tpSkin.Controls.Add(Me.Label4)
        Me.tpSkin.Controls.Add(Me.Label5)
        Me.tpSkin.Controls.Add(Me.Label6)
        Me.tpSkin.Controls.Add(Me.TrackBar1)
        Me.tpSkin.Location = New System.Drawing.Point(4, 21)
        Me.tpSkin.Name = "tpSkin"
        Me.tpSkin.Size = New System.Drawing.Size(492, 224)
        Me.tpSkin.TabIndex = 3
        Me.tpSkin.Text = "外观"
        Me.tpSkin.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "主窗口列表前景色:"
        '
        'picListForeColor
        '
        Me.picListForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picListForeColor.Location = New System.Drawing.Point(113, 182)
        Me.picListForeColor.Name = "picListForeColor"
        Me.picListForeColor.Size = New System.Drawing.Size(15, 15)
        Me.picListForeColor.TabIndex = 23
        Me.picListForeColor.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 12)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "主窗口列表背景色:"
        '
        'picListBackColor
        '
        Me.picListBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picListBackColor.Location = New System.Drawing.Point(113, 155)
        Me.picListBackColor.Name = "picListBackColor"
        Me.picListBackColor.Size = New System.Drawing.Size(15, 15)
        Me.picListBackColor.TabIndex = 21
        Me.picListBackColor.TabStop = False
        '
        'cmbShowTime
        '
        Me.cmbShowTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShowTime.FormattingEnabled = True
        Me.cmbShowTime.Items.AddRange(New Object() {"显示开始时间", "显示结束时间"})
        Me.cmbShowTime.Location = New System.Drawing.Point(139, 118)
        Me.cmbShowTime.Name = "cmbShowTime"
        Me.cmbShowTime.Size = New System.Drawing.Size(121, 20)
        Me.cmbShowTime.TabIndex = 19
        '
        'chkShowTime
        '
        Me.chkShowTime.AutoSize = True
        Me.chkShowTime.Location = New System.Drawing.Point(8, 118)
        Me.chkShowTime.Name = "chkShowTime"
        Me.chkShowTime.Size = New System.Drawing.Size(108, 16)
        Me.chkShowTime.TabIndex = 18
        Me.chkShowTime.Text = "在列表显示时间"
        Me.chkShowTime.UseVisualStyleBackColor = True
        '
        'btnRestorePos
        '
        Me.btnRestorePos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRestorePos.Location = New System.Drawing.Point(90, 78)
        Me.btnRestorePos.Name = "btnRestorePos"
        Me.btnRestorePos.Size = New System.Drawing.Size(96, 23)
        Me.btnRestorePos.TabIndex = 17
        Me.btnRestorePos.Text = "恢复到右上角"
        Me.btnRestorePos.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "主窗口位置："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "主窗口透明度:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(466, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "100"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(293, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "55"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(108, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "10"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(103, 3)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Minimum = 10
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(386, 42)
        Me.TrackBar1.TabIndex = 11
        Me.TrackBar1.TickFrequency = 2
        Me.TrackBar1.Value = 10
        '
        'tpNet
        '
        Me.tpNet.Controls.Add(Me.CheckBox1)
        Me.tpNet.Controls.Add(Me.chkEnableToNet)
        Me.tpNet.Location = New System.Drawing.Point(4, 21)
        Me.tpNet.Name = "tpNet"
        Me.tpNet.Padding = New System.Windows.Forms.Padding(3)
        Me.tpNet.Size = New System.Drawing.Size(492, 224)
        Me.tpNet.TabIndex = 1
        Me.tpNet.Text = "网络互动"
        Me.tpNet.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(7, 29)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(288, 16)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "允许从服务器将别人发给我的待办事宜下载到本地"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'chkEnableToNet
        '
        Me.chkEnableToNet.AutoSize = True
        Me.chkEnableToNet.Location = New System.Drawing.Point(7, 7)
        Me.chkEnableToNet.Name = "chkEnableToNet"
        Me.chkEnableToNet.Size = New System.Drawing.Size(204, 16)
        Me.chkEnableToNet.TabIndex = 0
        Me.chkEnableToNet.Text = "允许将我的待办事宜上传到服务器"
        Me.chkEnableToNet.UseVisualStyleBackColor = True
        '
        'tpGroup
        '
        Me.tpGroup.Controls.Add(Me.ListView1)
        Me.tpGroup.Location = New System.Drawing.Point(4, 21)
        Me.tpGroup.Name = "tpGroup"
        Me.tpGroup.Size = New System.Drawing.Size(492, 224)
        Me.tpGroup.TabIndex = 2
        Me.tpGroup.Text = "分组"
        Me.tpGroup.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(4, 4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(485, 217)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(433, 267)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "应用"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(352, 267)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(271, 267)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 12
        Me.btnOk.Text = "确定"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 297)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "系统设置"
        Me.TabControl1.ResumeLayout(False)
        Me.tpSkin.ResumeLayout(False)
        Me.tpSkin.PerformLayout()
        CType(Me.picListForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picListBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpNet.ResumeLayout(False)
        Me.tpNet.PerformLayout()
        Me.tpGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpNet As System.Windows.Forms.TabPage
    Friend WithEvents tpGroup As System.Windows.Forms.TabPage
    Friend WithEvents fd As System.Windows.Forms.FontDialog
    Friend WithEvents Cd As System.Windows.Forms.ColorDialog
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableToNet As System.Windows.Forms.CheckBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents tpSkin As System.Windows.Forms.TabPage
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnRestorePos As System.Windows.Forms.Button
    Friend WithEvents cmbShowTime As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowTime As System.Windows.Forms.CheckBox
    Friend WithEvents picListBackColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picListForeColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
