' Stand-in for System.Windows.Forms.HtmlDocument off Windows: the page the WebBrowser stand-in
' shows. Only the member frmHelp uses is here.
Namespace Global.System.Windows.Forms
    Public NotInheritable Class HtmlDocument

        Private ReadOnly mBrowser As WebBrowser

        Friend Sub New(browser As WebBrowser)
            mBrowser = browser
        End Sub

        ''' <summary>Empties the page shown; there is no history to replace.</summary>
        Public Function OpenNew(replaceInHistory As Boolean) As HtmlDocument
            mBrowser.Text = ""
            Return Me
        End Function
    End Class
End Namespace
