' Stand-in for System.Windows.Forms.WebBrowser off Windows, where Mono's WebBrowser has no browser
' engine (Navigate does nothing and Document stays Nothing). It loads the file it is sent to and
' shows the page's text, so a user sees which page is open; it follows no links. Only the members
' frmHelp uses are here; the layout properties come from the control it is built on.
Imports System.Text.RegularExpressions

Namespace Global.System.Windows.Forms
    Public Class WebBrowser
        Inherits TextBox

        Private mDocument As HtmlDocument
        Private mUrl As Uri

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            BackColor = SystemColors.Window
        End Sub

        ''' <summary>Nothing until a page has been loaded, as with the real control.</summary>
        Public ReadOnly Property Document As HtmlDocument
            Get
                Return mDocument
            End Get
        End Property

        Public ReadOnly Property Url As Uri
            Get
                Return mUrl
            End Get
        End Property

        Public Property ScrollBarsEnabled As Boolean
            Get
                Return ScrollBars <> ScrollBars.None
            End Get
            Set(value As Boolean)
                ScrollBars = If(value, ScrollBars.Vertical, ScrollBars.None)
            End Set
        End Property

        ''' <summary>
        ''' Loads the page at once: about:blank is an empty page, anything else a file path, whose
        ''' backslashes become "/" here. The text between the tags is shown, one line per block.
        ''' </summary>
        Public Sub Navigate(urlString As String)
            Dim html As String = ""
            If urlString = "about:blank" Then
                mUrl = New Uri(urlString)
            Else
                mUrl = New Uri(IO.Path.GetFullPath(urlString.Replace("\", "/")))
                html = IO.File.ReadAllText(mUrl.LocalPath)
            End If
            mDocument = New HtmlDocument(Me)
            html = Regex.Replace(html, "<head.*?</head>|<[^>]*>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Me.Text = Regex.Replace(Net.WebUtility.HtmlDecode(html), "\s*\n\s*", vbCrLf).Trim()
        End Sub
    End Class
End Namespace
