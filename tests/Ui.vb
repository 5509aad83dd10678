Imports System.Threading

''' <summary>
''' Runs test code on one UI thread for the whole run, as the program runs on its own, and answers
''' the message boxes that the program's code shows while it runs.
''' </summary>
Public Module Ui
    Private ReadOnly host As Form = StartHost()
    ''' <summary>The texts of the message boxes answered since the last Run started.</summary>
    Public ReadOnly Messages As New List(Of String)

    Private Function StartHost() As Form
        Dim ready As New ManualResetEvent(False)
        Dim created As Form = Nothing
        Dim t As New Thread(Sub()
                                created = New Form With {.ShowInTaskbar = False, .Opacity = 0}
                                Dim handle = created.Handle
                                ' Only locals here: the module's fields wait for this start to end.
                                Dim answerer As New Windows.Forms.Timer With {.Interval = 50}
                                AddHandler answerer.Tick, AddressOf Answer
                                answerer.Start()
                                created.Tag = answerer
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        Return created
    End Function

    ''' <summary>Runs action on the UI thread and returns when it is done, rethrowing its failure.</summary>
    Public Sub Run(ByVal action As System.Action)
        Messages.Clear()
        Dim failure As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Lets the UI thread handle its messages and timers for the given time.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        While DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>Pumps until condition holds or the time runs out; returns whether it held.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), ByVal milliseconds As Integer) As Boolean
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        While DateTime.Now < until
            If condition() Then Return True
            Application.DoEvents()
            Thread.Sleep(5)
        End While
        Return condition()
    End Function

    ''' <summary>
    ''' Message boxes run their own loop on the UI thread, where this timer still ticks: it notes
    ''' each box's text and presses its default button.
    ''' </summary>
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                ' Mono's message box draws its text itself and keeps it in a private field.
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(f.Text & ": " & If(text Is Nothing, "", CStr(text.GetValue(f))))
                If f.AcceptButton IsNot Nothing Then
                    f.AcceptButton.PerformClick()
                Else
                    f.Close()
                End If
            End If
        Next
    End Sub
End Module
