Imports System.Reflection
Imports System.Reflection.Emit

''' <summary>
''' CheckUpdate's update run, from its own Start button, against the stand-in update server.
''' </summary>
Public Class CheckUpdateTests
    ''' <summary>
    ''' Both version files are read from the directory the test assemblies load from, so
    ''' CheckUpdate.exe and System.Resources.Extensions.dll must be copied there with the test
    ''' build.
    ''' </summary>
    Private ReadOnly sBin As String = AppDomain.CurrentDomain.BaseDirectory
    ' Two files whose version information differs: CheckUpdate.exe is 1.0.0.0, the other 8.x.
    Private ReadOnly sOld As String = Path.Combine(sBin, "CheckUpdate.exe")
    Private ReadOnly sNew As String = Path.Combine(sBin, "System.Resources.Extensions.dll")

    ''' <summary>
    ''' The form is shown before the click because PerformClick only raises Click on a button that
    ''' can be selected, and a button on a hidden form cannot be. The tests read txtDownloadLog
    ''' straight after this returns, so they rely on the whole update run finishing inside the Click
    ''' handler.
    ''' </summary>
    Private Function StartUpdate() As CheckUpdate.frmMain
        Dim frm As New CheckUpdate.frmMain
        frm.Show()
        frm.btnStart.PerformClick()
        Return frm
    End Function

    ''' <summary>
    ''' The server holds three files: LormeLio.exe newer than the local copy, Same.dll with the same
    ''' version as the local copy, and new.txt with no local copy. A second Start on the same form
    ''' must then find nothing left to update.
    ''' </summary>
    <Fact>
    Public Sub StartBringsNewerAndMissingFilesAndKeepsTheSameVersion()
        Using server As New StandIn
            File.Copy(sNew, Path.Combine(server.Folder, "LormeLio.exe"))
            File.Copy(sNew, Path.Combine(server.Folder, "Same.dll"))
            File.WriteAllText(Path.Combine(server.Folder, "new.txt"), "new file")
            Dim sLocal As String = Ui.NewFolder()
            File.Copy(sOld, Path.Combine(sLocal, "LormeLio.exe"))
            ' Same.dll is the same file on both sides, so the versions are equal and it must not
            ' be downloaded.
            File.Copy(sNew, Path.Combine(sLocal, "Same.dll"))
            ' The write time is kept so that the assertion below can show Same.dll was never
            ' rewritten, not just that its bytes still match.
            Dim sameTime As Date = File.GetLastWriteTime(Path.Combine(sLocal, "Same.dll"))
            Dim sLog As String = "", sSecondLog As String = ""
            Ui.Run(sLocal, Sub()
                               Dim frm As CheckUpdate.frmMain = StartUpdate()
                               sLog = frm.txtDownloadLog.Text
                               ' The log is cleared so that the second run's lines can be checked
                               ' apart from the first. By then LormeLio.exe locally already equals
                               ' the server copy.
                               frm.txtDownloadLog.Clear()
                               frm.btnStart.PerformClick()
                               sSecondLog = frm.txtDownloadLog.Text
                               frm.Close()
                           End Sub, DialogResult.No)

            Assert.Contains("服务器上的文件共有3个！", sLog)
            Assert.Contains("LormeLio.exe已被更新！", sLog)
            Assert.Contains("new.txt已被更新！", sLog)
            Assert.Contains("服务器上没有程序Same.dll的新版本！", sLog)
            Assert.Equal(File.ReadAllBytes(sNew), File.ReadAllBytes(Path.Combine(sLocal, "LormeLio.exe")))
            Assert.Equal("new file", File.ReadAllText(Path.Combine(sLocal, "new.txt")))
            ' An unchanged write time means the equal version was skipped rather than copied over
            ' with identical bytes.
            Assert.Equal(sameTime, File.GetLastWriteTime(Path.Combine(sLocal, "Same.dll")))
            ' Directory.GetFiles throws on a missing folder, so this also requires the run to
            ' leave an Update folder behind, and it must be empty.
            Assert.Empty(Directory.GetFiles(Path.Combine(sLocal, "Update")))
            Assert.DoesNotContain("已被更新", sSecondLog)
            ' After the first run, LormeLio.exe is reported as having no newer version on the
            ' server, which shows the comparison now sees equal versions.
            Assert.Contains("服务器上没有程序LormeLio.exe的新版本！", sSecondLog)
            Assert.Equal({"程序更新完成，现在要启动主程序吗？"}, Ui.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' Writes an assembly of the given file version as sFile.
    ''' </summary>
    Private Shared Sub WriteVersion(ByVal sFile As String, ByVal sVersion As String)
        ' Each assembly gets a fresh GUID name, so repeated calls in one application domain never
        ' define the same assembly name twice. Save mode writes into the target file's directory.
        Dim builder As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName(Guid.NewGuid.ToString("N")), AssemblyBuilderAccess.Save, Path.GetDirectoryName(sFile))
        ' The requested version goes in only as AssemblyFileVersionAttribute, so it becomes the
        ' file version and not the assembly version.
        builder.SetCustomAttribute(New CustomAttributeBuilder(GetType(AssemblyFileVersionAttribute).GetConstructor({GetType(String)}), {sVersion}))
        ' The module's file name is the target file name, so the saved assembly is a single file
        ' at sFile.
        builder.DefineDynamicModule("m", Path.GetFileName(sFile))
        ' DefineVersionInfoResource turns the assembly attributes into a Win32 version resource.
        ' Without it the written file carries no file version for the updater to read.
        builder.DefineVersionInfoResource()
        builder.Save(Path.GetFileName(sFile))
    End Sub

    <Fact>
    Public Sub VersionPartsAreComparedAsNumbers()
        Using server As New StandIn
            WriteVersion(Path.Combine(server.Folder, "LormeLio.exe"), "1.0.100.0")
            WriteVersion(Path.Combine(server.Folder, "Older.dll"), "1.0.99.0")
            Dim sLocal As String = Ui.NewFolder()
            WriteVersion(Path.Combine(sLocal, "LormeLio.exe"), "1.0.99.0")
            WriteVersion(Path.Combine(sLocal, "Older.dll"), "1.0.100.0")
            Dim sLog As String = ""
            Ui.Run(sLocal, Sub() sLog = StartUpdate().txtDownloadLog.Text)

            ' The log writes each version part padded to at least two digits: 1 becomes 01, 0
            ' becomes 00, and 100 stays 100.
            Assert.Contains("LormeLio.exe的新版本：01.00.100.00", sLog)
            Assert.Contains("LormeLio.exe已被更新！", sLog)
            Assert.Contains("服务器上没有程序Older.dll的新版本！", sLog)
            Assert.Equal(File.ReadAllBytes(Path.Combine(server.Folder, "LormeLio.exe")), File.ReadAllBytes(Path.Combine(sLocal, "LormeLio.exe")))
        End Using
    End Sub

    ''' <summary>
    ''' The server's CheckUpdate.exe is newer than the local one, yet it must be neither checked nor
    ''' replaced. A zero-length download must be reported and never copied into the local folder.
    ''' </summary>
    <Fact>
    Public Sub CheckUpdateItselfIsSkippedAndAnEmptyDownloadIsNotCopied()
        Using server As New StandIn
            File.Copy(sNew, Path.Combine(server.Folder, "CheckUpdate.exe"))
            File.WriteAllText(Path.Combine(server.Folder, "empty.txt"), "")
            Dim sLocal As String = Ui.NewFolder()
            File.Copy(sOld, Path.Combine(sLocal, "CheckUpdate.exe"))
            Dim sLog As String = ""
            Ui.Run(sLocal, Sub() sLog = StartUpdate().txtDownloadLog.Text)

            ' No "check file" line for CheckUpdate.exe means it is passed over before any version
            ' comparison.
            Assert.DoesNotContain("检查文件：CheckUpdate.exe", sLog)
            Assert.Equal(File.ReadAllBytes(sOld), File.ReadAllBytes(Path.Combine(sLocal, "CheckUpdate.exe")))
            Assert.Contains("empty.txt下载后的文件大小为０或不完整！请重新下载，此次没有更新该文件。", sLog)
            Assert.False(File.Exists(Path.Combine(sLocal, "empty.txt")))
        End Using
    End Sub

    ''' <summary>
    ''' No StandIn instance is opened here, only StandIn.Unreachable is called. The run must log an
    ''' exception while getting the service, and the Start button must end up enabled again.
    ''' </summary>
    <Fact>
    Public Sub AnUnreachableServerIsLoggedAndTheButtonComesBack()
        StandIn.Unreachable()
        Dim sLocal As String = Ui.NewFolder()
        Dim sLog As String = "", bEnabled As Boolean
        Ui.Run(sLocal, Sub()
                           Dim frm As CheckUpdate.frmMain = StartUpdate()
                           sLog = frm.txtDownloadLog.Text
                           ' Enabled is read after the click has returned, so it reflects the
                           ' button's state once the failed run is over.
                           bEnabled = frm.btnStart.Enabled
                       End Sub)

        Assert.Contains("获取服务时，程序出现异常！", sLog)
        Assert.True(bEnabled)
    End Sub
End Class
