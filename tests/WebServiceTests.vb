Imports System.Threading
Imports System.Xml
Imports LormeLio
Imports LormeLio.com.lormelio.ws
Imports TransInfo.com.lormelio.ws

''' <summary>
''' The item and registration web services through their clients, against the stand-in server:
''' LormeLio's save to the web, the TransInfo library, and the registration check.
''' </summary>
Public Class WebServiceTests
    Private Const RegisteredLooking As String = "12345678-12345678-12345678"

    ''' <summary>
    ''' Adds (or, with the main window's Edit, edits) the first item in frmAdd and saves it.
    ''' </summary>
    Private Shared Function SaveInFrmAdd(ByVal sFolder As String, ByVal bEdit As Boolean, ByVal sTitle As String) As Boolean
        ' Set by the dialog action on the UI thread during the Run inside WithMainForm and read
        ' only after that Run returns; it stays False if frmAdd is never shown.
        Dim bWebEnabled As Boolean
        ' Registered before the main window runs, because Run clears pending dialog actions when
        ' its work ends; the watcher then acts once frmAdd has been shown.
        Ui.OnDialog(Of frmAdd)(Sub(frm)
                                   bWebEnabled = frm.chkSaveToWeb.Enabled
                                   frm.txtTitle.Text = sTitle
                                   frm.btnSave.PerformClick()
                               End Sub)
        LormeLioTests.WithMainForm(sFolder, Sub(frm)
                                                If bEdit Then
                                                    ' Edit acts on the selected node, so the first node
                                                    ' must be the item the earlier save created.
                                                    frm.tvMain.SelectedNode = frm.tvMain.Nodes(0)
                                                    frm.mnuEdit.PerformClick()
                                                Else
                                                    frm.mnuNew.PerformClick()
                                                End If
                                            End Sub)
        ' Whether frmAdd offered its save-to-web box, which the callers compare against the
        ' RegInfo setting.
        Return bWebEnabled
    End Function

    <Fact>
    Public Sub SaveToTheWebStoresTheItemAndAnEditReplacesIt()
        Using server As New StandIn
            Dim sFolder As String = LormeLioTests.ProgramFolder("<root/>")
            ' With this value frmAdd enables its save-to-web box, yet the registration check in
            ' the last test still refuses it.
            LormeLio.My.MySettings.Default.RegInfo = RegisteredLooking
            Assert.True(SaveInFrmAdd(sFolder, False, "网上事项"))
            ' The program assigns the ID, so it is read back from the local file to match it
            ' against the web copy.
            Dim sItemID As String = LormeLioTests.Items(sFolder, "XMLToDo.xml").SelectSingleNode("//ItemID").InnerText
            ' The second argument selects rows by the flag that NewItems puts in its Boolean
            ' column; a new item is found under False.
            Dim stored As DataSetItemList.ItemListDataTable = New Service().GetItemList(RegisteredLooking, False)
            Assert.Equal(sItemID, stored.Cast(Of DataSetItemList.ItemListRow).Single.ItemID)
            Assert.Equal("网上事项", stored.Cast(Of DataSetItemList.ItemListRow).Single.Title)

            ' An edit must replace the stored row, not add one; Single fails if two rows come
            ' back.
            SaveInFrmAdd(sFolder, True, "改过的事项")
            stored = New Service().GetItemList(RegisteredLooking, False)
            Assert.Equal(sItemID, stored.Cast(Of DataSetItemList.ItemListRow).Single.ItemID)
            Assert.Equal("改过的事项", stored.Cast(Of DataSetItemList.ItemListRow).Single.Title)
            ' No message box shows that both web saves succeeded.
            Assert.Empty(Ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub TheDefaultRegInfoDisablesTheWebBoxAndSendsNothing()
        Using server As New StandIn
            Dim sFolder As String = LormeLioTests.ProgramFolder("<root/>")
            Assert.False(SaveInFrmAdd(sFolder, False, "本地事项"))
            Assert.Empty(New Service().GetItemList(LormeLio.My.MySettings.Default.RegInfo, False))
            Assert.Equal(1, LormeLioTests.Items(sFolder, "XMLToDo.xml").SelectNodes("//ToDoItem").Count)
        End Using
    End Sub

    <Fact>
    Public Sub WithTheServerDownTheLocalSaveStandsAndTheUserIsTold()
        StandIn.Unreachable()
        Dim sFolder As String = LormeLioTests.ProgramFolder("<root/>")
        LormeLio.My.MySettings.Default.RegInfo = RegisteredLooking
        SaveInFrmAdd(sFolder, False, "离线事项")
        Assert.Equal("离线事项", LormeLioTests.Items(sFolder, "XMLToDo.xml").SelectSingleNode("//Title").InnerText)
        ' Single also checks that exactly one message box was shown.
        Assert.EndsWith(vbCrLf & "请检查您的网络是否正常！这条数据没有保存到网上。", Ui.Messages.Single)
    End Sub

    ''' <summary>
    ''' Each item gives an ID, a title and a flag; the other columns get fixed values or Now, and
    ''' the table is filed under sRegID.
    ''' </summary>
    Private Shared Function NewItems(ByVal sRegID As String, ByVal ParamArray items()() As Object) As DataSetItemList.ItemListDataTable
        Dim table As New DataSetItemList.ItemListDataTable
        For Each item() As Object In items
            table.AddItemListRow(CStr(item(0)), CStr(item(1)), "", "", "", "Normal", Now, Now, sRegID, "false", CBool(item(2)), Now)
        Next
        Return table
    End Function

    <Fact>
    Public Sub TransInfoReadsAndUpdatesTheItemsOfARegID()
        Using server As New StandIn
            Dim service As New Service
            Assert.Empty(service.GetItemList("R1", False))
            Assert.True(service.UpdateItem(NewItems("R1", {"i1", "one", False}, {"i2", "two", True})))
            ' Items of R2 must not show in the lists of R1 below.
            Assert.True(service.UpdateItem(NewItems("R2", {"i3", "other", False})))
            Assert.Equal({"one"}, service.GetItemList("R1", False).Cast(Of DataSetItemList.ItemListRow).Select(Function(r) r.Title))
            Assert.Equal({"two"}, service.GetItemList("R1", True).Cast(Of DataSetItemList.ItemListRow).Select(Function(r) r.Title))
            Assert.Empty(service.GetItemList("unknown", False))

            ' Sending an existing ID again replaces that item's title rather than adding a row.
            Assert.True(service.UpdateItem(NewItems("R1", {"i1", "one again", False})))
            Assert.Equal({"one again"}, service.GetItemList("R1", False).Cast(Of DataSetItemList.ItemListRow).Select(Function(r) r.Title))
        End Using
    End Sub

    <Fact>
    Public Sub TransInfoAsyncFormsRaiseTheirCompletedEvents()
        Using server As New StandIn
            Dim service As New Service
            Dim updated As TransInfo.com.lormelio.ws.UpdateItemCompletedEventArgs = Nothing, listed As TransInfo.com.lormelio.ws.GetItemListCompletedEventArgs = Nothing
            ' An AutoResetEvent clears after each wait, so the second wait needs the
            ' GetItemListCompleted event to fire.
            Dim done As New AutoResetEvent(False)
            AddHandler service.UpdateItemCompleted, Sub(sender, e)
                                                        updated = e
                                                        done.Set()
                                                    End Sub
            AddHandler service.GetItemListCompleted, Sub(sender, e)
                                                         listed = e
                                                         done.Set()
                                                     End Sub
            service.UpdateItemAsync(NewItems("R1", {"a1", "async", False}))
            ' A ten-second limit keeps a lost completion from hanging the test.
            Assert.True(done.WaitOne(10000))
            Assert.True(updated.Result)
            service.GetItemListAsync("R1", False)
            Assert.True(done.WaitOne(10000))
            Assert.Equal({"async"}, listed.Result.Cast(Of DataSetItemList.ItemListRow).Select(Function(r) r.Title))
        End Using
    End Sub

    <Fact>
    Public Sub TheRegistrationCheckRefuses()
        Using server As New StandIn
            Assert.False(New DTDcheckRegInfo.checkRegInfo().ValidateRegInfo(RegisteredLooking))
        End Using
    End Sub
End Class
