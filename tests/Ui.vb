Imports System.Collections.Concurrent
Imports System.Threading

' Test helper: every form of the program lives on one thread, as it does when the program runs,
' and dialogs are driven from timers inside their own modal loops.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)

    ' The program's default form instances, as its own code reaches them.
    Public ReadOnly Property Forms As Global.EasyAD.My.MyProject.MyForms
        Get
            Return Global.EasyAD.My.MyProject.Forms
        End Get
    End Property
    Private UiThread As Thread

    ' Runs action on the UI thread and waits for it; an exception there fails the test here.
    Public Sub Run(action As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      For Each item As Action In Work.GetConsumingEnumerable()
                                          item()
                                      Next
                                  End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEventSlim(False)
        Work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         Done.Set()
                     End Try
                 End Sub)
        If Not Done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("UI work did not finish")
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString(), Failure)
    End Sub

    ' Once form has been shown and its Shown handlers have returned, runs driver from the modal
    ' loop; a form the driver leaves open is closed. Call before whatever opens the form.
    Public Sub WhenShown(form As Form, driver As Action)
        Dim Handler As EventHandler = Nothing
        Handler = Sub()
                      RemoveHandler form.Shown, Handler
                      Dim Tick As New System.Windows.Forms.Timer With {.Interval = 20}
                      AddHandler Tick.Tick, Sub()
                                                Tick.Dispose()
                                                Try
                                                    driver()
                                                Finally
                                                    If Not form.IsDisposed AndAlso form.Visible Then form.Close()
                                                End Try
                                            End Sub
                      Tick.Start()
                  End Sub
        AddHandler form.Shown, Handler
    End Sub

    Public Function ShowDialog(form As Form, driver As Action) As DialogResult
        WhenShown(form, driver)
        Return form.ShowDialog()
    End Function

    ' Raises a control's event as a user's click would, through its protected On... method.
    Public Sub Raise(target As Object, method As String, args As EventArgs)
        target.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType}, Nothing).Invoke(target, {args})
    End Sub

    ' Pumps messages until condition holds.
    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim Until As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > Until Then Throw New TimeoutException("condition not met in time")
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Private ReadOnly Answered As New HashSet(Of Form)

    ' Runs action; each message box it opens is read and closed. Returns their texts.
    Public Function MessagesOf(action As Action) As List(Of String)
        Dim Seen As New List(Of String)
        Dim Tick As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler Tick.Tick, Sub()
                                  For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                      If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible AndAlso Answered.Add(f) Then
                                          Seen.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                          f.Close()
                                      End If
                                  Next
                              End Sub
        Tick.Start()
        Try
            action()
        Finally
            Tick.Dispose()
        End Try
        Return Seen
    End Function

    ' Runs action while the directory stand-in cannot be reached; returns the message boxes shown.
    Public Function MessagesWhileUnreachable(action As Action) As List(Of String)
        Dim Server As String = Environment.GetEnvironmentVariable("EASYAD_LDAP_SERVER")
        Environment.SetEnvironmentVariable("EASYAD_LDAP_SERVER", "127.0.0.1:1")
        Try
            Return MessagesOf(action)
        Finally
            Environment.SetEnvironmentVariable("EASYAD_LDAP_SERVER", Server)
        End Try
    End Function
End Module
