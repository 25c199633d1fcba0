Imports System.Diagnostics
Imports System.Reflection
Imports System.Runtime.ExceptionServices

' The forms share one UI thread, so the tests take turns.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' forms on one UI thread: My.Forms keeps its default instances per thread, and
''' Mono's Windows Forms wants a single UI thread.
''' </summary>
Friend Module UI
    Private ReadOnly invoker As Control = startUiThread()
    Private ReadOnly watchers As New List(Of System.Windows.Forms.Timer)

    Private Function startUiThread() As Control
        Dim made As New ManualResetEvent(False)
        Dim ctl As Control = Nothing
        Dim uiThread As New Thread(New ThreadStart(Sub()
                                                       ctl = New Control()
                                                       ctl.CreateControl()
                                                       made.Set()
                                                       Application.Run()
                                                   End Sub))
        uiThread.IsBackground = True
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        made.WaitOne()
        Return ctl
    End Function

    ''' <summary>Runs a test's steps on the UI thread; what they threw is thrown again here.</summary>
    Sub Run(ByVal steps As Action)
        Dim failure As Exception = Nothing
        invoker.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 steps()
                                             Catch ex As Exception
                                                 failure = ex
                                             End Try
                                         End Sub))
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Closes every form left open, so the next test gets new default instances.</summary>
    Sub CloseAll()
        Run(Sub()
                For Each watcher In watchers
                    watcher.Dispose()
                Next
                watchers.Clear()
                For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                    f.Close()
                Next
            End Sub)
    End Sub

    ''' <summary>Pumps messages on the UI thread until the condition holds or the seconds run out.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Presses keys in the form's window, as the keyboard does. The UI thread's own message loop
    ''' handles them (DoEvents leaves out shortcuts), so a test presses between Runs, then waits
    ''' with Until.
    ''' </summary>
    Sub Press(ByVal f As Form, ByVal keys As String)
        Dim window As IntPtr
        Run(Sub()
                ' Mono keeps the X window of a form in its Hwnd.
                Dim hwnd As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd").GetMethod("ObjectFromHandle").Invoke(Nothing, {f.Handle})
                window = CType(hwnd.GetType().GetProperty("WholeWindow").GetValue(hwnd), IntPtr)
            End Sub)
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", "windowfocus " & window.ToInt64() & " key " & keys) With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>Waits, away from the UI thread, until the condition holds there.</summary>
    Sub Until(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Dim holds As Boolean = False
        Do
            Run(Sub() holds = condition())
            If holds OrElse Date.Now > deadline Then Exit Do
            Thread.Sleep(50)
        Loop
        Assert.True(holds, "waited " & seconds & " s in vain")
    End Sub

    ''' <summary>
    ''' Once a visible form that matches opens (a modal one, as a rule), hands it to answer, which
    ''' reads what it needs; the form is closed after.
    ''' </summary>
    Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim watcher As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler watcher.Tick, Sub()
                                     Dim shown = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso match(f))
                                     If shown Is Nothing Then Return
                                     watcher.Stop()
                                     Try
                                         answer(shown)
                                     Finally
                                         shown.Close()
                                     End Try
                                 End Sub
        watchers.Add(watcher)
        watcher.Start()
    End Sub

    Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        WhenShown(Function(f) TypeOf f Is T, Sub(f) answer(CType(f, T)))
    End Sub

    ''' <summary>
    ''' Hands the report to answer once it has rebuilt itself: loading the closing date starts the
    ''' one-second rebuild, which would otherwise still run after the report is closed.
    ''' </summary>
    Sub WhenReport(ByVal answer As Action(Of MortgageReport))
        WhenShown(Of MortgageReport)(Sub(report)
                                         WaitForRebuild(report)
                                         answer(report)
                                     End Sub)
    End Sub

    ''' <summary>Pumps messages until the report's one-second rebuild after a closing date change is done.</summary>
    Sub WaitForRebuild(ByVal report As MortgageReport)
        WaitFor(Function() Not report.tmrClosingMonth.Enabled AndAlso Not report.tmrClosingYear.Enabled)
    End Sub

    ''' <summary>Hands the text of the next message box (Mono keeps it in msgbox_text) to answer.</summary>
    Sub WhenMessage(ByVal answer As Action(Of String))
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f) answer(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))))
    End Sub

    ''' <summary>Types into a box as the user does: new text, marked as modified.</summary>
    Sub Type(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        box.Modified = True
    End Sub

    ''' <summary>Shows the Mortgage window, the default instance, with the four boxes typed in.</summary>
    Function ShowMortgage(ByVal principal As String, ByVal rate As String, ByVal years As String, ByVal payment As String) As frmMortgage
        Dim f As frmMortgage = My.Forms.frmMortgage
        f.Show()
        Type(f.txtPrincipal, principal)
        Type(f.txtAnnualInterestRate, rate)
        Type(f.txtDurationYears, years)
        Type(f.txtMonthlyPayment, payment)
        Return f
    End Function
End Module

''' <summary>Closes what each test left open.</summary>
Public MustInherit Class FormTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.CloseAll()
    End Sub
End Class
