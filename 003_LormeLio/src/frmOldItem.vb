Imports System.Xml

Public Class frmOldItem

    Private bTvNormalExpand As Boolean = True
    Private bTvPassedExpand As Boolean = False

    Private Sub frmOldItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadXMLForTree()
    End Sub

    Private Sub loadXMLForTree()
        Dim ArriveDate As Date
        Dim DateStr As String

        ' Items are always attached to the first root node of tvMain, so the tree must have at
        ' least one root node or this indexing throws before any error handling.
        Dim defaultNode As TreeNode = tvMain.Nodes(0)
        Dim myXmlDoc As New XmlDataDocument
        ' With no resolver, external resources referenced by the file, such as DTDs, are not
        ' fetched while loading.
        myXmlDoc.XmlResolver = Nothing

        ' The path is relative to the current working directory. A missing file is created with
        ' only an empty root, so the tree then shows zero items.
        If IO.File.Exists(IO.Path.GetFullPath("ItemFiles\ToDoDeleted.xml")) = False Then
            Try
                myXmlDoc.AppendChild(myXmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
                myXmlDoc.AppendChild(myXmlDoc.CreateElement("root"))
                myXmlDoc.Save("ItemFiles\ToDoDeleted.xml")
            Catch ex As Exception
                MsgBox(ex.Message, , "桌面待办事宜管理(vendor.example)")
                ' Leaving here skips the tree update entirely, so the root node keeps whatever
                ' text it already had.
                Exit Sub
            End Try
        Else
            myXmlDoc.Load("ItemFiles\ToDoDeleted.xml")
        End If

        Try
            ' Clearing first keeps a repeated load from duplicating nodes.
            defaultNode.Nodes.Clear()

            If myXmlDoc.DocumentElement.ChildNodes.Count > 0 Then
                For Each myXmlNode As XmlNode In myXmlDoc.DocumentElement.ChildNodes
                    Dim newNode As New TreeNode
                    With newNode
                        ' A missing Title or ItemID child makes this throw. The outer Catch then
                        ' ends the loop, and nodes added before it stay in the tree.
                        .Text = myXmlNode.SelectSingleNode("Title").InnerText
                        .Tag = myXmlNode.SelectSingleNode("ItemID").InnerText
                    End With

                    If My.Settings.ShowTimeInList = "StartTime" Then
                        If Not myXmlNode.SelectSingleNode("StartTime") Is Nothing Then
                            ArriveDate = CType(myXmlNode.SelectSingleNode("StartTime").InnerText, Date)
                            ' A value whose month is 3 and day is 5 gives "(3-5)": no year and no
                            ' leading zeros. Any setting other than StartTime or EndTime adds no
                            ' date.
                            DateStr = ArriveDate.Month.ToString & "-" & ArriveDate.Day.ToString
                            newNode.Text = newNode.Text & "(" & DateStr & ")"
                        End If
                    ElseIf My.Settings.ShowTimeInList = "EndTime" Then
                        If Not myXmlNode.SelectSingleNode("EndTime") Is Nothing Then
                            ArriveDate = CType(myXmlNode.SelectSingleNode("EndTime").InnerText, Date)
                            DateStr = ArriveDate.Month.ToString & "-" & ArriveDate.Day.ToString
                            newNode.Text = newNode.Text & "(" & DateStr & ")"
                        End If
                    End If

                    ' Image 2 marks High importance. Any other value, or a missing Important
                    ' element, gets image 1.
                    If Not myXmlNode.SelectSingleNode("Important") Is Nothing Then
                        If myXmlNode.SelectSingleNode("Important").InnerText = "High" Then
                            newNode.ImageIndex = 2
                            newNode.SelectedImageIndex = 2
                        Else
                            newNode.ImageIndex = 1
                            newNode.SelectedImageIndex = 1
                        End If
                    Else
                        newNode.ImageIndex = 1
                        newNode.SelectedImageIndex = 1
                    End If

                    defaultNode.Nodes.Add(newNode)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, , "桌面待办事宜管理(vendor.example)")
        End Try
        ' This runs even after an error, so the count shown is the number of nodes actually added.
        defaultNode.Text = "已删除" & "(" & defaultNode.Nodes.Count.ToString & ")"
        defaultNode.Expand()
    End Sub

    Private Sub SC1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SC1.SplitterMoved
        Try
            ' Keeps the left panel between 100 and 300 pixels wide after the user drags the
            ' splitter.
            If SC1.Panel1.Width > 300 Then
                SC1.SplitterDistance = 300
            End If
            If SC1.Panel1.Width < 100 Then
                SC1.SplitterDistance = 100
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInfo.KeyDown
        ' Every key except Ctrl+C is marked handled, so the text can be copied but not edited.
        If e.Control = True And e.KeyCode = Keys.C Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInfo.KeyPress
        ' KeyDown's Handled flag alone does not stop character input, so typed characters are
        ' swallowed here too.
        e.Handled = True
    End Sub

    Private Sub tvMain_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMain.AfterSelect
        ' The file is reloaded on each selection, so the details reflect its current contents
        ' rather than the state at form load.
        If Not tvMain.SelectedNode Is Nothing AndAlso IO.File.Exists(IO.Path.GetFullPath("ItemFiles\ToDoDeleted.xml")) Then
            Dim myXdoc As New XmlDataDocument
            myXdoc.XmlResolver = Nothing
            myXdoc.Load("ItemFiles\ToDoDeleted.xml")

            Dim myXmlElement As XmlElement
            myXmlElement = myXdoc.DocumentElement.FirstChild

            While Not myXmlElement Is Nothing
                ' A linear scan where the first element whose ItemID equals the node's Tag wins.
                If myXmlElement.SelectSingleNode("ItemID").InnerText = tvMain.SelectedNode.Tag Then


                    ' A missing field throws part-way through. The browser is then blanked, but
                    ' txtInfo may keep the lines already appended.
                    Try
                        With Me.txtInfo
                            .Clear()
                            .AppendText("事项标题：" & myXmlElement.SelectSingleNode("Title").InnerText & vbCrLf)
                            .AppendText("加入时间：" & myXmlElement.SelectSingleNode("StartTime").InnerText & vbCrLf)
                            .AppendText("提醒时间：" & myXmlElement.SelectSingleNode("EndTime").InnerText & vbCrLf)
                            If myXmlElement.SelectSingleNode("Important").InnerText = "High" Then
                                ' Setting the colour before appending paints only the "high" line
                                ' blue, then it is reset for later text.
                                .SelectionColor = Color.Blue
                                .AppendText("重要性：高")
                                .SelectionColor = Color.Black
                            ElseIf myXmlElement.SelectSingleNode("Important").InnerText = "Normal" Then
                                .AppendText("重要性：中")
                            Else
                                ' Any value other than High or Normal is shown as low.
                                .AppendText("重要性：低")
                            End If
                        End With

                        LoadHtml(myXmlElement.SelectSingleNode("Content").InnerText)
                        Exit While
                    Catch ex As Exception
                        Me.WBContent.DocumentText = ""
                        MsgBox(ex.Message)
                        Exit While
                    End Try

                End If
                myXmlElement = myXmlElement.NextSibling
            End While
        End If
    End Sub

    '-------------------------------------------------------
    ' Procedure    :   LoadHtml()
    ' Purpose      :   加载Html内容
    ' Inputs       :   strContent - 待载入的Html内容
    ' Outputs      :   无
    ' Return       :   无
    ' Calls        :   无
    '-------------------------------------------------------
    Private Sub LoadHtml(Optional ByVal strContent As String = "")
        Dim strhtml As String = ""

        ' Empty content still yields a styled, empty page. Other content is inserted into the body
        ' as raw HTML without escaping.
        If strContent = "" Then
            strhtml = strhtml & "<Html>"
            strhtml = strhtml & "<Body ContentEditable='false' topmargin='4' leftmargin='4' rightmargin='0' bottommargin='0' style='font-size: 9pt;'>"
            strhtml = strhtml & "</Body>"
            strhtml = strhtml & "</Html>"
        Else
            strhtml = strhtml & "<Html>"
            strhtml = strhtml & "<Body ContentEditable='false' topmargin='4' leftmargin='4' rightmargin='0' bottommargin='0' style='font-size: 9pt;'>"
            strhtml = strhtml & strContent
            strhtml = strhtml & "</Body>"
            strhtml = strhtml & "</Html>"
        End If
        ' Assigning DocumentText replaces whatever page the browser was showing.
        Me.WBContent.DocumentText = strhtml
        Exit Sub

    End Sub

End Class
