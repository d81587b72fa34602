Imports System.Xml

''' <summary>
''' Main window: lists the to-do items kept in the ItemFiles XML files, opens frmAdd to add or edit
''' one, moves deleted items to a second file, and reminds of items whose EndTime has come.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Relative path, so both files resolve against the current working directory, not the
    ''' program's folder.
    ''' </summary>
    Private Const sToDoFile As String = "ItemFiles\XMLToDo.xml"
    Private Const sDeletedFile As String = "ItemFiles\ToDoDeleted.xml"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setting is a percentage: 80 gives an opacity of 0.8.
        Me.Opacity = My.Settings.Opacity / 100
        Me.Size = My.Settings.MainFormSize
        tvMain.BackColor = My.Settings.ListBackColor
        tvMain.ForeColor = My.Settings.ListForeColor
        loadXMLForTree()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saved here so that the next Load restores the size.
        My.Settings.MainFormSize = Me.Size
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Loads an item file, creating the ItemFiles folder and the file with an empty root when
    ''' they are missing.
    ''' </summary>
    Private Function LoadItemFile(ByVal sFile As String) As XmlDocument
        Dim myXmlDoc As New XmlDocument
        ' With no resolver, Load fetches no external DTD or entity.
        myXmlDoc.XmlResolver = Nothing
        If IO.File.Exists(IO.Path.GetFullPath(sFile)) = False Then
            ' Matches the folder of both constants; CreateDirectory does nothing when the folder
            ' already exists.
            IO.Directory.CreateDirectory("ItemFiles")
            myXmlDoc.AppendChild(myXmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
            myXmlDoc.AppendChild(myXmlDoc.CreateElement("root"))
            myXmlDoc.Save(sFile)
        Else
            myXmlDoc.Load(sFile)
        End If
        Return myXmlDoc
    End Function

    ''' <summary>
    ''' Lists the items with their Title, followed by "(M-D)" of the time ShowTimeInList names,
    ''' as frmOldItem lists the deleted ones; each node's Tag is its ItemID.
    ''' </summary>
    Private Sub loadXMLForTree()
        ' Cleared first so that each reload does not add the items a second time.
        tvMain.Nodes.Clear()
        Try
            Dim sTime As String = My.Settings.ShowTimeInList
            ' Each child of the root counts as one item; one without Title or ItemID throws, and
            ' the Catch below stops the list there, keeping the nodes added before it.
            For Each myXmlNode As XmlNode In LoadItemFile(sToDoFile).DocumentElement.ChildNodes
                Dim newNode As New TreeNode(myXmlNode.SelectSingleNode("Title").InnerText)
                newNode.Tag = myXmlNode.SelectSingleNode("ItemID").InnerText
                ' Any other setting value, or a missing element, leaves the title bare. Month 12,
                ' day 1 gives "Title(12-1)", with no zero padding; text that does not convert to a
                ' Date throws and ends the list.
                If (sTime = "StartTime" OrElse sTime = "EndTime") AndAlso Not myXmlNode.SelectSingleNode(sTime) Is Nothing Then
                    Dim ArriveDate As Date = CType(myXmlNode.SelectSingleNode(sTime).InnerText, Date)
                    newNode.Text = newNode.Text & "(" & ArriveDate.Month.ToString & "-" & ArriveDate.Day.ToString & ")"
                End If
                tvMain.Nodes.Add(newNode)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, , "桌面待办事宜管理")
        End Try
    End Sub

    Private Sub ShowItem(ByVal sEditStatus As String, ByVal sItemID As String)
        Dim frm As New frmAdd
        frm.editStatus = sEditStatus
        frm.editItemID = sItemID
        ' ShowDialog blocks until frmAdd closes, so the reload below sees what it saved.
        frm.ShowDialog(Me)
        loadXMLForTree()
    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ' An empty status and ItemID open frmAdd for a new item.
        ShowItem("", "")
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        If Not tvMain.SelectedNode Is Nothing Then
            ' The Tag holds the ItemID that loadXMLForTree stored.
            ShowItem("EDIT", tvMain.SelectedNode.Tag)
        End If
    End Sub

    Private Sub tvMain_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMain.NodeMouseDoubleClick
        ShowItem("EDIT", e.Node.Tag)
    End Sub

    ''' <summary>
    ''' Moves the selected item's ToDoItem element from XMLToDo.xml into ToDoDeleted.xml.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If tvMain.SelectedNode Is Nothing Then Exit Sub
        Dim toDoDoc As XmlDocument = LoadItemFile(sToDoFile)
        Dim itemNode As XmlNode = toDoDoc.DocumentElement.SelectSingleNode("ToDoItem[ItemID='" & tvMain.SelectedNode.Tag & "']")
        If Not itemNode Is Nothing Then
            Dim deletedDoc As XmlDocument = LoadItemFile(sDeletedFile)
            ' ImportNode makes a deep copy owned by the deleted-items document, as a node cannot
            ' move between documents. The deleted file is saved before the item is removed, so a
            ' failure in between leaves the item in both files rather than in neither.
            deletedDoc.DocumentElement.AppendChild(deletedDoc.ImportNode(itemNode, True))
            deletedDoc.Save(sDeletedFile)
            toDoDoc.DocumentElement.RemoveChild(itemNode)
            toDoDoc.Save(sToDoFile)
        End If
        ' Reloads even when no matching item was found.
        loadXMLForTree()
    End Sub

    Private Sub mnuOldItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOldItem.Click
        Dim frm As New frmOldItem
        frm.ShowDialog(Me)
    End Sub

    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        Dim frm As New frmSettings
        frm.ShowDialog(Me)
        ' Reloads so that a changed ShowTimeInList shows at once; the colours are applied only on
        ' Load.
        loadXMLForTree()
    End Sub

    ''' <summary>
    ''' Reminds once of each item whose Alert is True, whose Processed is not "true" and whose
    ''' EndTime has come, and sets its Processed to "true". An EndTime that does not parse is
    ''' skipped.
    ''' </summary>
    Private Sub tmrAlert_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAlert.Tick
        ' Stopped while the loop runs and the message boxes wait, so that no further tick starts
        ' before this one ends.
        tmrAlert.Stop()
        Dim toDoDoc As XmlDocument = LoadItemFile(sToDoFile)
        For Each itemNode As XmlNode In toDoDoc.DocumentElement.SelectNodes("ToDoItem")
            Dim alertNode As XmlNode = itemNode.SelectSingleNode("Alert")
            Dim endNode As XmlNode = itemNode.SelectSingleNode("EndTime")
            Dim processedNode As XmlNode = itemNode.SelectSingleNode("Processed")
            Dim endTime As Date
            If alertNode Is Nothing OrElse alertNode.InnerText <> "True" Then Continue For
            If processedNode IsNot Nothing AndAlso processedNode.InnerText = "true" Then Continue For
            ' An EndTime later than Now skips the item until a later tick.
            If endNode Is Nothing OrElse Not Date.TryParse(endNode.InnerText, endTime) OrElse endTime > Now Then Continue For
            ' An item with no Processed element gets one.
            If processedNode Is Nothing Then processedNode = itemNode.AppendChild(toDoDoc.CreateElement("Processed"))
            processedNode.InnerText = "true"
            ' Saved before the message box, so the item counts as processed while the box is open
            ' and on later ticks.
            toDoDoc.Save(sToDoFile)
            MsgBox(itemNode.SelectSingleNode("Title").InnerText, MsgBoxStyle.Information, "桌面待办事宜提醒")
        Next
        tmrAlert.Start()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
End Class
