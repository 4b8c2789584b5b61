Imports System.Diagnostics

''' <summary>
''' The program is started as a user starts it, in a fresh folder with no User.dat.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartShowsTheSettingsWizard()
        ' The copy leaves out the test assemblies and User.dat, so the program starts as on a
        ' first start.
        Dim dir = TestEnv.CopyProgram()
        Dim psi As New ProcessStartInfo("mono", "TELBENO.exe") With {
            .WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardError = True}
        ' MONO_IOMAP=all lets Mono resolve file paths regardless of letter case and backslashes.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(psi)
            Try
                Dim found = False
                ' The loop polls up to 40 times at 500 ms; if the program exits early, the test
                ' fails with its standard error as the message.
                For i = 1 To 40
                    Threading.Thread.Sleep(500)
                    If p.HasExited Then Assert.True(False, p.StandardError.ReadToEnd())
                    If TestEnv.WindowExists("Step 1 of 6") Then found = True : Exit For
                Next
                Assert.True(found, "no wizard window")
            Finally
                ' The process is killed whether the wizard appeared or not, so no window stays
                ' behind.
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

End Class
