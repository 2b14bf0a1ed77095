' Answers the windows that the program opens while a piece of test work runs on this thread.
' Mono's Windows Forms takes one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Dialogs

    ''' <summary>Text of the file name box when the last file dialog opened.</summary>
    Public Suggested As String

    ''' <summary>
    ''' Runs work; each form that opens meanwhile gets the next answer, through its BeginInvoke.
    ''' Returns the captions of those forms. After 30 seconds every such form is closed and the test fails.
    ''' </summary>
    Function Answering(work As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim before As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim seen As New List(Of Form)
        Dim captions As New List(Of String)
        Dim errors As New List(Of Exception)
        Dim deadline As Date = Date.Now.AddSeconds(30)
        Dim timedOut As Boolean = False
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If before.Contains(f) Then Continue For
                        If Date.Now > deadline Then
                            timedOut = True
                            f.Close()
                        ElseIf Not seen.Contains(f) AndAlso f.Visible AndAlso seen.Count < answers.Length Then
                            Dim answer As Action(Of Form) = answers(seen.Count)
                            seen.Add(f)
                            captions.Add(f.Text)
                            f.BeginInvoke(Sub()
                                              Try
                                                  answer(f)
                                              Catch ex As Exception
                                                  errors.Add(ex)
                                              End Try
                                          End Sub)
                        End If
                    Next
                End Sub
            timer.Start()
            work()
            timer.Stop()
        End Using
        Assert.False(timedOut, "a window was left open: " & String.Join(", ", captions) & " " & String.Join(", ", errors))
        Assert.Empty(errors)
        Return captions
    End Function

    Function Click(form As Form, button As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        Return Answering(Sub() DirectCast(form.Controls(button), Button).PerformClick(), answers)
    End Function

    ''' <summary>Types a full path into a file dialog and accepts it.</summary>
    Function PickFile(path As String) As Action(Of Form)
        Return Sub(dlg)
                   Dim box As ComboBox = AllControls(dlg).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   Suggested = box.Text
                   box.Text = path
                   DirectCast(dlg.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Clicks the button with this text, such as "OK" in a message box or "Cancel" in a file dialog.</summary>
    Function Press(text As String) As Action(Of Form)
        Return Sub(dlg) AllControls(dlg).OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Function

    Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Writes a tweet.js with one created_at and one full_text line for each pair, in that order.</summary>
    Function TweetJs(ParamArray pairs() As String) As String
        Dim lines As New List(Of String) From {"window.YTD.tweet.part0 = ["}
        For i As Integer = 0 To pairs.Length - 1 Step 2
            lines.Add("      ""created_at"" : """ & pairs(i) & """,")
            lines.Add("      ""full_text"" : """ & pairs(i + 1) & """,")
        Next
        Return WriteJs(lines)
    End Function

    Function WriteJs(lines As IEnumerable(Of String)) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "tweet.js")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

End Module
