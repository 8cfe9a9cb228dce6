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

End Module
