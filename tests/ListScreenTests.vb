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
                       Assert.Equal("15", view.tqty.Text)
                       Assert.Equal("S.No.", view.FindGrid.Columns("TranNo").HeaderText)
                       Assert.True(view.BAdd.Enabled And view.BEdt.Enabled)
                       Assert.True(view.cmdSwBranch.Visible)
                   End Sub)
    End Sub
End Class
