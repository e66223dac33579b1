Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one thread, the one that owns the forms, and presses their buttons and keys.
''' </summary>
Module Ui
    ''' <summary>
    ''' Work for the single thread below, which runs the items one after another, so every form is
    ''' made and used on that thread.
    ''' </summary>
    Private ReadOnly work As New BlockingCollection(Of Action)()
    ''' <summary>
    ''' The thread starts when the module is first used. It is a background thread, so it does not
    ''' keep the test process alive.
    ''' </summary>
    Private ReadOnly uiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each a In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        ' Windows Forms controls and modal dialogs need a single-threaded apartment.
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the UI thread, then closes every form it left open.</summary>
    Sub Run(body As Action)
        ' An exception on the UI thread is captured and rethrown here on the caller's thread with
        ' its stack trace, so xUnit reports it as the test's failure.
        Dim err As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             err = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         ' ToList copies the list first, because closing a form removes it from
                         ' OpenForms. Closing every form makes the next test get fresh default
                         ' instances.
                         For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                             If Not f.IsDisposed Then f.Close()
                         Next
                         ' Lets the pending close messages run before the waiting caller is
                         ' released.
                         Application.DoEvents()
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If err IsNot Nothing Then err.Throw()
    End Sub

    Function Forms() As My.MyProject.MyForms
        Return My.MyProject.Forms
    End Function

    Function Ctl(f As Form, name As String) As Control
        Return f.Controls.Find(name, True).Single()
    End Function

    Sub Click(f As Form, name As String)
        ' DoEvents lets messages posted by the click handler, such as a Close, run before the
        ' caller checks the result.
        CType(Ctl(f, name), Button).PerformClick()
        Application.DoEvents()
    End Sub

    Sub Type(f As Form, name As String, text As Object)
        Ctl(f, name).Text = text.ToString()
    End Sub

    ''' <summary>A key pressed in a control, through its KeyDown handlers.</summary>
    Sub Press(f As Form, name As String, key As Keys)
        ' OnKeyDown is protected, so it is called by reflection; it raises the control's KeyDown
        ' event without a real key press.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).
            Invoke(Ctl(f, name), {New KeyEventArgs(key)})
    End Sub

    Function IsOpen(name As String) As Boolean
        ' Only visible forms count, so a hidden form is not open.
        Return Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Name = name AndAlso f.Visible)
    End Function

    ''' <summary>Answers the next modal MessageBox from a timer that ticks inside its loop.</summary>
    Sub AnswerNextMessageBox(answer As DialogResult)
        ' A Windows Forms timer keeps ticking inside the message box's modal loop, so this handler
        ' runs while MessageBox.Show is still blocking.
        Dim tm As New Windows.Forms.Timer() With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                ' Before the box appears no form is modal and the tick just waits.
                                ' Once the box is found, the timer stops so that later boxes are
                                ' left alone.
                                Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                If box Is Nothing Then Exit Sub
                                tm.Stop()
                                box.DialogResult = answer
                            End Sub
        tm.Start()
    End Sub
End Module
