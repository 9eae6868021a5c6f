' Test helper: runs a test's body on its own STA thread with the program's own default form
' instances and food data, and answers the modal windows (dialogs, message boxes) that it opens.
Module Ui
    ReadOnly Property Main As mainfrm
        Get
            Return My.MyProject.Forms.mainfrm
        End Get
    End Property

    ''' <summary>Runs body on a new STA thread after loading the food data and showing mainfrm.</summary>
    Sub Run(body As Action)
        OnThread(Sub()
                     Try
                         FoodDataDir = AppDomain.CurrentDomain.BaseDirectory
                         LoadFoodData()
                         Main.Show()
                         body()
                     Finally
                         EditFlag = False
                         For Each f In Application.OpenForms.Cast(Of Form).ToArray
                             f.Dispose()
                         Next
                     End Try
                 End Sub)
    End Sub

    Sub OnThread(body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(
            Sub()
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(120000))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Runs action while each modal window it opens is passed in turn to the next answer, which
    ''' returns False to be called again later. Returns the texts of the windows answered.
    ''' </summary>
    Function Answer(action As Action, ParamArray answers() As Func(Of Form, Boolean)) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form).ToArray
                    If f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f) Then
                        If seen.Count = answers.Length Then
                            seen.Add("unexpected: " & Message(f))
                            f.Close()
                        ElseIf answers(seen.Count)(f) Then
                            handled.Add(f)
                            seen.Add(Message(f))
                        End If
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        action()
        timer.Stop()
        Application.DoEvents()
        Assert.Equal(answers.Length, seen.Count)
        Return seen
    End Function

    ''' <summary>A message box's text, or any other window's title.</summary>
    Function Message(f As Form) As String
        Dim field = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
    End Function

    ''' <summary>An answer that closes the window with the given result.</summary>
    Function Reply(result As DialogResult) As Func(Of Form, Boolean)
        Return Function(f)
                   f.DialogResult = result
                   Return True
               End Function
    End Function
End Module
