<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the viewer as its Main does and answers its modal dialogs, for the tests.
''' </summary>
Friend Module Viewer

    Public ReadOnly SampleBook As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample")

    ''' <summary>
    ''' Starts the viewer in folder on a thread of its own through Main. Once its window is shown,
    ''' steps runs on that thread and the window is closed. Each modal dialog shown meanwhile is
    ''' answered with the next of answers (Cancel when none is left); its message, or the form's
    ''' name, is logged.
    ''' </summary>
    Function Run(ByVal folder As String, ByVal steps As Action(Of fMain), ByVal ParamArray answers() As DialogResult) As List(Of String)
        Dim log As New List(Of String)
        Dim pending As New Queue(Of DialogResult)(answers)
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Try
                    Module1.rRunDir = folder
                    Dim f As fMain = Global.にゃんずプロセッサ.My.MyProject.Forms.fMain
                    Dim answer As New Timer With {.Interval = 50}
                    AddHandler answer.Tick,
                        Sub()
                            For Each d As Form In Application.OpenForms.OfType(Of Form)().ToList()
                                If d.Modal AndAlso d.Visible Then
                                    Dim message = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                    log.Add(If(message Is Nothing, d.Name, CStr(message.GetValue(d))))
                                    d.DialogResult = If(pending.Count > 0, pending.Dequeue(), DialogResult.Cancel)
                                End If
                            Next
                        End Sub
                    answer.Start()
                    AddHandler f.Shown,
                        Sub()
                            If f.IsDisposed Then Return
                            f.BeginInvoke(New MethodInvoker(
                                Sub()
                                    Try
                                        steps(f)
                                    Catch ex As Exception
                                        failure = ex
                                    End Try
                                    f.Close()
                                End Sub))
                        End Sub
                    Global.にゃんずプロセッサ.My.MyApplication.Main(New String() {})
                    answer.Dispose()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        Assert.True(ui.Join(60000), "the viewer did not close")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
        Return log
    End Function

    ''' <summary>
    ''' Raises a control's event as the user's input does, through its protected On method.
    ''' </summary>
    Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub
End Module
