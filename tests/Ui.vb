Imports System.Reflection

''' <summary>
''' Runs test bodies the way the program runs its window, and answers the modal windows that the
''' jobs open, so that none is left waiting.
''' </summary>
Module Ui
    ''' <summary>Runs body on a fresh STA thread with fixed culture settings and passes on its failure.</summary>
    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(
            Sub()
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ''' <summary>A main window filled with the details that a calculation needs.</summary>
    Function NewForm(Optional ByVal amount As String = "1000") As frmCC
        Dim form As New frmCC
        form.Show()
        form.txtInterest.Text = "18"
        form.txtMinimumPercentage.Text = "3"
        form.txtMinimumAmount.Text = "25"
        form.txtCurrentOSAmount.Text = amount
        form.DTPPaymentDate.Value = New Date(2027, 1, 15)
        Return form
    End Function

    ''' <summary>
    ''' Runs action and hands the modal window that it opens to answer; the window is closed
    ''' afterwards whatever answer did. Fails when no modal window opened.
    ''' </summary>
    Sub Answer(ByVal action As Action, ByVal answer As Action(Of Form))
        Dim seen As Boolean = False
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                If dialog Is Nothing Then Exit Sub
                timer.Stop()
                seen = True
                Try
                    answer(dialog)
                Catch ex As Exception
                    failure = ex
                End Try
                If dialog.Visible Then dialog.Close()
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
        Assert.True(seen, "no modal window opened")
    End Sub

    ''' <summary>Runs action and answers its file dialog with path.</summary>
    Sub AnswerFile(ByVal action As Action, ByVal path As String)
        Answer(action,
            Sub(form)
                Dim dialog As Object = Field(form, "owner")
                Field(dialog, "fileNameComboBox").Text = path
                Field(dialog, "openSaveButton").PerformClick()
            End Sub)
    End Sub

    ''' <summary>The text that a message box shows.</summary>
    Function MessageOf(ByVal box As Form) As String
        Return Field(box, "msgbox_text")
    End Function

    Private Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim type As Type = target.GetType()
        Dim info As FieldInfo = type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        Do While info Is Nothing
            type = type.BaseType
            info = type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        Loop
        Return info.GetValue(target)
    End Function

    Function TempFile(ByVal name As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "elvelia-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return Path.Combine(folder, name)
    End Function
End Module
