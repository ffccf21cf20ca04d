Imports MySqlConnector

''' <summary>
''' The globals that the login of the wider system would set, the data functions that the forms
''' call, the lookup window's entry point, and the program's start.
''' </summary>
Module ModGlobals
    Public sMenudesc As String
    Public sAccess As String
    Public sBranCode As String
    Public sFormpara As String
    Public snoofbranches As Integer
    Public sYearTag As String
    Public sYearFrom As Date
    Public sDtQuery As String
    Public dsnCompType As String
    Public dsnCompStr As String
    Public scompnameprint As String
    Public isItemOPChanged As Boolean

    ''' <summary>
    ''' Sets the globals from the program's settings (App.config) and runs the list screen.
    ''' </summary>
    Public Sub Main()
        Dim mSettings As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings
        dsnCompType = mSettings("dsnCompType")
        dsnCompStr = mSettings("dsnCompStr")
        sBranCode = mSettings("sBranCode")
        sAccess = mSettings("sAccess")
        sMenudesc = mSettings("sMenudesc")
        sFormpara = mSettings("sFormpara")
        sYearTag = mSettings("sYearTag")
        sYearFrom = CDate(mSettings("sYearFrom"))
        sDtQuery = mSettings("sDtQuery")
        scompnameprint = mSettings("scompnameprint")
        snoofbranches = Val(mSettings("snoofbranches"))
        Application.Run(New WMSOPView)
    End Sub

    ''' <summary>
    ''' Runs a query and returns its rows. Only the MySQL kind is served, so the kind is not read.
    ''' </summary>
    Public Function getdata(ByVal sCompType As String, ByVal sCompStr As String, ByVal sQuery As String, ByVal ParamArray mParams() As MySqlParameter) As DataTable
        Dim dt As New DataTable
        Using con As New MySqlConnection(sCompStr), da As New MySqlDataAdapter(sQuery, con)
            da.SelectCommand.Parameters.AddRange(mParams)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Runs a statement; returns "" on success, else the error's message.
    ''' </summary>
    Public Function exec_sql(ByVal sCompType As String, ByVal sCompStr As String, ByVal sQuery As String) As String
        Try
            Using con As New MySqlConnection(sCompStr), cmd As New MySqlCommand(sQuery, con)
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The first value of the first row, or "" when there is none.
    ''' </summary>
    Public Function getitem(ByVal sCompType As String, ByVal sCompStr As String, ByVal sQuery As String) As String
        Dim dt As DataTable = getdata(sCompType, sCompStr, sQuery)
        If dt.Rows.Count <= 0 Then Return ""
        Return dt.Rows(0).Item(0).ToString
    End Function

    Public Function check_tranexist(ByVal sCompType As String, ByVal sCompStr As String, ByVal sTable As String, ByVal sCond As String) As Boolean
        Return getdata(sCompType, sCompStr, "select 1 from " & sTable & " where " & sCond & " limit 1").Rows.Count > 0
    End Function

    Public Function GetADBranches(ByVal sBranch As String) As DataTable
        Return getdata(dsnCompType, dsnCompStr, "select * from adbranches where brancode=@brancode", New MySqlParameter("@brancode", Val(sBranch)))
    End Function

    ''' <summary>
    ''' Opens the lookup window on the branches ("brancode"), the given branch's locations
    ''' ("locacode") or the items ("itemcode"). Returns the picked row's code, or "" when the
    ''' window is closed without a choice.
    ''' </summary>
    Public Function HelpShow(ByVal sHelpName As String, ByVal sFormName As String, ByVal sValue As String, ByVal sField As String, ByVal sBranch As String, ByVal sCond As String) As String
        Dim mQuery As String = ""
        Select Case sHelpName
            Case "brancode"
                mQuery = "select brancode,brandesc from adbranches order by brancode"
            Case "locacode"
                mQuery = "select locacode,locadesc from icloca" & sYearTag & " where brancode=@brancode order by locacode"
            Case "itemcode"
                mQuery = "select itemcode,itemdesc from icitems" & sYearTag & " order by itemcode"
        End Select
        Dim frm As New HelpFind
        With frm
            .HelpGrid.DataSource = getdata(dsnCompType, dsnCompStr, mQuery, New MySqlParameter("@brancode", Val(sBranch)))
            .ShowDialog()
            Return .mCode
        End With
    End Function
End Module
