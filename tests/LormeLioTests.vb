Imports System.Reflection
Imports System.Xml
Imports LormeLio

''' <summary>
''' LormeLio's main window and the windows it opens, as the program joins them: frmMain is the
''' default instance that frmSettings uses.
''' </summary>
Public Class LormeLioTests
    ''' <summary>
    ''' Item a1 has both times, escaped bold content and High importance. Item b2 has no StartTime,
    ''' empty content and Low importance. Together they cover the list suffix both with and without
    ''' the chosen time.
    ''' </summary>
    Public Const TwoItems As String = "<root>" &
        "<ToDoItem><ItemID>a1</ItemID><Title>买菜</Title><StartTime>2026-03-07 09:00:00</StartTime><EndTime>2026-03-08 10:00:00</EndTime><Content>&lt;b&gt;菜单&lt;/b&gt;</Content><Important>High</Important></ToDoItem>" &
        "<ToDoItem><ItemID>b2</ItemID><Title>写报告</Title><EndTime>2026-12-24 10:00:00</EndTime><Content></Content><Important>Low</Important></ToDoItem>" &
        "</root>"

    ''' <summary>
    ''' A folder of the program's own with the given XMLToDo.xml (and ToDoDeleted.xml when given),
    ''' and the settings as they are when the program is new.
    ''' </summary>
    Public Shared Function ProgramFolder(ByVal sToDo As String, Optional ByVal sDeleted As String = Nothing) As String
        ' Items go in an ItemFiles subfolder of the new folder, where the program and Items look
        ' for them.
        Dim sFolder As String = Ui.NewFolder()
        Directory.CreateDirectory(Path.Combine(sFolder, "ItemFiles"))
        File.WriteAllText(Path.Combine(sFolder, "ItemFiles", "XMLToDo.xml"), sToDo)
        If sDeleted IsNot Nothing Then File.WriteAllText(Path.Combine(sFolder, "ItemFiles", "ToDoDeleted.xml"), sDeleted)
        ' Settings are reset after the files are written. They are kept per user, not per folder,
        ' so without this a value saved by an earlier test would carry over.
        SetDefaultSettings()
        Return sFolder
    End Function

    ''' <summary>
    ''' Gives the program the user settings of a new user: no saved user settings file.
    ''' </summary>
    Public Shared Sub SetDefaultSettings()
        ' Every user.config under any Tests_* folder beneath local application data is deleted,
        ' searching the whole tree. File.Delete does not throw when a folder holds no such file.
        For Each sFolder As String In Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Tests_*", SearchOption.AllDirectories)
            File.Delete(Path.Combine(sFolder, "user.config"))
        Next
        ' Reload drops the values held in memory. With the files gone, it falls back to the
        ' defaults.
        LormeLio.My.MySettings.Default.Reload()
    End Sub

    ''' <summary>
    ''' Items throws if the file or the ItemFiles folder is missing, so the asserts that use it also
    ''' prove the file exists.
    ''' </summary>
    Public Shared Function Items(ByVal sFolder As String, ByVal sFile As String) As XmlDocument
        Dim doc As New XmlDocument
        doc.Load(Path.Combine(sFolder, "ItemFiles", sFile))
        Return doc
    End Function

    ''' <summary>
    ''' Only top-level nodes are read.
    ''' </summary>
    Private Shared Function NodeTexts(ByVal tv As TreeView) As String()
        Return tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray
    End Function

    ''' <summary>
    ''' Runs the test's steps on the program's main window, shown as the program shows it.
    ''' </summary>
    Public Shared Sub WithMainForm(ByVal sFolder As String, ByVal steps As Action(Of frmMain))
        ' The form comes from My.Forms, the default instance that other windows reach as frmMain.
        ' It is closed in Finally so that a failing step does not leave it open for the next test.
        ' Once the closed form is disposed, My.Forms hands out a new one on next access.
        Ui.Run(sFolder, Sub()
                            Dim frm As frmMain = LormeLio.My.MyProject.Forms.frmMain
                            frm.Show()
                            Try
                                steps(frm)
                            Finally
                                frm.Close()
                            End Try
                        End Sub)
    End Sub

    ''' <summary>
    ''' The settings are changed before the window is shown, and it must pick them up as it opens.
    ''' An end time of 2026-03-08 10:00:00 shows as "(3-8)", month and day without leading zeros.
    ''' Each node's Tag holds its ItemID. An Opacity setting of 80 becomes a form opacity of 0.8.
    ''' </summary>
    <Fact>
    Public Sub StartListsTheItemsInTheListColoursWithTheTimeSuffix()
        Dim sFolder As String = ProgramFolder(TwoItems)
        With LormeLio.My.MySettings.Default
            .ShowTimeInList = "EndTime"
            .ListBackColor = Color.Yellow
            .ListForeColor = Color.Blue
            .Opacity = 80
        End With
        WithMainForm(sFolder, Sub(frm)
                                  Assert.Equal({"买菜(3-8)", "写报告(12-24)"}, NodeTexts(frm.tvMain))
                                  Assert.Equal({"a1", "b2"}, frm.tvMain.Nodes.Cast(Of TreeNode).Select(Function(n) CStr(n.Tag)))
                                  Assert.Equal(Color.Yellow, frm.tvMain.BackColor)
                                  Assert.Equal(Color.Blue, frm.tvMain.ForeColor)
                                  Assert.Equal(0.8, frm.Opacity, 2)
                              End Sub)
    End Sub

    ''' <summary>
    ''' With StartTime chosen, a1 shows "(3-7)". b2 has no StartTime element, so it shows its title
    ''' with no brackets.
    ''' </summary>
    <Fact>
    Public Sub AnItemWithoutTheChosenTimeShowsItsTitleAlone()
        Dim sFolder As String = ProgramFolder(TwoItems)
        LormeLio.My.MySettings.Default.ShowTimeInList = "StartTime"
        WithMainForm(sFolder, Sub(frm) Assert.Equal({"买菜(3-7)", "写报告"}, NodeTexts(frm.tvMain)))
    End Sub

    ''' <summary>
    ''' The folder has no ItemFiles at all. The window must open with an empty list and create
    ''' XMLToDo.xml with an empty root element.
    ''' </summary>
    <Fact>
    Public Sub AMissingItemFileIsCreatedEmpty()
        Dim sFolder As String = Ui.NewFolder()
        SetDefaultSettings()
        WithMainForm(sFolder, Sub(frm) Assert.Empty(frm.tvMain.Nodes))
        Assert.Equal("root", Items(sFolder, "XMLToDo.xml").DocumentElement.Name)
    End Sub

    <Fact>
    Public Sub DeleteMovesTheItemIntoTheDeletedFile()
        Dim sFolder As String = ProgramFolder(TwoItems)
        WithMainForm(sFolder, Sub(frm)
                                  frm.tvMain.SelectedNode = frm.tvMain.Nodes(0)
                                  frm.mnuDelete.PerformClick()
                                  Assert.Equal({"写报告"}, NodeTexts(frm.tvMain))
                              End Sub)
        Assert.Null(Items(sFolder, "XMLToDo.xml").SelectSingleNode("//ToDoItem[ItemID='a1']"))
        Assert.Equal("买菜", Items(sFolder, "ToDoDeleted.xml").SelectSingleNode("/root/ToDoItem[ItemID='a1']/Title").InnerText)
    End Sub

    ''' <summary>
    ''' The deleted file holds both items, so the root reads 已删除(2). Selecting its first child fills
    ''' txtInfo with a1's fields and shows the unescaped content.
    ''' </summary>
    <Fact>
    Public Sub DeletedItemsListsThemAndShowsTheSelectedOne()
        Dim sFolder As String = ProgramFolder("<root/>", TwoItems)
        Dim sRoot As String = "", sInfo As String = "", highColor As Color, sContent As String = ""
        Ui.OnDialog(Of frmOldItem)(Sub(frm)
                                       sRoot = frm.tvMain.Nodes(0).Text
                                       frm.tvMain.SelectedNode = frm.tvMain.Nodes(0).Nodes(0)
                                       sInfo = frm.txtInfo.Text
                                       ' One character at the start of the importance line is
                                       ' selected, so that SelectionColor reports the colour used
                                       ' for High, which must be blue.
                                       frm.txtInfo.Select(frm.txtInfo.Text.IndexOf("重要性：高"), 1)
                                       highColor = frm.txtInfo.SelectionColor
                                       sContent = frm.WBContent.Document.Body.InnerHtml
                                       frm.Close()
                                   End Sub)
        WithMainForm(sFolder, Sub(frm) frm.mnuOldItem.PerformClick())
        Assert.Equal("已删除(2)", sRoot)
        Assert.Contains("事项标题：买菜", sInfo)
        Assert.Contains("加入时间：2026-03-07 09:00:00", sInfo)
        Assert.Contains("提醒时间：2026-03-08 10:00:00", sInfo)
        Assert.Contains("重要性：高", sInfo)
        Assert.Equal(Color.Blue.ToArgb, highColor.ToArgb)
        Assert.Equal("<b>菜单</b>", sContent)
    End Sub

    <Fact>
    Public Sub DeletedItemsCreatesAnEmptyDeletedFile()
        Dim sFolder As String = ProgramFolder("<root/>")
        Dim sRoot As String = ""
        Ui.OnDialog(Of frmOldItem)(Sub(frm)
                                       sRoot = frm.tvMain.Nodes(0).Text
                                       frm.Close()
                                   End Sub)
        WithMainForm(sFolder, Sub(frm) frm.mnuOldItem.PerformClick())
        Assert.Equal("已删除(0)", sRoot)
        Assert.Equal(0, Items(sFolder, "ToDoDeleted.xml").DocumentElement.ChildNodes.Count)
    End Sub

    ''' <summary>
    ''' ItemFiles is removed while the main window is open, before the deleted-items window is
    ''' opened. That window must still open, exactly one message is expected, and selecting the root
    ''' must throw nothing and leave txtInfo empty.
    ''' </summary>
    <Fact>
    Public Sub DeletedItemsWithoutTheItemFolderReportsItAndSelectingTheRootShowsNothing()
        Dim sFolder As String = ProgramFolder("<root/>")
        Dim failure As Exception = Nothing, sInfo As String = Nothing
        Ui.OnDialog(Of frmOldItem)(Sub(frm)
                                       Try
                                           ' The selection is first cleared so that selecting the
                                           ' root is a real change, even if the root was already
                                           ' selected.
                                           frm.tvMain.SelectedNode = Nothing
                                           frm.tvMain.SelectedNode = frm.tvMain.Nodes(0)
                                       Catch ex As Exception
                                           failure = ex
                                       End Try
                                       sInfo = frm.txtInfo.Text
                                       frm.Close()
                                   End Sub)
        WithMainForm(sFolder, Sub(frm)
                                  Directory.Delete(Path.Combine(sFolder, "ItemFiles"), True)
                                  frm.mnuOldItem.PerformClick()
                              End Sub)
        Assert.Null(failure)
        Assert.Equal("", sInfo)
        Assert.Single(Ui.Messages)
    End Sub

    ''' <summary>
    ''' Setting Value does not raise Scroll, which fires only for mouse or keyboard movement.
    ''' OnScroll is invoked through reflection so the form's Scroll handler runs as if the user had
    ''' dragged the slider.
    ''' </summary>
    Private Shared Sub Scroll(ByVal bar As TrackBar, ByVal value As Integer)
        bar.Value = value
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Scrolling to 55 must change the owner window's opacity at once, to 0.55, before OK. After OK
    ''' the list is redrawn with end-time suffixes and the new colours. The values must also survive
    ''' Reload, showing they were saved to disk, with RegInfo left at its default.
    ''' </summary>
    <Fact>
    Public Sub SettingsOkSavesAndTheMainWindowFollows()
        Dim sFolder As String = ProgramFolder(TwoItems)
        Dim opacity As Double
        Ui.OnDialog(Of frmSettings)(Sub(frm)
                                        Scroll(frm.TrackBar1, 55)
                                        opacity = frm.Owner.Opacity
                                        frm.chkShowTime.Checked = True
                                        frm.cmbShowTime.Text = "显示结束时间"
                                        frm.picListBackColor.BackColor = Color.Black
                                        frm.picListForeColor.BackColor = Color.White
                                        frm.btnOk.PerformClick()
                                    End Sub)
        WithMainForm(sFolder, Sub(frm)
                                  frm.mnuSettings.PerformClick()
                                  Assert.Equal({"买菜(3-8)", "写报告(12-24)"}, NodeTexts(frm.tvMain))
                                  Assert.Equal(Color.Black, frm.tvMain.BackColor)
                                  Assert.Equal(Color.White, frm.tvMain.ForeColor)
                              End Sub)
        Assert.Equal(0.55, opacity, 2)
        ' Reload rereads the saved file, so the values checked next come from disk, not from
        ' memory.
        LormeLio.My.MySettings.Default.Reload()
        With LormeLio.My.MySettings.Default
            Assert.Equal(55, .Opacity)
            Assert.Equal("EndTime", .ShowTimeInList)
            Assert.Equal(Color.Black.ToArgb, .ListBackColor.ToArgb)
            Assert.Equal(Color.White.ToArgb, .ListForeColor.ToArgb)
            Assert.Equal("00000000-00000000-00000000", .RegInfo)
        End With
    End Sub

    Private Shared Sub SaveOpacityOnly()
        LormeLio.My.MySettings.Default.Opacity = 55
        LormeLio.My.MySettings.Default.Save()
    End Sub

    Private Shared Sub ReadSettings()
        With LormeLio.My.MySettings.Default
            ' The values travel back as one string through domain data, which holds only data that
            ' can cross domains. Color.Name gives "Window" for the system colour that
            ' ListBackColor defaults to.
            AppDomain.CurrentDomain.SetData("settings", .Opacity & "|" & .RegInfo & "|" & .ShowTimeInList & "|" & .ListBackColor.Name)
        End With
    End Sub

    ''' <summary>
    ''' Each step runs in an application domain of its own, as in a program started anew.
    ''' </summary>
    Private Shared Function InNewProgram(ByVal steps As CrossAppDomainDelegate) As Object
        ' The new domain copies the current setup, so it loads the same assemblies and
        ' configuration and therefore finds the same user.config.
        Dim domain As AppDomain = AppDomain.CreateDomain(AppDomain.CurrentDomain.FriendlyName, Nothing, AppDomain.CurrentDomain.SetupInformation)
        ' DoCallBack runs the step inside the new domain. Both steps passed here are Shared
        ' methods, which need no instance carried across.
        domain.DoCallBack(steps)
        ' The result is read before Unload, since the domain's data goes with it.
        InNewProgram = domain.GetData("settings")
        AppDomain.Unload(domain)
    End Function

    <Fact>
    Public Sub SavingOneSettingKeepsTheOthersAtTheirDefaults()
        SetDefaultSettings()
        InNewProgram(AddressOf SaveOpacityOnly)
        ' The first domain saves only Opacity = 55. A second, fresh domain must read 55 together
        ' with the defaults for the other three: the zero RegInfo, "None" and Window.
        Assert.Equal("55|00000000-00000000-00000000|None|Window", InNewProgram(AddressOf ReadSettings))
    End Sub

    <Fact>
    Public Sub SettingsRestorePositionApplyAndCancel()
        Dim sFolder As String = ProgramFolder(TwoItems)
        Dim location As Point, result As DialogResult
        Ui.OnDialog(Of frmSettings)(Sub(frm)
                                        frm.btnRestorePos.PerformClick()
                                        location = frm.Owner.Location
                                        frm.chkShowTime.Checked = True
                                        frm.btnApply.PerformClick()
                                        frm.chkShowTime.Checked = False
                                        frm.btnCancel.PerformClick()
                                        result = frm.DialogResult
                                    End Sub)
        WithMainForm(sFolder, Sub(frm) frm.mnuSettings.PerformClick())
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Assert.Equal(New Point(area.Width - 240, area.Height - 480), location)
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Equal("StartTime", LormeLio.My.MySettings.Default.ShowTimeInList)
    End Sub

    ''' <summary>
    ''' Each saved choice must show in the dialog: "None" leaves the box unchecked, and the other
    ''' two select the matching combo text.
    ''' </summary>
    <Fact>
    Public Sub SettingsShowTheSavedTimeChoiceAndSaveItBack()
        For Each sShowTime As String In {"None", "StartTime", "EndTime"}
            Dim sFolder As String = ProgramFolder(TwoItems)
            LormeLio.My.MySettings.Default.ShowTimeInList = sShowTime
            Dim bChecked As Boolean, sText As String = ""
            Ui.OnDialog(Of frmSettings)(Sub(frm)
                                            bChecked = frm.chkShowTime.Checked
                                            sText = frm.cmbShowTime.Text
                                            ' The setting is blanked inside the dialog, so the
                                            ' value found after OK can only have come from the
                                            ' dialog's own controls.
                                            LormeLio.My.MySettings.Default.ShowTimeInList = ""
                                            frm.btnOk.PerformClick()
                                        End Sub)
            WithMainForm(sFolder, Sub(frm) frm.mnuSettings.PerformClick())
            Assert.Equal(sShowTime <> "None", bChecked)
            If sShowTime <> "None" Then Assert.Equal(If(sShowTime = "StartTime", "显示开始时间", "显示结束时间"), sText)
            Assert.Equal(sShowTime, LormeLio.My.MySettings.Default.ShowTimeInList)
        Next
    End Sub
End Class
