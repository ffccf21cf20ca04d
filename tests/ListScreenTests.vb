''' <summary>
''' Checks the list screen that Sub Main opens. The tests cover the rows and total it shows for the
''' login branch, its filters, the buttons that open the entry form, delete, print, switch branch
''' and close, and how an access string turns actions off. Each test runs the whole program on
''' sample rows that are loaded again, through RunProgram. Windows that open are answered from the
''' queue filled by Answer and AnswerMessage, and message texts are collected in Said. Rows compares
''' the grid as "S.No. item qty" strings.
''' </summary>
Public Class ListScreenTests
    <Fact>
    Public Sub OpensOnTheBranchesUncancelledRowsAndTheirTotal()
        RunProgram(Sub(view)
                       Assert.Equal("Opening Stock", view.Text)
                       Dim rows As New List(Of String)
                       For Each r As DataGridViewRow In view.FindGrid.Rows
                           rows.Add(r.Cells("TranNo").Value & " " & r.Cells("ItemDesc").Value & " " & r.Cells("BrandDesc").Value & " " &
                                    r.Cells("PkngUnit").Value & " " & r.Cells("Qty").Value & " " & r.Cells("StockTypeDesc").Value)
                       Next
                       ' Branch 1's uncancelled rows in S.No. order; its cancelled row 3 and branch 2's row 4 stay out.
                       Assert.Equal({"1 Steel Bolt Acme BOX 10 Good", "2 Copper Wire Zenith ROLL 5 Damaged"}, rows)
                       ' The total is the sum of the shown quantities: 10 + 5 = 15.
                       Assert.Equal("15", view.tqty.Text)
                       Assert.Equal("S.No.", view.FindGrid.Columns("TranNo").HeaderText)
                       ' With the access string from the settings, both add and edit are on.
                       Assert.True(view.BAdd.Enabled And view.BEdt.Enabled)
                       Assert.True(view.cmdSwBranch.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FiltersNarrowTheRowsAndTheTotalAndRefreshReloads()
        RunProgram(Sub(view)
                       ' The code filter matches A100 even though it is typed in lower case.
                       view.findcode.Text = "a1"
                       Assert.Equal({"1 A100 10"}, Rows(view))
                       Assert.Equal("10", view.tqty.Text)
                       view.findcode.Text = ""
                       ' The item description and brand filters combine, so "WIRE" and "zen" both
                       ' have to match; only Copper Wire's row remains, with a total of 5.
                       view.FindItem.Text = "WIRE"
                       view.branddesc.Text = "zen"
                       Assert.Equal({"2 A200 5"}, Rows(view))
                       Assert.Equal("5", view.tqty.Text)
                       ' A quote and a backslash stay inside the literal; no row matches, so no total.
                       view.FindItem.Text = "O'\"
                       Assert.Empty(Rows(view))
                       ' An empty list leaves the total box blank rather than showing 0.
                       Assert.Equal("", view.tqty.Text)
                       view.FindItem.Text = ""
                       view.branddesc.Text = ""
                       ' Un-cancels S.No. 3 directly in the database. The filters were cleared
                       ' first, so after Refresh reloads, all three rows show, totalling 10 + 5 +
                       ' 7 = 22.
                       Exec("update wmstran" & sYearTag & " set iscancel=@iscancel where tranno=@tranno",
                            New MySqlConnector.MySqlParameter("@iscancel", 0), New MySqlConnector.MySqlParameter("@tranno", 3))
                       view.btnRefresh.PerformClick()
                       Assert.Equal({"1 A100 10", "2 A200 5", "3 B300 7"}, Rows(view))
                       Assert.Equal("22", view.tqty.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AddRowOpensTheEntryFormOnTheNextNumberOfAllBranches()
        RunProgram(Sub(view)
                       Dim opened As New List(Of String)
                       ' Leaves through the form's close button without saving.
                       Dim closeUnsaved As Action(Of Form) = Sub(f)
                                                                 Dim frm As WMSOPUpdt = f
                                                                 opened.Add(frm.tranno.Text)
                                                                 frm.cmdExt.PerformClick()
                                                             End Sub
                       Answer(closeUnsaved)
                       view.BAdd.PerformClick()
                       ' Closing unsaved adds no row.
                       Assert.Equal(2, Rows(view).Count)
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  opened.Add(frm.tranno.Text)
                                  frm.itemcode.Text = "B300"
                                  frm.qty.Text = "3"
                                  frm.cmdSav.PerformClick()
                              End Sub)
                       view.BAdd.PerformClick()
                       ' Branch 2's row 4 is the highest of all branches.
                       Assert.Equal({"5", "5"}, opened)
                       Assert.Equal({"1 A100 10", "2 A200 5", "5 B300 3"}, Rows(view))
                       ' With every WMSOP row deleted, numbering starts again at 1.
                       Exec("delete from wmstran" & sYearTag & " where vochtype=@vochtype", New MySqlConnector.MySqlParameter("@vochtype", "WMSOP"))
                       Answer(closeUnsaved)
                       view.BAdd.PerformClick()
                       Assert.Equal("1", opened(2))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EditRecordAndDoubleClickOpenTheSelectedRow()
        RunProgram(Sub(view)
                       Dim opened As New List(Of String)
                       ' The current cell is in column 3: any cell of a row makes it the row that
                       ' Edit opens.
                       view.FindGrid.CurrentCell = view.FindGrid.Rows(1).Cells(3)
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  opened.Add(frm.tranno.Text & " " & frm.itemcode.Text & " " & frm.qty.Text)
                                  frm.qty.Text = "8"
                                  frm.cmdSav.PerformClick()
                              End Sub)
                       view.BEdt.PerformClick()
                       Assert.Equal({"1 A100 10", "2 A200 8"}, Rows(view))
                       ' After S.No. 2 is edited to 8, the total is 10 + 8 = 18.
                       Assert.Equal("18", view.tqty.Text)
                       view.FindGrid.CurrentCell = view.FindGrid.Rows(0).Cells(0)
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  opened.Add(frm.tranno.Text & " " & frm.itemcode.Text & " " & frm.qty.Text)
                                  frm.cmdExt.PerformClick()
                              End Sub)
                       ' Raises the grid's protected double-click handler for row 0, as a user's
                       ' double-click would; it opens S.No. 1.
                       GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(view.FindGrid, {New DataGridViewCellEventArgs(0, 0)})
                       Assert.Equal({"2 A200 5", "1 A100 10"}, opened)
                   End Sub)
        RunProgram(Sub(view)
                       Assert.False(view.BEdt.Enabled)
                       ' Any window opened here would be closed by the runner with its title put
                       ' in Said, so an empty Said shows that the double-click opens nothing under
                       ' this access string.
                       GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(view.FindGrid, {New DataGridViewCellEventArgs(0, 0)})
                       Application.DoEvents()
                       Assert.Empty(Said)
                   End Sub, "1011")
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheRow()
        RunProgram(Sub(view)
                       view.FindGrid.CurrentCell = view.FindGrid.Rows(1).Cells(0)
                       ' The confirmation is answered No, so the row stays.
                       AnswerMessage(DialogResult.No)
                       view.BDel.PerformClick()
                       Assert.Equal(2, Rows(view).Count)
                       ' Yes confirms the delete, then OK dismisses the success message.
                       AnswerMessage(DialogResult.Yes)
                       AnswerMessage(DialogResult.OK)
                       view.BDel.PerformClick()
                       Assert.Equal({"1 A100 10"}, Rows(view))
                       Assert.Equal({"Are You Sure, Delete this Item ?", "Are You Sure, Delete this Item ?", "Code deleted Seccessfully!"}, Said)
                       ' A year tag with no matching table makes the delete statement fail, and
                       ' the message carries the database error that names wmstran1999. Main reads
                       ' sYearTag from the settings again in the next RunProgram, so the change
                       ' lasts only for this run.
                       sYearTag = "1999"
                       AnswerMessage(DialogResult.Yes)
                       AnswerMessage(DialogResult.OK)
                       view.BDel.PerformClick()
                       Assert.StartsWith("Deletion Failed ...... ", Said(4))
                       Assert.Contains("wmstran1999", Said(4))
                   End Sub)
        RunProgram(Sub(view)
                       ' Under access string "1101", Delete neither asks nor removes: no message
                       ' appears and both rows stay.
                       view.BDel.PerformClick()
                       Application.DoEvents()
                       Assert.Empty(Said)
                       Assert.Equal(2, Rows(view).Count)
                   End Sub, "1101")
    End Sub

    <Fact>
    Public Sub PrintBuildsTheReportFromTheGrid()
        RunProgram(Sub(view)
                       Dim html As String = ""
                       Answer(Sub(f)
                                  Assert.IsType(Of ShowHTMLRpt)(f)
                                  ' The report window is the one Print opens; the answer rebuilds
                                  ' the HTML through the screen's private ConvertToHtmlFile to
                                  ' inspect it.
                                  html = GetType(WMSOPView).GetMethod("ConvertToHtmlFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(view, Nothing)
                                  f.Close()
                              End Sub)
                       view.cmdPrnt.PerformClick()
                       Assert.Contains("<h1>Sample Trading Co.", html)
                       Assert.Contains("<h3>Opening Inventory", html)
                       Dim cells As New List(Of List(Of String))
                       ' Rows are split on "<tr " and cells on "<td ", dropping the text before
                       ' the first of each; a cell's text runs from its tag's ">" to the next "<".
                       For Each sRow As String In html.Split({"<tr "}, StringSplitOptions.None).Skip(1)
                           cells.Add(sRow.Split({"<td "}, StringSplitOptions.None).Skip(1).Select(Function(c) c.Substring(c.IndexOf(">") + 1).Split("<"c)(0)).ToList)
                       Next
                       ' The header, one row a grid row, and the total row.
                       Assert.Equal(4, cells.Count)
                       Assert.Equal({"1", "1", "A100", "Steel Bolt", "Acme", "BOX", "10", "Good"}, cells(1))
                       ' The Qty column is found by its position in the header row, and the last
                       ' row holds the total of 15.
                       Assert.Equal("15", cells(3)(cells(0).IndexOf("Qty")))
                       ' A code filter that matches nothing leaves no rows.
                       view.findcode.Text = "none"
                       AnswerMessage(DialogResult.OK)
                       view.cmdPrnt.PerformClick()
                       ' Only the message is in Said. Had the report window opened with no answer
                       ' queued, the runner would have closed it and added its title too.
                       Assert.Equal({"Data not exist for selected criteria"}, Said)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SwitchBranchShowsTheChosenBranchesRows()
        RunProgram(Sub(view)
                       Answer(Sub(f)
                                  Dim frm As HelpFind = f
                                  ' Branches are listed in code order, so row index 1 is branch 2.
                                  frm.HelpGrid.CurrentCell = frm.HelpGrid.Rows(1).Cells(0)
                                  frm.cmdOK.PerformClick()
                              End Sub)
                       view.cmdSwBranch.PerformClick()
                       ' The button shows the chosen branch's code and description, and the list
                       ' reloads with branch 2's only row.
                       Assert.Equal("2 - North Branch", view.cmdSwBranch.Text)
                       Assert.Equal({"4 A100 20"}, Rows(view))
                       ' Closing the lookup without a choice returns "", and the screen keeps
                       ' branch 2 and its rows.
                       Answer(Sub(f) f.Close())
                       view.cmdSwBranch.PerformClick()
                       Assert.Equal("2 - North Branch", view.cmdSwBranch.Text)
                       Assert.Equal({"4 A100 20"}, Rows(view))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CloseFileExitAndExitCloseTheScreen()
        ' Each close command gets a fresh run, since closing disposes the screen and ends the
        ' program.
        For Each item As Func(Of WMSOPView, ToolStripItem) In New Func(Of WMSOPView, ToolStripItem)() {Function(v As WMSOPView) v.cmdExt, Function(v As WMSOPView) v.ExitToolStripMenuItem2, Function(v As WMSOPView) v.ExitToolStripMenuItem}
            RunProgram(Sub(view)
                           item(view).PerformClick()
                           Assert.True(view.IsDisposed)
                       End Sub)
        Next
    End Sub

    <Fact>
    Public Sub EnterInAFilterBoxMovesToTheNextField()
        RunProgram(Sub(view)
                       ' Activate gives the screen the keyboard so that SendKeys reaches the
                       ' filter box; Later checks the focus after the Enter has been handled.
                       view.Activate()
                       view.FindItem.Focus()
                       SendKeys.Send("{ENTER}")
                       Later(Sub(v) Assert.Equal("branddesc", v.ActiveControl.Name))
                   End Sub)
    End Sub
End Class
