''' <summary>
''' Drives the entry form through the list screen, one scenario per test, each on sample rows that
''' RunProgram loads again first. A test queues with Answer what to do in each window before
''' clicking the button that opens it. The runner hands out the answers in the order the windows
''' appear, so the entry form gets the first and any lookup or message box gets the ones after.
''' Saved reads back what a save wrote to the transaction table, and Shown flattens the form's
''' fields, so a whole state is compared as one string or list. A window that an answer leaves
''' visible for ten seconds fails the test.
''' </summary>
Public Class EntryFormTests
    ''' <summary>
    ''' The saved WMSOP rows of that S.No. as "drcrtype drcrsign drqty crqty vochdate stocktypecode locacode itemcode qty".
    ''' </summary>
    Private Function Saved(ByVal tranno As Integer) As List(Of String)
        Dim list As New List(Of String)
        ' Filters on both the voucher type and the S.No., so a row of another voucher type with
        ' the same number doesn't count; an S.No. with nothing saved gives an empty list, which
        ' Assert.Empty checks.
        For Each r As DataRow In getdata(dsnCompType, dsnCompStr, "select * from wmstran" & sYearTag & " where vochtype=@vochtype and tranno=@tranno",
                                         New MySqlConnector.MySqlParameter("@vochtype", "WMSOP"), New MySqlConnector.MySqlParameter("@tranno", tranno)).Rows
            ' Fields are joined in a fixed order with single spaces, e.g. a debit of 4 of B300 at
            ' location 2 reads "D 1 4 0 <date> 1 2 B300 4"; the explicit date pattern keeps the
            ' string the same on any machine.
            list.Add(r("drcrtype") & " " & r("drcrsign") & " " & r("drqty") & " " & r("crqty") & " " & Format(r("vochdate"), "yyyy-MM-dd") & " " &
                     r("stocktypecode") & " " & r("locacode") & " " & r("itemcode") & " " & r("qty"))
        Next
        Return list
    End Function

    ''' <summary>
    ''' What the entry form shows: S.No.|item|item description|quantity|location|location description|stock type.
    ''' </summary>
    Private Function Shown(ByVal frm As WMSOPUpdt) As String
        ' An empty box leaves two bars side by side, so "5||||2" means the three fields between
        ' the S.No. and the location are blank.
        Return String.Join("|", frm.tranno.Text, frm.itemcode.Text, frm.itemdesc.Text, frm.qty.Text, frm.locacode.Text, frm.locadesc.Text, frm.stocktypedesc.Text)
    End Function

    <Fact>
    Public Sub OpensANewNumberOnTheBranchDefaults()
        RunProgram(Sub(view)
                       Dim seen As String = ""
                       Answer(Sub(f)
                                  ' The stock type count is appended after the fields, so the
                                  ' final "|2" in the expected string is the number of choices in
                                  ' that list, not a field.
                                  seen = Shown(f) & "|" & CType(f, WMSOPUpdt).stocktypedesc.Items.Count
                                  f.Close()
                              End Sub)
                       view.BAdd.PerformClick()
                       ' 5 is one past the highest S.No. in the sample across all branches, and
                       ' location 2 "Back Room" and stock type "Good" are filled in before
                       ' anything is typed.
                       Assert.Equal("5||||2|Back Room|Good|2", seen)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OpensAnExistingRowWithItsValues()
        RunProgram(Sub(view)
                       Dim seen As String = ""
                       ' Row index 1 of branch 1's list is S.No. 2; Edit opens the row that holds
                       ' the current cell.
                       view.FindGrid.CurrentCell = view.FindGrid.Rows(1).Cells(0)
                       Answer(Sub(f)
                                  seen = Shown(f)
                                  f.Close()
                              End Sub)
                       view.BEdt.PerformClick()
                       Assert.Equal("2|A200|Copper Wire|5|2|Back Room|Damaged", seen)
                   End Sub)
    End Sub

    <Fact>
    Public Sub NewTakesTheNextNumberAndClearsTheFields()
        RunProgram(Sub(view)
                       Dim seen As String = ""
                       view.FindGrid.CurrentCell = view.FindGrid.Rows(1).Cells(0)
                       Answer(Sub(f)
                                  ' New on an existing row moves to S.No. 5, clears the item and
                                  ' its description, resets the quantity to 0 and sets location 1
                                  ' with an empty description, while the stock type keeps the
                                  ' row's "Damaged".
                                  CType(f, WMSOPUpdt).cmdNew.PerformClick()
                                  seen = Shown(f)
                                  f.Close()
                              End Sub)
                       view.BEdt.PerformClick()
                       Assert.Equal("5|||0|1||Damaged", seen)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesADebitOrACreditOnceAndReloadsTheList()
        RunProgram(Sub(view)
                       Answer(Sub(f)
                                  ' This answer doesn't close the form, so a successful save has
                                  ' to close it; otherwise the runner fails the test after ten
                                  ' seconds.
                                  Dim frm As WMSOPUpdt = f
                                  frm.itemcode.Text = "B300"
                                  frm.qty.Text = "4"
                                  frm.cmdSav.PerformClick()
                              End Sub)
                       view.BAdd.PerformClick()
                       ' A positive quantity of 4 is stored as a debit: type D, sign 1, 4 in the
                       ' debit column and 0 in the credit column, stock type code 1 for the
                       ' default "Good", and location 2 from the defaults.
                       Assert.Equal({"D 1 4 0 2026-01-01 1 2 B300 4"}, Saved(5))
                       ' The list reloads after the save, so the new S.No. 5 appears under branch
                       ' 1.
                       Assert.Equal({"1 A100 10", "2 A200 5", "5 B300 4"}, Rows(view))
                       view.FindGrid.CurrentCell = view.FindGrid.Rows(2).Cells(0)
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  frm.qty.Text = "-3"
                                  frm.stocktypedesc.SelectedIndex = 1
                                  frm.cmdSav.PerformClick()
                              End Sub)
                       view.BEdt.PerformClick()
                       ' A quantity of -3 turns the row into a credit: type C, sign -1, 0 debit
                       ' and 3 credit, while qty keeps -3. The second stock type is stored as code
                       ' 2. Saved(5) still holds one row, so the edit replaced the first save
                       ' instead of adding a second row.
                       Assert.Equal({"C -1 0 3 2026-01-01 2 2 B300 -3"}, Saved(5))
                       ' The total follows the signed quantities: 10 + 5 - 3 = 12.
                       Assert.Equal("12", view.tqty.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveRefusesMissingFieldsAndShowsADatabaseError()
        RunProgram(Sub(view)
                       Dim stillOpen As New List(Of Boolean)
                       ' The checks come in turn: first no item, then an item but no location,
                       ' then no stock type chosen. Each failed save raises one message and leaves
                       ' the form open.
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  frm.cmdSav.PerformClick()
                                  frm.itemcode.Text = "B300"
                                  frm.locacode.Text = ""
                                  frm.cmdSav.PerformClick()
                                  frm.locacode.Text = "1"
                                  frm.stocktypedesc.SelectedIndex = -1
                                  frm.cmdSav.PerformClick()
                                  stillOpen.Add(frm.Visible)
                                  frm.Close()
                              End Sub)
                       ' The three OK answers are queued after the form's answer, so the runner
                       ' gives them to the three message boxes the saves raise, in that order.
                       AnswerMessage(DialogResult.OK)
                       AnswerMessage(DialogResult.OK)
                       AnswerMessage(DialogResult.OK)
                       view.BAdd.PerformClick()
                       Assert.Equal({"Invalid Item, Document cannot be Saved!", "Invalid Location, Document cannot be Saved!", "Invalid Stock Type, Document cannot be Saved!"}, Said)
                       ' None of the refused saves wrote anything for S.No. 5.
                       Assert.Empty(Saved(5))
                       ' The trigger makes MySQL reject every update of the transaction table with
                       ' the given text, and LoadSample drops it before the next test. It fires
                       ' only on update, and the save below is of an existing row opened with
                       ' Edit.
                       Exec("create trigger refuse before update on wmstran" & sYearTag & " for each row signal sqlstate '45000' set message_text = 'Writes are refused'")
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  frm.qty.Text = "12"
                                  frm.cmdSav.PerformClick()
                                  stillOpen.Add(frm.Visible)
                                  frm.Close()
                              End Sub)
                       AnswerMessage(DialogResult.OK)
                       view.BEdt.PerformClick()
                       ' Said(3) comes after the three validation messages, and it holds the
                       ' database's own message text as the user sees it.
                       Assert.Equal("Writes are refused", Said(3))
                       ' Both the validation failures and the refused write keep the form open,
                       ' and the list keeps its old rows.
                       Assert.Equal({True, True}, stillOpen)
                       Assert.Equal({"1 A100 10", "2 A200 5"}, Rows(view))
                   End Sub)
    End Sub

    <Fact>
    Public Sub LookupsFillItemAndLocationCodes()
        RunProgram(Sub(view)
                       Dim seen As String = ""
                       Dim listed As Integer
                       ' The three answers match the windows in opening order: the entry form,
                       ' then the item lookup its button opens, then the location lookup that F2
                       ' opens.
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  frm.h_itemcode.PerformClick()
                                  ' F2 goes to the box as its key event: Mono's SendKeys sends F2 as the letter q.
                                  GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.locacode, {New KeyEventArgs(Keys.F2)})
                                  seen = frm.itemcode.Text & "|" & frm.locacode.Text
                                  frm.Close()
                              End Sub)
                       Answer(Sub(f)
                                  Dim help As HelpFind = f
                                  ' Items are listed in code order, so row index 1 is A200, the
                                  ' second item code in the sample.
                                  help.HelpGrid.CurrentCell = help.HelpGrid.Rows(1).Cells(0)
                                  help.cmdOK.PerformClick()
                              End Sub)
                       Answer(Sub(f)
                                  Dim help As HelpFind = f
                                  listed = help.HelpGrid.Rows.Count
                                  ' Locations are also listed in code order, so row index 0 is
                                  ' location 1.
                                  help.HelpGrid.CurrentCell = help.HelpGrid.Rows(0).Cells(0)
                                  help.cmdOK.PerformClick()
                              End Sub)
                       view.BAdd.PerformClick()
                       ' Branch 1 has two locations; branch 2's stays out.
                       Assert.Equal("A200|1", seen)
                       Assert.Equal(2, listed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub LeavingACodeFillsItsDescription()
        RunProgram(Sub(view)
                       Dim seen As New List(Of String)
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  ' Moving focus to the quantity box makes the code box lose
                                  ' focus, which looks up the description: A100 finds "Steel Bolt"
                                  ' and ZZZ finds nothing.
                                  For Each code As String In {"A100", "ZZZ"}
                                      frm.itemcode.Focus()
                                      frm.itemcode.Text = code
                                      frm.qty.Focus()
                                      seen.Add(frm.itemdesc.Text)
                                  Next
                                  frm.itemcode.Text = ""
                                  For Each code As String In {"1", "9"}
                                      frm.locacode.Focus()
                                      frm.locacode.Text = code
                                      frm.qty.Focus()
                                      seen.Add(frm.locadesc.Text)
                                  Next
                                  frm.Close()
                              End Sub)
                       ' No message answers are queued, so the runner closes each warning itself
                       ' and records its text in Said.
                       view.BAdd.PerformClick()
                       Assert.Equal({"Steel Bolt", "", "Main Shelf", ""}, seen)
                       ' An unknown code is warned of when left, and not again when the form closes on it.
                       Assert.Equal({"Invalid Code, Please re-enter correct one!", "Invalid Code, Please re-enter correct one!"}, Said)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CloseFileExitAndExitCloseWithoutSaving()
        RunProgram(Sub(view)
                       ' Each of the three close commands, the button and both Exit menu items, is
                       ' tried in turn on a new form that has an unsaved item typed in.
                       For Each item As Func(Of WMSOPUpdt, ToolStripItem) In New Func(Of WMSOPUpdt, ToolStripItem)() {Function(u As WMSOPUpdt) u.cmdExt, Function(u As WMSOPUpdt) u.ExitToolStripMenuItem2, Function(u As WMSOPUpdt) u.ExitToolStripMenuItem}
                           Dim closed As Boolean = False
                           Answer(Sub(f)
                                      Dim frm As WMSOPUpdt = f
                                      frm.itemcode.Text = "B300"
                                      item(frm).PerformClick()
                                      closed = Not frm.Visible
                                  End Sub)
                           view.BAdd.PerformClick()
                           Assert.True(closed)
                       Next
                       ' Closing asks nothing: no message was raised, nothing was written for
                       ' S.No. 5, and the list still has its two rows.
                       Assert.Empty(Said)
                       Assert.Empty(Saved(5))
                       Assert.Equal(2, Rows(view).Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub EnterInItemCodeMovesToTheNextField()
        RunProgram(Sub(view)
                       Dim moved As String = ""
                       Answer(Sub(f)
                                  Dim frm As WMSOPUpdt = f
                                  ' Later holds back the key press until the entry form's own
                                  ' message loop is running, so the Enter goes to this form; the
                                  ' nested Later reads the focus a second after the key has been
                                  ' handled.
                                  Later(Sub(v)
                                            frm.itemcode.Focus()
                                            SendKeys.Send("{ENTER}")
                                            Later(Sub(v2)
                                                      moved = frm.ActiveControl.Name
                                                      frm.Close()
                                                  End Sub)
                                        End Sub)
                              End Sub)
                       view.BAdd.PerformClick()
                       ' Enter from the item box lands on the location box.
                       Assert.Equal("locacode", moved)
                   End Sub)
    End Sub
End Class
