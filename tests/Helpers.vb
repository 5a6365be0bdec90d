Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one thread with the program's own state, as the program's UI thread would.
''' test.runsettings keeps the launchers in a home folder of the tests' own.
''' </summary>
Module UI
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    Private ReadOnly Waiting As New List(Of Windows.Forms.Timer)

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs a test body with no tabs open and no launchers saved.</summary>
    Sub Run(body As Action)
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                             If TypeOf f Is Switch1 Then f.Close()
                         Next
                         SaveSetting(AppName, "LinkString", "MaxLink", "0")
                         DeleteSetting(AppName, "LinkString")
                         Waiting.ForEach(Sub(t) t.Stop())
                         StartFlg = False
                         ViewFlg = True
                         body()
                     Catch ex As Exception
                         err = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ReadOnly Property AppName As String
        Get
            Return Global.SlideLauncherTouchFree.My.MyProject.Application.Info.AssemblyName
        End Get
    End Property

    ''' <summary>Calls a form's own event handler, as its event would.</summary>
    Sub Fire(target As Object, handler As String, Optional e As EventArgs = Nothing)
        Try
            target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, {target, If(e, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>Once a form that fits shows, hands it to the user's action (e.g. closing it).</summary>
    Sub WhenShown(fits As Func(Of Form, Boolean), act As Action(Of Form))
        Dim t As New Windows.Forms.Timer() With {.Interval = 50}
        Waiting.Add(t)
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Visible AndAlso fits(f) Then
                                       t.Stop()
                                       act(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Once a message box shows, keeps its text and presses its button, as a user would.</summary>
    Function AnswerMessageBox() As List(Of String)
        Dim texts As New List(Of String)
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                      f.Controls.OfType(Of Button)().First().PerformClick()
                  End Sub)
        Return texts
    End Function

    Sub Mouse(tab As Switch1, handler As String, x As Integer, y As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Fire(tab, handler, New MouseEventArgs(button, 1, x, y, 0))
    End Sub

    ''' <summary>Lets a tab's Timer1 run until the tab has come to rest.</summary>
    Sub Settle(tab As Switch1)
        For i = 1 To 50
            If Not tab.Timer1.Enabled Then Exit For
            Fire(tab, "Timer1_Tick")
        Next
    End Sub

    ''' <summary>Drags a closed tab's icon left until the tab is fully open, then releases it.</summary>
    Sub SlideOpen(tab As Switch1)
        Mouse(tab, "Ev_MouseDown", 100, 10)
        Mouse(tab, "Ev_MouseMove", 60, 10)
        Mouse(tab, "Ev_MouseMove", 0, 10)
        Mouse(tab, "Ev_MouseUp", 0, 10)
    End Sub

    ''' <summary>Pushes a closed tab right past its closed spot and releases it, which launches.</summary>
    Sub Launch(tab As Switch1)
        Mouse(tab, "Ev_MouseDown", 10, 10)
        Mouse(tab, "Ev_MouseMove", 30, 10)
        Mouse(tab, "Ev_MouseUp", 30, 10)
        Settle(tab)
    End Sub

    Function Tabs() As List(Of Switch1)
        Return Application.OpenForms.OfType(Of Switch1)().ToList()
    End Function

    Function SameImage(a As Image, b As Image) As Boolean
        Dim x As New Bitmap(a), y As New Bitmap(b)
        If x.Size <> y.Size Then Return False
        For i = 0 To x.Width - 1
            For j = 0 To x.Height - 1
                If x.GetPixel(i, j) <> y.GetPixel(i, j) Then Return False
            Next
        Next
        Return True
    End Function
End Module
