Imports System.Diagnostics
Imports System.Windows.Forms

''' <summary>
''' Recording, data files, export, copy and controller programs, through the program's own modules
''' and dialogs. Message boxes and the file-name dialogs are answered by FileEnv.Answer.
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' Drives the recording dialog end to end. Answer presses Return on the file-name dialog that
    ''' cmdOK raises, so a new file under the offered default name must exist afterwards. Three
    ''' samples recorded by Data_Acquisition must then read back from that file.
    ''' </summary>
    <Fact>
    Public Sub NewRecordingCreatesTheFileAndRecordsCurveRecordsIntoIt()
        Dim dir = FileEnv.Reset()
        FileEnv.NewUnit(1, dir & "OLD.SIP")
        Hmach(1).sampling = 500                         ' not offered: S8_REC falls back to 1 s
        With TELBENO.My.MyProject.Forms.S8_WORK.cboRec      ' as the work screen fills it
            .Items.Clear() : .Items.AddRange({"endless recording", "stop", "stop and switch controller off"})
            .SelectedIndex = 0
        End With
        ' Answer is the outer Using, so its thread keeps answering until the form has been
        ' disposed; its Dispose then stops the thread.
        Using a As New FileEnv.Answer()
            Using frm As New S8_REC()
                frm.Show()
                frm.cmdOK.PerformClick()                ' S8_SAVE offers the default name, Return takes it
            End Using
        End Using
        ' The dialog, not the test, chose the name, so the path is read back from ActFile(1). It
        ' is expected in dir with the T1_ prefix that NewUnit gave unit 1.
        Dim f = S8_USER.ActFile(1)
        Assert.True(File.Exists(f), f)
        Assert.StartsWith(dir & "T1_", f)
        Assert.Equal(1S, Hmach(1).sampling)
        Assert.Equal(rec_continuous, Hmach(1).RecType)

        ' With RecMode at rec_run, each Data_Acquisition call is expected to add a record. Sample
        ' sets next_date half a second in the past, so a sample is due on every pass.
        Hmach(1).RecMode = rec_run
        For n = 1 To 3
            FileEnv.Sample(1, 20 + n)
            I_CAN.Data_Acquisition()
        Next
        ' Clearing last_rec and the record's mean before the read proves that the asserted values
        ' come from the file rather than from memory left by the recording.
        Hmach(1).last_rec = 0 : CRec(1, 4).vMean(2) = 0
        S8_ActFile_Read(1, f)
        ' Worked trace: the curve holds record 1 before recording, and the samples 21, 22 and 23
        ' land in records 2, 3 and 4, so record 4 must hold 23.
        Assert.Equal(4, Hmach(1).last_rec)              ' S8_Curve_New starts at record 1
        Assert.Equal(dot_curve, CRec(1, 4).csType)
        Assert.Equal(23.0F, CRec(1, 4).vMean(2))
    End Sub

    ''' <summary>
    ''' Covers both record types: a single recording ends once its stop time is passed, and a
    ''' continuous one wraps to the start of the record array.
    ''' </summary>
    <Fact>
    Public Sub RecordingStopsAfterTheStopTimeOrWrapsWhenEndless()
        Dim dir = FileEnv.Reset()
        FileEnv.NewUnit(1, dir & "A.SIP")
        Hmach(1).sampling = 1 : Hmach(1).RecType = rec_single : Hmach(1).RecTime = 0.0005F   ' 1.8 s
        Hmach(1).RecMode = rec_run
        FileEnv.Sample(1, 30) : I_CAN.Data_Acquisition()
        FileEnv.Sample(1, 31) : I_CAN.Data_Acquisition()
        ' After the second sample the recording must have ended with two records kept. Reading the
        ' file back then shows that rec_end was stored in the file as well.
        Assert.Equal(rec_end, Hmach(1).RecMode)
        Assert.Equal(2, Hmach(1).last_rec)
        S8_ActFile_Read(1, dir & "A.SIP")
        Assert.Equal(rec_end, Hmach(1).RecMode)

        ' With last_rec one below Max_CRec, the next continuous sample runs past the end. The
        ' assertions expect last_rec back at 1 and loop_no counting the first wrap.
        Hmach(1).RecType = rec_continuous : Hmach(1).RecMode = rec_run : Hmach(1).last_rec = Max_CRec - 1
        FileEnv.Sample(1, 32) : I_CAN.Data_Acquisition()
        Assert.Equal(1, Hmach(1).last_rec)
        Assert.Equal(1, Hmach(1).loop_no)
    End Sub

    ''' <summary>
    ''' Save As must write a full copy without switching the unit. The copy, read into unit 0, holds
    ''' the recorded sample, while ActFile(1) still names A.SIP.
    ''' </summary>
    <Fact>
    Public Sub SaveAsWritesAFullCopyUnderTheNewName()
        Dim dir = FileEnv.Reset()
        FileEnv.NewUnit(1, dir & "A.SIP")
        Hmach(1).RecMode = rec_run
        FileEnv.Sample(1, 41) : I_CAN.Data_Acquisition()
        Using a As New FileEnv.Answer()
            S8_ActFile_SaveAs(1, dir & "COPY.SIP")
            ' The count is checked inside the Using, while the helper still runs, after exactly
            ' one message box was answered during the save.
            Assert.Equal(1, a.Count)
        End Using
        S8_ActFile_Read(0, dir & "COPY.SIP")
        ' Record 1 from the new curve plus the one sample gives last_rec 2, and record 2 holds the
        ' 41 that was written.
        Assert.Equal(2, Hmach(0).last_rec)
        Assert.Equal(41.0F, CRec(0, 2).vMean(2))
        ' Sfname holds only the file name, without the folder.
        Assert.Equal("COPY.SIP", Hinfo(0).Sfname)
        Assert.Equal(dir & "A.SIP", S8_USER.ActFile(1))
    End Sub

    ''' <summary>
    ''' Runs three cases through S8_SAVE. The names x and LIVE in the data folder are each refused
    ''' with one message box, leaving ok False. LIVE in the user folder passes without a message.
    ''' </summary>
    <Fact>
    Public Sub SaveDialogRefusesBadNamesAndAnotherUnitsActiveFile()
        Dim dir = FileEnv.Reset()
        Dim usr = TestEnv.NewDir() & "/"
        FileEnv.NewUnit(2, dir & "LIVE.SIP")
        Hmach(2).last_rec = 5
        For Each c In {({"x", False}), ({"LIVE", False}), ({"LIVE", True})}
            ' sSave is set afresh on every pass because the dialog writes its result back into it,
            ' as the checks on sSave.ok and FileName show.
            S8_GBL.sSave.DefaultExt = "SIP" : S8_GBL.sSave.Filter = "*.SIP" : S8_GBL.sSave.FileName = ""
            S8_GBL.sSave.DefaultPath = dir : S8_GBL.sSave.UserPath = usr
            Using a As New FileEnv.Answer(), frm As New S8_SAVE()
                frm.Show()
                ' optUser picks usr instead of dir. Only there may LIVE be used, since LIVE.SIP in
                ' dir is unit 2's active file.
                frm.optUser.Checked = CBool(c(1))
                frm.txtFilename.Text = CStr(c(0))
                frm.cmdSave.PerformClick()
                Assert.Equal(If(CBool(c(1)), 0, 1), a.Count)
            End Using
            Assert.Equal(CBool(c(1)), S8_GBL.sSave.ok)
        Next
        Assert.Equal(usr & "LIVE.SIP", S8_GBL.sSave.FileName)   ' the same name in another folder
    End Sub

    <Fact>
    Public Sub OpenListsSipAndS6FilesHidesActiveOnesAndDeletes()
        Dim dir = FileEnv.Reset()
        FileEnv.NewUnit(1, dir & "LIVE.SIP")
        S8_ActFile_Write(1, dir & "OTHER.SIP", True)
        FileEnv.WriteS6(dir & "S6TEST.001", 3)
        File.WriteAllText(dir & "notes.txt", "x")
        S8_GBL.sOpen.DefaultPath = dir : S8_GBL.sOpen.UserPath = "" : S8_GBL.sOpen.optUserPath = False
        S8_GBL.sOpen.FileName = ""
        Using frm As New S8_OPEN()
            frm.Show()
            ' Maps each row's trimmed file name to its second column. For the S6 file that column
            ' shows Product6, taken from the ABC:Product6 text that WriteS6 stored.
            Dim rows = frm.fgFiles.Rows.Cast(Of DataGridViewRow)().ToDictionary(
                Function(r) r.Cells(0).Value.ToString.Trim, Function(r) r.Cells(1).Value.ToString)
            ' LIVE.SIP is absent because it is unit 1's active file, and notes.txt because it is
            ' neither a SIP nor an S6 file.
            Assert.Equal({"OTHER.SIP", "S6TEST.001"}, rows.Keys.OrderBy(Function(k) k))
            Assert.Equal("Product6", rows("S6TEST.001"))
            FileEnv.SelectRow(frm.fgFiles, "S6TEST.001")
            frm.cmdOpen.PerformClick()
        End Using
        Assert.True(S8_GBL.sOpen.ok)
        Assert.Equal(1, S8_GBL.sOpen.check)             ' S8_MAIN converts it with S6_Read
        Assert.Equal(dir & "S6TEST.001", S8_GBL.sOpen.FileName)

        ' A second dialog deletes OTHER.SIP after one answered confirmation, leaving only the S6
        ' row in the grid.
        Using a As New FileEnv.Answer(), frm As New S8_OPEN()
            frm.Show()
            FileEnv.SelectRow(frm.fgFiles, "OTHER.SIP")
            frm.cmdDelete.PerformClick()
            Assert.Equal(1, a.Count)
            Assert.Equal(1, frm.fgFiles.Rows.Count)
        End Using
        Assert.False(File.Exists(dir & "OTHER.SIP"))
    End Sub

    <Fact>
    Public Sub S6FileIsConvertedToSipFromRecordOne()
        Dim dir = FileEnv.Reset()
        FileEnv.WriteS6(dir & "S6TEST.001", 5)
        Assert.True(S6_FILE.S6_Read(dir & "S6TEST.001"))
        Assert.Equal(5, Hmach(0).last_rec)
        Assert.Equal("Product6", Hinfo(0).Product)
        S8_ActFile_Write(0, dir & "S6TEST_001.SIP", True)
        ' The cleared values prove that the read below restores them from the converted SIP file.
        CRec(0, 1).vMean(1) = 0 : Hmach(0).last_rec = 0
        S8_ActFile_Read(0, dir & "S6TEST_001.SIP")
        ' Unlike a new SIP curve, the five S6 samples fill records 1 to 5 directly, with no extra
        ' start record.
        Assert.Equal(5, Hmach(0).last_rec)
        Assert.Equal(20.0F, CRec(0, 1).vMean(1), 3)     ' first sample 400 * 0.05
        Assert.Equal(25.2F, CRec(0, 5).vMean(2), 3)     ' last sample 504 * 0.05
    End Sub

    ''' <summary>
    ''' A file longer than the record array is read up to Max_CRec - 1 without any message. Sampling
    ''' 0 in header word 22 makes the reader refuse the file with one message box.
    ''' </summary>
    <Fact>
    Public Sub S6ReadStopsAtMaxCRecAndRefusesABadHeader()
        Dim dir = FileEnv.Reset()
        FileEnv.WriteS6(dir & "S6LONG.001", Max_CRec + 50)
        FileEnv.WriteS6(dir & "S6BAD.001", 3, sampling:=0)
        Using a As New FileEnv.Answer()
            Assert.True(S6_FILE.S6_Read(dir & "S6LONG.001"))
            Assert.Equal(0, a.Count)
            Assert.Equal(Max_CRec - 1, Hmach(0).last_rec)
            Assert.False(S6_FILE.S6_Read(dir & "S6BAD.001"))
            Assert.Equal(1, a.Count)                    ' "Not a Torrirel-file"
        End Using
    End Sub

    <Fact>
    Public Sub CopyExportsAndImportsWithOverwritePrompts()
        Dim dir = FileEnv.Reset()
        Dim usr = TestEnv.NewDir() & "/"
        FileEnv.WriteS6(dir & "S6TEST.001", 3)
        S8_GBL.sCopy.DefaultPath = dir : S8_GBL.sCopy.UserPath = usr
        Using a As New FileEnv.Answer(), frm As New S8_COPY()
            frm.Show()
            FileEnv.SelectRow(frm.fgDefFiles, "S6TEST.001")
            frm.cmdExport.PerformClick()
            Assert.Equal(2, a.Count)                    ' confirm, done
        End Using
        Assert.Equal(File.ReadAllBytes(dir & "S6TEST.001"), File.ReadAllBytes(usr & "S6TEST.001"))

        ' Rewriting the user copy with four samples makes it differ from dir's file. The import
        ' must therefore replace it, which adds the replace prompt to the count.
        FileEnv.WriteS6(usr & "S6TEST.001", 4)
        Using a As New FileEnv.Answer(), frm As New S8_COPY()
            frm.Show()
            FileEnv.SelectRow(frm.fgUsrFiles, "S6TEST.001")
            frm.cmdImport.PerformClick()
            Assert.Equal(3, a.Count)                    ' confirm, replace?, done
        End Using
        Assert.Equal(File.ReadAllBytes(usr & "S6TEST.001"), File.ReadAllBytes(dir & "S6TEST.001"))
    End Sub

    <Fact>
    Public Sub CopyImportNeverOverwritesAnActiveFile()
        Dim dir = FileEnv.Reset()
        Dim usr = TestEnv.NewDir() & "/"
        FileEnv.NewUnit(1, dir & "LIVE.SIP")
        File.Copy(dir & "LIVE.SIP", usr & "LIVE.SIP")
        ' Changing the first byte to 7 makes the user copy differ from the active file, so the
        ' final check can tell whether the import wrote over it.
        Using fs = File.OpenWrite(usr & "LIVE.SIP") : fs.WriteByte(7) : End Using
        S8_GBL.sCopy.DefaultPath = dir : S8_GBL.sCopy.UserPath = usr
        Using a As New FileEnv.Answer(), frm As New S8_COPY()
            frm.Show()
            FileEnv.SelectRow(frm.fgUsrFiles, "LIVE.SIP")
            frm.cmdImport.PerformClick()
            Assert.Equal(2, a.Count)                    ' confirm, "cannot overwrite the active file"
        End Using
        Assert.NotEqual(File.ReadAllBytes(usr & "LIVE.SIP")(0), File.ReadAllBytes(dir & "LIVE.SIP")(0))
    End Sub

    ''' <summary>
    ''' The export goes through S8_CLIP, and Answer types table1 into the save dialog. The text file
    ''' therefore lands in myPath as table1.txt, with one header line and three record lines.
    ''' </summary>
    <Fact>
    Public Sub ExportWritesTheDataTableToATextFile()
        Dim dir = FileEnv.Reset()
        FileEnv.ExportUnit(dir)
        S8_GBL.myPath = dir
        Using a As New FileEnv.Answer("table1"), frm As New S8_CLIP()
            frm.Show()
            Assert.Equal(120, S8_GBL.psw)
            frm.opt_Semicolon.Checked = True : frm.chkHeader.Checked = True : frm.chkDateTime.Checked = True
            frm.cmdSave.PerformClick()
        End Using
        Dim lines = File.ReadAllLines(dir & "table1.txt")
        Assert.Equal("Date;Time;X-axis [s];controller [°C];reference [°C];temperature [°C]", lines(0))
        Assert.Equal(4, lines.Length)
        ' Worked: the third record, 2 s after the first, holds controller 20, reference 0 and
        ' temperature 19 + 3 = 22, with three decimals. With date and time that gives six fields.
        Assert.EndsWith(";2.000;20.000;0.000;22.000", lines(3))
        Assert.Equal(6, lines(3).Split(";"c).Length)
    End Sub

    <Fact>
    Public Sub ClipboardTableAndImagesFollowTheChosenOptions()
        Dim dir = FileEnv.Reset()
        FileEnv.ExportUnit(dir)
        Using a As New FileEnv.Answer(), frm As New S8_CLIP()
            frm.Show()
            ' Without header and date/time, the first clipboard line is the first record alone: X
            ' 0, then 20, 0 and 20 with two decimals, separated by commas.
            frm.chkHeader.Checked = False : frm.chkDateTime.Checked = False
            frm.opt_Comma.Checked = True
            frm.cmdClip.PerformClick()
            Assert.Equal("0.00,20.00,0.00,20.00", Clipboard.GetText().Split({vbNewLine}, StringSplitOptions.None)(0))
            frm.opt_Tab.Checked = True
            frm.cmdClip.PerformClick()
            ' Line index 2 is the third record: X at 2 s and temperature 22, now separated by
            ' tabs.
            Assert.Equal("2.00" & vbTab & "20.00" & vbTab & "0.00" & vbTab & "22.00", Clipboard.GetText().Split({vbNewLine}, StringSplitOptions.None)(2))
            frm.opt_Information.Checked = True
            TELBENO.My.MyProject.Forms.S8_WORK.picClip.Image = Nothing
            frm.cmdClip.PerformClick()                   ' the image drawn here goes to the clipboard
            Assert.NotNull(TELBENO.My.MyProject.Forms.S8_WORK.picClip.Image)
            ' One message box is answered for each of the three cmdClip presses.
            Assert.Equal(3, a.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ProgramFileRoundTripInBothLayouts()
        Dim dir = FileEnv.Reset()
        ' Clearing between write and read proves that the asserted steps come from the file.
        ProgFile_Clear()
        FileEnv.SetStep(0, 10, 80, eProgStatus.dyn, 2.5) : FileEnv.SetStep(1, 30, 80, eProgStatus.iso, 0)
        FileEnv.SetStep(2, 5, 0, eProgStatus.off, 0)
        ProgFile_Write(dir & "p.prg")
        ProgFile_Clear()
        Assert.True(ProgFile_Read(dir & "p.prg"))
        Assert.Equal({10, 30, 5, 0}, tmpProg.Take(4).Select(Function(p) p.interval))
        Assert.Equal(2.5F, tmpProg(0).increment)
        Assert.Equal(eProgStatus.off, CType(tmpProg(2).status, eProgStatus))
        ' An off step still counts as a valid step.
        Assert.True(tmpProg(2).valid)

        ' short layout: 8-byte header, then status, increment / 0.6, setpoint / 0.05, interval
        Using w As New BinaryWriter(File.Create(dir & "short.prg"))
            w.Write(New Byte(7) {})
            ' Each row is status, increment, setpoint and interval. Worked: 1600 * 0.05 gives
            ' setpoint 80 and 5 * 0.6 gives increment 3. Step 4 has no row and must stay invalid.
            For Each s In {New Short() {3, 5, 1600, 10}, New Short() {2, 5, 1600, 30}, New Short() {0, 0, 0, 5}, New Short() {0, 0, 0, 0}}
                For Each v In s : w.Write(v) : Next
            Next
        End Using
        Assert.True(ProgFile_Read(dir & "short.prg"))
        Assert.Equal({10, 30, 5, 0}, tmpProg.Take(4).Select(Function(p) p.interval))
        Assert.Equal(80.0F, tmpProg(1).setpoint, 3)
        Assert.Equal(3.0F, tmpProg(0).increment, 3)     ' kept for dyn only
        Assert.Equal(0.0F, tmpProg(1).increment)
        Assert.False(tmpProg(4).valid)
    End Sub

    <Fact>
    Public Sub ProgramDialogChecksStepsAndOkTakesTheProgramIntoTheUnit()
        Dim dir = FileEnv.Reset()
        FileEnv.NewUnit(1, dir & "A.SIP")
        S8_GBL.work_Ano = 1
        S8_USER.PrgPath = dir
        Using a As New FileEnv.Answer(), frm As New S8_PROG()
            frm.Show()
            ' SetRow fills columns 1 to 4 with interval, setpoint, status and increment.
            FileEnv.SetRow(frm.fgProg, 0, "10", "60", "iso", "")
            FileEnv.SetRow(frm.fgProg, 1, "5", "80", "dyn", "")      ' dyn without increment
            frm.cmdSave.PerformClick()
            Assert.Equal(1, a.Count)                                  ' "missing: increment"
            ' The refused save must not have written any program file.
            Assert.Empty(Directory.GetFiles(dir, "*.prg"))
            FileEnv.SetRow(frm.fgProg, 1, "5", "80", "dyn", "2")
            FileEnv.SetRow(frm.fgProg, 2, "1", "", "off", "")
            frm.cmdOK.PerformClick()
            Assert.Equal(2, a.Count)                                  ' "Write program to ...?"
        End Using
        ' Three steps are taken into unit 1, so max_step holds 2, the index of the last one.
        Assert.Equal(2S, Hmach(1).max_step)
        Hprog(1, 1).setpoint = 0
        S8_ActFile_Read(1, dir & "A.SIP")
        Assert.Equal(80.0F, Hprog(1, 1).setpoint)
        ' Worked: elapsed adds the intervals as seconds, 10 min = 600, plus 5 min = 900, plus 1
        ' min = 960, and the values are read back from A.SIP.
        Assert.Equal({600, 900, 960}, Enumerable.Range(0, 3).Select(Function(i) Hprog(1, i).elapsed))
        Assert.Equal(eProgStatus.dyn, CType(Hprog(1, 1).status, eProgStatus))
    End Sub

    <Fact>
    Public Sub ArgumentsRefuseBadCanIdsAndNonTorrirelFiles()
        Dim dir = TestEnv.CopyProgram()
        File.WriteAllText(Path.Combine(dir, "notes.txt"), "x")
        ' The CAN ids 0 and 300 and a plain text file each bring up one OK box, after which the
        ' program ends. No User_*.dat may be left behind by a refused id.
        For Each arg In {"#0", "#300", Path.Combine(dir, "notes.txt")}
            Using p = FileEnv.Start(dir, arg)
                Try
                    Assert.True(FileEnv.WaitFor(Function() TestEnv.WindowExists("^OK$")), arg)
                    FileEnv.Press("^OK$", "key", "Return")
                    Assert.True(p.WaitForExit(10000), arg & " did not end")
                Finally
                    If Not p.HasExited Then p.Kill()
                End Try
            End Using
        Next
        Assert.Empty(Directory.GetFiles(dir, "User_*.dat"))
    End Sub

    <Fact>
    Public Sub CanIdArgumentUsesItsOwnSettingsFile()
        Dim dir = TestEnv.CopyProgram()
        ' An id argument puts its number into the settings file name, and a first start with it
        ' shows the wizard.
        Using p = FileEnv.Start(dir, "#12")
            Try
                Assert.True(FileEnv.WaitFor(Function() TestEnv.WindowExists("Step 1 of 6")))
                Assert.True(File.Exists(Path.Combine(dir, "User_12.dat")))
            Finally
                p.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ViewerModeOpensAFileGivenAsArgument()
        Dim dir = TestEnv.CopyProgram()
        ' WalkWizard first writes User.dat in the program folder. Reset then gives a separate
        ' folder for the data files passed as arguments.
        FileEnv.WalkWizard(dir)
        Dim data = FileEnv.Reset()
        FileEnv.NewUnit(1, data & "VIEW.SIP")
        FileEnv.WriteS6(data & "S6VIEW.001", 3)
        For Each arg In {data & "VIEW.SIP", data & "S6VIEW.001"}
            Using p = FileEnv.Start(dir, arg)
                Try
                    Assert.True(FileEnv.WaitFor(Function() TestEnv.WindowExists("Torrirel - viewer")), arg)
                    Assert.False(p.HasExited)
                Finally
                    p.Kill()
                End Try
            End Using
        Next
        ' The S6 file is converted next to it, as Open does.
        Assert.True(File.Exists(data & "S6VIEW_001.SIP"))
    End Sub

End Class
