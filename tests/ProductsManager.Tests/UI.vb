Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test code on one UI thread with a message loop, as the program runs, and answers the modal
''' windows (message boxes, input boxes, dialogs) that the code opens while it runs.
''' </summary>
Friend Module UI
    Private host As Control
    Private ReadOnly startLock As New Object
    Private ReadOnly pending As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New Dictionary(Of Form, Date)
    ''' <summary>"Title: text" of each message box answered during the current Run.</summary>
    Friend ReadOnly Messages As New List(Of String)

    Friend Sub Run(action As Action)
        SyncLock startLock
            If host Is Nothing Then
                Dim ready As New ManualResetEvent(False)
                Dim uiThread As New Thread(Sub()
                                               host = New Control
                                               host.CreateControl()
                                               Dim watcher As New Windows.Forms.Timer With {.Interval = 50}
                                               AddHandler watcher.Tick, AddressOf Watch
                                               watcher.Start()
                                               ready.Set()
                                               Application.Run()
                                           End Sub)
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.IsBackground = True
                uiThread.Start()
                ready.WaitOne()
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() host.Invoke(New Action(AddressOf Application.ExitThread))
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Messages.Clear()
                        pending.Clear()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ex
                        Finally
                            For Each f In Application.OpenForms.Cast(Of Form).ToArray
                                f.Close()
                            Next
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.ToString, failure)
    End Sub

    ''' <summary>Hands the next modal windows that open, one each, to these actions in order.</summary>
    Friend Sub Answer(ParamArray actions() As Action(Of Form))
        For Each a In actions
            pending.Enqueue(a)
        Next
    End Sub

    ''' <summary>Keeps the message loop running until the condition holds or the time is up.</summary>
    Friend Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim limit = Date.Now.AddSeconds(seconds)
        While Not condition() AndAlso Date.Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return condition()
    End Function

    Private Sub Watch(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToArray
            If Not f.Modal OrElse Not f.Visible OrElse f.IsDisposed Then Continue For
            If Not seen.ContainsKey(f) Then
                seen(f) = Date.Now
                ' A dialog may show the same form again (the colour dialog does): once hidden, it is new.
                AddHandler f.VisibleChanged, Sub() If Not f.Visible Then seen.Remove(f)
                Continue For
            End If
            If seen(f) = Date.MaxValue Then Continue For
            If pending.Count > 0 Then
                seen(f) = Date.MaxValue
                pending.Dequeue()(f)
            ElseIf Date.Now > seen(f).AddSeconds(10) Then
                ' Nobody expected this window: note it and close it, so the test fails instead of hanging.
                seen(f) = Date.MaxValue
                Messages.Add("Unexpected: " & Describe(f))
                f.Close()
            End If
        Next
    End Sub

    Private Function Describe(f As Form) As String
        Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)
        Return f.Text & ": " & CStr(If(text, String.Join(" ", Descendants(f).OfType(Of Label).Select(Function(l) l.Text))))
    End Function

    ''' <summary>Records the message box's title and text, then clicks the button with this caption.</summary>
    Friend Function Click(caption As String) As Action(Of Form)
        Return Sub(f)
                   Messages.Add(Describe(f))
                   Press(f, caption)
               End Sub
    End Function

    ''' <summary>Types the text into an input box and presses OK.</summary>
    Friend Function Type(text As String) As Action(Of Form)
        Return Sub(f)
                   Descendants(f).OfType(Of TextBox).First.Text = text
                   Press(f, "OK")
               End Sub
    End Function

    Friend Sub Press(parent As Control, caption As String)
        Descendants(parent).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
    End Sub

    Friend Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    ''' <summary>The open window of this type that the code opened last.</summary>
    Friend Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault
    End Function
End Module
