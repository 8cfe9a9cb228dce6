''' <summary>
''' Hands a file, folder or address to the desktop's default program, as Process.Start does on
''' Windows. Under Mono, Process.Start throws for these instead of falling back to xdg-open, so
''' there the target goes to xdg-open itself. The form's Process.Start calls resolve to this class.
''' </summary>
Friend NotInheritable Class Process

    Public Shared Function Start(ByVal target As String) As System.Diagnostics.Process
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Return System.Diagnostics.Process.Start(target)
        End If
        Return System.Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False})
    End Function

End Class
