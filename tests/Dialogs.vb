''' <summary>
''' What the screen tests share: answering the modal windows a click opens, and raising a
''' control's protected On* event as a user's action would.
''' </summary>
Friend Module Dialogs

    Friend Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Friend Sub Raise(target As Control, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Flags, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Runs act while a timer answers the modal windows it opens, in turn: a DialogResult closes a
    ''' message box as that button would, a file name is typed into a file dialog and its Save or
    ''' Open button pressed, an Action(Of Form) works the window itself; any window beyond the
    ''' answers is cancelled. Returns the texts of the message boxes.
    ''' </summary>
    Friend Function Answering(act As Action, ParamArray answers As Object()) As List(Of String)
        Dim texts As New List(Of String)
        Dim pending As New Queue(Of Object)(answers)
        Dim answered As Form = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim dlg As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                               If dlg Is Nothing OrElse dlg Is answered Then Return
                               answered = dlg
                               Dim answer As Object = If(pending.Count > 0, pending.Dequeue(), DialogResult.Cancel)
                               ' A file dialog or a window worked by the test may open another one: that is done
                               ' after this tick returns, so the timer goes on to answer (or cancel) it.
                               If TypeOf answer Is String Then
                                   dlg.BeginInvoke(New MethodInvoker(Sub()
                                                                         dlg.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = answer
                                                                         CType(dlg.AcceptButton, Button).PerformClick()
                                                                     End Sub))
                               ElseIf TypeOf answer Is Action(Of Form) Then
                                   dlg.BeginInvoke(New MethodInvoker(Sub() CType(answer, Action(Of Form))(dlg)))
                               Else
                                   Dim text As Reflection.FieldInfo = dlg.GetType().GetField("msgbox_text", Flags)
                                   If text IsNot Nothing Then texts.Add(text.GetValue(dlg))
                                   dlg.DialogResult = answer
                               End If
                           End Sub
        t.Start()
        Try
            act()
            Application.DoEvents()
        Finally
            t.Dispose()
        End Try
        Assert.Empty(pending)
        Return texts
    End Function

End Module
