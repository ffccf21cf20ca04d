''' <summary>
''' The lookup window that HelpShow opens: a double-click on a row, or OK, picks that row's code.
''' </summary>
Public Class HelpFind
    Public mCode As String = ""

    Private Sub PickRow(ByVal sender As Object, ByVal e As EventArgs) Handles HelpGrid.CellDoubleClick, cmdOK.Click
        If HelpGrid.CurrentRow Is Nothing Then Exit Sub
        mCode = HelpGrid.CurrentRow.Cells(0).Value.ToString
        Me.Close()
    End Sub
End Class
