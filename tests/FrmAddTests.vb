Imports System.Reflection
Imports System.Xml
Imports LormeLio

''' <summary>
''' Adding and editing an item in frmAdd, opened from the main window's New and Edit, with the
''' stand-in browser engine loaded as the program loads it.
''' </summary>
Public Class FrmAddTests
    ''' <summary>
    ''' EditableItem holds one item with every field filled. Content is stored escaped and comes
    ''' back as the markup "&lt;i&gt;旧内容&lt;/i&gt;". Alert and Processed are spelled "False" and
    ''' "true". GroupID and the two user IDs let the edit test check that fields the dialog doesn't
    ''' show stay as they were.
    ''' </summary>
    Private Const EditableItem As String = "<root><ToDoItem><ItemID>e1</ItemID><Title>旧标题</Title><StartTime>2026-01-02 08:00:00</StartTime><EndTime>2026-01-03 09:00:00</EndTime>" &
        "<Alert>False</Alert><Processed>true</Processed><Content>&lt;i&gt;旧内容&lt;/i&gt;</Content><Important>Low</Important><GroupID>g1</GroupID><FromGroupUserID>u1</FromGroupUserID>" &
        "<ToGroupUserID>u2</ToGroupUserID><LastUpdateTime>2026-01-01 00:00:00</LastUpdateTime></ToDoItem></root>"

    ''' <summary>
    ''' Opens frmAdd from the main window's menu item and acts on it while it is shown.
    ''' </summary>
    Private Shared Sub OpenFrmAdd(ByVal sFolder As String, ByVal menu As Func(Of frmMain, ToolStripMenuItem), ByVal steps As Action(Of frmAdd), Optional ByVal after As Action(Of frmMain) = Nothing)
        ' The steps are handed over before the menu item is clicked, because the click is what
        ' opens frmAdd. The after action runs once PerformClick has returned, still inside
        ' WithMainForm, so it sees the main list after the dialog's work.
        Ui.OnDialog(Of frmAdd)(steps)
        LormeLioTests.WithMainForm(sFolder, Sub(frm)
                                                ' The first item is selected so that Edit has
                                                ' something to act on. With an empty "<root/>" file
                                                ' there is no node, and the selection is Nothing.
                                                frm.tvMain.SelectedNode = If(frm.tvMain.Nodes.Count > 0, frm.tvMain.Nodes(0), Nothing)
                                                menu(frm).PerformClick()
                                                If after IsNot Nothing Then after(frm)
                                            End Sub)
    End Sub

    Private Shared Sub PressCtrlS(ByVal frm As frmAdd)
        ' Calling the protected OnKeyDown directly raises the form's KeyDown with Ctrl+S,
        ' bypassing keyboard message routing, so focus and KeyPreview play no part.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.Control Or Keys.S)})
    End Sub

    ''' <summary>
    ''' The file is loaded from disk on each call, so counts show what the dialog actually wrote,
    ''' not what it holds in memory.
    ''' </summary>
    Private Shared Function ItemNodes(ByVal sFolder As String) As XmlNodeList
        Return LormeLioTests.Items(sFolder, "XMLToDo.xml").SelectNodes("/root/ToDoItem")
    End Function

    ''' <summary>
    ''' One item is added through New. The test checks that the date pickers display "yyyy-MM-dd
    ''' HH:mm:ss" and that the list shows the bare title under default settings. It also checks that
    ''' every field lands in XMLToDo.xml.
    ''' </summary>
    <Fact>
    Public Sub SaveAndCloseAppendsTheItemAndTheListShowsIt()
        Dim sFolder As String = LormeLioTests.ProgramFolder("<root/>")
        Dim startTime As New Date(2026, 5, 1, 13, 30, 0), endTime As New Date(2026, 5, 2, 15, 0, 0)
        Dim result As DialogResult, sList As String = "", sTimes As String = ""
        Dim bButtonInView As Boolean
        OpenFrmAdd(sFolder, Function(frm) frm.mnuNew, Sub(frm)
                                                           ' The group box's bottom edge must lie within the
                                                           ' client area, so the controls at its foot are not
                                                           ' cut off at the form's size.
                                                           bButtonInView = frm.GbMain.Bottom <= frm.ClientSize.Height
                                                           frm.txtTitle.Text = "开会"
                                                           frm.dtpStart.Value = startTime
                                                           frm.dtpEnd.Value = endTime
                                                           sTimes = frm.dtpStart.Text & "|" & frm.dtpEnd.Text
                                                           frm.radioHigh.Checked = True
                                                           frm.chkAlert.Checked = True
                                                           frm.wb.Document.Body.InnerHtml = "<p>议程</p>"
                                                           frm.btnSave.PerformClick()
                                                           result = frm.DialogResult
                                                       End Sub, Sub(frm) sList = frm.tvMain.Nodes(0).Text)

        Assert.True(bButtonInView)
        Assert.Equal("2026-05-01 13:30:00|2026-05-02 15:00:00", sTimes)
        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("开会", sList)
        Dim item As XmlNode = ItemNodes(sFolder).Cast(Of XmlNode).Single
        ' A new item's ItemID must parse as a GUID.
        Assert.True(Guid.TryParse(item.SelectSingleNode("ItemID").InnerText, Nothing))
        Assert.Equal("开会", item.SelectSingleNode("Title").InnerText)
        ' The times are compared against Date.ToString in the current culture, so the stored text
        ' follows the machine's culture, not a fixed format.
        Assert.Equal(startTime.ToString, item.SelectSingleNode("StartTime").InnerText)
        Assert.Equal(endTime.ToString, item.SelectSingleNode("EndTime").InnerText)
        ' Alert is written as "True" and Processed as "false": two different spellings of a
        ' Boolean in the same item, both asserted.
        Assert.Equal("True", item.SelectSingleNode("Alert").InnerText)
        Assert.Equal("false", item.SelectSingleNode("Processed").InnerText)
        Assert.Equal("<p>议程</p>", item.SelectSingleNode("Content").InnerText)
        Assert.Equal("High", item.SelectSingleNode("Important").InnerText)
        ' GroupID is written even for a new item, as an empty element.
        Assert.Equal("", item.SelectSingleNode("GroupID").InnerText)
    End Sub

    ''' <summary>
    ''' TsSave writes without closing the dialog. The later Ctrl+S then writes again and closes with
    ''' OK. A single item carrying the second title shows the second save rewrote the first item
    ''' instead of adding another.
    ''' </summary>
    <Fact>
    Public Sub SaveOnlyKeepsTheDialogOpenAndCtrlSSavesTheSameItemAndCloses()
        Dim sFolder As String = LormeLioTests.ProgramFolder("<root/>")
        Dim bOpenAfterSave As Boolean, savedAfterSave As Integer, result As DialogResult
        OpenFrmAdd(sFolder, Function(frm) frm.mnuNew, Sub(frm)
                                                           frm.txtTitle.Text = "仅保存"
                                                           frm.TsSave.PerformClick()
                                                           bOpenAfterSave = frm.Visible
                                                           savedAfterSave = ItemNodes(sFolder).Count
                                                           frm.txtTitle.Text = "再保存"
                                                           PressCtrlS(frm)
                                                           result = frm.DialogResult
                                                       End Sub)

        Assert.True(bOpenAfterSave)
        Assert.Equal(1, savedAfterSave)
        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("再保存", ItemNodes(sFolder).Cast(Of XmlNode).Single.SelectSingleNode("Title").InnerText)
    End Sub

    <Fact>
    Public Sub ABlankTitleIsRefusedAndNothingIsWritten()
        Dim sFolder As String = LormeLioTests.ProgramFolder("<root/>")
        Dim bOpen As Boolean, savedAfterRefusal As Integer, result As DialogResult
        OpenFrmAdd(sFolder, Function(frm) frm.mnuNew, Sub(frm)
                                                           frm.txtTitle.Text = "   "
                                                           frm.wb.Document.Body.InnerHtml = "<p>带上病历</p>"
                                                           frm.btnSave.PerformClick()
                                                           bOpen = frm.Visible
                                                           savedAfterRefusal = ItemNodes(sFolder).Count
                                                           frm.txtTitle.Text = "Call dentist"
                                                           frm.btnSave.PerformClick()
                                                           result = frm.DialogResult
                                                           ' Cancel is pressed only when the second save did
                                                           ' not close the dialog with OK. This keeps a failing
                                                           ' save from leaving the dialog open, so the
                                                           ' assertions below can report it.
                                                           If result <> DialogResult.OK Then frm.btnCancel.PerformClick()
                                                       End Sub)

        Assert.True(bOpen)
        Assert.Equal({"标题不允许为空。"}, Ui.Messages)
        Assert.Equal(0, savedAfterRefusal)
        Assert.Equal(DialogResult.OK, result)
        Dim item As XmlNode = ItemNodes(sFolder).Cast(Of XmlNode).Single
        Assert.Equal("Call dentist", item.SelectSingleNode("Title").InnerText)
        Assert.Equal("<p>带上病历</p>", item.SelectSingleNode("Content").InnerText)
    End Sub

    ''' <summary>
    ''' Edit must fill the dialog from the selected item: title, Low importance, StartTime and
    ''' unescaped content. Saving must then rewrite that same element, keeping ItemID, Processed and
    ''' the group fields, and changing LastUpdateTime.
    ''' </summary>
    <Fact>
    Public Sub EditLoadsTheItemAndRewritesItsFieldsInPlace()
        Dim sFolder As String = LormeLioTests.ProgramFolder(EditableItem)
        Dim sTitle As String = "", bLow As Boolean, loadedStart As Date, sContent As String = ""
        OpenFrmAdd(sFolder, Function(frm) frm.mnuEdit, Sub(frm)
                                                            sTitle = frm.txtTitle.Text
                                                            bLow = frm.RadioLow.Checked
                                                            loadedStart = frm.dtpStart.Value
                                                            sContent = frm.wb.Document.Body.InnerHtml
                                                            frm.txtTitle.Text = "新标题"
                                                            frm.radioNormal.Checked = True
                                                            frm.wb.Document.Body.InnerHtml = "新内容"
                                                            frm.btnSave.PerformClick()
                                                        End Sub)

        Assert.Equal("旧标题", sTitle)
        Assert.True(bLow)
        Assert.Equal(New Date(2026, 1, 2, 8, 0, 0), loadedStart)
        Assert.Equal("<i>旧内容</i>", sContent)
        Dim item As XmlNode = ItemNodes(sFolder).Cast(Of XmlNode).Single
        Assert.Equal("e1", item.SelectSingleNode("ItemID").InnerText)
        Assert.Equal("新标题", item.SelectSingleNode("Title").InnerText)
        Assert.Equal("Normal", item.SelectSingleNode("Important").InnerText)
        Assert.Equal("新内容", item.SelectSingleNode("Content").InnerText)
        ' LastUpdateTime only has to differ from the seed value, since the new value depends on
        ' the clock.
        Assert.NotEqual("2026-01-01 00:00:00", item.SelectSingleNode("LastUpdateTime").InnerText)
        Assert.Equal("true", item.SelectSingleNode("Processed").InnerText)
        Assert.Equal("g1", item.SelectSingleNode("GroupID").InnerText)
        Assert.Equal("u1", item.SelectSingleNode("FromGroupUserID").InnerText)
        Assert.Equal("u2", item.SelectSingleNode("ToGroupUserID").InnerText)
    End Sub

    <Fact>
    Public Sub EditOfAnItemIDThatIsNotInTheFileChangesNothing()
        Dim sFolder As String = LormeLioTests.ProgramFolder(EditableItem)
        Dim before As String = ItemNodes(sFolder).Cast(Of XmlNode).Single.OuterXml
        Dim result As DialogResult
        Ui.Run(sFolder, Sub()
                            Dim frm As New frmAdd With {.editStatus = "EDIT", .editItemID = "none"}
                            frm.Show()
                            ' Nothing is typed until frm.wb.Document is non-null, so the save runs
                            ' with the document in place.
                            Ui.WaitFor(Function() frm.wb.Document IsNot Nothing)
                            frm.txtTitle.Text = "别的"
                            frm.btnSave.PerformClick()
                            result = frm.DialogResult
                        End Sub)

        Assert.Empty(Ui.Messages)
        Assert.Equal(DialogResult.OK, result)

        Assert.Equal(before, ItemNodes(sFolder).Cast(Of XmlNode).Single.OuterXml)
    End Sub

    ''' <summary>
    ''' Each importance gets a fresh folder. It is saved through New and then reopened through Edit.
    ''' The stored text must be the English name, and the checked radio button's Text must be its
    ''' label: High maps to 高, Normal to 中 and Low to 低.
    ''' </summary>
    <Fact>
    Public Sub ImportanceIsWrittenAndReadBack()
        For Each sImportant As String In {"High", "Normal", "Low"}
            Dim sFolder As String = LormeLioTests.ProgramFolder("<root/>")
            OpenFrmAdd(sFolder, Function(frm) frm.mnuNew, Sub(frm)
                                                               frm.txtTitle.Text = sImportant
                                                               ' All three buttons are set explicitly rather than
                                                               ' relying on a default choice, so the only checked
                                                               ' one is the importance under test.
                                                               frm.radioHigh.Checked = (sImportant = "High")
                                                               frm.radioNormal.Checked = (sImportant = "Normal")
                                                               frm.RadioLow.Checked = (sImportant = "Low")
                                                               frm.btnSave.PerformClick()
                                                           End Sub)
            Dim checkedName As String = ""
            OpenFrmAdd(sFolder, Function(frm) frm.mnuEdit, Sub(frm)
                                                                ' Single throws unless exactly one of the three
                                                                ' buttons is checked after loading.
                                                                checkedName = {frm.radioHigh, frm.radioNormal, frm.RadioLow}.Single(Function(r) r.Checked).Text
                                                                frm.btnCancel.PerformClick()
                                                            End Sub)
            Assert.Equal(sImportant, ItemNodes(sFolder)(0).SelectSingleNode("Important").InnerText)
            Assert.Equal(If(sImportant = "High", "高", If(sImportant = "Normal", "中", "低")), checkedName)
        Next
    End Sub

    ''' <summary>
    ''' Five characters typed and 15 shown as left means the counter works from a limit of 20, and
    ''' it updates as the text changes.
    ''' </summary>
    <Fact>
    Public Sub TheTitleCounterShowsTheCharactersLeft()
        Dim sFolder As String = LormeLioTests.ProgramFolder("<root/>")
        Dim sLeft As String = ""
        OpenFrmAdd(sFolder, Function(frm) frm.mnuNew, Sub(frm)
                                                           frm.txtTitle.Text = "12345"
                                                           sLeft = frm.lblRemainNums.Text
                                                           frm.btnCancel.PerformClick()
                                                       End Sub)
        Assert.Equal("15", sLeft)
    End Sub
End Class
