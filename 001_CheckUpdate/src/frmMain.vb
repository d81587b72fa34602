Imports System.Net
Imports System.ComponentModel
Imports System.IO
Imports System.Text

Public Class frmMain
    Private highestPercentageReached As Integer = 0

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        '从Web Service获取数据
        Try
            ' The button stays disabled while the run is in progress because the DoEvents loops
            ' below keep the form responsive. A second click could otherwise start an overlapping
            ' run.
            btnStart.Enabled = False
            ' The table is cleared first so that a repeated run does not merge the server list on
            ' top of rows left from the previous run.
            ItemData.Clear()

            Dim uws As New com.lormelio.ws.UpdateService
            ' The web service call authenticates with the current Windows user's default network
            ' credentials.
            uws.Credentials = CredentialCache.DefaultCredentials
            ItemData.Merge(uws.getAppLatestVersionList)

            txtDownloadLog.AppendText("服务器上的文件共有" & ItemData.Rows.Count.ToString & "个！" + vbNewLine)
            For i As Integer = 0 To ItemData.Rows.Count - 1
                Try
                    txtDownloadLog.AppendText("------------------------------------------" + vbNewLine)
                    Dim sAppName As String = ItemData.Rows(i).Item("appname")
                    ' The updater's own executable is skipped here. Exit Try jumps to the next row
                    ' without logging anything.
                    If sAppName = "CheckUpdate.exe" Then Exit Try
                    ' Server-supplied names are checked before use, because they become both the
                    ' download target under Update and the copy target in the working directory.
                    If Not IsPlainFileName(sAppName) Then
                        txtDownloadLog.AppendText("文件名无效，跳过：" + sAppName + vbNewLine)
                        Exit Try
                    End If
                    txtDownloadLog.AppendText("检查文件：" + sAppName + "是否有更新!" + vbNewLine)
                    ' A missing local file is downloaded unconditionally, with no version check.
                    If Not File.Exists(sAppName) Then
                        txtDownloadLog.AppendText(sAppName + "的原文件不存在，将下载该文件！" + vbNewLine)
                        ' DownloadFileAsync returns at once. The flag is then lowered, and
                        ' completion is raised back on the form's thread, so DownloadFileCallback
                        ' can only raise it again while DoEvents pumps messages. This loop
                        ' serialises the downloads one file at a time.
                        DownloadFile(sAppName)
                        bFileDownloadCompleted = False
                        'Wait for Download completed
                        While bFileDownloadCompleted = False
                            Application.DoEvents()
                        End While
                        Exit Try
                    Else
                        txtDownloadLog.AppendText("原文件存在，检查版本！" + vbNewLine)

                        Dim sCurrentVersion As New StringBuilder
                        Dim ver As FileVersionInfo = FileVersionInfo.GetVersionInfo(sAppName)
                        With sCurrentVersion
                            .Append(ver.FileMajorPart.ToString.PadLeft(2, "0"c))
                            .Append(".")
                            .Append(ver.FileMinorPart.ToString.PadLeft(2, "0"c))
                            .Append(".")
                            .Append(ver.FileBuildPart.ToString.PadLeft(2, "0"c))
                            .Append(".")
                            .Append(ver.FilePrivatePart.ToString.PadLeft(2, "0"c))
                        End With


                        ' The server row's Major, Minor, Builder and Revision columns are
                        ' formatted the same way as the local version.
                        Dim sLatestVersion As New StringBuilder
                        With sLatestVersion
                            .Append(ItemData.Rows(i).Item("Major").ToString.PadLeft(2, "0"c))
                            .Append(".")
                            .Append(ItemData.Rows(i).Item("Minor").ToString.PadLeft(2, "0"c))
                            .Append(".")
                            .Append(ItemData.Rows(i).Item("Builder").ToString.PadLeft(2, "0"c))
                            .Append(".")
                            .Append(ItemData.Rows(i).Item("Revision").ToString.PadLeft(2, "0"c))
                        End With

                        If New Version(sCurrentVersion.ToString) < New Version(sLatestVersion.ToString) Then
                            txtDownloadLog.AppendText(sAppName + "有新版本" + vbNewLine)
                            txtDownloadLog.AppendText(sAppName + "的现有版本：" + sCurrentVersion.ToString + vbNewLine)
                            txtDownloadLog.AppendText(sAppName + "的新版本：" + sLatestVersion.ToString + vbNewLine)

                            DownloadFile(sAppName)
                            bFileDownloadCompleted = False
                            'Wait for Download completed
                            While bFileDownloadCompleted = False
                                Application.DoEvents()
                            End While
                        Else
                            txtDownloadLog.AppendText("服务器上没有程序" + sAppName + "的新版本！" + vbNewLine)
                        End If
                    End If
                Catch ex As Exception
                    txtDownloadLog.AppendText(ex.Message + "检查文件是否存在时，程序出现异常！" + vbNewLine)
                End Try
            Next


            txtDownloadLog.AppendText("---------------------------" + vbNewLine)

            ' Both Update and the copy target are relative paths, so they resolve against the
            ' process's current directory.
            Dim dInfo As New DirectoryInfo("Update")
            Dim infoList As FileSystemInfo() = dInfo.GetFileSystemInfos

            For Each linfo As FileInfo In infoList
                Try
                    ' An empty downloaded file is left in Update and is not installed.
                    If linfo.Length = 0 Then
                        txtDownloadLog.AppendText(linfo.Name + "下载后的文件大小为０或不完整！请重新下载，此次没有更新该文件。" + vbNewLine)
                        Continue For
                    End If
                    ' Each file is overwritten into the current directory under the same name, and
                    ' the downloaded copy is then removed. If the copy fails, for example because
                    ' the target is locked, the Catch keeps the downloaded file in Update.
                    linfo.CopyTo(linfo.Name, True)
                    linfo.Delete()
                    txtDownloadLog.AppendText(linfo.Name + "已被更新！" + vbNewLine)
                Catch ex As Exception
                    txtDownloadLog.AppendText(ex.Message + linfo.Name + "未被更新，请检查该程序是否正在运行！" + vbNewLine)
                End Try
            Next

            btnStart.Enabled = True

        Catch ex As Exception
            txtDownloadLog.AppendText(ex.Message + "获取服务时，程序出现异常！" + vbNewLine)
            btnStart.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' The function accepts only a bare file name. For example, "..\a.exe" is rejected because it
    ''' contains a path separator (an invalid file-name character), and "." or ".." is rejected
    ''' outright.
    ''' </summary>
    Private Function IsPlainFileName(ByVal sName As String) As Boolean
        If String.IsNullOrEmpty(sName) Then Return False
        If sName = "." OrElse sName = ".." Then Return False
        If sName.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Return False
        ' As a final guard, the name must equal its own GetFileName result, so any directory part
        ' is refused.
        Return sName = Path.GetFileName(sName)
    End Function

    Private Sub DownloadFile(ByVal sAppName As String)
        txtDownloadLog.AppendText("开始下载文件：" + sAppName + vbNewLine)
        Dim client As New WebClient()
        AddHandler client.DownloadFileCompleted, AddressOf DownloadFileCallback
        AddHandler client.DownloadProgressChanged, AddressOf DownloadProgressCallback
        ' The file is fetched from a fixed update folder on the server and saved under the same
        ' name inside the local Update folder.
        Dim uriString As New Uri("http://www.LormeLio.com/Update/" + sAppName)
        client.DownloadFileAsync(uriString, "Update\" + sAppName)
    End Sub

    ''' <summary>
    ''' Raising the flag releases the wait loop in btnStart_Click even when the download failed. In
    ''' that case only the error message is logged.
    ''' </summary>
    Public Sub DownloadFileCallback(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        txtDownloadLog.AppendText("----------------------" + vbNewLine)
        txtDownloadLog.AppendText("一个文件下载完成" + vbNewLine)
        bFileDownloadCompleted = True
        ' Each download creates its own WebClient, so the client is disposed here once it has
        ' finished.
        CType(sender, WebClient).Dispose()
        If Not (IsNothing(e.Error)) Then
            txtDownloadLog.AppendText(e.Error.Message + vbNewLine)
        End If
    End Sub

    ''' <summary>
    ''' The progress bar and percentage label reflect only the file currently downloading.
    ''' </summary>
    Public Sub DownloadProgressCallback(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        pBar.Value = e.ProgressPercentage
        lblPecent.Text = e.ProgressPercentage.ToString + "%"
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The key handlers mark every key as handled, so the user cannot type into the log.
    ''' </summary>
    Private Sub txtDownloadLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDownloadLog.KeyDown
        e.Handled = True
    End Sub

    Private Sub txtDownloadLog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDownloadLog.KeyPress
        e.Handled = True
    End Sub

    Private Sub txtDownloadLog_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDownloadLog.KeyUp
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The prompt appears on every close, including one triggered by the Cancel button.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("程序更新完成，现在要启动主程序吗？", MsgBoxStyle.YesNo, "桌面待办事宜升级程序") = MsgBoxResult.Yes Then
            Process.Start("LormeLio.exe")
        End If
    End Sub

    ''' <summary>
    ''' The table holds the server's version list for the current run. It is cleared and refilled on
    ''' each click.
    ''' </summary>
    Dim ItemData As New com.lormelio.ws.DataSetAppVersion.LatestAppVersionDataTable
    ''' <summary>
    ''' The flag starts at True, so nothing is waiting before the first download.
    ''' </summary>
    Private bFileDownloadCompleted As Boolean = True
    ''' <summary>
    ''' The Update folder is created up front because DownloadFileAsync writes into it and
    ''' btnStart_Click lists its contents afterwards.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sUpdatePath As String = "Update"
        If Not Directory.Exists(sUpdatePath) Then
            Directory.CreateDirectory(sUpdatePath)
        End If
    End Sub

End Class
