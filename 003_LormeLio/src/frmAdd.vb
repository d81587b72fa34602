Public Class frmAdd
    ''' <summary>
    ''' editStatus is "" for a new item or "EDIT" to edit the item whose ItemID is editItemID. The
    ''' caller must set both before the form loads. Once a new item is saved, it is edited from then on.
    ''' </summary>
    Public editStatus As String = ""
    Public editItemID As String = ""
    Private ItemData As New com.lormelio.ws.DataSetItemList.ItemListDataTable
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Takes the editor body out of edit mode before saving. Only this path does so; Ctrl+S
            ' and the toolbar save leave edit mode unchanged.
            wb.Document.Body.SetAttribute("ContentEditable", "false")
            ' SaveItem reports a failed save by throwing, for example on an empty title. The
            ' message box and Exit Sub then keep the dialog open with DialogResult unset, so the
            ' caller sees OK only after a successful save.
            SaveItem()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "桌面待办事宜管理(LormeLio.example)")
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmAdd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The = comparison binds tighter than And, so this reads as Control And (KeyCode = S), a
        ' Boolean And of two flags. It saves and closes like the save button.
        If e.Control And e.KeyCode = Keys.S Then
            Try
                SaveItem()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "桌面待办事宜管理(LormeLio.example)")
                Exit Sub
            End Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub frmAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any editStatus other than "" or "EDIT" skips both branches, leaving the controls at
        ' their designer values.
        If editStatus = "" Then
            dtpStart.Value = Now()
            ' A new item defaults to a two-hour span starting now, for example 14:00 to 16:00.
            dtpEnd.Value = Now.AddHours(2)
            LoadHtml()
        ElseIf editStatus = "EDIT" Then
            Dim xmlDoc As New Xml.XmlDocument
            ' Clearing XmlResolver stops the load from resolving external DTDs or entities. The
            ' path is relative, so the file is read from the process's current directory.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load("ItemFiles\XMLToDo.xml")
            Dim itemNode As Xml.XmlElement = xmlDoc.DocumentElement.SelectSingleNode("ToDoItem[ItemID='" & editItemID & "']")
            If Not itemNode Is Nothing Then
                Dim childNode As Xml.XmlElement = itemNode.SelectSingleNode("Title")
                If Not childNode Is Nothing Then
                    txtTitle.Text = childNode.InnerText
                End If

                childNode = itemNode.SelectSingleNode("Important")
                If Not childNode Is Nothing Then
                    ' Only the exact strings High, Normal and Low select a radio button. Any other
                    ' text leaves the designer's choice.
                    If childNode.InnerText = "High" Then
                        radioHigh.Checked = True
                    ElseIf childNode.InnerText = "Normal" Then
                        radioNormal.Checked = True
                    ElseIf childNode.InnerText = "Low" Then
                        RadioLow.Checked = True
                    End If
                End If

                Try
                    childNode = itemNode.SelectSingleNode("StartTime")
                    If Not childNode Is Nothing Then
                        ' CDate parses with the current culture. This matches how SaveItem writes
                        ' the value with DateTime.ToString. Text that fails to parse is ignored by
                        ' the empty Catch, so the picker keeps its previous value.
                        dtpStart.Value = CDate(childNode.InnerText)
                    End If
                Catch ex As Exception

                End Try
                Try
                    childNode = itemNode.SelectSingleNode("EndTime")
                    If Not childNode Is Nothing Then
                        dtpEnd.Value = CDate(childNode.InnerText)
                    End If
                Catch ex As Exception

                End Try

                childNode = itemNode.SelectSingleNode("Content")
                If Not childNode Is Nothing Then
                    Try
                        ' The stored HTML goes into the editor body unchanged. If loading throws,
                        ' the editor falls back to an empty body.
                        LoadHtml(childNode.InnerText)
                    Catch ex As Exception
                        LoadHtml()
                    End Try
                End If
            End If
        End If
        ' Processes pending window messages before the font list is built.
        Application.DoEvents()
        Dim installedFontCollection As New System.Drawing.Text.InstalledFontCollection
        ' 获得系统所有已安装的字体集合
        Dim i As Integer
        ' Fills the font combo with every installed family name. Choosing one applies it to the
        ' selection through fFontName_SelectedIndexChanged.
        For i = 0 To installedFontCollection.Families.Length - 1
            fFontName.Items.Add(installedFontCollection.Families(i).Name)
        Next
        txtTitle.Focus()
        ' Uploading is offered only when the stored RegInfo setting differs from the literal
        ' compared here. SaveItem also checks Enabled before it sends anything.
        If My.Settings.RegInfo <> "00000000-00000000-00000000" Then
            chkSaveToWeb.Enabled = True
        Else
            chkSaveToWeb.Enabled = False
        End If
        ' Lays the dialog out again for its size after scaling, which Mono applies after the first Resize.
        frmAdd_Resize(Me, EventArgs.Empty)
    End Sub

    Private Sub SaveItem()
        Dim strItemRaw As String = ""
        ' Trim means a title of only spaces counts as empty. Err.Raise throws, so nothing is
        ' written and the caller's Catch shows the message.
        If Trim(txtTitle.Text) = "" Then
            Err.Raise(vbObjectError + 513, , "标题不允许为空。")
        End If

        ' The whole file is reloaded on each save and then written back in full by Save below.
        ' Changes made by another writer between this load and the save would be overwritten.
        Dim xmlDoc As New Xml.XmlDataDocument
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load("ItemFiles\XMLToDo.xml")

        If editStatus = "" Then
            Dim mainNode As Xml.XmlElement
            'Create Main node 
            mainNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "ToDoItem", "")

            'Create Child node
            Dim childNode As Xml.XmlElement
            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "ItemID", "")
            ' The fresh GUID is stored in editItemID. Together with the switch to EDIT after
            ' saving, this makes later saves from the same dialog update this element instead of
            ' adding duplicates.
            editItemID = System.Guid.NewGuid.ToString
            childNode.InnerText = editItemID
            mainNode.AppendChild(childNode)

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "Title", "")
            childNode.InnerText = txtTitle.Text
            mainNode.AppendChild(childNode)

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "StartTime", "")
            ' DateTime.ToString uses the current culture's format. frmAdd_Load reads it back with
            ' CDate under the same culture.
            childNode.InnerText = dtpStart.Value.ToString
            mainNode.AppendChild(childNode)

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "EndTime", "")
            childNode.InnerText = dtpEnd.Value.ToString
            mainNode.AppendChild(childNode)

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "Alert", "")
            ' Assigning a Boolean to InnerText converts it to the text True or False.
            childNode.InnerText = chkAlert.Checked
            mainNode.AppendChild(childNode)

            childNode = mainNode.SelectSingleNode("Processed")
            If childNode Is Nothing Then
                childNode = xmlDoc.CreateElement("Processed")
                mainNode.AppendChild(childNode)
            End If
            childNode.InnerText = "false"

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "Content", "")
            childNode.InnerText = wb.Document.Body.InnerHtml
            mainNode.AppendChild(childNode)

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "Important", "")
            ' If no radio button is checked, Important is left as an empty element.
            If radioNormal.Checked Then childNode.InnerText = "Normal"
            If radioHigh.Checked Then childNode.InnerText = "High"
            If RadioLow.Checked Then childNode.InnerText = "Low"
            mainNode.AppendChild(childNode)

            'add "GroupID"
            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "GroupID", "")
            ' New items get empty GroupID, FromGroupUserID and ToGroupUserID elements. The EDIT
            ' branch never touches these or Processed, so edits keep whatever values they already
            ' hold.
            childNode.InnerText = ""
            mainNode.AppendChild(childNode)

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "FromGroupUserID", "")
            childNode.InnerText = ""
            mainNode.AppendChild(childNode)

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "ToGroupUserID", "")
            childNode.InnerText = ""
            mainNode.AppendChild(childNode)

            childNode = xmlDoc.CreateNode(Xml.XmlNodeType.Element, "LastUpdateTime", "")
            childNode.InnerText = Now.ToString
            mainNode.AppendChild(childNode)
            'Add Main node to Document 
            strItemRaw = mainNode.InnerXml
            xmlDoc.DocumentElement.AppendChild(mainNode)
        ElseIf editStatus = "EDIT" Then
            '编辑
            Dim itemNode As Xml.XmlElement = xmlDoc.DocumentElement.SelectSingleNode("ToDoItem[ItemID='" & editItemID & "']")
            If Not itemNode Is Nothing Then
                Dim childNode As Xml.XmlElement = itemNode.SelectSingleNode("Title")
                If childNode Is Nothing Then
                    childNode = xmlDoc.CreateElement("Title")
                    itemNode.AppendChild(childNode)
                End If
                childNode.InnerText = txtTitle.Text

                childNode = itemNode.SelectSingleNode("Important")
                If childNode Is Nothing Then
                    childNode = xmlDoc.CreateElement("Important")
                    itemNode.AppendChild(childNode)
                End If
                ' Each checked radio button writes its own value. If none is checked, the previous
                ' Important text is kept.
                If radioHigh.Checked = True Then childNode.InnerText = "High"
                If radioNormal.Checked = True Then childNode.InnerText = "Normal"
                If RadioLow.Checked = True Then childNode.InnerText = "Low"

                childNode = itemNode.SelectSingleNode("StartTime")
                If childNode Is Nothing Then
                    childNode = xmlDoc.CreateElement("StartTime")
                    itemNode.AppendChild(childNode)
                End If
                childNode.InnerText = dtpStart.Value.ToString

                childNode = itemNode.SelectSingleNode("EndTime")
                If childNode Is Nothing Then
                    childNode = xmlDoc.CreateElement("EndTime")
                    itemNode.AppendChild(childNode)
                End If
                childNode.InnerText = dtpEnd.Value.ToString

                childNode = itemNode.SelectSingleNode("Alert")
                If childNode Is Nothing Then
                    childNode = xmlDoc.CreateElement("Alert")
                    itemNode.AppendChild(childNode)
                End If
                childNode.InnerText = chkAlert.Checked

                childNode = itemNode.SelectSingleNode("Content")
                If childNode Is Nothing Then
                    childNode = xmlDoc.CreateElement("Content")
                    itemNode.AppendChild(childNode)
                End If
                ' Stores only the body's inner markup. LoadHtml adds the body element and its
                ' attributes back when the item is reopened.
                childNode.InnerText = wb.Document.Body.InnerHtml


                childNode = itemNode.SelectSingleNode("LastUpdateTime")
                If childNode Is Nothing Then
                    childNode = xmlDoc.CreateElement("LastUpdateTime")
                    itemNode.AppendChild(childNode)
                End If
                childNode.InnerText = Now.ToString
                strItemRaw = itemNode.InnerXml
            End If
        End If
        ' The local file is written before any upload is tried, so a network failure cannot undo
        ' the local save.
        xmlDoc.Save("ItemFiles\XMLToDo.xml")
        If editStatus = "" Then editStatus = "EDIT"
        '更新到服务器
        If chkSaveToWeb.Enabled = True And chkSaveToWeb.Checked = True Then
            Try
                Dim ServiceAPI As New com.lormelio.ws.UpdateItemsService()
                strItemRaw = "<?xml version='1.0' encoding='UTF-8' ?>  <root><ToDoItem>" & strItemRaw
                strItemRaw += "</ToDoItem></root>"
                ServiceAPI.UpdateItem(strItemRaw, My.Settings.RegInfo, False)
            Catch ex As Exception
                ' Upload errors are reported here and not rethrown. SaveItem therefore still
                ' returns normally, and the dialog closes with OK.
                MsgBox(ex.Message & vbCrLf & "请检查您的网络是否正常！这条数据没有保存到网上。")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Both branches build the same editable body with 4-pixel top and left margins and a 9pt font.
    ''' The only difference is that empty content gives an empty body.
    ''' </summary>
    Private Sub LoadHtml(Optional ByVal strContent As String = "")
        Dim strHTML As String = ""
        If strContent = "" Then
            strHTML += "<Html>"
            strHTML += "<Body ContentEditable='True' topmargin='4' leftmargin='4' rightmargin='0' bottommargin='0' style='font-size: 9pt;'>"
            strHTML += "</Body>"
            strHTML += "</Html>"
        Else
            strHTML += "<Html>"
            strHTML += "<Body ContentEditable='True' topmargin='4' leftmargin='4' rightmargin='0' bottommargin='0' style='font-size: 9pt;'>"
            strHTML += strContent
            strHTML += "</Body>"
            strHTML += "</Html>"
        End If
        ' Setting DocumentText loads the page asynchronously. wb_DocumentCompleted then puts the
        ' editor into edit mode once loading finishes.
        wb.DocumentText = strHTML
    End Sub

    ''' <summary>
    ''' Lays out the controls from the current client size, with 13-pixel margins. GbMain is placed
    ''' first because the others are measured against its client area, and btnSave before btnCancel,
    ''' chkSaveToWeb and wb, which use its Top. Any exception is swallowed, which also covers calls
    ''' made before every control exists.
    ''' </summary>
    Private Sub frmAdd_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            With GbMain
                .Left = 13
                ' With a client width of 600, GbMain spans 600 - 13 - 13 = 574 pixels.
                .Width = Me.ClientSize.Width - .Left - 13
                .Height = Me.ClientSize.Height - .Top - 13
            End With
            With TSC
                .Left = 9
                .Width = GbMain.ClientSize.Width - .Left - 9
            End With
            With btnSave
                ' Pins the button row 13 pixels above the bottom of GbMain. For a client height of
                ' 400 and a 23-pixel button, Top is 400 - 23 - 13 = 364.
                .Top = GbMain.ClientSize.Height - .Height - 13
            End With
            With btnCancel
                .Top = btnSave.Top
            End With
            With chkSaveToWeb
                .Top = btnSave.Top
            End With
            With wb
                .Left = 13
                .Width = GbMain.ClientSize.Width - .Left - 13
                ' The expression simplifies to btnSave.Top - wb.Top - 13, which ends the editor 13
                ' pixels above the buttons. With wb.Top at 60 and btnSave.Top at 364, the height
                ' is 291.
                .Height = GbMain.ClientSize.Height - .Top - (GbMain.ClientSize.Height - btnSave.Top) - 13
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fBold.Click
        wb.Document.ExecCommand("Bold", False, Nothing)
    End Sub

    Private Sub TsFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsFontColor.Click
        If CD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' ForeColor expects a #RRGGBB string, which getHexColor builds from the chosen color's
            ' channels.
            wb.Document.ExecCommand("ForeColor", False, getHexColor(CD.Color.R, CD.Color.G, CD.Color.B))
        End If
    End Sub

    ''' <summary>
    ''' Clamps each channel to 0..255 and writes it as two uppercase hex digits. For example, (10,
    ''' 200, 255) gives #0AC8FF, and a red of 300 is written as FF.
    ''' </summary>
    Private Function getHexColor(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer) As String
        If r < 0 Then r = 0
        If r > 255 Then r = 255
        If g < 0 Then g = 0
        If g > 255 Then g = 255
        If b < 0 Then b = 0
        If b > 255 Then b = 255

        Dim sb As New System.Text.StringBuilder
        sb.Append("#")
        sb.Append(Hex(r).PadLeft(2, "0"c))
        sb.Append(Hex(g).PadLeft(2, "0"c))
        sb.Append(Hex(b).PadLeft(2, "0"c))
        Return sb.ToString
    End Function

    Private Sub TsBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsBackColor.Click
        If CD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            wb.Document.ExecCommand("BackColor", False, getHexColor(CD.Color.R, CD.Color.G, CD.Color.B))
        End If
    End Sub

    Private Sub TsFontItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsFontItalic.Click
        wb.Document.ExecCommand("Italic", False, Nothing)
    End Sub

    Private Sub TsCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsCut.Click
        wb.Document.ExecCommand("Cut", False, Nothing)
    End Sub

    Private Sub TsCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsCopy.Click
        wb.Document.ExecCommand("Copy", False, Nothing)
    End Sub

    Private Sub TsDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsDel.Click
        wb.Document.ExecCommand("Delete", False, Nothing)
    End Sub

    Private Sub TsPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsPaste.Click
        wb.Document.ExecCommand("Paste", False, Nothing)
    End Sub

    Private Sub fs1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fs1.Click
        ' The fs1 to fs7 handlers pass the HTML font size steps 1 to 7 to FontSize, each applying
        ' to the current selection.
        wb.Document.ExecCommand("FontSize", False, 1)
    End Sub

    Private Sub fs2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fs2.Click
        wb.Document.ExecCommand("FontSize", False, 2)
    End Sub

    Private Sub fs3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fs3.Click
        wb.Document.ExecCommand("FontSize", False, 3)
    End Sub

    Private Sub fs4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fs4.Click
        wb.Document.ExecCommand("FontSize", False, 4)
    End Sub

    Private Sub fs5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fs5.Click
        wb.Document.ExecCommand("FontSize", False, 5)
    End Sub

    Private Sub fs6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fs6.Click
        wb.Document.ExecCommand("FontSize", False, 6)
    End Sub

    Private Sub fs7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fs7.Click
        wb.Document.ExecCommand("FontSize", False, 7)
    End Sub

    Private Sub fFontName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fFontName.Click
    End Sub

    Private Sub fFontName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fFontName.SelectedIndexChanged
        ' Applies the typed or selected family name to the current selection in the editor.
        wb.Document.ExecCommand("FontName", False, fFontName.Text)
    End Sub

    Private Sub fAlignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAlignLeft.Click
        wb.Document.ExecCommand("JustifyLeft", False, Nothing)
    End Sub

    Private Sub TsAlignCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsAlignCenter.Click
        wb.Document.ExecCommand("JustifyCenter", False, Nothing)
    End Sub

    Private Sub TsAlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsAlignRight.Click
        wb.Document.ExecCommand("JustifyRight", False, Nothing)
    End Sub

    Private Sub TsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsSave.Click
        Try
            ' Saves without closing the dialog. After the first successful save, editStatus is
            ' EDIT, so repeated toolbar saves update the same item.
            SaveItem()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "桌面待办事宜管理(LormeLio.example)")
        End Try
    End Sub

    Private Sub TsUnderLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsUnderLine.Click
        wb.Document.ExecCommand("Underline", False, Nothing)
    End Sub

    Private Sub Ts2HyperLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ts2HyperLink.Click
        ' Passing True as the second argument lets the browser show its own link dialog.
        ' Afterwards, every link in the document gets its target reset.
        wb.Document.ExecCommand("CreateLink", True, Nothing)
        setAllLinkTarget()
    End Sub

    Private Sub Ts2UnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ts2UnLink.Click
        wb.Document.ExecCommand("Unlink", True, Nothing)
    End Sub

    Private Sub Ts2ClearFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ts2ClearFormat.Click
        wb.Document.ExecCommand("RemoveFormat", False, Nothing)
    End Sub

    Private Sub setAllLinkTarget()
        Dim blinks As HtmlElement
        For Each blinks In wb.Document.Links
            ' Sets target _blank on every link in the document, not only the one just created.
            blinks.SetAttribute("Target", "_blank")
        Next
    End Sub

    Private Sub Ts2Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ts2Edit.Click
        changeStatus(True)
    End Sub

    Private Sub Ts2Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ts2Preview.Click
        changeStatus(False)
    End Sub

    ''' <summary>
    ''' True makes the body editable with a light grey background. False makes it read-only and
    ''' white. The two toolbar buttons are checked to match, and the status label is updated.
    ''' </summary>
    Private Sub changeStatus(ByVal bEditable As Boolean)
        If bEditable Then
            wb.Document.Body.SetAttribute("ContentEditable", "true")
            wb.Document.Body.SetAttribute("BgColor", "#eeeeee")
            Ts2Preview.Checked = False
            Ts2Edit.Checked = True
            Ts2Status.Text = "当前是编辑状态"
        Else
            wb.Document.Body.SetAttribute("ContentEditable", "false")
            wb.Document.Body.SetAttribute("BgColor", "#ffffff")
            Ts2Preview.Checked = True
            Ts2Edit.Checked = False
            Ts2Status.Text = "当前是预览状态"
        End If
    End Sub

    Private Sub wb_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
        ' Runs after every DocumentText load from LoadHtml, so each newly loaded item opens in
        ' edit mode.
        changeStatus(True)
    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        ' Shows the characters left. For example, MaxLength 50 with 12 characters typed shows 38,
        ' with the integer converted to text on assignment.
        lblRemainNums.Text = txtTitle.MaxLength - txtTitle.TextLength
    End Sub
End Class
