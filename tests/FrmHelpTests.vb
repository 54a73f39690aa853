''' <summary>
''' The ヘルプ tab: frmHelp inside frmMain as the program creates them (frmMain's Load opens every
''' tab), on the template database where the program keeps it, in the fresh AppData tests/run.sh
''' gives.
''' </summary>
Public Class FrmHelpTests
    Implements IDisposable

    Private ReadOnly helpPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "LabelPrintInfo", "LabelHelp")
    Private ReadOnly main As frmMain
    Private ReadOnly help As frmHelp

    Public Sub New()
        If Directory.Exists(helpPath) Then Directory.Delete(helpPath, True)
        ' A paper is chosen, so the label tab that frmMain's Load opens last shows no warning box.
        FrmLabelPrintTests.NewDatabase(0)
        main = New frmMain
        main.Show()
        main.btnHelp.PerformClick()
        help = main.MdiChildren.OfType(Of frmHelp).Single()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
        DBManager.DBCloseAll()
        File.Delete(Utilities.LabelPrintDBFilePath)
    End Sub

    <Fact>
    Public Sub HelpTabWritesTheHelpFilesAndShowsTheIndex()
        Assert.Same(help, main.ActiveMdiChild)
        For Each name In {"index.html", "css/style_tmpl.css", "help/first.html", "img/address/address_button_new.png"}
            Assert.True(File.Exists(Path.Combine(helpPath, name)), name)
        Next
        Assert.Equal(Path.Combine(helpPath, "index.html"), help.WebBrowser1.Url.LocalPath)
        Assert.NotEqual("", help.WebBrowser1.Text)
    End Sub

    ' frmMain passes its new size to every tab; frmHelp rebuilds both CSS files from their templates.
    <Fact>
    Public Sub ResizeRewritesTheCssFromTheTemplates()
        main.Size = New Size(1000, 800)
        Assert.Equal(New Size(996, 794), help.Size)
        Dim style = Global.LabelPrintType12WithMember.My.Resources.Resources.style_tmpl.Replace("@@@@HEIGHT-880@@@@", "792").Replace("@@@@HEIGHT-775@@@@", "687") _
            .Replace("@@@@WIDTH-1050@@@@", "886").Replace("@@@@WIDTH-702@@@@", "538").Replace("@@@@WIDTH-700@@@@", "536")
        Assert.Equal(style, File.ReadAllText(Path.Combine(helpPath, "css", "style.css")))
        Dim contents = Global.LabelPrintType12WithMember.My.Resources.Resources.contents_tmpl.Replace("@@@@HEIGHT-725@@@@", "637").Replace("@@@@HEIGHT-685@@@@", "597")
        Assert.Equal(contents, File.ReadAllText(Path.Combine(helpPath, "css", "contents.css")))
    End Sub

    ' Without its template a CSS file is left as it was.
    <Fact>
    Public Sub ResizeLeavesTheCssWhoseTemplateIsMissing()
        File.Delete(Path.Combine(helpPath, "css", "style_tmpl.css"))
        Dim before = File.ReadAllText(Path.Combine(helpPath, "css", "style.css"))
        main.Size = New Size(1000, 800)
        Assert.Equal(before, File.ReadAllText(Path.Combine(helpPath, "css", "style.css")))
    End Sub

End Class
