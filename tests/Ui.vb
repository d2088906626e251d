Option Strict Off
Option Explicit On

Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives the forms as a user would: calls their own handlers and answers each modal window
''' that opens meanwhile, in turn, recording its text.</summary>
Friend Module Ui
    ''' <summary>The text of each modal window answered by the last Run: a message box's message, else the title.</summary>
    Public Seen As New List(Of String)

    Public Sub Run(action As Action, ParamArray replies() As Action(Of Form))
        Seen.Clear()
        Dim pending As New Queue(Of Action(Of Form))(replies)
        Dim answered As New List(Of Form)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each window In Application.OpenForms.Cast(Of Form)().ToList()
                        If window.Modal AndAlso window.Visible AndAlso Not answered.Contains(window) Then
                            answered.Add(window)
                            Dim message = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            Seen.Add(If(message Is Nothing, window.Text, message.GetValue(window)))
                            If pending.Count = 0 Then Throw New Xunit.Sdk.XunitException("Unexpected window: " & Seen.Last())
                            pending.Dequeue()(window)
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Assert.Empty(pending)
    End Sub

    ''' <summary>Calls a form's own event handler, as the control it handles would.</summary>
    Public Sub Click(form As Form, handler As String, ParamArray replies() As Action(Of Form))
        Run(Sub() form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty}), replies)
    End Sub

    ''' <summary>Lets the windows run until the condition holds, ten seconds at most.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline = Now.AddSeconds(10)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(condition())
    End Sub

    Public Function Find(Of T As Control)(window As Control, name As String) As T
        Return window.Controls.Find(name, True).OfType(Of T)().First()
    End Function

    ''' <summary>Closes a window with a result, as its button would.</summary>
    Public Function Answer(result As DialogResult) As Action(Of Form)
        Return Sub(window) window.DialogResult = result
    End Function

    Public ReadOnly OK As Action(Of Form) = Answer(DialogResult.OK)

    ''' <summary>Fills the logon dialog and clicks OK.</summary>
    Public Function Logon(user As String, password As String) As Action(Of Form)
        Return Sub(window)
                   Find(Of TextBox)(window, "txtUserName").Text = user
                   Find(Of TextBox)(window, "txtPassword").Text = password
                   window.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Picks an application in the open-application dialog and clicks OK.</summary>
    Public Function Pick(application As String) As Action(Of Form)
        Return Sub(window)
                   Dim list = Find(Of ListBox)(window, "lstApplications")
                   list.SelectedItem = application
                   window.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Checks the members with these labels on a dimension's tab of a member picker.</summary>
    Public Sub Check(picker As Control, dimension As Integer, ParamArray labels() As String)
        For Each item As ListViewItem In CType(picker.Controls.Find(CStr(dimension), True).First().Controls(0), ListView).Items
            item.Checked = labels.Contains(item.Text)
        Next
    End Sub
End Module
