Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on a thread of its own, as the program runs on one, and answers the windows that
''' come up on it as a user would.
''' </summary>
Friend Module Ui

    Friend Class Answer
        Public Title As String
        Public Act As Action(Of Form)
    End Class

    ''' <summary>Waits for a window titled title, then does act on it.</summary>
    Friend Function OnWindow(title As String, act As Action(Of Form)) As Answer
        Return New Answer With {.Title = title, .Act = act}
    End Function

    ''' <summary>Waits for a window titled title, then clicks its button captioned text.</summary>
    Friend Function Press(title As String, text As String) As Answer
        Return OnWindow(title, Sub(f) Find(Of Button)(f, Function(b) b.Text = text).PerformClick())
    End Function

    Friend Function Find(Of T As Control)(parent As Control, match As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso match(DirectCast(c, T)) Then Return DirectCast(c, T)
            Dim inner = Find(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs act, then keeps the messages flowing until every answer is given, each to the first
    ''' open window that bears its title once the answers before it are given. A timer gives them,
    ''' so they reach modal windows too.
    ''' </summary>
    Friend Sub Answering(act As Action, ParamArray answers() As Answer)
        Dim given = 0, done = 0, failure As Exception = Nothing, started = DateTime.Now
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form).ToList()
                    If given < answers.Length AndAlso f.Visible AndAlso f.Text = answers(given).Title Then
                        Dim answer = answers(given), window = f
                        given += 1
                        ' Mono fires no tick while one runs, so the answer runs after this one.
                        f.BeginInvoke(New MethodInvoker(
                            Sub()
                                Try
                                    answer.Act(window)
                                Catch ex As Exception
                                    failure = If(failure, ex)
                                    window.Dispose()
                                Finally
                                    done += 1
                                End Try
                            End Sub))
                        Exit For
                    End If
                Next
                If (DateTime.Now - started).TotalSeconds > 20 Then
                    failure = If(failure, New TimeoutException("windows not answered: " & (answers.Length - given)))
                    For Each f In Application.OpenForms.Cast(Of Form).Except(before).ToList()
                        f.Dispose()
                    Next
                    given = answers.Length
                    done = answers.Length
                End If
            End Sub
        timer.Start()
        Try
            act()
            While done < answers.Length
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
        Finally
            timer.Stop()
        End Try
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs body on a new thread, as the program's own, and drops the default forms it made there.
    ''' </summary>
    Friend Sub OnOwnThread(body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(
            Sub()
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                Finally
                    My.Forms.Form3 = Nothing
                    My.Forms.Form2 = Nothing
                    My.Forms.Form1 = Nothing
                End Try
            End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Shows the main form as the program does, answering the About box it opens.</summary>
    Friend Sub ShowMain()
        Answering(Sub() My.Forms.Form1.Show(), Press("About", "OK"))
    End Sub
End Module
