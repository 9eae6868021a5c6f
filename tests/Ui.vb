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
                         LoadData()
                         Arguments()
                         Main.Show()
                         body()
                     Finally
                         EditFlag = False
                         For Each field In My.MyProject.Forms.GetType.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                             TryCast(field.GetValue(My.MyProject.Forms), Form)?.Dispose()
                         Next
                     End Try
                 End Sub)
    End Sub

    ''' <summary>Loads the food data from beside the program, as its Startup does.</summary>
    Sub LoadData()
        FoodDataDir = IO.Path.GetDirectoryName(GetType(mainfrm).Assembly.Location) & IO.Path.DirectorySeparatorChar
        LoadFoodData()
    End Sub

    ''' <summary>
    ''' Starts the program on a new STA thread as My.Application does, runs body once the splash has
    ''' come and gone and mainfrm shows, and returns when the program ends.
    ''' </summary>
    Sub Start(body As Action)
        Dim failure As Exception = Nothing
        OnThread(Sub()
                     Dim splash = My.MyProject.Forms.Splashfrm, splashSeen As Boolean
                     AddHandler splash.VisibleChanged, Sub() splashSeen = splashSeen Or splash.Visible
                     Dim timer As New Timer With {.Interval = 100}
                     AddHandler timer.Tick,
                         Sub()
                             If splashSeen AndAlso Not splash.Visible AndAlso Application.OpenForms.OfType(Of mainfrm).Any(Function(m) m.Visible) Then
                                 timer.Stop()
                                 Try
                                     body()
                                 Catch ex As Exception
                                     failure = ex
                                     EditFlag = False
                                     Main.Close()
                                 End Try
                             End If
                         End Sub
                     timer.Start()
                     My.MyProject.Application.Run(New String() {})
                     EditFlag = False
                 End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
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
        Dim last As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form).ToArray
                    If f.Modal AndAlso f.Visible AndAlso f IsNot last Then
                        If seen.Count = answers.Length Then
                            seen.Add("unexpected: " & Message(f))
                            f.Close()
                        ElseIf answers(seen.Count)(f) Then
                            last = f
                            seen.Add(Message(f))
                        End If
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        action()
        timer.Stop()
        ' Once mainfrm has closed, a DoEvents would take the message that ends the program.
        If Application.OpenForms.OfType(Of mainfrm).Any Then Application.DoEvents()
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

    ''' <summary>An answer that presses a key in the window's focused control, as a user's key does.</summary>
    Function Key(k As Keys) As Func(Of Form, Boolean)
        Return Function(f)
                   f.BeginInvoke(New Action(Sub() Fire(f.ActiveControl, "WndProc", Windows.Forms.Message.Create(f.ActiveControl.Handle, &H100, New IntPtr(k), IntPtr.Zero))))
                   Return True
               End Function
    End Function

    ''' <summary>An answer that clicks the window's button with the given text.</summary>
    Function Press(text As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim button = Controls(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text)
                   f.BeginInvoke(New Action(AddressOf button.PerformClick))
                   Return True
               End Function
    End Function

    ''' <summary>An answer to a file dialog that picks the given path.</summary>
    Function Choose(path As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Return Press(If(Controls(f).OfType(Of Button).Any(Function(b) b.Text.Contains("Save")), "Save", "Open"))(f)
               End Function
    End Function

    Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) Controls(c).Prepend(c))
    End Function

    ''' <summary>Raises a control's protected event method, as a user's double-click or key does.</summary>
    Sub Fire(control As Control, method As String, args As Object)
        control.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ''' <summary>Adds foods by number through foodlistfrm's OK, closing each weight dialog.</summary>
    Sub Fill(ParamArray foods() As Integer)
        For Each food In foods
            My.MyProject.Forms.foodlistfrm.FoodListBox.Items.Clear()
            My.MyProject.Forms.foodlistfrm.FoodListBox.Items.Add(New DictionaryEntry(food, NumtoName(food)))
            My.MyProject.Forms.foodlistfrm.Show()
            My.MyProject.Forms.foodlistfrm.FoodListBox.SelectedIndex = 0
            Answer(AddressOf My.MyProject.Forms.foodlistfrm.FoodOKButton.PerformClick, Reply(DialogResult.Cancel))
        Next
    End Sub

    ''' <summary>A grid column's cell values, total row first.</summary>
    Function Column(col As Integer) As List(Of String)
        Return Main.dGmenu.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col).Value)).ToList
    End Function

    ''' <summary>Sets the program's command-line arguments, as a start with them would.</summary>
    Sub Arguments(ParamArray args() As String)
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            SetValue(My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)(args))
    End Sub
End Module
