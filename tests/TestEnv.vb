Imports System.Diagnostics

''' <summary>
''' Helpers shared by the tests: a scratch copy of the program folder, and a look at X windows (Mono gives each control one, named by its text).
''' </summary>
Public Module TestEnv

    Public Function NewDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "telbeno_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Public Function CopyProgram() As String
        Dim src = AppDomain.CurrentDomain.BaseDirectory
        Dim d = NewDir()
        For Each f In Directory.GetFiles(src)
            Dim n = Path.GetFileName(f)
            If n.StartsWith("TELBENO.Tests") Or n.StartsWith("xunit") Or n = "User.dat" Then Continue For
            File.Copy(f, Path.Combine(d, n))
        Next
        Return d
    End Function

    Public Function WindowExists(title As String) As Boolean
        Dim psi As New ProcessStartInfo("xdotool", "search --onlyvisible --name """ & title & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(psi)
            Dim o = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return o.Trim() <> ""
        End Using
    End Function

End Module
