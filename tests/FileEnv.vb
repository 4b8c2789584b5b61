Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Threading

''' <summary>
''' Helpers for FileTests: a clean data folder and unit, test files built from the readers'
''' layouts, a helper that answers the message boxes and file-name dialogs, and the program as a
''' subprocess.
''' </summary>
Friend Module FileEnv

    Private ready As Boolean

    ''' <summary>A fresh data folder (with trailing separator) and the globals a start would set.</summary>
    Public Function Reset() As String
        If Not ready Then
            For i = 0 To 4
                tCRec(i).Initialize() : Inst(i).Initialize()
                For j = 0 To Max_CRec : CRec(i, j).Initialize() : Next
            Next
            HS6.Initialize()
            ready = True
        End If
        Dim dir = TestEnv.NewDir() & "/"
        For i = 0 To 4
            S8_USER.ActFile(i) = "" : Inst(i).valid = False
            S8_GBL.file_is_open(i) = False : S8_GBL.FileErr(i) = 0
        Next
        S8_USER.ActPath = dir : S8_USER.UsrPath = "" : S8_USER.User_Filename = "User.dat"
        S8_GBL.myPath = dir : S8_GBL.MaxHeight = 900 : S8_GBL.row_height = 25
        S8_GBL.work_Ano = 1 : S8_GBL.psw = 0
        Return dir
    End Function

    ''' <summary>Unit fi with a controller, a reference and a temperature channel, recording into file.</summary>
    Public Sub NewUnit(fi As Integer, file As String)
        Inst(fi).valid = True : Inst(fi).Prefix = "T" & fi : Inst(fi).Appar = "Unit " & fi
        Inst(fi).itype(0) = iCtrl : Inst(fi).itype(1) = iTref : Inst(fi).itype(2) = iTemp
        S8_USER.ActFile(fi) = file
        S8_Header_New(fi, True)
        Hmach(fi).sampling = 1
        For k = 0 To Max_Hprog : Hprog(fi, k).progname = "" : Next
        S8_Curve_New(fi)
        S8_ActFile_Write(fi, file, True)
    End Sub

    ''' <summary>One measured mean for the temperature channel, with the next sample due now.</summary>
    Public Sub Sample(fi As Integer, v As Single)
        tCRec(fi).vMean(2) = v : tCRec(fi).cnt_mean(2) = 1 : tCRec(fi).valid_mean(2) = True
        Hmach(fi).next_date = Now.AddSeconds(-0.5)
    End Sub

    ''' <summary>Three curve records on unit 1 for the export: controller 20, reference 0, temperature 20, 21, 22.</summary>
    Public Sub ExportUnit(dir As String)
        NewUnit(1, dir & "E.SIP")
        Dim t0 = New Date(2026, 1, 2, 3, 4, 5)
        For r = 1 To 3
            CRec(1, r).csType = dot_curve : CRec(1, r).csDate = t0.AddSeconds(r - 1)
            CRec(1, r).vMax(0) = 20 : CRec(1, r).vMax(1) = 0 : CRec(1, r).vMax(2) = 19 + r
        Next
        Hmach(1).last_rec = 3 : Hmach(1).view_sel = 0
        Xnmax(1) = 4
    End Sub

    ''' <summary>
    ''' An S6 file as S6_Read reads it: 100 Int16 header words, 36 strings of 20 bytes from byte 200,
    ''' then from byte 1000 one Int16 per used channel and sample (raw 400 + k and 500 + k).
    ''' </summary>
    Public Sub WriteS6(file As String, samples As Integer, Optional sampling As Short = 1)
        Dim h(99) As Short
        h(0) = 1 : h(1) = 2 : h(2) = 1 : h(3) = 2    ' SipNo, NoCurves, Ctrl_at, Ref_at
        h(4) = 1 : h(5) = 2                          ' InpDef of channels 1 and 2
        h(22) = sampling : h(32) = 2 : h(33) = 3 : h(90) = 1   ' Sampling, Inp_Color, SipType
        Using w As New BinaryWriter(IO.File.Create(file))
            For Each v In h : w.Write(v) : Next
            For Each s In {"ABC:Product6", "ctrl", "ref"}.Concat(Enumerable.Repeat("", 33))
                w.Write(Text.Encoding.ASCII.GetBytes(s.PadRight(20)))
            Next
            w.Write(New Byte(79) {})
            For k = 0 To samples - 1
                w.Write(CShort(400 + k)) : w.Write(CShort(500 + k))
            Next
        End Using
    End Sub

    Public Sub SetStep(i As Integer, interval As Integer, setpoint As Single, status As eProgStatus, incr As Single)
        tmpProg(i).valid = True : tmpProg(i).interval = interval : tmpProg(i).setpoint = setpoint
        tmpProg(i).status = status : tmpProg(i).increment = incr
    End Sub

    Public Sub SetRow(g As DataGridView, r As Integer, ParamArray cells() As String)
        For c = 0 To 3 : g.Rows(r).Cells(c + 1).Value = cells(c) : Next
    End Sub

    Public Sub SelectRow(g As DataGridView, name As String)
        g.ClearSelection()
        For Each r As DataGridViewRow In g.Rows
            If r.Cells(0).Value IsNot Nothing AndAlso r.Cells(0).Value.ToString.Trim = name Then
                g.CurrentCell = r.Cells(0) : r.Selected = True
            End If
        Next
    End Sub

    Public Function Start(dir As String, arg As String) As Process
        Dim psi As New ProcessStartInfo("mono", "TELBENO.exe """ & arg & """") With {
            .WorkingDirectory = dir, .UseShellExecute = False}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    Public Function WaitFor(cond As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        For i = 1 To seconds * 2
            If cond() Then Return True
            Thread.Sleep(500)
        Next
        Return False
    End Function

    Public Sub Key(ParamArray args() As String)
        Using p = Process.Start(New ProcessStartInfo("xdotool", String.Join(" ", args)) With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>Keys go to the window under the pointer (no window manager), so the pointer moves onto the window first.</summary>
    Public Sub Press(pattern As String, ParamArray args() As String)
        Key("search", "--onlyvisible", "--name", pattern, "mousemove", "--window", "%1", "5", "5")
        Thread.Sleep(200)
        Key(args)
    End Sub

    Private Sub Click(x As Integer, y As Integer)
        Key("mousemove", x.ToString, y.ToString) : Thread.Sleep(200)
        Key("mousedown", "1") : Thread.Sleep(100) : Key("mouseup", "1") : Thread.Sleep(1000)
    End Sub

    ''' <summary>
    ''' Walks the settings wizard of a first start in dir, as a user does on a 1280x1024 screen:
    ''' registration, "TORRIREL 3 is simulated", OK to the end; User.dat is then written.
    ''' </summary>
    Public Sub WalkWizard(dir As String)
        Using p = Process.Start(New ProcessStartInfo("mono", "TELBENO.exe") With {.WorkingDirectory = dir, .UseShellExecute = False})
            Try
                Assert.True(WaitFor(Function() TestEnv.WindowExists("Step 1 of 6")), "no wizard")
                Click(764, 596)
                Assert.True(WaitFor(Function() TestEnv.WindowExists("Step 2 of 6")), "no step 2")
                For Each f In {({367, "Plant1"}), ({397, "Site1"}), ({427, "Tester"}), ({458, "tester@site.example"})}
                    Click(702, CInt(f(0))) : Key("key", "ctrl+a") : Key("type", CStr(f(1)))
                Next
                Click(764, 596)
                Assert.True(WaitFor(Function() TestEnv.WindowExists("Step 3 of 6")), "no step 3")
                Click(547, 409) : Click(764, 596)
                For i = 1 To 5
                    If TestEnv.WindowExists("^Start$") Then Exit For
                    Click(764, 596)
                Next
                Assert.True(WaitFor(Function() TestEnv.WindowExists("^Start$")), "no start window")
                Assert.True(IO.File.Exists(Path.Combine(dir, "User.dat")))
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' While it lives, presses Return on each message box (counted) and on the file-name dialogs
    ''' (S8_SAVE, S8_FSAVE), typing name into them first when one is given.
    ''' </summary>
    Public Class Answer
        Implements IDisposable
        Public Count As Integer
        Private ReadOnly name As String
        Private done As Boolean
        Private ReadOnly worker As Thread

        Public Sub New(Optional name As String = Nothing)
            Me.name = name
            worker = New Thread(AddressOf Run) With {.IsBackground = True}
            worker.Start()
        End Sub

        Private Sub Run()
            Do Until done
                Thread.Sleep(250)
                Dim pattern = If(TestEnv.WindowExists("^(OK|Yes)$"), "^(OK|Yes)$", "^\.(SIP|txt)$")
                If Not TestEnv.WindowExists(pattern) Then Continue Do
                Thread.Sleep(500)
                If pattern.Contains("OK") Then
                    Interlocked.Increment(Count)
                ElseIf name IsNot Nothing Then
                    Press(pattern, "type", name)
                End If
                Press(pattern, "key", "Return")
                WaitFor(Function() Not TestEnv.WindowExists(pattern), 5)
            Loop
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            done = True
            worker.Join()
        End Sub
    End Class

End Module
