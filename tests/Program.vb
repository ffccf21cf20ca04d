''' <summary>
''' Runs the program as a user starts it: the sample rows are put back, then the program's own Sub
''' Main runs and, once the list screen is open, the given check drives it on the UI thread, opened
''' with sAccess as its access string when one is given. The windows that open over the screen get
''' the answers queued with Answer, in turn; one that opens with no answer queued is closed, and its
''' text goes to Said like a message box's. One that an answer leaves open for ten seconds fails the test.
''' </summary>
Module Program
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New Dictionary(Of Form, Date)
    Public ReadOnly Said As New List(Of String)
    Private ReadOnly Steps As New Queue(Of KeyValuePair(Of Date, Action(Of WMSOPView)))

    Sub LoadSample()
        Dim sErr As String = exec_sql("MYSQL", System.Configuration.ConfigurationManager.AppSettings("dsnCompStr"),
                                      IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.sql")))
        Assert.Equal("", sErr)
        Exec("drop trigger if exists refuse")
    End Sub

    Sub Exec(ByVal sQuery As String, ByVal ParamArray mParams() As MySqlConnector.MySqlParameter)
        Using con As New MySqlConnector.MySqlConnection(System.Configuration.ConfigurationManager.AppSettings("dsnCompStr")), cmd As New MySqlConnector.MySqlCommand(sQuery, con)
            cmd.Parameters.AddRange(mParams)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Sub Answer(ByVal act As Action(Of Form))
        Answers.Enqueue(act)
    End Sub

    ''' <summary>
    ''' Answers the next message box with reply; what it said goes to Said.
    ''' </summary>
    Sub AnswerMessage(ByVal reply As DialogResult)
        Answer(Sub(f) f.DialogResult = reply)
    End Sub

    Function Rows(ByVal view As WMSOPView) As List(Of String)
        Dim list As New List(Of String)
        For Each r As DataGridViewRow In view.FindGrid.Rows
            list.Add(r.Cells("TranNo").Value & " " & r.Cells("ItemCode").Value & " " & r.Cells("Qty").Value)
        Next
        Return list
    End Function

    ''' <summary>
    ''' Runs act a second later, on the message loop that is running then, after it has handled what was sent.
    ''' </summary>
    Sub Later(ByVal act As Action(Of WMSOPView))
        Steps.Enqueue(New KeyValuePair(Of Date, Action(Of WMSOPView))(Now.AddSeconds(1), act))
    End Sub

    Sub RunProgram(ByVal check As Action(Of WMSOPView), Optional ByVal sAccess As String = Nothing)
        LoadSample()
        Answers.Clear()
        Answered.Clear()
        Said.Clear()
        Steps.Clear()
        Steps.Enqueue(New KeyValuePair(Of Date, Action(Of WMSOPView))(Date.MinValue, check))
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim failure As Exception = New Exception("The list screen did not open.")
        ' What the timers find to do is posted, so that they tick again inside the windows it opens.
        ' A failure is kept and closes the windows over the screen.
        Dim guard As Action(Of Action) = Sub(act)
                                             Try
                                                 act()
                                             Catch ex As Exception
                                                 If failure Is Nothing Then failure = ex
                                                 Steps.Clear()
                                                 For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Not TypeOf x Is WMSOPView).ToList
                                                     f.Close()
                                                 Next
                                             End Try
                                         End Sub
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso Not TypeOf x Is WMSOPView AndAlso Not Answered.ContainsKey(x))
                                      If f Is Nothing Then
                                          Dim stuck As Form = Answered.Keys.FirstOrDefault(Function(x) x.Visible AndAlso Answered(x) < Now.AddSeconds(-10))
                                          If stuck IsNot Nothing Then guard(Sub() Throw New Exception("A window stayed open: " & stuck.Text))
                                          Return
                                      End If
                                      Answered.Add(f, Now)
                                      Dim text As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                      If text IsNot Nothing Then Said.Add(text.GetValue(f))
                                      If Answers.Count > 0 Then
                                          Dim act As Action(Of Form) = Answers.Dequeue()
                                          f.BeginInvoke(New Action(Sub() guard(Sub() act(f))))
                                      Else
                                          If text Is Nothing Then Said.Add(f.Text)
                                          f.Close()
                                      End If
                                  End Sub
        ' The steps run when due; the screen closes when none is left or running.
        Dim running As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim view As WMSOPView = Application.OpenForms.OfType(Of WMSOPView).FirstOrDefault
                               If view Is Nothing OrElse Not view.Visible OrElse Steps.Count = 0 OrElse Steps.Peek.Key > Now Then Return
                               Dim stepNow As Action(Of WMSOPView) = Steps.Dequeue().Value
                               running += 1
                               view.BeginInvoke(New Action(Sub()
                                                               guard(Sub()
                                                                         If stepNow Is check Then
                                                                             failure = Nothing
                                                                             If sAccess IsNot Nothing Then
                                                                                 ' The screen opens again with the access string that the wider system's login hands it.
                                                                                 ModGlobals.sAccess = sAccess
                                                                                 GetType(Form).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(view, {EventArgs.Empty})
                                                                             End If
                                                                         End If
                                                                         stepNow(view)
                                                                     End Sub)
                                                               running -= 1
                                                               If running = 0 AndAlso Steps.Count = 0 AndAlso Not view.IsDisposed Then view.Close()
                                                           End Sub))
                           End Sub
        t.Start()
        answerer.Start()
        ModGlobals.Main()
        t.Dispose()
        answerer.Dispose()
        If failure IsNot Nothing Then Throw failure
    End Sub
End Module
