Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's form code on one UI thread, as a program has (Mono's WinForms marshals
''' asynchronous completions to the thread that made its first synchronization context), in a
''' folder of the test's own; acts on the dialogs that the test awaits, and answers each message
''' box with Answer, keeping its text in Messages.
''' </summary>
Public Class Ui
    Public Shared Messages As New List(Of String)
    Public Shared Answer As DialogResult
    Private Shared uiThread As Thread
    Private Shared ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private Shared ReadOnly dialogActions As New Dictionary(Of Type, Action(Of Form))

    Public Shared Function NewFolder() As String
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)
        Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

    ''' <summary>
    ''' Acts once on the next form of type T that is shown during the next Run, such as a dialog.
    ''' </summary>
    Public Shared Sub OnDialog(Of T As Form)(ByVal action As Action(Of T))
        dialogActions(GetType(T)) = Sub(form) action(CType(form, T))
    End Sub

    Public Shared Sub Run(ByVal sFolder As String, ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK)
        Messages = New List(Of String)
        Ui.Answer = answer
        Environment.CurrentDirectory = sFolder
        If uiThread Is Nothing Then
            uiThread = New Thread(AddressOf RunUiThread) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     dialogActions.Clear()
                     done.Set()
                 End Sub)
        done.WaitOne()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString)
    End Sub

    Private Shared Sub RunUiThread()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Dim watcher As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler watcher.Tick, AddressOf WatchForms
        watcher.Start()
        For Each action As Action In work.GetConsumingEnumerable()
            action()
        Next
    End Sub

    ''' <summary>
    ''' Pumps the UI thread's messages until the condition holds or the seconds pass.
    ''' </summary>
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10)
        Dim until As Date = Now.AddSeconds(seconds)
        While Not condition() AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Private Shared Function Shown(ByVal form As Form) As Boolean
        Return CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form))
    End Function

    Private Shared Sub WatchForms(ByVal sender As Object, ByVal e As EventArgs)
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList
            Dim action As Action(Of Form) = Nothing
            If Shown(form) AndAlso dialogActions.TryGetValue(form.GetType, action) Then
                dialogActions.Remove(form.GetType)
                form.BeginInvoke(action, form)
            ElseIf form.GetType.Name = "MessageBoxForm" Then
                Messages.Add(CStr(form.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)))
                form.DialogResult = Answer
            End If
        Next
    End Sub
End Class
