''' <summary>
''' The built program started as the README starts it, each time with the same fresh
''' HOME, so that it makes its own registry and settings there.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ChangelogOpensOnTheFirstStartOnly()
        Dim home As String = NewFolder()
        Dim first As String = StartProgram(home)
        Assert.Contains("xdg-open: " & Path.Combine(Path.GetTempPath(), "C.A.H.T. v1.1 changelog.txt"), first)
        Assert.Contains("v1.1 changelog", first)
        Assert.DoesNotContain("xdg-open:", StartProgram(home))
    End Sub

    ''' <summary>
    ''' Runs the program with stubs/ on PATH until its window shows the title with its version,
    ''' then long enough for Mono to write the registry, and returns what it printed.
    ''' </summary>
    Private Function StartProgram(home As String) As String
        Dim info As New ProcessStartInfo("mono", "GTAIVAnimationTool.exe") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        info.EnvironmentVariables("HOME") = home
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("PATH") = Helpers.StubsDir & ":" & Environment.GetEnvironmentVariable("PATH")
        Dim output As New Text.StringBuilder
        Using program As System.Diagnostics.Process = System.Diagnostics.Process.Start(info)
            AddHandler program.OutputDataReceived, Sub(s, e)
                                                       SyncLock output
                                                           output.AppendLine(e.Data)
                                                       End SyncLock
                                                   End Sub
            program.BeginOutputReadLine()
            Assert.NotEmpty(Run("timeout", "60 xdotool search --sync --name ""^GTA IV C.A.H.T. 1.1 - """).Trim)
            Threading.Thread.Sleep(5000)
            program.Kill()
            program.WaitForExit()
        End Using
        SyncLock output
            Return output.ToString
        End SyncLock
    End Function

End Class
