Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs test steps on one UI thread, where the program's default instances (My.Forms) live, and
' answers every message box a step opens (Yes, or Answer), keeping its text.
Friend Module Ui
    Private host As Control
    Private ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(Sub()
                                     host = New Control()
                                     host.CreateControl()
                                     Dim closer As New Windows.Forms.Timer With {.Interval = 50}
                                     AddHandler closer.Tick, AddressOf AnswerMessageBoxes
                                     closer.Start()
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.WaitOne()
    End Sub

    Friend Function MessageText(form As Form) As String
        Dim field = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(form)))
    End Function

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each form In Application.OpenForms.Cast(Of Form).ToList()
            Dim text = MessageText(form)
            If text IsNot Nothing AndAlso form.Visible Then
                Messages.Add(text)
                form.DialogResult = Answer
            End If
        Next
    End Sub

    ' Runs the step on the UI thread; returns the texts of the message boxes it opened.
    Public Function Run(stepAction As Action) As List(Of String)
        If host Is Nothing Then Start()
        host.Invoke(Sub() Messages.Clear())
        host.Invoke(stepAction)
        Return host.Invoke(Function() New List(Of String)(Messages))
    End Function

    Public Function Read(Of T)(value As Func(Of T)) As T
        If host Is Nothing Then Start()
        Return host.Invoke(value)
    End Function

    ' Lets the UI thread handle what other threads posted to it (the DDE stand-in's advises).
    Public Sub Pump(milliseconds As Integer)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Run(Sub() Application.DoEvents())
            Thread.Sleep(50)
        End While
    End Sub

    ' Raises an event of a control or component the way the user's action does (OnClick, OnKeyDown,
    ' OnTick...), also on a window that a test does not show, where PerformClick does nothing.
    Public Sub Fire(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Public Sub Click(control As Control)
        Fire(control, "OnClick", EventArgs.Empty)
    End Sub

    ' A left click at x in a control of the window, where the cursor stands.
    Public Sub MouseClick(control As Control, x As Integer)
        Fire(control, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, x, 10, 0))
    End Sub

    ' Runs the action once, soon, on the UI thread: inside a modal window that the step opens next.
    Public Sub Later(action As Action)
        Dim once As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler once.Tick, Sub()
                                  once.Stop()
                                  action()
                              End Sub
        once.Start()
    End Sub

    ' The program's default instances, as its own code reaches them.
    Public ReadOnly Property Forms As rakutenRSS.My.MyProject.MyForms
        Get
            Return rakutenRSS.My.MyProject.Forms
        End Get
    End Property
End Module
