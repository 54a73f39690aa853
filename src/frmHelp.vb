'*****************************************************************************************
'　機能：ヘルプ画面クラス
'　引数：なし
'　備考：
'*****************************************************************************************
Public Class frmHelp

#Region "内部変数"

    'ラベルヘルプベースパス
    Private mBaseLabelAppPath As String
    ''' <summary>
    ''' This is set only in frmHelp_Load, from mBaseLabelAppPath plus LabelHelp_Path. Every folder
    ''' property below builds on it, so they give the intended folders only after Load has run.
    ''' </summary>
    Private mBaseLabelHTMLPath As String '（mBaseLabelAppPath\LabelHelp）

#End Region

#Region "プロパティ"

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルヘルプパス
    ''　戻値：ラベルヘルプパス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property LabelHelp_Path() As String
        Get
            ' The value starts with a backslash because it is appended straight to
            ' mBaseLabelAppPath with no separator. The folder properties below and the file names
            ' passed to UnzipResource follow the same leading-backslash rule.
            Return "\LabelHelp"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルCSS展開先パス
    ''　戻値：ラベルヘルプCSSパス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpCss_Path() As String
        Get
            ' The templates and the CSS rebuilt from them share this folder.
            Return mBaseLabelHTMLPath & "\css"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルhtml展開先パス
    ''　戻値：ラベルヘルプhtmlパス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpHelp_Path() As String
        Get
            ' Gives the folder for the HTML pages that HTML_Information writes. It sits one level
            ' below mBaseLabelHTMLPath, where index.html stays. With a base of
            ' <ApplicationData>\LabelPrintInfo\LabelHelp this returns
            ' <ApplicationData>\LabelPrintInfo\LabelHelp\help. The value is rebuilt on every read,
            ' so it always follows the current field value.
            Return mBaseLabelHTMLPath & "\help"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベル画像展開先パス
    ''　戻値：ラベル画像パス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpImg_Path() As String
        Get
            ' Until Load sets the base, the Visual Basic & operator treats the Nothing field as an
            ' empty string. This property and each sibling then return a bare rooted path such as
            ' \img, not a folder under ApplicationData.
            Return mBaseLabelHTMLPath & "\img"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルインポート用画像展開先パス
    ''　戻値：ラベルインポート用画像パス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpImgImport_Path() As String
        Get
            ' This and the following image folders sit one level under img. Each repeats the \img
            ' segment in its own literal rather than building on HelpImg_Path, so renaming the img
            ' folder means changing every one of these properties.
            Return mBaseLabelHTMLPath & "\img\import"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルアドレス帳用画像展開先パス
    ''　戻値：ラベルアドレス帳用画像パス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpImgAddress_Path() As String
        Get
            ' Destination for the first image group that HTML_Information extracts, running from
            ' address_button_del.png through report02_1peace.png.
            Return mBaseLabelHTMLPath & "\img\address"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルレイアウト用画像展開先パス
    ''　戻値：ラベルレイアウト用画像パス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpImgLabel_Path() As String
        Get
            ' Destination for the ls-numbered images. The left.png, right.png and senter.png calls
            ' at the end of that group pass this same property.
            Return mBaseLabelHTMLPath & "\img\label"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベル用紙用画像展開先パス
    ''　戻値：ラベル用紙用画像パス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpImgPaper_Path() As String
        Get
            ' Destination for the button, custom, custom_edit, maker, setting and slider images,
            ' which HTML_Information extracts after the label images.
            Return mBaseLabelHTMLPath & "\img\paper"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルHowToUse用画像展開先パス
    ''　戻値：ラベルHowToUse用画像パス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpImgHowToUse_Path() As String
        Get
            ' Both the hu_ and the ns_ image series are passed this folder. The file name prefix
            ' plays no part in choosing where an image goes; only the path property given to
            ' UnzipResource does.
            Return mBaseLabelHTMLPath & "\img\howtouse"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルバックアップ用画像展開先パス
    ''　戻値：ラベルバックアップ用画像パス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpImgBackup_Path() As String
        Get
            ' Receives the bb_ and br_ images, nine calls in all. They are extracted after the
            ' paper images and before the license images.
            Return mBaseLabelHTMLPath & "\img\backup"
        End Get
    End Property

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ラベルライセンス用画像展開先パス
    ''　戻値：ラベルライセンス用画像パス
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private ReadOnly Property HelpImgLicense_Path() As String
        Get
            ' Receives li_01.png through li_05.png, the last group of calls in HTML_Information.
            Return mBaseLabelHTMLPath & "\img\license"
        End Get
    End Property

#End Region

#Region "コンストラクタ"

#End Region

#Region "ローカルメソッド"

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：フォームの初期化
    ''　戻値：なし
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If building the paths throws, the exception is swallowed and both fields keep their
        ' previous values. Extraction and navigation below still run with those values.
        Try
            'ラベルヘルプパス作成
            mBaseLabelAppPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\LabelPrintInfo"
            ' This gives <ApplicationData>\LabelPrintInfo\LabelHelp, a per-user folder, so each
            ' Windows user gets a separate copy of the help files.
            mBaseLabelHTMLPath = mBaseLabelAppPath & LabelHelp_Path

        Catch ex As Exception
            'エラーは無視する
        End Try

        'HTML関連情報
        HTML_Information()
        'WebBrowserの設定 //////////////////////////////////////////////////////////////////////
        WebBrowser_NavigationSetting()
    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ヘルプ画面の表示後処理
    ''　戻値：なし
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub frmHelp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' データ変更フラグ(クリア)
        TextChangeFlg = False
    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：ヘルプ画面のサイズ変更時処理
    ''　戻値：なし
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub frmHelp_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        '画面サイズ変更対応
        WebBrowser1.Height = Me.Height + 6
        ' The browser sits at x = 110 in the designer, so subtracting 110 keeps its right edge at
        ' the form's outer width. At the designer's 1160 this gives the designer width of 1050.
        ' The height is set 6 px taller than the outer form height.
        WebBrowser1.Width = Me.Width - 110

        ' This runs on every SizeChanged. A drag that resizes the window in many steps rewrites
        ' both CSS files and reloads index.html at each step. A size change that comes before Load
        ' has set mBaseLabelHTMLPath builds the template paths from an unset base.
        HTML_Resize()


        'TEST
        Console.WriteLine(">>> " & Me.Size.ToString & ", " & WebBrowser1.Size.ToString)

    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：HTML関連部品資源の展開
    ''　戻値：なし
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub HTML_Information()

        ' This collects the names of files whose extraction returned False. The list is written
        ' out only from the Catch block, so it appears only when an exception ends the run.
        Dim mBaseLabelFailedResourceFileList As String = ""

        ' A single Try covers every extraction. A call that returns False only adds its name to
        ' the list, and the next file is still tried. An exception ends the run there, and the
        ' later files are not extracted.
        Try
            'Helpを展開する（CSS）
            If Utilities.UnzipResource(mBaseLabelHTMLPath, "\index.html", My.Resources.index) = False Then
                ' The first entry has no leading comma while every later one does. The list then
                ' reads "\index.html,\style.css", or ",\style.css" when index.html succeeded.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & "\index.html"
            End If
            ' HTML_Resize overwrites the contents.css and style.css extracted here, building them
            ' from the template files below. Their extracted content is shown only until the first
            ' rebuild.
            If Utilities.UnzipResource(HelpCss_Path, "\contents.css", My.Resources.contents) = False Then
                ' Each False result appends a comma and then the literal name. If only
                ' contents.css and style_tmpl.css return False, the list ends up as
                ' ",\contents.css,\style_tmpl.css", with a leading comma because index.html
                ' succeeded.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\contents.css"
            End If
            ' style.css is extracted before its template. Nothing in this method reads the
            ' template, because the rebuild happens later in HTML_Resize, so the order of these
            ' two calls does not change the result.
            If Utilities.UnzipResource(HelpCss_Path, "\style.css", My.Resources.style) = False Then
                ' The reported name is a literal separate from the file name passed to
                ' UnzipResource. When a file is renamed, both strings need the change, or the
                ' console list will name the old file.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\style.css"
            End If
            ' The templates must land in HelpCss_Path under these exact names. HTML_Resize reads
            ' contents_tmpl.css and style_tmpl.css from there and skips the rebuild of a file
            ' whose template is absent.
            If Utilities.UnzipResource(HelpCss_Path, "\contents_tmpl.css", My.Resources.contents_tmpl) = False Then
                ' If contents_tmpl.css is not on disk afterwards, HTML_Resize's File.Exists check
                ' fails. contents.css then keeps the content extracted two calls above.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\contents_tmpl.css"
            End If
            ' The same holds for style_tmpl.css. Without it on disk, style.css keeps its extracted
            ' content, and HTML_Resize only reloads the browser.
            If Utilities.UnzipResource(HelpCss_Path, "\style_tmpl.css", My.Resources.style_tmpl) = False Then
                ' A template that returns False is recorded like any other file. It reaches the
                ' console only if a later call throws, although its absence still changes what
                ' HTML_Resize does.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\style_tmpl.css"
            End If

            'Helpを展開する（HTML）
            If Utilities.UnzipResource(HelpHelp_Path, "\first.html", My.Resources.first) = False Then
                ' The pages in this group, like the CSS files above, use the form of UnzipResource
                ' with no image-format argument. They all pass HelpHelp_Path as the folder.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\first.html"
            End If
            ' The pages go to the help subfolder while index.html sits one level up in
            ' mBaseLabelHTMLPath. Changing the folder here changes the path the browser finds a
            ' page at.
            If Utilities.UnzipResource(HelpHelp_Path, "\import.html", My.Resources.import) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import.html"
            End If
            ' Each page pairs a resource with a file stem of the same spelling, as here
            ' My.Resources.label with label.html. A new page follows the same pairing and the same
            ' folder argument.
            If Utilities.UnzipResource(HelpHelp_Path, "\label.html", My.Resources.label) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\label.html"
            End If
            If Utilities.UnzipResource(HelpHelp_Path, "\member.html", My.Resources.member) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\member.html"
            End If
            If Utilities.UnzipResource(HelpHelp_Path, "\policy.html", My.Resources.policy) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\policy.html"
            End If
            ' The setting.html page is written to the help folder.
            If Utilities.UnzipResource(HelpHelp_Path, "\setting.html", My.Resources.setting) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\setting.html"
            End If
            ' howtouse.html shares its stem with the img\howtouse folder. They do not clash,
            ' because the page goes to the help folder and the images to the howtouse folder under
            ' img.
            If Utilities.UnzipResource(HelpHelp_Path, "\howtouse.html", My.Resources.howtouse) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\howtouse.html"
            End If
            ' backup.html and license.html, the next call, likewise share stems with the backup
            ' and license image folders. They are still written to the help folder.
            If Utilities.UnzipResource(HelpHelp_Path, "\backup.html", My.Resources.backup) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\backup.html"
            End If
            If Utilities.UnzipResource(HelpHelp_Path, "\license.html", My.Resources.license) = False Then
                ' This is the last text file. Every call after it passes
                ' Utilities.gTypeImageFormal.TypePng and a .png name.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\license.html"
            End If

            'Helpを展開する（Img）
            If Utilities.UnzipResource(HelpImgAddress_Path, "\address_button_del.png", My.Resources.address_button_del, Utilities.gTypeImageFormal.TypePng) = False Then
                ' Image resources also pass gTypeImageFormal.TypePng, unlike the text files above.
                ' Every image here has a .png name and is written with TypePng.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\address_button_del.png"
            End If
            ' Like every image call in this method, this passes the TypePng member of
            ' gTypeImageFormal as the fourth argument.
            If Utilities.UnzipResource(HelpImgAddress_Path, "\address_button_new.png", My.Resources.address_button_new, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\address_button_new.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\address_button_save.png", My.Resources.address_button_save, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\address_button_save.png"
            End If
            ' The _50_01 and _50_02 suffixes are part of the file names and are copied unchanged
            ' into the resource names. The same holds for the other suffixed images in the groups
            ' that follow.
            If Utilities.UnzipResource(HelpImgAddress_Path, "\edit01_50_01.png", My.Resources.edit01_50_01, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\edit01_50_01.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\edit01_50_02.png", My.Resources.edit01_50_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\edit01_50_02.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\edit02.png", My.Resources.edit02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\edit02.png"
            End If
            ' input02_50.png and input02_50_01.png are separate resources and separate calls. Each
            ' is reported under its own name if it returns False.
            If Utilities.UnzipResource(HelpImgAddress_Path, "\input02_50.png", My.Resources.input02_50, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\input02_50.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\input02_50_01.png", My.Resources.input02_50_01, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\input02_50_01.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\new01_50.png", My.Resources.new01_50, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\new01_50.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\new01_50_02.png", My.Resources.new01_50_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\new01_50_02.png"
            End If
            ' new02.png is the last of the new-prefixed images in this group; it follows
            ' new01_50.png and new01_50_02.png.
            If Utilities.UnzipResource(HelpImgAddress_Path, "\new02.png", My.Resources.new02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\new02.png"
            End If
            ' The resource is named _private because Private is a Visual Basic keyword and cannot
            ' be a generated property name; the file on disk is still private.png.
            If Utilities.UnzipResource(HelpImgAddress_Path, "\private.png", My.Resources._private, Utilities.gTypeImageFormal.TypePng) = False Then
                ' The failure list records the disk name private.png and not the resource name
                ' _private. Console output therefore names the file as it appears in the folder.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\private.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\radio01.png", My.Resources.radio01, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\radio01.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\report01_1peace.png", My.Resources.report01_1peace, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\report01_1peace.png"
            End If
            If Utilities.UnzipResource(HelpImgAddress_Path, "\report02_1peace.png", My.Resources.report02_1peace, Utilities.gTypeImageFormal.TypePng) = False Then
                ' This is the last image for the address folder. The next call switches to
                ' HelpImgHowToUse_Path.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\report02_1peace.png"
            End If
            ' From here the images go to img\howtouse. Each group of calls writes to the folder of
            ' its own property, so an image moved into another group lands in another folder.
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_01.png", My.Resources.hu_01, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_01.png"
            End If
            ' Only an exception stops the sequence. If the hu_02.png call threw, the remaining
            ' eight hu_ images, all eight ns_ images and every later group would be left
            ' unextracted, while the earlier files stay written.
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_02.png", My.Resources.hu_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_02.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_03.png", My.Resources.hu_03, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_03.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_04.png", My.Resources.hu_04, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_04.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_05.png", My.Resources.hu_05, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_05.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_06.png", My.Resources.hu_06, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_06.png"
            End If
            ' The hu_ series runs in order from hu_01 to hu_10. The call order here also sets the
            ' order of names in the failure list.
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_07.png", My.Resources.hu_07, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_07.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_08.png", My.Resources.hu_08, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_08.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_09.png", My.Resources.hu_09, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_09.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\hu_10.png", My.Resources.hu_10, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\hu_10.png"
            End If
            ' A False in the middle of the series, for example from ns_04.png, adds only
            ' ",\ns_04.png", and the calls go on with ns_05.png.
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\ns_01.png", My.Resources.ns_01, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ns_01.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\ns_02.png", My.Resources.ns_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ns_02.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\ns_03.png", My.Resources.ns_03, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ns_03.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\ns_04.png", My.Resources.ns_04, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ns_04.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\ns_05.png", My.Resources.ns_05, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ns_05.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\ns_06.png", My.Resources.ns_06, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ns_06.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\ns_07.png", My.Resources.ns_07, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ns_07.png"
            End If
            If Utilities.UnzipResource(HelpImgHowToUse_Path, "\ns_08.png", My.Resources.ns_08, Utilities.gTypeImageFormal.TypePng) = False Then
                ' ns_08.png is the last image for the howtouse folder. The import images follow.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ns_08.png"
            End If
            ' Visual Basic identifiers cannot contain hyphens, so the resource for import-01.png
            ' is import_01. The disk name keeps the hyphen, and the same holds for the import-B
            ' and import-ex files below.
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-01.png", My.Resources.import_01, Utilities.gTypeImageFormal.TypePng) = False Then
                ' The reported name keeps the hyphen of the disk name, not the underscore of the
                ' resource name.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-01.png"
            End If
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-02.png", My.Resources.import_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-02.png"
            End If
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-03.png", My.Resources.import_03, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-03.png"
            End If
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-04.png", My.Resources.import_04, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-04.png"
            End If
            ' The import group goes from import-04.png to import-07.png. Each call stands alone,
            ' so the numbers in these names need not be consecutive.
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-07.png", My.Resources.import_07, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-07.png"
            End If
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-08.png", My.Resources.import_08, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-08.png"
            End If
            ' The resource import_B_04_06 keeps the upper-case B of the file name. Only the
            ' hyphens become underscores.
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-B-04-06.png", My.Resources.import_B_04_06, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-B-04-06.png"
            End If
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-B-end.png", My.Resources.import_B_end, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-B-end.png"
            End If
            ' import-ex.png is the last hyphenated name in this group. The import_check files
            ' after it use underscores on disk as well.
            If Utilities.UnzipResource(HelpImgImport_Path, "\import-ex.png", My.Resources.import_ex, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import-ex.png"
            End If
            ' Here the disk name already uses underscores, so the resource name and the file name
            ' match exactly, unlike the hyphenated import files above.
            If Utilities.UnzipResource(HelpImgImport_Path, "\import_check_01.png", My.Resources.import_check_01, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import_check_01.png"
            End If
            If Utilities.UnzipResource(HelpImgImport_Path, "\import_check_02.png", My.Resources.import_check_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import_check_02.png"
            End If
            If Utilities.UnzipResource(HelpImgImport_Path, "\import_check_04.png", My.Resources.import_check_04, Utilities.gTypeImageFormal.TypePng) = False Then
                ' This is the last image for the import folder. The long label group follows.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\import_check_04.png"
            End If
            ' The label images go to img\label; left, right and senter at the end of this group go
            ' there too.
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls00.png", My.Resources.ls00, Utilities.gTypeImageFormal.TypePng) = False Then
                ' ls00.png is the first call with HelpImgLabel_Path. All the ls-numbered images
                ' after it pass the same property.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls00.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls02_a.png", My.Resources.ls02_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls02_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls02_b.png", My.Resources.ls02_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls02_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls02_c.png", My.Resources.ls02_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls02_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls03_a.png", My.Resources.ls03_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls03_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls03_b.png", My.Resources.ls03_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls03_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls03_c.png", My.Resources.ls03_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls03_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls03_d.png", My.Resources.ls03_d, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls03_d.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls03_e.png", My.Resources.ls03_e, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls03_e.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls03_f.png", My.Resources.ls03_f, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls03_f.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls03_g.png", My.Resources.ls03_g, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls03_g.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls03_h.png", My.Resources.ls03_h, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls03_h.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls04_a.png", My.Resources.ls04_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls04_a.png"
            End If
            ' The bx and by variants, and later bz, cx and cy, are distinct files with distinct
            ' resources. Each pair needs both calls to have both images on disk.
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls05_bx.png", My.Resources.ls05_bx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls05_bx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls05_by.png", My.Resources.ls05_by, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls05_by.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls06_bx.png", My.Resources.ls06_bx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls06_bx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls06_by.png", My.Resources.ls06_by, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls06_by.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls07_bx.png", My.Resources.ls07_bx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls07_bx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls07_by.png", My.Resources.ls07_by, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls07_by.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls07_bz.png", My.Resources.ls07_bz, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls07_bz.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls08_bx.png", My.Resources.ls08_bx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls08_bx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls08_by.png", My.Resources.ls08_by, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls08_by.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls09_bx.png", My.Resources.ls09_bx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls09_bx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls09_by.png", My.Resources.ls09_by, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls09_by.png"
            End If
            ' ls09 has four variants, bx, by, cx and cy, each extracted and reported separately.
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls09_cx.png", My.Resources.ls09_cx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls09_cx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls09_cy.png", My.Resources.ls09_cy, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls09_cy.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls10_bx.png", My.Resources.ls10_bx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls10_bx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls10_by.png", My.Resources.ls10_by, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls10_by.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls11_bx.png", My.Resources.ls11_bx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls11_bx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls11_by.png", My.Resources.ls11_by, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls11_by.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls12_bx.png", My.Resources.ls12_bx, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls12_bx.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls12_by.png", My.Resources.ls12_by, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls12_by.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls13_a.png", My.Resources.ls13_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls13_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls13_b.png", My.Resources.ls13_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls13_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls13_c.png", My.Resources.ls13_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls13_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls13_d.png", My.Resources.ls13_d, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls13_d.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls13_e.png", My.Resources.ls13_e, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls13_e.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls13_f.png", My.Resources.ls13_f, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls13_f.png"
            End If
            ' The label images do not run in unbroken numeric order; the sequence goes from ls13
            ' to ls15. Each call is independent of its neighbours.
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls15_a.png", My.Resources.ls15_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls15_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls16_a.png", My.Resources.ls16_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls16_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls16_b.png", My.Resources.ls16_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls16_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls17_a.png", My.Resources.ls17_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls17_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls17_b.png", My.Resources.ls17_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls17_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls17_c.png", My.Resources.ls17_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls17_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls17_d.png", My.Resources.ls17_d, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls17_d.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls18_a.png", My.Resources.ls18_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls18_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls19_a.png", My.Resources.ls19_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls19_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls21_a.png", My.Resources.ls21_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls21_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls21_b.png", My.Resources.ls21_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls21_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls21_c.png", My.Resources.ls21_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls21_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls22_a.png", My.Resources.ls22_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls22_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls23_a.png", My.Resources.ls23_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls23_a.png"
            End If
            ' ls25_a.png follows ls23_a.png here. No other step relies on the numbering.
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls25_a.png", My.Resources.ls25_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls25_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls26_a.png", My.Resources.ls26_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls26_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls26_b.png", My.Resources.ls26_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls26_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls27_a.png", My.Resources.ls27_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls27_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls27_b.png", My.Resources.ls27_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls27_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls27_c.png", My.Resources.ls27_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls27_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls28_a.png", My.Resources.ls28_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls28_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls28_b.png", My.Resources.ls28_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls28_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls29_a.png", My.Resources.ls29_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls29_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls29_b.png", My.Resources.ls29_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls29_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls30_a.png", My.Resources.ls30_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls30_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls31_a.png", My.Resources.ls31_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls31_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls31_b.png", My.Resources.ls31_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls31_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls32_a.png", My.Resources.ls32_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls32_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls32_b.png", My.Resources.ls32_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls32_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls34_a.png", My.Resources.ls34_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls34_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls34_b.png", My.Resources.ls34_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls34_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls35_a.png", My.Resources.ls35_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls35_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls35_b.png", My.Resources.ls35_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls35_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls36_a.png", My.Resources.ls36_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls36_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls36_b.png", My.Resources.ls36_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls36_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls37_a.png", My.Resources.ls37_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls37_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls37_b.png", My.Resources.ls37_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls37_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls38_a.png", My.Resources.ls38_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls38_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls38_b.png", My.Resources.ls38_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls38_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls38_c.png", My.Resources.ls38_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls38_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls39_a.png", My.Resources.ls39_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls39_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls39_b.png", My.Resources.ls39_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls39_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls39_c.png", My.Resources.ls39_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls39_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls40_a.png", My.Resources.ls40_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls40_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls41_a.png", My.Resources.ls41_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls41_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls42_a.png", My.Resources.ls42_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls42_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls42_b.png", My.Resources.ls42_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls42_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls43_a.png", My.Resources.ls43_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls43_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls43_b.png", My.Resources.ls43_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls43_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls43_c.png", My.Resources.ls43_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls43_c.png"
            End If
            ' The ls48 and ls49 sets each have four variants, a to d, extracted one after another.
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls48_a.png", My.Resources.ls48_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls48_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls48_b.png", My.Resources.ls48_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls48_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls48_c.png", My.Resources.ls48_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls48_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls48_d.png", My.Resources.ls48_d, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls48_d.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls49_a.png", My.Resources.ls49_a, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls49_a.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls49_b.png", My.Resources.ls49_b, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls49_b.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls49_c.png", My.Resources.ls49_c, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls49_c.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\ls49_d.png", My.Resources.ls49_d, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\ls49_d.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\left.png", My.Resources.left, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\left.png"
            End If
            If Utilities.UnzipResource(HelpImgLabel_Path, "\right.png", My.Resources.right, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\right.png"
            End If
            ' The name senter.png is used as it stands, both as the resource name and as the disk
            ' name. Changing it in only one of the two literals changes which resource is read or
            ' what the file is called.
            If Utilities.UnzipResource(HelpImgLabel_Path, "\senter.png", My.Resources.senter, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\senter.png"
            End If
            ' These images go to img\paper.
            If Utilities.UnzipResource(HelpImgPaper_Path, "\button01.png", My.Resources.button01, Utilities.gTypeImageFormal.TypePng) = False Then
                ' button01.png starts the paper folder group, which runs to slider05.png.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\button01.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\button02.png", My.Resources.button02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\button02.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\button03.png", My.Resources.button03, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\button03.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\custom02_50.png", My.Resources.custom02_50, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\custom02_50.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\custom03_50.png", My.Resources.custom03_50, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\custom03_50.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\custom05.png", My.Resources.custom05, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\custom05.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\custom05_50.png", My.Resources.custom05_50, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\custom05_50.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\custom06.png", My.Resources.custom06, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\custom06.png"
            End If
            ' custom_edit02.png uses an underscore inside the stem. The resource name matches it
            ' character for character.
            If Utilities.UnzipResource(HelpImgPaper_Path, "\custom_edit02.png", My.Resources.custom_edit02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\custom_edit02.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\maker01_50.png", My.Resources.maker01_50, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\maker01_50.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\setting01_50.png", My.Resources.setting01_50, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\setting01_50.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\slider04_50.png", My.Resources.slider04_50, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\slider04_50.png"
            End If
            If Utilities.UnzipResource(HelpImgPaper_Path, "\slider05.png", My.Resources.slider05, Utilities.gTypeImageFormal.TypePng) = False Then
                ' slider05.png is the last image for the paper folder. The backup images follow.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\slider05.png"
            End If
            ' These images go to img\backup.
            If Utilities.UnzipResource(HelpImgBackup_Path, "\bb_01.png", My.Resources.bb_01, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\bb_01.png"
            End If
            If Utilities.UnzipResource(HelpImgBackup_Path, "\bb_02.png", My.Resources.bb_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\bb_02.png"
            End If
            If Utilities.UnzipResource(HelpImgBackup_Path, "\bb_03.png", My.Resources.bb_03, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\bb_03.png"
            End If
            If Utilities.UnzipResource(HelpImgBackup_Path, "\bb_04.png", My.Resources.bb_04, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\bb_04.png"
            End If
            ' The br_ series follows the bb_ series in the same backup folder, passing the same
            ' property.
            If Utilities.UnzipResource(HelpImgBackup_Path, "\br_01.png", My.Resources.br_01, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\br_01.png"
            End If
            If Utilities.UnzipResource(HelpImgBackup_Path, "\br_02.png", My.Resources.br_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\br_02.png"
            End If
            If Utilities.UnzipResource(HelpImgBackup_Path, "\br_03.png", My.Resources.br_03, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\br_03.png"
            End If
            If Utilities.UnzipResource(HelpImgBackup_Path, "\br_04.png", My.Resources.br_04, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\br_04.png"
            End If
            If Utilities.UnzipResource(HelpImgBackup_Path, "\br_05.png", My.Resources.br_05, Utilities.gTypeImageFormal.TypePng) = False Then
                ' br_05.png is the last image for the backup folder.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\br_05.png"
            End If
            ' These images go to img\license.
            If Utilities.UnzipResource(HelpImgLicense_Path, "\li_01.png", My.Resources.li_01, Utilities.gTypeImageFormal.TypePng) = False Then
                ' From here to the end of the Try block, every call passes HelpImgLicense_Path.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\li_01.png"
            End If
            If Utilities.UnzipResource(HelpImgLicense_Path, "\li_02.png", My.Resources.li_02, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\li_02.png"
            End If
            If Utilities.UnzipResource(HelpImgLicense_Path, "\li_03.png", My.Resources.li_03, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\li_03.png"
            End If
            If Utilities.UnzipResource(HelpImgLicense_Path, "\li_04.png", My.Resources.li_04, Utilities.gTypeImageFormal.TypePng) = False Then
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\li_04.png"
            End If
            If Utilities.UnzipResource(HelpImgLicense_Path, "\li_05.png", My.Resources.li_05, Utilities.gTypeImageFormal.TypePng) = False Then
                ' After this last call, control leaves through the empty Finally block. The
                ' collected names go out of scope without being printed.
                mBaseLabelFailedResourceFileList = mBaseLabelFailedResourceFileList & ",\li_05.png"
            End If


        Catch ex As Exception
            ' Errors reach only the console. The form still opens and navigates to index.html,
            ' which may then lack the files that were not extracted.
            Console.WriteLine("HTML_Information: (Exception) {0}", ex.Message)
            ' The stack trace shows which call threw. That file is not in the list printed below,
            ' because only a False return adds a name.
            Console.WriteLine("HTML_Information: (Exception) {0}", ex.StackTrace)
            Console.WriteLine("HTML_Information: (Exception) {0}", "======展開処理エラー↓=====")
            ' If no call returned False before the exception, the list still holds its initial
            ' value, and this line shows only the prefix.
            Console.WriteLine("HTML_Information: (Exception) {0}", mBaseLabelFailedResourceFileList)
            ' The two marker lines bracket the failure list, so it can be found among the message
            ' and trace lines above it.
            Console.WriteLine("HTML_Information: (Exception) {0}", "======展開処理エラー↑=====")
        Finally

        End Try
    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：HTML表示のリサイズ（CSSテンプレートからCSSを再作成）
    ''　戻値：なし
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub HTML_Resize()
        Dim mBaseLabelFailedResourceFileList As String = ""

        '下へのリサイズ
        Dim styleCssFile As String = ""
        ' Holds one template path after another, first style_tmpl.css and then contents_tmpl.css.
        ' It never holds file text.
        Dim styleCssContents As String = ""

        ' Holds the template text read from disk, then the same text with the keys replaced.
        ' WriteAllText stores this value. It is reused for both files.
        Dim contentsCssContents As String = ""

        ' Replaces @@@@HEIGHT-880@@@@ in style_tmpl.css.
        Dim styleH As Integer = 0
        ' Replaces @@@@HEIGHT-775@@@@ in style_tmpl.css.
        Dim styleT As Integer = 0
        ' Despite its style prefix, this value is written only into contents.css, where it
        ' replaces @@@@HEIGHT-725@@@@.
        Dim styleC As Integer = 0
        ' Also written only into contents.css, where it replaces @@@@HEIGHT-685@@@@.
        Dim StyleMD As Integer = 0

        ' Despite its contents prefix, this value is written only into style.css, where it
        ' replaces @@@@WIDTH-1050@@@@.
        Dim contentsW As Integer = 0
        ' Replaces @@@@WIDTH-702@@@@ in style_tmpl.css.
        Dim styleW As Integer = 0
        ' Replaces @@@@WIDTH-700@@@@ in style_tmpl.css.
        Dim styleW1 As Integer = 0

        ' One Try covers both files and the refresh. An exception while building style.css skips
        ' contents.css and the reload, and the error goes only to the console.
        Try
            '■下リサイズ
            styleH = Me.Height - 2
            ' At a form height of 882, styleH is 880, styleT 775, styleC 725 and StyleMD 685, the
            ' same numbers that appear in the four height keys. Each extra pixel of height adds
            ' one pixel to all four values.
            styleT = Me.Height - 107
            ' Because all four subtract fixed offsets from the same height, the gaps between them
            ' never change. styleT is always 105 below styleH, styleC 50 below styleT, and StyleMD
            ' 40 below styleC.
            styleC = Me.Height - 157
            ' No lower limit is applied. For a form shorter than 197, StyleMD is negative, and
            ' that number is written into contents.css unchanged.
            StyleMD = Me.Height - 197

            ' contentsW uses the same width that SizeChanged gives WebBrowser1, so the page width
            ' follows the control width.
            contentsW = Me.Width - 110
            ' At a form width of 1160, contentsW is 1050, styleW 702 and styleW1 700, matching the
            ' three width keys. styleW1 is always exactly 2 less than styleW.
            styleW = Me.Width - 458
            ' No lower limit applies here either. Below a width of 460, styleW1 is negative and is
            ' written into style.css as a negative number.
            styleW1 = Me.Width - 460

            '右リサイズ style.css
            styleCssFile = HelpCss_Path & "\style.css"
            ' This variable holds the template path, not its contents; the text goes into
            ' contentsCssContents. The template itself is never written, so every resize starts
            ' again from the unreplaced keys.
            styleCssContents = HelpCss_Path & "\style_tmpl.css"

            ' The template is the only source of the rebuilt file. When it is missing, style.css
            ' stays as it was and nothing is reported. That is either the copy extracted in
            ' HTML_Information or the output of the previous resize.
            If IO.File.Exists(styleCssContents) Then
                ' File.ReadAllText reads the whole template at once. It uses a byte order mark if
                ' one is present, otherwise UTF-8. WriteAllText below writes UTF-8 without a byte
                ' order mark.
                contentsCssContents = System.IO.File.ReadAllText(styleCssContents)

                'キーの置換え
                contentsCssContents = contentsCssContents.Replace("@@@@HEIGHT-880@@@@", styleH)
                ' Each Replace swaps every occurrence of its key, and Visual Basic converts the
                ' Integer to its decimal text. A key the template does not contain is passed over
                ' silently. A key spelled differently in the template stays in the written CSS as
                ' literal text.
                contentsCssContents = contentsCssContents.Replace("@@@@HEIGHT-775@@@@", styleT)
                contentsCssContents = contentsCssContents.Replace("@@@@WIDTH-1050@@@@", contentsW)
                ' WIDTH-702 and WIDTH-700 differ only in their last digit. Each Replace matches
                ' its whole key, including the @@@@ delimiters, so neither touches the other's
                ' text, and the order of these calls does not matter.
                contentsCssContents = contentsCssContents.Replace("@@@@WIDTH-702@@@@", styleW)
                contentsCssContents = contentsCssContents.Replace("@@@@WIDTH-700@@@@", styleW1)

                ' WriteAllText replaces style.css in full each time; nothing of the previous
                ' contents is kept.
                System.IO.File.WriteAllText(styleCssFile, contentsCssContents)
            End If

            '下リサイズ contents.css
            styleCssFile = HelpCss_Path & "\contents.css"
            ' Same pattern as for style.css. Both variables are overwritten here, so nothing from
            ' the style.css step is reused except HelpCss_Path.
            styleCssContents = HelpCss_Path & "\contents_tmpl.css"
            ' This check is separate from the one for style.css, so one file can be rebuilt while
            ' the other is left as it was. The reload after the If runs in either case.
            If IO.File.Exists(styleCssContents) Then
                ' ReadAllText replaces the whole of contentsCssContents, so none of the style.css
                ' text carries over into contents.css.
                contentsCssContents = System.IO.File.ReadAllText(styleCssContents)

                'キーの置換え
                contentsCssContents = contentsCssContents.Replace("@@@@HEIGHT-725@@@@", styleC)
                ' Only the two height keys are replaced in this template. None of the width values
                ' is applied to contents.css.
                contentsCssContents = contentsCssContents.Replace("@@@@HEIGHT-685@@@@", StyleMD)

                ' After both files are rewritten, the browser is reloaded below so index.html is
                ' shown with the new sizes.
                System.IO.File.WriteAllText(styleCssFile, contentsCssContents)
            End If

            '右のリフレッシュ
            WebBrowser_NavigationSetting()

        Catch ex As Exception
            ' Only the message and stack trace are printed. Which of the two CSS files failed, or
            ' whether the reload failed, has to be read from the trace.
            Console.WriteLine("HTML_Resize: (Exception) {0}", ex.Message)
            Console.WriteLine("HTML_Resize: (Exception) {0}", ex.StackTrace)
        End Try


    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////////
    ''
    ''　機能：WebBrower初期パスの設定
    ''　戻値：なし
    ''　備考：
    ''
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub WebBrowser_NavigationSetting()
        ' An exception from any step ends the method at that step: the blank navigation, OpenNew
        ' or the final Navigate. The Catch keeps it from reaching Load or HTML_Resize, which both
        ' call this method.
        Try
            ' Document is Nothing until the control has loaded something. Navigating to
            ' about:blank gives it a page for OpenNew to clear.
            If WebBrowser1.Document Is Nothing Then
                ' This step runs only while the control has no Document. Once a page has loaded,
                ' later calls go straight to OpenNew.
                WebBrowser1.Navigate("about:blank")
            End If
            ' OpenNew(True) empties the current document and replaces its history entry instead of
            ' adding one, so repeated resizes do not add history entries.
            WebBrowser1.Document.OpenNew(True)
            ' This loads the extracted index.html from disk on every call, including after each
            ' resize.
            WebBrowser1.Navigate(mBaseLabelHTMLPath & "\index.html")

        Catch ex As Exception
            ' Failures here reach only the console. The form stays open, and the browser keeps
            ' whatever it showed before.
            Console.WriteLine("WebBrowser_NavigationSetting: (Exception) {0}", ex.Message)
            ' The prefix names this method, so in the console its errors can be told apart from
            ' those of HTML_Information and HTML_Resize.
            Console.WriteLine("WebBrowser_NavigationSetting: (Exception) {0}", ex.StackTrace)
        End Try

    End Sub

#End Region

End Class
