''' <summary>
''' Runs the program as a user starts it: the sample rows are put back, then the program's own Sub
''' Main runs and, once the list screen is open, the given check drives it on the UI thread, opened
''' with sAccess as its access string when one is given; thenCheck, when given, runs after the
''' program's own message loop has handled what the check sent. The windows that open over the screen
''' get the answers queued with Answer, in turn; one that opens with no answer queued is closed, and
''' its text goes to Said like a message box's.
''' </summary>
Module Program
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New List(Of Form)
    Public ReadOnly Said As New List(Of String)

    Sub LoadSample()
        Dim sErr As String = exec_sql("MYSQL", System.Configuration.ConfigurationManager.AppSettings("dsnCompStr"),
                                      IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.sql")))
        Assert.Equal("", sErr)
    End Sub

    Sub Exec(ByVal sQuery As String, ByVal ParamArray mParams() As MySqlConnector.MySqlParameter)
        Using con As New MySqlConnector.MySqlConnection(dsnCompStr), cmd As New MySqlConnector.MySqlCommand(sQuery, con)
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

    Sub RunProgram(ByVal check As Action(Of WMSOPView), Optional ByVal sAccess As String = Nothing, Optional ByVal thenCheck As Action(Of WMSOPView) = Nothing)
        LoadSample()
        Answers.Clear()
        Answered.Clear()
        Said.Clear()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim failure As Exception = New Exception("The list screen did not open.")
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso Not TypeOf x Is WMSOPView AndAlso Not Answered.Contains(x))
                                      If f Is Nothing Then Return
                                      Answered.Add(f)
                                      Dim text As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                      If text IsNot Nothing Then Said.Add(text.GetValue(f))
                                      If Answers.Count > 0 Then
                                          Answers.Dequeue()(f)
                                      Else
                                          If text Is Nothing Then Said.Add(f.Text)
                                          f.Close()
                                      End If
                                  End Sub
        ' The steps run on ticks of the program's own message loop, half a second apart.
        Dim steps As New Queue(Of Action(Of WMSOPView))({check, thenCheck}.Where(Function(x) x IsNot Nothing))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim view As WMSOPView = Application.OpenForms.OfType(Of WMSOPView).FirstOrDefault
                               If view Is Nothing OrElse Not view.Visible Then Return
                               t.Stop()
                               Try
                                   If steps.Peek Is check Then
                                       failure = Nothing
                                       If sAccess IsNot Nothing Then
                                           ' The screen opens again with the access string that the wider system's login hands it.
                                           ModGlobals.sAccess = sAccess
                                           GetType(Form).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(view, {EventArgs.Empty})
                                       End If
                                   End If
                                   steps.Dequeue()(view)
                               Catch ex As Exception
                                   failure = ex
                                   steps.Clear()
                               End Try
                               If steps.Count > 0 Then
                                   t.Interval = 500
                                   t.Start()
                               ElseIf Not view.IsDisposed Then
                                   view.Close()
                               End If
                           End Sub
        t.Start()
        answerer.Start()
        ModGlobals.Main()
        t.Dispose()
        answerer.Dispose()
        If failure IsNot Nothing Then Throw failure
    End Sub
End Module
