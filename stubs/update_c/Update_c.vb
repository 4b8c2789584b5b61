''' <summary>
''' Stand-in for Update_c.exe, the maker's separate updater program (outside code, not part of
''' TELBENO). S8_MAIN starts it as  Update_c.exe "#TELBENO.exe"  when ALL_UPD found a newer program.
''' It waits until the program has exited, copies the newer program file from the update folder
''' named in Update.dat over it, and starts the program again.
''' </summary>
Module Update_c

    Sub Main(args As String())
        Dim exe As String = "TELBENO.exe"
        If args.Length > 0 Then exe = args(0).TrimStart("#"c)
        ' The program starts this file by its own path, with a backslash before the name; the
        ' folder is taken from that path with either separator.
        Dim myPath As String = Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar)
        myPath = Path.GetDirectoryName(Path.GetFullPath(myPath))
        Dim target As String = Path.Combine(myPath, exe)

        ' The program ends itself right after starting this one.
        For Each p As Process In Process.GetProcesses()
            If Runs(p, target) Then
                ' Polled: Mono's WaitForExit does not wait on a process it did not start.
                For t As Integer = 1 To 300
                    If p.HasExited Then Exit For
                    Threading.Thread.Sleep(200)
                Next
            End If
        Next

        ' Update.dat: the update folder is the length-prefixed string at byte 64.
        Dim folder As String
        Using r As New BinaryReader(File.OpenRead(Path.Combine(myPath, "Update.dat")))
            r.BaseStream.Position = 64
            folder = r.ReadString()
        End Using
        If Not (folder.EndsWith("\") Or folder.EndsWith("/")) Then folder &= "\"

        ' A file still held by the ending program is tried again for up to 30 s.
        Dim tries As Integer = 0
        Do
            Try
                File.Copy(folder & exe, target, True)
                Exit Do
            Catch ex As IOException When tries < 60 And File.Exists(folder & exe)
                tries += 1
                Threading.Thread.Sleep(500)
            End Try
        Loop

        Process.Start(New ProcessStartInfo(target) With {.WorkingDirectory = myPath})
    End Sub

    ''' <summary>
    ''' True when p runs the program file: on Linux the file is mapped into the process (Mono names
    ''' the process and its main module after the runtime), on Windows it is one of its modules.
    ''' </summary>
    Function Runs(p As Process, target As String) As Boolean
        Try
            Dim maps As String = "/proc/" & p.Id & "/maps"
            If File.Exists(maps) Then Return File.ReadAllText(maps).Contains(target)
            For Each m As ProcessModule In p.Modules
                If String.Equals(m.FileName, target, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
        Catch ex As Exception
        End Try
        Return False
    End Function

End Module
