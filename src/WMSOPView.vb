''' <summary>
''' Windows form that lists the opening-stock entries (vochtype 'WMSOP') of the current branch in a
''' grid and lets the user add, edit, delete and print them. Find_Now is the one loader: it rebuilds
''' a SQL query from the branch and the three filter boxes, binds the result table to FindGrid and
''' totals its qty column into tqty. Filter edits, the refresh button, a branch switch, a delete and
''' a changed edit dialog all end by calling it. Add and edit open a modal WMSOPUpdt with a branch
''' and transaction number, and reload only if the shared isItemOPChanged flag is True afterwards.
''' Permissions come from the first four characters of sAccess, read once on load, and printing
''' turns the rows the grid currently shows into an HTML table.
''' </summary>
Public Class WMSOPView
    Inherits System.Windows.Forms.Form

    Private ActiInit As VariantType
    Private CurRec As VariantType
    Private AddMode As VariantType
    ''' <summary>
    ''' Set to Empty before a delete and incremented when exec_sql reports an error.
    ''' </summary>
    Private misErrors As VariantType


    Private mQuery As String
    Private MaxCode As VariantType
    Private CurrCode As VariantType
    Private mtranno As Integer

    ''' <summary>
    ''' Result of the last Find_Now; the grid is bound to its DefaultView and its qty column is
    ''' summed into tqty.
    ''' </summary>
    Private dtFindHelpData As DataTable

    Private mFindQuery As String
    Private mFindCond As String
    Private mErrMessage As String
    ''' <summary>
    ''' Permission flags filled once in the Load handler; delete and edit check them again on each
    ''' click.
    ''' </summary>
    Private AlowAdd As Boolean
    Private AlowEdt As Boolean
    Private AlowDel As Boolean
    Private AlowPrnt As Boolean
    Private mCurrDate As Date

    Private AlowExport As Boolean
    Private AlowEmail As Boolean
    Private mprojcode As Decimal = 0

    ''' <summary>
    ''' Makes Enter act like Tab on the listed input control types so the user can move between
    ''' fields with Enter. Both sides of the comparison are uppercased, so "Checkbox" still matches
    ''' the CheckBox class name. Any other key, and Enter on any other control type, goes to the
    ''' base handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim keyPressed As Keys = CType(msg.WParam.ToInt32(), Keys)

        Select Case keyPressed

            Case Keys.Enter

                Select Case ActiveControl.GetType.Name.Trim.ToUpper

                    Case "NumericUpDown".ToUpper, "TextBox".ToUpper, "RadioButton".ToUpper, "DateTimePicker".ToUpper, "ComboBox".ToUpper, "Checkbox".ToUpper, "TabControl".ToUpper
                        ' SendKeys posts a Tab, and returning True stops the Enter from also
                        ' reaching the control itself.
                        SendKeys.Send("{tab}")
                        Return True
                    ' This branch has no Return, so the function reaches its end and yields False,
                    ' leaving Enter on a SplitContainer unhandled.
                    Case "Splitcontainer".ToUpper

                    Case Else
                        Return MyBase.ProcessCmdKey(msg, keyData)


                End Select

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)

        End Select
    End Function


    Private Sub WMSOPView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = sMenudesc
        ' sAccess is read as positional "1" flags: 1 add, 2 edit, 3 delete, 4 print. For example
        ' "1101" allows add, edit and print but not delete. If the string is shorter, Mid returns
        ' an empty string and that flag is False.
        AlowAdd = Mid(sAccess, 1, 1) = "1"
        AlowEdt = Mid(sAccess, 2, 1) = "1"
        AlowDel = Mid(sAccess, 3, 1) = "1"
        AlowPrnt = Mid(sAccess, 4, 1) = "1"
        brancode.Text = sBranCode


        ActiInit = VariantType.Empty
        CurRec = VariantType.Empty
        ' VariantType.Empty has the value 0; cmdSwBranch_Click allows a branch switch only while
        ' AddMode <= 0, and no other line here assigns AddMode.
        AddMode = VariantType.Empty

        Me.Tag = sFormpara '' to get Sub menu code

        mCurrDate = Now()
        Me.KeyPreview = True

        ' The branch switch button shows only when snoofbranches is greater than 1.
        cmdSwBranch.Visible = (snoofbranches > 1)
        brancode.Text = sBranCode
        TabControl1.SelectedTab = TabPage1
        BAdd.Enabled = AlowAdd
        BEdt.Enabled = AlowEdt

        ' Runs after brancode is filled, because the query filters on Val(brancode.Text).
        Find_Now()
    End Sub


    ''' <summary>
    ''' Rebuilds the query from the current branch and filter boxes on every call, reloads the table
    ''' and rebinds the grid, then refreshes the quantity total. The header style is set again on
    ''' each call.
    ''' </summary>
    Private Sub Find_Now()
        Dim lstyle As DataGridViewCellStyle
        lstyle = FindGrid.ColumnHeadersDefaultCellStyle
        With lstyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font(FindGrid.Font, FontStyle.Bold)
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With FindGrid
            .ReadOnly = True
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
            .CellBorderStyle = DataGridViewCellBorderStyle.[Single]
            .GridColor = Color.Black
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = False
        End With

        ' Table names get the sYearTag suffix. The left joins keep each transaction row even when
        ' its item, brand or stock type row is missing; those columns then show blank.
        mFindQuery = "select a.TranNo,a.LocaCode,a.ItemCode,c.ItemDesc,e.BrandDesc,c.PkngUnit,a.Qty,f.StockTypeDesc "
        mFindQuery = mFindQuery & "from (((wmstran" & sYearTag & " a "
        mFindQuery = mFindQuery & "left join icitems" & sYearTag & " c on c.itemcode=a.itemcode) "
        mFindQuery = mFindQuery & "left join icitembrands e on e.brandcode=c.brandcode) "
        mFindQuery = mFindQuery & "left join icstocktypes f on f.stocktypecode=a.stocktypecode) "
        ' Rows with iscancel null or <= 0 are kept, so only positive values count as cancelled.
        ' Val turns non-numeric branch text into 0.
        mFindQuery = mFindQuery & "where (a.iscancel is null or a.iscancel<=0) and a.brancode=" & (Val(brancode.Text)) & " "
        mFindQuery = mFindQuery & "and a.vochtype='WMSOP' "
        If Len(Trim(findcode.Text)) > 0 Then
            ' Each filter is a contains match. Backslashes and single quotes are doubled before
            ' the text is embedded, so typing 12'A searches for '%12''A%'.
            mFindQuery &= "and a.itemcode like '%" & Replace(Replace(Trim(findcode.Text), "\", "\\"), "'", "''") & "%' "
        End If
        If Len(Trim(FindItem.Text)) > 0 Then
            mFindQuery &= "and c.itemdesc like '%" & Replace(Replace(Trim(FindItem.Text), "\", "\\"), "'", "''") & "%' "
        End If
        If Len(Trim(branddesc.Text)) > 0 Then
            mFindQuery &= "and e.branddesc like '%" & Replace(Replace(Trim(branddesc.Text), "\", "\\"), "'", "''") & "%' "
        End If

        ' Rows come back in tranno order, and that is also their order in the printed table.
        mFindQuery = mFindQuery & "order by a.tranno "

        dtFindHelpData = getdata(dsnCompType, dsnCompStr, mFindQuery)

        ' The grid columns take their names from the select list, which the column settings below
        ' and ConvertToHtmlFile rely on.
        FindGrid.DataSource = dtFindHelpData.DefaultView

        With FindGrid
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .ColumnHeadersVisible = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            ' This later setting overrides the False set at the top of the method, so the grid
            ' ends up allowing multi-cell selection; delete and edit still act only on CurrentRow.
            .MultiSelect = True
        End With

        With FindGrid
            ' Column lookup by name is case-sensitive under Mono, so the names are spelled as in
            ' the select list. Renaming a column in the select list breaks these lines.
            .Columns("TranNo").HeaderText = "S.No."
            .Columns("TranNo").Width = 50
            .Columns("LocaCode").Width = 80
            .Columns("ItemCode").Width = 80
            .Columns("ItemDesc").Width = 200
            .Columns("BrandDesc").Width = 150
            .Columns("PkngUnit").Width = 60
            .Columns("Qty").Width = 80
            .Columns("Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("StockTypeDesc").Width = 100
        End With

        ' When there are no rows the sum is DBNull, which shows as an empty total.
        On Error Resume Next
        ' Sums qty over every row of the loaded table; ConvertToHtmlFile prints this text as the
        ' total.
        tqty.Text = dtFindHelpData.Compute("sum(qty)", "").ToString
        On Error GoTo 0
    End Sub

    Private Sub TabPage2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Find_Now()
    End Sub

    Private Sub FindNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Find_Now()
    End Sub

    Private Sub FindItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindItem.TextChanged
        Find_Now()
    End Sub

    Private Sub WMSOPView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub FindGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    
    ''' <summary>
    ''' Deletes the voucher behind the current grid row after a Yes/No confirmation, then reloads
    ''' the grid.
    ''' </summary>
    Private Sub BDel_Click(sender As Object, e As EventArgs) Handles BDel.Click
        Dim msg As Object
        Dim itemcode As String
        Dim locacode As String
        Dim tranno As Integer

        If AlowDel = False Then Exit Sub
        ' With no rows CurrentRow would be Nothing, so the method stops here.
        If FindGrid.Rows.Count <= 0 Then Exit Sub

        tranno = 0

        itemcode = ""
        locacode = ""

        With FindGrid
            tranno = CInt(.CurrentRow.Cells("tranno").Value)
            itemcode = CStr(.CurrentRow.Cells("itemcode").Value)
            locacode = CStr(.CurrentRow.Cells("locacode").Value)
        End With

        msg = MsgBox("Are You Sure, Delete this Item ?", MsgBoxStyle.YesNo, "Question")

        If msg = MsgBoxResult.Yes Then
            misErrors = VariantType.Empty
            mErrMessage = ""
            ' The delete matches only vochtype, branch and tranno. Every WMSOP row of that voucher
            ' in the branch is removed, not only the selected item line.
            mQuery = "delete from wmstran" & sYearTag & " where vochtype='WMSOP' "
            mQuery = mQuery & "and brancode=" & Val(brancode.Text) & " "
            mQuery = mQuery & "and tranno=" & tranno & " "

            ' exec_sql returns an error text; a blank result is taken as success.
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
            If Len(Trim(mErrMessage)) > 0 Then
                misErrors = misErrors + 1

                MsgBox("Deletion Failed ...... " & Trim(mErrMessage))
                Exit Sub
            End If

            MsgBox("Code deleted Seccessfully!")
            Find_Now()
        Else
            Exit Sub
        End If
    End Sub

    

    ''' <summary>
    ''' Computes the next transaction number, opens an empty WMSOPUpdt with it and reloads if the
    ''' dialog reports a change.
    ''' </summary>
    Private Sub BAdd_Click(sender As Object, e As EventArgs) Handles BAdd.Click
        Dim tranno As Integer
        Dim DtTemp As DataTable
        Dim frm As WMSOPUpdt

        tranno = 0
        ' No branch filter is applied, so the maximum is taken across all branches and numbers do
        ' not repeat between branches.
        mQuery = "select max(tranno) as tranno from wmstran" & sYearTag & " where vochtype='WMSOP' "
        DtTemp = getdata(dsnCompType, dsnCompStr, mQuery)

        If DtTemp.Rows.Count <= 0 Then

            tranno = 1

        Else

            If IsDBNull(DtTemp.Rows(0).Item("tranno")) = True Then
                tranno = 1
            Else
                ' For example, a stored maximum of 41 gives 42. A max over no rows returns one row
                ' holding DBNull, which the check above turns into 1.
                tranno = 1 + Val(DtTemp.Rows(0).Item("tranno"))
            End If
        End If

        ' Cleared before the dialog opens so that a True left over from an earlier dialog cannot
        ' trigger a reload; it is read back after ShowDialog returns.
        isItemOPChanged = False

        frm = New WMSOPUpdt
        With frm
            ' The branch and number are written into the dialog's text boxes before ShowDialog, so
            ' they are in place when the dialog appears.
            .brancode.Text = Val(brancode.Text)
            .tranno.Text = tranno
            .ShowDialog()
        End With
        If isItemOPChanged = True Then
            Find_Now()
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a cell opens the same edit dialog as the Edit button when editing is
    ''' allowed.
    ''' </summary>
    Private Sub FindGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles FindGrid.CellDoubleClick
        If AlowEdt = True Then
            EditMe()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub BEdt_Click(sender As Object, e As EventArgs) Handles BEdt.Click
        If AlowEdt = True Then
            EditMe()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens WMSOPUpdt for the tranno of the current grid row and reloads the grid only if
    ''' isItemOPChanged is True after the modal dialog closes.
    ''' </summary>
    Private Sub EditMe()
        If AlowEdt = True Then
            ' An empty grid does nothing, because CurrentRow would be Nothing.
            If FindGrid.Rows.Count > 0 Then
                Dim tranno As Integer = 0
                With FindGrid

                    tranno = CInt(.CurrentRow.Cells("tranno").Value)
                End With
                isItemOPChanged = False

                Dim frm As New WMSOPUpdt
                With frm
                    .brancode.Text = Val(brancode.Text)
                    .tranno.Text = tranno
                    .ShowDialog()
                End With
                If isItemOPChanged = True Then
                    Find_Now()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the rows the grid currently shows by building an HTML page and showing it modally in
    ''' ShowHTMLRpt's browser control.
    ''' </summary>
    Private Sub cmdPrnt_Click(sender As Object, e As EventArgs) Handles cmdPrnt.Click
        Dim newdoc As ShowHTMLRpt
        Dim mhtml As String

        TabControl1.SelectedTab = TabPage1
        Me.Cursor = Cursors.AppStarting

        ' Without rows there is nothing to print, so the cursor is reset and the user is told.
        If Not (FindGrid.Rows.Count > 0) Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If

        Me.Cursor = Cursors.AppStarting

        ' The HTML is returned as a string and handed to DocumentText, so no file is written here.
        mhtml = ConvertToHtmlFile()

        Me.Cursor = Cursors.Default

        newdoc = New ShowHTMLRpt
        With newdoc
            .WebBrowser1.DocumentText = mhtml
            .ShowDialog()
        End With

    End Sub

    Private Sub cmdext_Click(sender As Object, e As EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Find_Now()
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub branddesc_TextChanged(sender As Object, e As EventArgs) Handles branddesc.TextChanged
        Find_Now()
    End Sub

    Private Sub FindItem_TextChanged_1(sender As Object, e As EventArgs) Handles FindItem.TextChanged
        Find_Now()
    End Sub

    Private Sub CompanyProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompanyProfileToolStripMenuItem.Click

    End Sub

    Private Sub ExitToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick another branch, relabels the switch button and reloads the grid for that
    ''' branch.
    ''' </summary>
    Private Sub cmdSwBranch_Click(sender As Object, e As EventArgs) Handles cmdSwBranch.Click
        If AddMode <= 0 Then
            Dim newbrancode As String = ""
            ' HelpShow returns the chosen branch code; a blank return leaves the branch, the
            ' button text and the grid unchanged.
            newbrancode = HelpShow("brancode", Me.Name, brancode.Text, "brancode", Val(brancode.Text), "")
            If Len(Trim(newbrancode)) > 0 Then
                brancode.Text = newbrancode
                Dim Branch As Integer
                Branch = Val(brancode.Text)

                Dim TempDt As DataTable
                Dim Bname As String = ""
                TempDt = GetADBranches(brancode.Text)
                If TempDt.Rows.Count > 0 Then
                    ' A null description leaves Bname empty, so the button reads only the number
                    ' and a dash.
                    If (IsDBNull(TempDt.Rows(0).Item("brandesc")) = True) Then

                    Else
                        Bname = Trim(TempDt.Rows(0).Item("brandesc"))
                    End If


                End If
                ' For example, branch "3" with description "Main" gives "3 - Main".
                cmdSwBranch.Text = Branch & " - " & Bname
                Find_Now()
            End If
        End If
    End Sub

    Private Sub findcode_TextChanged(sender As Object, e As EventArgs) Handles findcode.TextChanged
        Find_Now()
    End Sub

    Private Sub FindGrid_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles FindGrid.CellContentClick

    End Sub

    ''' <summary>
    ''' Builds an HTML table from FindGrid: a header row of the column header texts, one row per
    ''' grid row, then a totals row holding tqty.
    ''' </summary>
    Private Function ConvertToHtmlFile() As String
        Dim htmlString As New System.Text.StringBuilder()


        htmlString.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
        htmlString.Append("<head>")
        htmlString.Append("<title>")
        htmlString.Append("</title>")
        htmlString.Append("<style>")
        htmlString.Append("p.ex1 {")
        htmlString.Append("padding-bottom: 25px;")
        htmlString.Append("}")
        htmlString.Append("</style>")
        htmlString.Append("</head>")
        htmlString.Append("<body>")
        htmlString.Append("<br />")
        htmlString.Append("<center><h1>" & scompnameprint & "</center></h1>")
        htmlString.Append("<center><h3>Opening Inventory</center></h3>")
        htmlString.Append("<br />")

        Dim recvisiblecols As String = ""
        Dim recqtycol As String = ""
        ' The test is a substring match against this comma list. Each column named in the query
        ' matches once uppercased; ROWID is listed but the query returns no such column.
        recvisiblecols = "ROWID,TRANNO,LOCACODE,ITEMCODE,ITEMDESC,BRANDDESC,PKNGUNIT,QTY,STOCKTYPEDESC"
        recqtycol = "ROWID,TRANNO,QTY"

        Dim row, col As Integer

        htmlString.Append("<p class='ex1'>")
        htmlString.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        htmlString.Append("style='border: solid 1px blue; font-size: x-small;'>")
        htmlString.Append("<tr align='center' valign='top'>")
        For col = 0 To FindGrid.Columns.Count - 1
            If recvisiblecols.Contains(FindGrid.Columns(col).Name.ToUpper()) Then
                htmlString.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                htmlString.Append(FindGrid.Columns(col).HeaderText)
                htmlString.Append("</td>")
            End If
        Next
        htmlString.Append("</tr>")

        For row = 0 To FindGrid.Rows.Count - 1
            htmlString.Append("<tr align='left' valign='top'>")

            For col = 0 To FindGrid.Columns.Count - 1
                If recvisiblecols.Contains(FindGrid.Columns(col).Name.ToUpper()) Then
                    ' The print alignment follows the grid column style, so Qty, set to
                    ' MiddleRight in Find_Now, prints right-aligned and every other column
                    ' left-aligned.
                    If FindGrid.Columns(col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                        htmlString.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")

                        ' Null or blank values are written as a non-breaking space so the cell
                        ' keeps its border.
                        If IsDBNull(FindGrid.Rows(row).Cells(col).Value) = True Then
                            htmlString.Append("&nbsp")
                        Else
                            If Len(Trim(FindGrid.Rows(row).Cells(col).Value)) <= 0 Then
                                htmlString.Append("&nbsp")
                            Else
                                htmlString.Append(FindGrid.Rows(row).Cells(col).Value)
                            End If
                        End If

                        htmlString.Append("</td>")
                    Else
                        htmlString.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")

                        If IsDBNull(FindGrid.Rows(row).Cells(col).Value) = True Then
                            htmlString.Append("&nbsp")
                        Else
                            If Len(Trim(FindGrid.Rows(row).Cells(col).Value)) <= 0 Then
                                htmlString.Append("&nbsp")
                            Else
                                htmlString.Append(FindGrid.Rows(row).Cells(col).Value)
                            End If
                        End If

                        htmlString.Append("</td>")
                    End If
                End If
            Next
            htmlString.Append("</tr>")
        Next

        ' The totals row has eight hard-coded cells matching the eight query columns: "Total : "
        ' sits in the fifth (BrandDesc) and the sum in the seventh (Qty). Adding or removing a
        ' select column moves the total under a different heading.
        htmlString.Append("<tr align='center' valign='top'>")


        htmlString.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")


        htmlString.Append("</td>")


        htmlString.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")


        htmlString.Append("</td>")

        htmlString.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")


        htmlString.Append("</td>")

        htmlString.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")


        htmlString.Append("</td>")

        htmlString.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        htmlString.Append("Total : ")

        htmlString.Append("</td>")

        htmlString.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")


        htmlString.Append("</td>")

        htmlString.Append("<td align='center' valign='top' style='border: solid 1px black;'>")
        ' This is the text Find_Now computed; printing stops earlier when the grid has no rows.
        htmlString.Append(tqty.Text)


        htmlString.Append("</td>")

        htmlString.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")


        htmlString.Append("</td>")

        htmlString.Append("</tr>")



        htmlString.Append("</table>")

        htmlString.Append("</p>")

        htmlString.Append("</body>")
        htmlString.Append("</html>")

        Return htmlString.ToString
    End Function

   
End Class
