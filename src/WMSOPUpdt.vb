' Edits one opening-stock entry: an item, a location, a stock type and a quantity, stored as a
' WMSOP row in the year's warehouse transaction table and keyed by branch and transaction number.
' On load the form reads that row, if there is one, and fills in the location and item
' descriptions. The help buttons, F2 and the leave events keep those descriptions in step with the
' codes typed in. Saving makes sure the row exists, inserting a bare one if needed, then
' overwrites it with an update whose debit or credit columns follow the sign of the quantity.
' Every query is built as text in the shared mQuery field and run through getdata, getitem or
' exec_sql.
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Public Class WMSOPUpdt
    Dim ActiInit As VariantType
    Dim CurRec As VariantType
    ''' <summary>
    ''' Gates the help lookups and the invalid-code warnings; the Load handler sets it to vbNull,
    ''' whose value is 1, so the checks for AddMode &lt; 1 let those actions run.
    ''' </summary>
    Dim AddMode As VariantType
    ''' <summary>
    ''' Counts validation failures during a save; assigning Nothing resets it to 0.
    ''' </summary>
    Dim misErrors As VariantType
    ''' <summary>
    ''' Shared buffer for SQL text, rebuilt from scratch by each method before use, so no query
    ''' carries over between calls.
    ''' </summary>
    Dim mQuery As String
    Dim MaxCode As VariantType
    Dim CurrCode As VariantType
    Dim mtranno As Integer
    Dim dtFindHelpData As DataTable
    Dim mFindQuery As String
    Dim mFindCond As String
    Dim mErrMessage As String

#Region "Models Property"
    Dim AlowAdd As Boolean
    Dim AlowEdt As Boolean
    Dim AlowDel As Boolean
    Dim AlowPrnt As Boolean
    Dim mCurrDate As Date
#End Region

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' For key messages WParam holds the virtual key code, which is compared directly with Keys
        ' values.
        Dim m = msg.WParam.ToInt32
        Select Case m
            Case Keys.Enter 'WHEN THE USER PRESS ENTER
                Dim sText As String
                ' The exact runtime type name is upper-cased and compared with upper-cased
                ' literals, so the literals' casing does not matter, but a subclass with another
                ' type name falls through to the base handling.
                sText = Me.ActiveControl.GetType.Name.Trim.ToUpper
                If sText = "NumericUpDown".ToUpper Then
                    ' Enter is turned into Tab so that it moves to the next field, and returning
                    ' True stops Enter from being processed further.
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf sText = "TextBox".ToUpper Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf sText = "RadioButton".ToUpper Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf sText = "DateTimePicker".ToUpper Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf sText = "ComboBox".ToUpper Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf sText = "Checkbox".ToUpper Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf sText = "TabControl".ToUpper Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf sText = "Splitcontainer".ToUpper Then
                    ' Returning False skips the base call here and reports the key as unhandled,
                    ' so Enter goes on to normal processing instead of becoming a Tab.
                    Return False
                End If

        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Function SqlText(ByVal sValue As String) As String
        ' Makes a value fit to sit inside a quoted SQL literal, for example O'Neil\A becomes
        ' O''Neil\\A.
        Return Replace(Replace(sValue, "\", "\\"), "'", "''")
    End Function

    Private Sub BindStockTypes()
        Dim dt As DataTable
        dt = getdata(dsnCompType, dsnCompStr, "select * from icstocktypes order by stocktypecode ")
        stocktypedesc.DisplayMember = "stocktypedesc"
        stocktypedesc.ValueMember = "stocktypecode"
        stocktypedesc.DataSource = dt.DefaultView
        ' Clearing the selection first means an empty table leaves the combo with nothing chosen.
        stocktypedesc.SelectedIndex = -1
        If dt.Rows.Count > 0 Then
            stocktypedesc.SelectedIndex = 0
        End If
    End Sub

    Private Sub WMSOPUpdt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Val turns a missing or non-numeric default location into 0. A stored row read below
        ' replaces this value.
        locacode.Text = Val(getitem(dsnCompType, dsnCompStr, "select defaloca as defaloca from adsetup where brancode=" & Val(brancode.Text) & ""))
        AddMode = vbNull
        BindStockTypes()
        ' sYearTag is appended to each table name, so every query in this form reads and writes
        ' the current year's tables.
        mQuery = "select * from wmstran" & sYearTag & " where brancode=" & Val(brancode.Text) & " "

        ' brancode and tranno must already hold values when the form loads; Val of an empty box
        ' gives 0, which then matches no existing entry.
        mQuery = mQuery & "and vochtype='WMSOP' and tranno=" & Val(tranno.Text) & " "
        Dim dt As DataTable
        dt = getdata(dsnCompType, dsnCompStr, mQuery)
        ' With no stored row the fields keep their defaults and the form acts as a new entry.
        If dt.Rows.Count <= 0 Then
        Else
            itemcode.Text = dt.Rows(0).Item("itemcode")
            locacode.Text = dt.Rows(0).Item("locacode")
            qty.Text = Val(dt.Rows(0).Item("qty"))
            If IsDBNull(dt.Rows(0).Item("stocktypecode")) Then
            Else
                ' Setting SelectedValue picks the combo row whose stocktypecode matches; a NULL
                ' code keeps the first row chosen by BindStockTypes.
                stocktypedesc.SelectedValue = Val(dt.Rows(0).Item("stocktypecode"))
            End If
        End If

        ' Runs after the stored row is read, so the description matches the stored location when
        ' there is one.
        mQuery = "Select * from icloca" & sYearTag & " where brancode=" & Val(brancode.Text) & " and locacode=" & Val(locacode.Text) & " "
        dt = getdata(dsnCompType, dsnCompStr, mQuery)
        If dt.Rows.Count >= 1 Then
            locadesc.Text = IIf(IsDBNull(dt.Rows(0).Item("locadesc")) = True, "", dt.Rows(0).Item("locadesc"))
        End If

        mQuery = "Select * from icitems" & sYearTag & " where itemcode='" & SqlText(itemcode.Text) & "' "
        dt = getdata(dsnCompType, dsnCompStr, mQuery)
        If dt.Rows.Count >= 1 Then
            itemdesc.Text = IIf(IsDBNull(dt.Rows(0).Item("itemdesc")) = True, "", dt.Rows(0).Item("itemdesc"))
        End If

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim dt As DataTable
        ' The maximum is taken over every branch, not just this one. For example, a highest number
        ' of 41 gives 42, and an empty table or a NULL maximum gives 1.
        mQuery = "select max(tranno) as tranno from wmstran" & sYearTag & " where vochtype='WMSOP' "
        dt = getdata(dsnCompType, dsnCompStr, mQuery)
        If dt.Rows.Count <= 0 Then
            tranno.Text = 1
        Else
            If IsDBNull(dt.Rows(0).Item("tranno")) Then
                tranno.Text = 1
            Else
                tranno.Text = Val(dt.Rows(0).Item("tranno")) + 1
            End If
        End If
        itemcode.Text = ""
        ' A new entry starts at location 1, not at the branch default read on load.
        locacode.Text = 1
        locadesc.Text = ""
        itemdesc.Text = ""
        qty.Text = 0
        locacode.Focus()

    End Sub

    Private Sub cmdsav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSav.Click
        misErrors = Nothing
        ' Each check also requires that no earlier check failed, so only the first problem is
        ' reported before the save stops.
        If misErrors <= 0 And Len(Trim(itemcode.Text)) <= 0 Then
            MsgBox("Invalid Item, Document cannot be Saved!", MsgBoxStyle.OkOnly, "WARNING")
            misErrors = misErrors + 1
        End If

        If misErrors <= 0 And Len(Trim(locacode.Text)) <= 0 Then
            MsgBox("Invalid Location, Document cannot be Saved!", MsgBoxStyle.OkOnly, "WARNING")
            misErrors = misErrors + 1
        End If

        If misErrors <= 0 And Len(Trim(stocktypedesc.Text)) <= 0 Then
            MsgBox("Invalid Stock Type, Document cannot be Saved!", MsgBoxStyle.OkOnly, "WARNING")
            misErrors = misErrors + 1
        End If
        If misErrors > 0 Then
            Exit Sub
        End If
        txtMessage.Text = ""
        misErrors = Nothing
        mErrMessage = ""
        Dim mCount As Integer
        Dim dt As DataTable
        ' A zero or blank number gets the next free number, worked out the same way as in
        ' cmdNew_Click.
        If Val(tranno.Text) <= 0 Then
            'Auto Invoice No Generation
            mCount = 0
            mQuery = "select max(tranno) as tranno from wmstran" & sYearTag & " where vochtype='WMSOP' "
            dt = getdata(dsnCompType, dsnCompStr, mQuery)
            If dt.Rows.Count <= 0 Then
                mCount = 1
            Else
                If IsDBNull(dt.Rows(0).Item("tranno")) Then
                    mCount = 1
                Else
                    mCount = Val(dt.Rows(0).Item("tranno")) + 1
                End If
            End If
            tranno.Text = mCount
        End If

        mQuery = "vochtype='WMSOP' and brancode=" & Val(brancode.Text) & " and tranno=" & Val(tranno.Text) & " "
        ' The existence test and the insert only make sure a row exists; the update below writes
        ' every data column, whether the row is new or old.
        If Not check_tranexist(dsnCompType, dsnCompStr, "wmstran" & sYearTag & "", mQuery) Then
            mQuery = "Insert Into wmstran" & sYearTag & "(brancode,vochtype,vochno,tranno,iscancel) "
            ' The inserted row carries only its key columns, vochno 'OPENING' and a cleared cancel
            ' flag, so a failure in the following update leaves this bare row in place.
            mQuery = mQuery & "Values(" & Val(brancode.Text) & ",'WMSOP','OPENING'," & Val(tranno.Text) & ",0)"
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
            If Len(Trim(mErrMessage)) > 0 Then
                MsgBox(mErrMessage)
                Exit Sub
            End If
        End If

        ' The sign of the quantity picks the ledger side. A quantity of -5 is written as a credit
        ' with crqty 5, drqty 0 and drcrsign -1, while 0 also takes this branch and gives crqty 0.
        If Val(qty.Text) <= 0 Then
            mQuery = "Update wmstran" & sYearTag & " Set "
            mQuery = mQuery & "locacode=" & Val(locacode.Text) & ","
            mQuery = mQuery & "itemcode='" & SqlText(itemcode.Text) & "',"
            ' The entry is dated at the start of the year, formatted with the date pattern that
            ' queries use.
            mQuery = mQuery & "vochdate='" & Format(sYearFrom, sDtQuery) & "',"
            mQuery = mQuery & "qty=" & Val(qty.Text) & ","
            ' A DBNull selection falls back to stock type 1.
            If IsDBNull(stocktypedesc.SelectedValue) Then
                mQuery = mQuery & "stocktypecode=1,"

            Else
                mQuery = mQuery & "stocktypecode=" & Val(stocktypedesc.SelectedValue) & ","
            End If
            mQuery = mQuery & "calccost=1,costqty=" & Val(qty.Text) & ","
            ' costqty keeps the signed quantity, while crqty stores its absolute value.
            mQuery = mQuery & "drcrtype='C',drcrsign=-1,drqty=0,crqty=" & Math.Abs(Val(qty.Text)) & ","
            mQuery = mQuery & "stcktran=1,"
            mQuery = mQuery & "consqty=0,balqty=0,"
            mQuery = mQuery & "iscancel=0 "
            mQuery = mQuery & "where brancode=" & Val(brancode.Text) & " and vochtype='WMSOP' and tranno=" & Val(tranno.Text) & " "
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
            If Len(Trim(mErrMessage)) > 0 Then
                MsgBox(mErrMessage)
                Exit Sub
            End If
        Else
            mQuery = "Update wmstran" & sYearTag & " Set "
            mQuery = mQuery & "locacode=" & Val(locacode.Text) & ","
            mQuery = mQuery & "itemcode='" & SqlText(itemcode.Text) & "',"
            mQuery = mQuery & "vochdate='" & Format(sYearFrom, sDtQuery) & "',"
            mQuery = mQuery & "qty=" & Val(qty.Text) & ","
            If IsDBNull(stocktypedesc.SelectedValue) Then
                mQuery = mQuery & "stocktypecode=1,"

            Else
                mQuery = mQuery & "stocktypecode=" & Val(stocktypedesc.SelectedValue) & ","
            End If
            mQuery = mQuery & "calccost=1,costqty=" & Val(qty.Text) & ","
            ' A positive quantity such as 5 becomes a debit with drqty 5, crqty 0 and drcrsign 1.
            mQuery = mQuery & "drcrtype='D',drcrsign=1,drqty=" & Val(qty.Text) & ",crqty=0,"
            mQuery = mQuery & "stcktran=1,"
            mQuery = mQuery & "consqty=0,balqty=0,"
            mQuery = mQuery & "iscancel=0 "
            mQuery = mQuery & "where brancode=" & Val(brancode.Text) & " and vochtype='WMSOP' and tranno=" & Val(tranno.Text) & " "
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
            If Len(Trim(mErrMessage)) > 0 Then
                MsgBox(mErrMessage)
                Exit Sub
            End If
        End If

        ' The flag is set only after the update succeeds, because every failure above exits first.
        isItemOPChanged = True
        Me.Close()
    End Sub

    Private Sub cmdext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub h_locacode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_locacode.Click
        ' Lookups run only while AddMode is at least 1.
        If AddMode < 1 Then Exit Sub
        ' The text returned by the help list replaces the code, and focus returns to the box so
        ' that its leave event refreshes the description.
        locacode.Text = HelpShow("locacode", Me.Name, locacode.Text, "locacode", brancode.Text, "")
        locacode.Focus()
    End Sub

    Private Sub locacode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles locacode.KeyDown
        If AddMode < 1 Then Exit Sub
        If e.KeyCode = Keys.F2 Then
            locacode.Text = HelpShow("locacode", Me.Name, locacode.Text, "locacode", brancode.Text, "")
            locacode.Focus()
        End If
    End Sub

    Private Sub locacode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles locacode.LostFocus
        ' Clearing the description first means a blank or unknown code leaves it empty.
        locadesc.Text = ""
        Dim dt As DataTable
        If Len(Trim(locacode.Text)) <> 0 Then
            mQuery = "Select * from icloca" & sYearTag & " where brancode=" & Val(brancode.Text) & " and locacode=" & Val(locacode.Text) & " "
            dt = getdata(dsnCompType, dsnCompStr, mQuery)
            ' An unknown code is warned of, but not when the field is left because the form closes.
            If dt.Rows.Count >= 1 Then
                locadesc.Text = IIf(IsDBNull(dt.Rows(0).Item("locadesc")) = True, "", dt.Rows(0).Item("locadesc"))
            ElseIf AddMode >= 1 And Visible Then
                MsgBox("Invalid Code, Please re-enter correct one!")
                locacode.Focus()
            End If
        End If
    End Sub

    Private Sub h_itemcode_Click(sender As Object, e As EventArgs) Handles h_itemcode.Click
        If AddMode < 1 Then Exit Sub
        itemcode.Text = HelpShow("itemcode", Me.Name, itemcode.Text, "itemcode", brancode.Text, "")
        itemcode.Focus()
    End Sub

    Private Sub itemcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles itemcode.KeyDown
        ' The AddMode guard also covers keys other than F2, which need no further handling here.
        If AddMode < 1 Then Exit Sub
        If e.KeyCode = Keys.F2 Then
            itemcode.Text = HelpShow("itemcode", Me.Name, itemcode.Text, "itemcode", brancode.Text, "")
            itemcode.Focus()
        End If
    End Sub

    Private Sub itemcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemcode.LostFocus
        itemdesc.Text = ""
        Dim dt As DataTable
        If Len(Trim(itemcode.Text)) <> 0 Then
            ' Item codes are matched as quoted text through SqlText, whereas location codes are
            ' compared as numbers via Val.
            mQuery = "Select * from icitems" & sYearTag & " where itemcode='" & SqlText(itemcode.Text) & "' "
            dt = getdata(dsnCompType, dsnCompStr, mQuery)
            ' An unknown code is warned of, but not when the field is left because the form closes.
            If dt.Rows.Count >= 1 Then
                itemdesc.Text = IIf(IsDBNull(dt.Rows(0).Item("itemdesc")) = True, "", dt.Rows(0).Item("itemdesc"))
            ElseIf AddMode >= 1 And Visible Then
                MsgBox("Invalid Code, Please re-enter correct one!")
                itemcode.Focus()
            End If
        End If
    End Sub

    Private Sub ExitToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

End Class
