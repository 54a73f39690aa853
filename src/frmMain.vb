Imports Microsoft.Win32

''' <summary>
''' Borderless MDI container that hosts one child form per side tab, keeps them sized to the window
''' and moves when the title bar is dragged.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private mobjDBM As New DBManager
    Private mboolInitialized As Boolean = False

    Private fromSetUpPaper As frmSetupPaper
    Private fromLabelPrint As frmLabelPrint
    Private fromMember As frmMember
    Private fromHelp As frmHelp
    Private fromLicense As frmLicense
    Private fromLast As frmChild
    Private fromNext As frmChild

    Private strHorizontalCountSettingName As String = "labelprint.count.horizontal"
    Private strVerticalCountSettingName As String = "labelprint.count.vertical"

    Private mTabMenuNumber As Integer

#Region "Move form by mouse"
    Private formMoving As Boolean = False
    Private formMoveStartTopLeft As Point = Point.Empty
    Private formMoveStartMousePoint As Point = Point.Empty
#End Region

    Public Enum TypeImageMode
        Normal = 0
        Hover = 1
        Pressed = 2
        Active = 3
        All = 4
    End Enum
    Private mobjActiveMenuButton As CustomImageButton.CustomImageButton = Nothing

    Private mbytFile As Byte()

#Region "子画面キー"
    ''' <summary>
    ''' Same order and values as mTypeMenu, 0 to 4.
    ''' </summary>
    Private Enum mTypeForm
        Member = 0
        SetUpPaper
        LabelPrint
        Help
        License
    End Enum
#End Region
#Region "メニューボタン"
    Private Enum mTypeMenu
        btnMember = 0
        btnSetUpPaper
        btnLabelPrint
        btnHelp
        btnLicense
    End Enum
#End Region

    Private _formIndex As mTypeForm
    ' Used to memorise index of form assigned to each menu button.

    Public Property FormIndex() As Integer

        Get
            'Return the index assigned to this button.
            FormIndex = _formIndex

        End Get

        Set(ByVal Value As Integer)

            'Set the index into the button.

            _formIndex = Value

        End Set

    End Property

    Private mLoadChildFormCnt As Integer

    '**************************************************************************
    '   Name：                      frmMain_Load
    '   Function：                  Form Load event 		画面読み込み時の初期化を行う
    '   Instruction Argument：      sender : object
    '                                       Event sender
    '                               e : EventArgs
    '   Return Parament:            Nothing
    '   Date：                      2013/02/11
    '   Remark                      Initial form load event.
    '**************************************************************************
    Private Sub frmMain_Load(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) _
     Handles MyBase.Load

        ' Keeps the display-settings handler subscribed only once.
        If (Not mboolInitialized) Then
            AddHandler SystemEvents.DisplaySettingsChanged, AddressOf SystemEvents_DisplaySettingsChanged
            mboolInitialized = True
        End If

        ' The database is connected before any child form is created.
        mobjDBM.DBConnect(DBManager.ConType.Last, Nothing, False)

        '変更日時：2013.04.23　明細表追加により
        If (Utilities.ProductType = Utilities.ProductTypes.Professional) Then
            pctEditionProf.Visible = True
            pctEditionBasic.Visible = False
            lblVersion.Left = 324
        Else
            pctEditionProf.Visible = False
            pctEditionBasic.Visible = True
            lblVersion.Left = 259
        End If

        ' Tags must be set before the clicks below. An unset Tag converts to 0 and would mark the
        ' Member tab.
        initMenuButtonTag()
        ' Clicking every tab in turn creates and shows all five child forms, which lets
        ' SizeChanged resize them from then on. The label print tab is clicked last so that it is
        ' the screen shown at start.
        btnMember_Click(btnMember, e)
        btnSetPaper_Click(btnSetPaper, e)
        btnHelp_Click(btnHelp, e)
        btnLicense_Click(btnLicense, e)
        btnLabel_Click(btnLabel, e)
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Each tab button follows the same rule: ask about unsaved edits only when a child form is
    ''' active, then switch screens.
    ''' </summary>
    Private Sub btnMember_Click(ByVal sender As System.Object, _
             ByVal e As System.EventArgs) Handles btnMember.Click

        If (Me.ActiveMdiChild IsNot Nothing) Then
            If (ChildFormCloseCheack()) Then CreateChildForm(mTypeForm.Member)
        Else
            CreateChildForm(mTypeForm.Member)
        End If
    End Sub

    Private Sub btnSetPaper_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles btnSetPaper.Click

        If (Me.ActiveMdiChild IsNot Nothing) Then
            If (ChildFormCloseCheack()) Then CreateChildForm(mTypeForm.SetUpPaper)
        Else
            CreateChildForm(mTypeForm.SetUpPaper)
        End If
    End Sub

    Private Sub btnLabel_Click(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles btnLabel.Click

        If (Me.ActiveMdiChild IsNot Nothing) Then
            If (ChildFormCloseCheack()) Then CreateChildForm(mTypeForm.LabelPrint)
        Else
            CreateChildForm(mTypeForm.LabelPrint)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles btnHelp.Click

        If (Me.ActiveMdiChild IsNot Nothing) Then
            If (ChildFormCloseCheack()) Then CreateChildForm(mTypeForm.Help)
        Else
            CreateChildForm(mTypeForm.Help)
        End If
    End Sub

    Private Sub btnLicense_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles btnLicense.Click

        If (Me.ActiveMdiChild IsNot Nothing) Then
            If (ChildFormCloseCheack()) Then CreateChildForm(mTypeForm.License)
        Else
            CreateChildForm(mTypeForm.License)
        End If
    End Sub

    Private Sub CreateChildForm(ByVal type As mTypeForm)
        ' Captured before the new child is shown. If the active child is not a frmChild,
        ' DirectCast throws an exception.
        fromLast = DirectCast(Me.ActiveMdiChild, frmChild)
        Select Case type
            Case mTypeForm.Member
                If (fromMember Is Nothing) Then
                    fromMember = New frmMember
                Else
                    ' The member form is reset only when it is reused. The other screens call
                    ' ResetContent every time, including right after creation.
                    fromMember.ResetContent()
                End If
                fromNext = fromMember
                SetFormChildProperty(fromMember, mTypeForm.Member)
                TabButton_ResouceSetttings(btnMember.Tag)

            Case mTypeForm.SetUpPaper
                If (fromSetUpPaper Is Nothing) Then fromSetUpPaper = New frmSetupPaper
                fromNext = fromSetUpPaper
                fromSetUpPaper.ResetContent()
                SetFormChildProperty(fromSetUpPaper, mTypeForm.SetUpPaper)
                TabButton_ResouceSetttings(btnSetPaper.Tag)
            Case mTypeForm.LabelPrint
                If (fromLabelPrint Is Nothing) Then fromLabelPrint = New frmLabelPrint
                fromNext = fromLabelPrint
                fromLabelPrint.ResetContent()
                SetFormChildProperty(fromLabelPrint, mTypeForm.LabelPrint)
                ' Runs after the form has been shown and brought to front.
                fromLabelPrint.CheckPaperSelected()
                TabButton_ResouceSetttings(btnLabel.Tag)
            Case mTypeForm.Help
                If (fromHelp Is Nothing) Then fromHelp = New frmHelp
                fromNext = fromHelp
                fromHelp.ResetContent()
                SetFormChildProperty(fromHelp, mTypeForm.Help)
                TabButton_ResouceSetttings(btnHelp.Tag)
            Case mTypeForm.License
                If (fromLicense Is Nothing) Then fromLicense = New frmLicense
                fromNext = fromLicense
                fromLicense.ResetContent()
                SetFormChildProperty(fromLicense, mTypeForm.License)
                TabButton_ResouceSetttings(btnLicense.Tag)
        End Select
        ActiveChildFormDispose()
    End Sub

    '**************************************************************************
    '   Name：                      frame_MouseDown Event
    '   Function：                  To handle mouse downnn event
    '   Instruction Argument：      sender:Object
    '                                   Event sender
    '                               e:MouseEventArgs
    '   Return Parament:            Nothing
    '   Date：                      2011/05/06
    '   Remark                      Mouse down event.
    '**************************************************************************
    Private Sub frame_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlTitleBar.MouseDown, _
                            pctLogoTitle.MouseDown, pctEditionBasic.MouseDown, _
                            pctEditionProf.MouseDown

        Call StartFormMovingMode(e)

    End Sub

    '**************************************************************************
    '   Name：                      frame_MouseMove Event
    '   Function：                  To handle mouse Movingggg event
    '   Instruction Argument：      sender:Object
    '                                   Event sender
    '                               e:MouseEventArgs
    '   Return Parament:            Nothing
    '   Date：                      2011/05/06
    '   Remark:                     Mouse move event
    '**************************************************************************
    Private Sub frame_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitleBar.MouseMove, _
            pctLogoTitle.MouseMove, pctEditionBasic.MouseMove, _
            pctEditionProf.MouseMove
        Call DoFormMoving(e)
    End Sub

    '**************************************************************************
    '   Name：                      frame_MouseUp Event
    '   Function：                  To handle mouse up event
    '   Instruction Argument：      sender:Object
    '                                   Event sender
    '                               e:MouseEventArgs
    '   Return Parament:            Nothing
    '   Date：                      2011/05/06
    '   Remark                      Mouse up event
    '**************************************************************************
    Private Sub frame_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlTitleBar.MouseUp, _
            pctLogoTitle.MouseUp, pctEditionBasic.MouseUp, _
            pctEditionProf.MouseUp
        Call FinishFormMovingMode()
    End Sub

    '**************************************************************************
    '   Name：                      frmMain_SizeChanged
    '   Function：                  To size change event
    '   Instruction Argument：      sender:Object
    '                                   Event sender
    '                               e:EventArgs
    '   Return Parament:            Nothing
    '   Date：                      2011/05/06
    '   Remark                      Size change event.
    '**************************************************************************
    Private Sub frmMain_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Setting Me.Size inside this handler can raise SizeChanged again. The second pass
        ' computes the same size, so the re-entry stops there.
        AdjustFormSizeToDisplaySize()

        ' Keeps the title buttons at fixed offsets from the right edge. At the default width of
        ' 1164 this gives 1076 and 1118, the designer positions.
        btnState.Left = Me.Width - 88
        btnClose.Left = Me.Width - 46

        ' Child forms are resized only once all five exist, which is after Load has clicked every
        ' tab. With the default 1164x882 form, each child becomes 1160x876.
        If (fromSetUpPaper IsNot Nothing AndAlso fromLabelPrint IsNot Nothing AndAlso fromLicense IsNot Nothing AndAlso _
            fromMember IsNot Nothing AndAlso fromHelp IsNot Nothing) Then
            fromSetUpPaper.Size = New Size(Me.Width - 4, Me.Height - 6)
            fromLabelPrint.Size = New Size(Me.Width - 4, Me.Height - 6)
            fromLicense.Size = New Size(Me.Width - 4, Me.Height - 6)
            fromMember.Size = New Size(Me.Width - 4, Me.Height - 6)
            fromHelp.Size = New Size(Me.Width - 4, Me.Height - 6)
        End If
    End Sub

    '**************************************************************************
    '   Name：                      SystemEvents_DisplaySettingsChanged
    '   Function：                  Change form size to display size when change resolution by Remote desktop
    '   Instruction Argument：      sender 
    '                                   Event sender
    '                               e 
    '   Return Parament:            Nothing
    '   Date：                      2013/10/14
    '   Remark                      Change form size to display size.
    '**************************************************************************
    Private Sub SystemEvents_DisplaySettingsChanged(ByVal sender As Object, ByVal e As EventArgs)
        AdjustFormSizeToDisplaySize()
    End Sub
    '**************************************************************************
    '   Name：                      AdjustFormSizeToDisplaySize
    '   Function：                  Change form size to display size when change resolution by Remote desktop
    '   Instruction Argument：      Nothing 
    '   Return Parament:            Nothing
    '   Date：                      2013/10/14
    '   Remark                      Change form size to display size.
    '**************************************************************************
    Private Sub AdjustFormSizeToDisplaySize()
        ' newFormWidth carries the height and newFormHeight the width; the swap is undone when the
        ' Size is built. A dimension shrinks only when the screen is smaller than the form, and
        ' then to the screen size capped at 1164x882. For example, a 1024x768 screen turns a
        ' 1164x882 form into 1024x768, while a larger screen leaves the size as it is.
        Dim minimumFormSizeAtFixedScreenResolution As New Size(1164, 882)
        Dim displayBounds As Rectangle = Screen.GetBounds(Me)
        Dim newFormWidth As Integer = Me.Height
        Dim newFormHeight As Integer = Me.Width
        If (displayBounds.Height < Me.Height) Then newFormWidth = Math.Min(displayBounds.Height, minimumFormSizeAtFixedScreenResolution.Height)
        If (displayBounds.Width < Me.Width) Then newFormHeight = Math.Min(displayBounds.Width, minimumFormSizeAtFixedScreenResolution.Width)
        Me.Size = New Size(newFormHeight, newFormWidth)
    End Sub


    '**************************************************************************
    '	Name：						DoFormMoving
    '	Function：					Do form moving to handle mouse move 
    '	Instruction Argument：		e as MouseEventArgs
    '                                 Mouse eventArgs.
    '	Return Parament:			Nothing
    '	Date：						2011/05/06
    '	Remark                      Do form moving.
    '**************************************************************************
    Private Sub DoFormMoving(ByVal e As MouseEventArgs)
        If Me.formMoving Then
            ' e.Location is relative to the pressed control, which moves with the form, so the
            ' press point stays the reference. For example, pressing at (50,10) and moving to
            ' (55,12) shifts the form by (5,2).
            Me.Location += New Size(e.Location - CType(Me.formMoveStartMousePoint, Size))
            Me.formMoveStartTopLeft = Me.Location
        End If
    End Sub

    '**************************************************************************
    '	Name：						StartFormMovingMode
    '	Function：					To do the start moving mode
    '	Instruction Argument：		e as MouseEventArgs
    '                                  Mouse eventArgs.
    '	Return Parament:			Nothing
    '	Date：						2011/05/06
    '	Remark                      Form moving start.
    '**************************************************************************
    Private Sub StartFormMovingMode(ByVal e As MouseEventArgs)
        ' Any mouse button starts a drag, and the press point is kept in the coordinates of the
        ' pressed control.
        Me.formMoving = True
        Me.formMoveStartTopLeft = Me.Location
        Me.formMoveStartMousePoint = e.Location
    End Sub

    '**************************************************************************
    '	Name：						FinishFormMovingMode
    '	Function：					To finish the moving form mode
    '	Instruction Argument：		Nothing
    '	Return Parament:			Nothing
    '	Date：						2011/05/06
    '	Remark                      Finish moding form.
    '**************************************************************************
    Private Sub FinishFormMovingMode()
        ' After release, mouse moves no longer shift the form.
        Me.formMoving = False
        Me.formMoveStartTopLeft = Point.Empty
        Me.formMoveStartMousePoint = Point.Empty
    End Sub

    '**************************************************************************
    '	Name：						ChildFormCloseCheack()
    '	Function：					Child Form Cheack Change Set
    '	Instruction Argument：		Nothing
    '	Return Parament:			True: the child form may be closed
    '	Date：						2011/05/06
    '	Remark                      Child form close cheack.
    '**************************************************************************
    Private Function ChildFormCloseCheack() As Boolean
        ' Starts as False, so any exception, including one from a missing active child, keeps the
        ' current screen.
        ChildFormCloseCheack = False
        Try
            Dim fromFile As frmChild
            Dim rtn As DialogResult
            fromFile = DirectCast(Me.ActiveMdiChild, frmChild)
            ' Asks whether to close the form without saving the data being edited. The form is
            ' left at once only when it has no unsaved edits.
            If fromFile.TextChangeFlg Then
                rtn = MsgBox("編集中のデータを保存しないでフォームを閉じますか？", vbYesNo, Utilities.SoftwareName)
            ElseIf Not fromFile.TextChangeFlg Then
                ChildFormCloseCheack = True
            End If
            ' rtn stays None unless the prompt was shown. MsgBoxResult.Yes and DialogResult.Yes
            ' both have the value 6, so the comparison holds for a Yes answer.
            If rtn = DialogResult.Yes Then
                ChildFormCloseCheack = True
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Function

    '**************************************************************************
    '	Name：						ActiveChildFormDispose
    '	Function：					Active Child Form Dispose
    '	Instruction Argument：		Nothing
    '	Return Parament:			Nothing
    '	Date：						2011/05/06
    '	Remark                      Active child form dispose.
    '**************************************************************************
    Private Sub ActiveChildFormDispose()

        If fromLast IsNot Nothing Then
            Dim frmMain_Temp As frmChild
            Try
                frmMain_Temp = DirectCast(fromLast, frmChild)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try

        End If

    End Sub

    '**************************************************************************
    '	Name：						ChildFormDispose
    '	Function：					Child Form Dispose
    '	Instruction Argument：		Nothing
    '	Return Parament:			Nothing
    '	Date：						2011/05/06
    '	Remark                      Child Form Dispose.
    '**************************************************************************
    Private Sub ChildFormDispose(ByVal form As frmChild)

        If form Is Nothing Then Exit Sub

        If fromLast IsNot Nothing Then
            Try
                form.Close()
                form.Dispose()
                If form.Name = "frmMember" Then
                    fromMember = Nothing
                ElseIf (form.Name = "frmSetupPaper") Then
                    fromSetUpPaper = Nothing
                ElseIf (form.Name = "frmLabelPrint") Then
                    fromLabelPrint = Nothing
                ElseIf (form.Name = "frmHelp") Then
                    fromHelp = Nothing
                ElseIf (form.Name = "frmLicense") Then
                    fromLicense = Nothing
                End If

            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try

        End If

    End Sub

    '**************************************************************************
    '	Name：						ResetForms
    '	Function：					Reset Form that included picture file
    '	Instruction Argument：		Nothing
    '	Return Parament:			Nothing
    '	Date：						2011/05/06
    '	Remark                      Reset Form.
    '**************************************************************************
    Public Sub ResetForms(ByVal baseForm As frmChild)

        If baseForm Is Nothing Then Exit Sub

        ' Resets the screens that depend on the one that changed. Member resets itself, paper
        ' setup resets label print, and licence resets member, paper setup and label print. The
        ' match is on the form Name strings.
        If (baseForm.Name = "frmMember") Then
            If (fromMember IsNot Nothing) Then fromMember.ResetContent()
        ElseIf (baseForm.Name = "frmSetupPaper") Then
            If (fromLabelPrint IsNot Nothing) Then fromLabelPrint.ResetContent()
        ElseIf (baseForm.Name = "frmLicense") Then
            If (fromMember IsNot Nothing) Then fromMember.ResetContent()
            If (fromSetUpPaper IsNot Nothing) Then fromSetUpPaper.ResetContent()
            If (fromLabelPrint IsNot Nothing) Then fromLabelPrint.ResetContent()
        End If

    End Sub

    '**************************************************************************
    '	Name：						SetFormChildProperty
    '	Function：					Set Form Child Property
    '	Instruction Argument：		Nothing
    '	Return Parament:			Nothing
    '	Date：						2011/05/06
    '	Remark                      Set form child property.
    '**************************************************************************
    Private Sub SetFormChildProperty(ByRef frmchild As Form, ByVal index As mTypeForm)
        Try
            Dim workingArea As Rectangle = Screen.GetWorkingArea(Me)

            'Calculate the working height could be less than the height of form's size
            'when the screen have resolution of display is 800x600 and the taskbar situating on the bottom of screen

            If (workingArea.Height < Me.Height) Then Me.Height = Screen.GetWorkingArea(Me).Height     'Make the form's height to suit to screen

            ' A form that already exists is only brought to front. Its size then comes from
            ' frmMain_SizeChanged, not from here.
            If frmchild.Created Then
                frmchild.BringToFront()
            Else
                With frmchild
                    .TopLevel = False
                    .MdiParent = Me
                    .BringToFront()
                    .AutoScroll = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .MaximizeBox = False
                    .MinimizeBox = False
                    .Show()
                    ' Placed after Show, at 2 pixels from the top, and sized 4 pixels narrower and
                    ' 6 pixels shorter than the main form.
                    .Location = New Point(0, 2)
                    .Size = New Size(Me.Width - 4, Me.Height - 6)
                End With
            End If
            ' Records which screen is now shown; the property stores the mTypeForm value as an
            ' Integer.
            FormIndex = index
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    '**************************************************************************
    '   Name：                      initMenuButtonTag
    '   Function：                  initialize menu button tag.
    '   Instruction Argument：      Nothing
    '   Return Parament:            Nothing
    '   Date：                      2013/10/10
    '   Remark                      initialize Member tag.
    '**************************************************************************
    Private Sub initMenuButtonTag()
        btnMember.Tag = mTypeMenu.btnMember
        btnSetPaper.Tag = mTypeMenu.btnSetUpPaper
        btnLabel.Tag = mTypeMenu.btnLabelPrint
        btnHelp.Tag = mTypeMenu.btnHelp
        btnLicense.Tag = mTypeMenu.btnLicense
    End Sub

    '**************************************************************************
    '   Name：                      TabButton_ResouceSetttings
    '   Function：                  Set layout for all tab button, including BackgroundCOlor, Backgroundlayout etc
    '   Instruction Argument：      indButton:Integer 
    '                                   Tabbutton that you want to add characteristic for it 
    '   Return Parament:            Nothing
    '   Date：                      2011/08/03
    '   Remark                      set characteristic for current tabButton that is Focused
    '**************************************************************************
    Private Sub TabButton_ResouceSetttings(ByVal indButton As mTypeMenu)

        Try

            ' First restores the previously active tab to its normal images, then marks the new
            ' one. The Case numbers follow the mTypeMenu order 0 to 4, and mTabMenuNumber starts
            ' at 0, so the first call restores Member. If the same tab is chosen again, the second
            ' Select runs last and leaves it active.
            Select Case mTabMenuNumber
                Case 0
                    btnMember.Enabled = True
                    btnMember.NormalImage = My.Resources.btnMaster_n_line
                    btnMember.HoverImage = My.Resources.btnMaster_h
                    btnMember.RefreshImage()
                Case 1
                    btnSetPaper.Enabled = True
                    btnSetPaper.NormalImage = My.Resources.btnPaper_n_line
                    btnSetPaper.HoverImage = My.Resources.btnPaper_h
                    btnSetPaper.RefreshImage()
                Case 2
                    btnLabel.Enabled = True
                    btnLabel.NormalImage = My.Resources.btnLabel_n_line
                    btnLabel.HoverImage = My.Resources.btnLabel_h
                    btnLabel.RefreshImage()

                Case 3
                    btnHelp.Enabled = True
                    btnHelp.NormalImage = My.Resources.btnHelp_n_line
                    btnHelp.HoverImage = My.Resources.btnHelp_h
                    btnHelp.RefreshImage()

                Case 4
                    btnLicense.Enabled = True
                    btnLicense.NormalImage = My.Resources.btnSettings_n_line
                    btnLicense.HoverImage = My.Resources.btnSettings_h
                    btnLicense.RefreshImage()
            End Select
            Select Case indButton
                Case mTypeMenu.btnMember
                    ' The active tab is disabled so it cannot be clicked again. Its normal and
                    ' hover images are set to the same active image as its DisabledImage.
                    btnMember.Enabled = False
                    btnMember.NormalImage = My.Resources.btnMaster_a
                    btnMember.HoverImage = My.Resources.btnMaster_a

                Case mTypeMenu.btnSetUpPaper
                    btnSetPaper.Enabled = False
                    btnSetPaper.NormalImage = My.Resources.btnPaper_a
                    btnSetPaper.HoverImage = My.Resources.btnPaper_a

                Case mTypeMenu.btnLabelPrint
                    btnLabel.Enabled = False
                    btnLabel.NormalImage = My.Resources.btnLabel_a
                    btnLabel.HoverImage = My.Resources.btnLabel_a

                Case mTypeMenu.btnHelp
                    btnHelp.Enabled = False
                    btnHelp.NormalImage = My.Resources.btnHelp_a
                    btnHelp.HoverImage = My.Resources.btnHelp_a

                Case mTypeMenu.btnLicense
                    btnLicense.Enabled = False
                    btnLicense.NormalImage = My.Resources.btnSettings_a
                    btnLicense.HoverImage = My.Resources.btnSettings_a
            End Select

            ' Remembered so the next call can restore this button.
            mTabMenuNumber = indButton
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

    End Sub

    '**************************************************************************
    '   Name：                      getSettings
    '   Function：                  read t_settings table and returns val
    '   Instruction Argument：      name:String
    '                                   setting's key
    '                               defVal:String
    '                                   default value
    '   Return Parament:            setting val
    '   Date：                      2013/02/14
    '   Remark                      
    '**************************************************************************
    Private Function getSettings(ByVal name As String, Optional ByVal defVal As String = Nothing) As String
        Dim tbl As DataTable = Nothing
        Dim ret As String = defVal
        Try
            ' Single quotes are doubled so that a name containing a quote stays inside the SQL
            ' literal. If several rows share a name, the one with the greatest val is read.
            Dim sqlstr As String = _
                    String.Format("select top 1 val from t_settings where nm='{0}' order by val desc", Replace(name, "'", "''"))

            ' A negative result, no row or a NULL val returns defVal, which is Nothing unless
            ' given.
            If mobjDBM.SelectData(sqlstr, tbl) >= 0 Then
                If (tbl.Rows.Count >= 1 AndAlso Not tbl.Rows(0).IsNull("val")) Then
                    ret = CType(tbl.Rows(0)("val"), String)
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("frmMain: getSettings (Exception) {0}", ex.Message)
            Console.WriteLine("frmMain: getSettings (Exception) {0}", ex.StackTrace)
        End Try
        getSettings = ret
    End Function

    '**************************************************************************
    '   Name：                      setSettings
    '   Function：                  update val for t_settings table
    '   Instruction Argument：      name:String
    '                                   Settings key
    '                               val:String
    '                                   Settings value
    '   Return Parament:            true:Success false:Error
    '   Date：                      2013/02/14
    '   Remark                      
    '**************************************************************************
    Private Function setSettings(ByVal name As String, ByVal val As String) As Boolean
        Dim tbl As DataTable = Nothing
        Dim da As OleDb.OleDbDataAdapter = Nothing
        Dim row As DataRow = Nothing
        Dim ret As Boolean = False
        Try
            ' Uses the same row selection as getSettings, so a later read returns the row written
            ' here. Other rows with the same name are left unchanged.
            Dim sqlstr As String = _
                    String.Format("select top 1 * from t_settings where nm='{0}' order by val desc", Replace(name, "'", "''"))

            If mobjDBM.SelectData(sqlstr, tbl, da) >= 0 Then
                If (tbl.Rows.Count >= 1) Then
                    tbl.Rows(0)("nm") = name
                    tbl.Rows(0)("val") = val
                    If mobjDBM.DB_Update(tbl, da) Then ret = True
                Else
                    ' When no row has this name, a new one is inserted through the same adapter.
                    row = tbl.NewRow()
                    row("nm") = name
                    row("val") = val
                    tbl.Rows.Add(row)
                    If mobjDBM.DB_Update(tbl, da) Then ret = True
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("frmMain: setSettings (Exception) {0}", ex.Message)
            Console.WriteLine("frmMain: setSettings (Exception) {0}", ex.StackTrace)
        End Try
        ' False after a failed select, a failed update or any exception.
        setSettings = ret
    End Function

    '**************************************************************************
    '   Name：                      btnClose_Click
    '   Function：                  close the form
    '   Instruction Argument：      sender : object
    '                                 Sender this form
    '                               e : EventArgs
    '                                 EventArgs info
    '   Return Parament:            Nothing
    '   Date：                      2013/10/14
    '   Remark                      
    '**************************************************************************
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closing stops when the user keeps unsaved edits or the check fails.
        If ChildFormCloseCheack() = False Then
            Exit Sub
        Else
            Me.Close()
        End If

    End Sub

    '**************************************************************************
    '   Name：                      btnState_Click
    '   Function：                  change the form state
    '   Instruction Argument：      sender : object
    '                                 Sender this form
    '                               e : EventArgs
    '                                 EventArgs info
    '   Return Parament:            Nothing
    '   Date：                      2013/10/14
    '   Remark                      
    '**************************************************************************
    Private Sub btnState_Click(sender As Object, e As EventArgs) Handles btnState.Click
        ' The only window-state action is minimising, since the form has no maximise box and a
        ' fixed maximum size of 1164x882.
        Me.WindowState = FormWindowState.Minimized
    End Sub

End Class
