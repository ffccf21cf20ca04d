''' <summary>
''' The report window: WebBrowser1 shows the HTML that the caller sets as its DocumentText.
''' </summary>
Public Class ShowHTMLRpt
End Class
