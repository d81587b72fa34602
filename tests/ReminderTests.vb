''' <summary>
''' The main window's reminder of items whose alert is set, through its own timer.
''' </summary>
Public Class ReminderTests
    Private Shared Function Item(ByVal sID As String, ByVal sAlert As String, ByVal sEndTime As String, ByVal sProcessed As String) As String
        Return "<ToDoItem><ItemID>" & sID & "</ItemID><Title>事项" & sID & "</Title><EndTime>" & sEndTime & "</EndTime><Alert>" & sAlert & "</Alert><Processed>" & sProcessed & "</Processed></ToDoItem>"
    End Function

    ''' <summary>
    ''' Runs the main window with a fast reminder timer until the first reminder, or for the given
    ''' seconds when there is none, then for the given seconds more.
    ''' </summary>
    Private Shared Sub RunReminders(ByVal sFolder As String, ByVal seconds As Double)
        LormeLioTests.WithMainForm(sFolder, Sub(frm)
                                                frm.tmrAlert.Interval = 50
                                                Ui.WaitFor(Function() Ui.Messages.Count > 0, seconds)
                                                Ui.WaitFor(Function() False, seconds)
                                            End Sub)
    End Sub

    <Fact>
    Public Sub ADueItemIsShownOnceAndMarkedProcessed()
        Dim sFolder As String = LormeLioTests.ProgramFolder("<root>" & Item("1", "True", Now.AddMinutes(-1).ToString, "false") & "</root>")
        RunReminders(sFolder, 1)
        Assert.Equal({"事项1"}, Ui.Messages)
        Assert.Equal("true", LormeLioTests.Items(sFolder, "XMLToDo.xml").SelectSingleNode("//Processed").InnerText)
    End Sub

    <Fact>
    Public Sub ItemsNotDueOrWithoutAlertAreLeftAlone()
        Dim sItems As String = "<root>" & Item("1", "False", Now.AddMinutes(-1).ToString, "false") &
            Item("2", "True", Now.AddMinutes(5).ToString, "false") &
            Item("3", "True", Now.AddMinutes(-1).ToString, "true") &
            Item("4", "True", "不是时间", "false") & "</root>"
        Dim sFolder As String = LormeLioTests.ProgramFolder(sItems)
        Dim before As String = LormeLioTests.Items(sFolder, "XMLToDo.xml").OuterXml
        RunReminders(sFolder, 0.5)
        Assert.Empty(Ui.Messages)
        Assert.Equal(before, LormeLioTests.Items(sFolder, "XMLToDo.xml").OuterXml)
    End Sub
End Class
