Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' UI work on one thread, as the program has one UI thread (the default form
''' instances of My.Forms belong to the thread that made them).
''' </summary>
Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private worker As Thread

    Sub Run(action As Action)
        If Thread.CurrentThread Is worker Then
            action()
            Return
        End If
        If worker Is Nothing Then
            worker = New Thread(Sub()
                                    For Each item In work.GetConsumingEnumerable()
                                        item()
                                    Next
                                End Sub) With {.IsBackground = True}
            worker.SetApartmentState(ApartmentState.STA)
            worker.Start()
        End If
        Dim failure As Exception = Nothing
        Using finished As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             finished.Set()
                         End Try
                     End Sub)
            If Not finished.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI work did not end")
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The forms belong to the UI thread; reaching them from another makes new ones.</summary>
    Function OnUi(Of T)(form As T) As T
        If Thread.CurrentThread IsNot worker Then Throw New InvalidOperationException("Forms are reached from Run only.")
        Return form
    End Function

    ''' <summary>Processes window messages for ms milliseconds, or until the condition holds.</summary>
    Function Pump(ms As Integer, Optional condition As Func(Of Boolean) = Nothing) As Boolean
        Dim clock = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition IsNot Nothing AndAlso condition() Then Return True
            Thread.Sleep(10)
        Loop While clock.ElapsedMilliseconds < ms
        Return condition Is Nothing
    End Function

    ''' <summary>Runs action once, ms milliseconds from now, from the UI thread's message loop.</summary>
    Sub After(ms As Integer, action As Action)
        Dim t As New Windows.Forms.Timer With {.Interval = Math.Max(1, ms)}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               t.Dispose()
                               action()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Answers every modal dialog that opens while it is on: answer gets the dialog and may act on
    ''' it; the dialog is then closed. Returns the texts of the message boxes seen.
    ''' </summary>
    Function AnswerDialogs(Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal AndAlso f.Visible Then
                                       Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If field IsNot Nothing Then seen.Add(CStr(field.GetValue(f)))
                                       If answer IsNot Nothing Then answer(f)
                                       If Not f.IsDisposed AndAlso f.Visible Then f.DialogResult = DialogResult.OK
                                   End If
                               Next
                           End Sub
        t.Start()
        dialogTimers.Add(t)
        Return seen
    End Function
    Private ReadOnly dialogTimers As New List(Of Windows.Forms.Timer)

    Sub StopAnswering()
        For Each t In dialogTimers
            t.Stop()
            t.Dispose()
        Next
        dialogTimers.Clear()
    End Sub

    ''' <summary>Calls a method of the program that is not public, as its own events do.</summary>
    Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Dim m = target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Function Field(target As Object, name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>True once an image has been disposed (its size can no longer be read).</summary>
    Function Disposed(img As Image) As Boolean
        Try
            Return img.Width < 0
        Catch ex As ArgumentException
            Return True
        End Try
    End Function

    ''' <summary>Raises a control's event handler of the program with empty arguments.</summary>
    Sub Click(target As Object, handler As String)
        CallPrivate(target, handler, Nothing, EventArgs.Empty)
    End Sub
End Module
