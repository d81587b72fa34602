''' <summary>
''' Edits the list display settings kept in My.Settings: window opacity, whether the list shows a
''' start or end time, and the list's back and fore colors. Load copies the stored values into the
''' controls, and the picture boxes' BackColor holds each pending color. SaveSettings writes
''' everything back, repaints frmMain.tvMain and persists. Apply and OK both go through
''' SaveSettings, while Cancel only closes. Opacity is previewed on the owner form while the slider
''' moves.
''' </summary>
Public Class frmSettings
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A stored opacity outside the track bar's range throws; the message is shown and
            ' loading goes on with the designer value.
            TrackBar1.Value = My.Settings.Opacity
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try

        ' 设置是否显示时间
        Dim showtime As String = My.Settings.ShowTimeInList
        ' Each stored value maps back to checkbox and combo text; any other value leaves the
        ' controls as designed.
        If (showtime = "None") Then
            Me.chkShowTime.Checked = False
            Me.cmbShowTime.Enabled = False
        ElseIf (showtime = "StartTime") Then
            Me.chkShowTime.Checked = True
            Me.cmbShowTime.Enabled = True
            Me.cmbShowTime.Text = "显示开始时间"

        ElseIf (showtime = "EndTime") Then
            Me.chkShowTime.Checked = True
            Me.cmbShowTime.Enabled = True
            Me.cmbShowTime.Text = "显示结束时间"
        End If

        picListBackColor.BackColor = My.Settings.ListBackColor
        picListForeColor.BackColor = My.Settings.ListForeColor

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveSettings()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        SaveSettings()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' The slider works in percent while Form.Opacity runs from 0 to 1, so 80 gives 0.8; this
        ' is only a preview until SaveSettings stores the value.
        Me.Owner.Opacity = TrackBar1.Value / 100
    End Sub

    Private Sub btnRestorePos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestorePos.Click
        Dim p As Point
        ' Puts the main form's bottom-right corner at the working area's size: a 1920x1040 area
        ' and a 300x600 saved size give (1620, 440).
        p.X = My.Computer.Screen.WorkingArea.Width - My.Settings.MainFormSize.Width
        p.Y = My.Computer.Screen.WorkingArea.Height - My.Settings.MainFormSize.Height
        frmMain.Location = p
        frmMain.Show()
        frmMain.TopMost = False
    End Sub

    Private Sub chkShowTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowTime.CheckedChanged
        If chkShowTime.Checked Then
            cmbShowTime.Enabled = True
            ' Checking the box selects the first combo item as a default; unchecking keeps the
            ' text, but SaveSettings then writes None.
            cmbShowTime.SelectedIndex = 0
        Else
            cmbShowTime.Enabled = False

        End If
    End Sub

    Private Sub SaveSettings()
        Dim showtime As String = ""
        My.Settings.Opacity = TrackBar1.Value

        If chkShowTime.Checked Then
            If Me.cmbShowTime.Text = "显示开始时间" Then
                showtime = "StartTime"
            Else
                showtime = "EndTime"
            End If
        Else
            showtime = "None"
        End If
        My.Settings.ShowTimeInList = showtime
        My.Settings.ListBackColor = Me.picListBackColor.BackColor
        ' The colors go to the main tree view at once, so Apply shows them without reopening the
        ' form.
        frmMain.tvMain.BackColor = Me.picListBackColor.BackColor
        My.Settings.ListForeColor = Me.picListForeColor.BackColor
        frmMain.tvMain.ForeColor = Me.picListForeColor.BackColor
        My.Settings.Save()
    End Sub

    Private Sub picListBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picListBackColor.Click
        ' Both swatches share the dialog Cd, so it is set up on every click; cancelling the dialog
        ' leaves the swatch unchanged.
        Cd.AllowFullOpen = True
        Cd.AnyColor = True
        Cd.FullOpen = True
        Cd.SolidColorOnly = True
        If (Cd.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            picListBackColor.BackColor = Cd.Color
        End If
    End Sub


    Private Sub picListForeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picListForeColor.Click
        Cd.AllowFullOpen = True
        Cd.AnyColor = True
        Cd.FullOpen = True
        Cd.SolidColorOnly = True
        If (Cd.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            picListForeColor.BackColor = Cd.Color
        End If
    End Sub
End Class
