''' <summary>
''' Runs the program as a user starts it: the sample rows are put back, then the program's own Sub
''' Main runs and, once the list screen is open, the given check drives it on the UI thread.
''' </summary>
Module Program
    Sub LoadSample()
        Dim sErr As String = exec_sql("MYSQL", System.Configuration.ConfigurationManager.AppSettings("dsnCompStr"),
                                      IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.sql")))
        Assert.Equal("", sErr)
    End Sub

    Sub RunProgram(ByVal check As Action(Of WMSOPView))
        LoadSample()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim failure As Exception = New Exception("The list screen did not open.")
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim view As WMSOPView = Application.OpenForms.OfType(Of WMSOPView).FirstOrDefault
                               If view Is Nothing OrElse Not view.Visible Then Return
                               t.Stop()
                               Try
                                   failure = Nothing
                                   check(view)
                               Catch ex As Exception
                                   failure = ex
                               End Try
                               view.Close()
                           End Sub
        t.Start()
        ModGlobals.Main()
        t.Dispose()
        If failure IsNot Nothing Then Throw failure
    End Sub
End Module
