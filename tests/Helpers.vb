<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's window as a user does: clicks its buttons and answers, in turn, each
''' dialog that the click opens.
''' </summary>
Public Module Helpers

    ''' <summary>The project's stubs/ folder, found above the test's output folder.</summary>
    Public ReadOnly Property StubsDir As String
        Get
            Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until Directory.Exists(Path.Combine(dir, "stubs"))
                dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
            Loop
            Return Path.Combine(dir, "stubs")
        End Get
    End Property

    ''' <summary>What the desktop's opener was handed: an xdg-open on PATH that writes it here.</summary>
    Public ReadOnly OpenedLog As String = MakeOpener()

    Private Function MakeOpener() As String
        Dim dir As String = NewFolder()
        File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & dir & "/opened.txt""" & vbLf)
        Run("chmod", "+x """ & dir & "/xdg-open""")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return Path.Combine(dir, "opened.txt")
    End Function

    ''' <summary>Waits up to five seconds for the opener to be handed the target.</summary>
    Public Function WasOpened(target As String) As Boolean
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do Until File.Exists(OpenedLog) AndAlso File.ReadAllLines(OpenedLog).Contains(target)
            If waited.ElapsedMilliseconds > 5000 Then Return False
            Threading.Thread.Sleep(100)
        Loop
        Return True
    End Function

    ''' <summary>Runs the program to its end and returns what it printed.</summary>
    Public Function Run(program As String, arguments As String) As String
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using started As System.Diagnostics.Process = System.Diagnostics.Process.Start(info)
            Return started.StandardOutput.ReadToEnd()
        End Using
    End Function

    ''' <summary>A new, empty folder.</summary>
    Public Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ''' <summary>The main window, shown as the program shows it.</summary>
    Public Function OpenForm() As C_A_H_T
        Dim form As New C_A_H_T
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Clicks the button as a user does, answering the dialogs it opens.</summary>
    Public Function Click(button As Button, ParamArray answers() As Action(Of Form)) As List(Of String)
        Return Answering(AddressOf button.PerformClick, answers)
    End Function

    ''' <summary>
    ''' Raises one of the control's events through its protected On... method, answering the
    ''' dialogs that its handler opens.
    ''' </summary>
    Public Function Raise(control As Control, onEvent As String, e As EventArgs, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim method As Reflection.MethodInfo = control.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return Answering(Sub() method.Invoke(control, {e}), answers)
    End Function

    ''' <summary>
    ''' Does the action and hands each modal dialog that it opens to the next answer, from
    ''' another thread; returns each dialog's message (or title). A dialog left with no answer,
    ''' or whose answer fails, is closed and the list says so.
    ''' </summary>
    Private Function Answering(action As Action, answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String), queue As New Queue(Of Action(Of Form))(answers), done As Boolean
        Dim answerer As New Threading.Thread(
            Sub()
                Dim answered As Form = Nothing
                Do Until done
                    Threading.Thread.Sleep(200)
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso f IsNot answered)
                    If dialog Is Nothing Then Continue Do
                    answered = dialog
                    Dim unanswered As Boolean = queue.Count = 0
                    Dim answer As Action(Of Form) = If(unanswered, Sub(d As Form) d.Close(), queue.Dequeue())
                    dialog.Invoke(Sub()
                                      seen.Add(If(unanswered, "unanswered: ", "") & MessageOf(dialog))
                                      Try
                                          answer(dialog)
                                      Catch ex As Exception
                                          seen.Add("answer failed: " & ex.Message)
                                          dialog.Close()
                                      End Try
                                  End Sub)
                Loop
            End Sub)
        answerer.Start()
        action()
        done = True
        answerer.Join()
        Assert.Empty(queue)
        Return seen
    End Function

    Private Function MessageOf(dialog As Form) As String
        Dim field As Reflection.FieldInfo = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, dialog.Text, CStr(field.GetValue(dialog)))
    End Function

    ''' <summary>Presses the dialog's button that shows this text.</summary>
    Public Function Press(text As String) As Action(Of Form)
        Return Sub(dialog) Controls(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    ''' <summary>Types the file's path in the file dialog and opens it.</summary>
    Public Function PickFile(filePath As String) As Action(Of Form)
        Return Sub(dialog)
                   Controls(dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = filePath
                   Press("Open")(dialog)
               End Sub
    End Function

    Private Iterator Function Controls(parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each grandChild As Control In Controls(child)
                Yield grandChild
            Next
        Next
    End Function

End Module
