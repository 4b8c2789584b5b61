Imports System.Windows.Forms
Imports System.Diagnostics

''' <summary>
''' Module service over CAN (C_SIP, S8_PARAM, S8_PRINT, S8_VARS, S8_FLASH, S8_ADJ) against the PCAN-Basic
''' stand-in, driven as the main timer drives them: bus reads and Trigger colour changes.
''' </summary>
Public Class ModuleServiceTests
    Implements IDisposable

    ''' <summary>
    ''' One adapter session per test: xUnit builds a new instance of the class for each test, so the
    ''' constructor opens the CAN link and Dispose closes it again.
    ''' </summary>
    Private ReadOnly peak As New PeakTests()

    Public Sub New()
        ' Opens the link before any form is created; Open asserts that the link came up, so a test
        ' fails here rather than timing out later inside Run.
        peak.Open()
        Clay = 0 : Cmod = 2
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        peak.Dispose()
    End Sub

    ''' <summary>Toggles the form's Trigger between bus reads until the condition holds.</summary>
    Private Shared Function Run(trigger As Label, cond As Func(Of Boolean), seconds As Double) As Boolean
        ' Odd counts give Yellow and even counts give Gray, so the colour changes once per poll.
        ' The counter lives in the closure and starts at zero on each call. Run returns Poll's
        ' result: True as soon as cond holds, False once the time is spent.
        Dim n = 0
        Return PeakTests.Poll(Function()
                                  n += 1
                                  trigger.BackColor = If(n Mod 2 = 0, Drawing.Color.Gray, Drawing.Color.Yellow)
                                  Return cond()
                              End Function, seconds)
    End Function

    ''' <summary>Answers the program's message boxes (an "OK" button) with Enter while in use, and counts them.</summary>
    Private Class Answering
        Implements IDisposable
        ''' <summary>
        ''' Dispose sets this; the watcher thread's 300 ms wait then returns True and its loop ends.
        ''' </summary>
        Private ReadOnly done As New Threading.ManualResetEvent(False)
        ''' <summary>
        ''' The watcher thread writes this through Interlocked and the test thread reads it inside
        ''' Run's conditions, so tests compare it with a threshold rather than wait for an exact
        ''' value.
        ''' </summary>
        Public Count As Integer

        Public Sub New()
            Dim t As New Threading.Thread(
                Sub()
                    ' Checks every 300 ms; WaitForExit holds the loop until the key has been sent
                    ' before the next check runs.
                    Do Until done.WaitOne(300)
                        If TestEnv.WindowExists("^OK$") Then
                            Threading.Interlocked.Increment(Count)
                            Process.Start("xdotool", "key Return").WaitForExit()
                        End If
                    Loop
                End Sub)
            ' A background thread does not keep the test process alive if Dispose is never
            ' reached.
            t.IsBackground = True
            t.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            done.Set()
        End Sub
    End Class

    <Fact>
    Public Sub SetupReadsTheModuleAndWritesItsSerialBack()
        Assert.True(SendFunTask(16, 12888, 4711))
        ' Clearing the local image entry makes the txtSerial check prove that 4711 came over the
        ' bus.
        SetFun(1, 16, 12888, 0)                ' only the module holds it
        Using ans As New Answering()
            Dim f As New C_SIP()
            f.Show()
            ' pnlParamCmds becomes enabled once the form has finished its start-up reads; only
            ' then are the serial text and the setup bit checked.
            Assert.True(Run(f.Trigger, Function() f.pnlParamCmds.Enabled, 10))
            Assert.Equal("4711", f.txtSerial.Text)
            Assert.True(ReadFunTask(16, 4126))
            Assert.True(BitisH(16, comByte))   ' command 600 put the module in setup

            ' A different serial lets the later read-back tell the written value from the old one.
            f.txtSerial.Text = "4712"
            f.cmdSetupWrite.PerformClick()
            ' The program confirms the write with a message box; the first box Answering counts
            ' marks the write as done.
            Assert.True(Run(f.Trigger, Function() ans.Count > 0, 10))   ' "Data written to Torrirel !"
            Assert.True(ReadFunTask(16, 12888))
            Assert.Equal(4712, comInt32)

            ' Close alone does not remove the form. The Trigger has to keep changing so the form
            ' can send its leave-setup command; the setup bit is then read again and must be
            ' clear.
            f.Close()                          ' deferred until 616 has gone out
            Assert.True(Run(f.Trigger, Function() f.IsDisposed Or Not f.Visible, 10))
            Assert.True(ReadFunTask(16, 4126))
            Assert.False(BitisH(16, comByte))
        End Using
    End Sub

    <Fact>
    Public Sub ParametersAreReadFromAndWrittenToTheModule()
        Assert.True(SendFunTask(16, &H4366, 1.5F))
        Using ans As New Answering()
            Dim f As New C_SIP()
            f.Show()
            ' Either button becoming enabled is taken as the form being ready.
            Assert.True(Run(f.Trigger, Function() f.cmdParamWrite.Enabled Or f.pnlParamCmds.Enabled, 10))
            f.cmdParamRead.PerformClick()
            ' lbParameters shows this text once the parameter read from the module has finished;
            ' the 30 s limit allows for the full set.
            Assert.True(Run(f.Trigger, Function() f.lbParameters.Text = "from Torrirel", 30))
            ' Finds the record by its FUN number rather than by a fixed index, and only among
            ' defined records.
            Dim k = Array.FindIndex(SIP_Param, Function(p) p.defined And p.FUN = &H4366)
            Assert.Equal(1.5F, SIP_Param(k).vSingle)

            ' Edits the in-memory record directly; the write button sends SIP_Param, and reading
            ' the module back must then give 2.25.
            SIP_Param(k).vSingle = 2.25F
            f.cmdParamWrite.PerformClick()
            Assert.True(Run(f.Trigger, Function() ans.Count > 0, 30))   ' "Torrirel3 parameters are written !"
            Assert.True(ReadFunTask(16, &H4366))
            Assert.Equal(2.25F, comSingle)
            f.Close()
            ' The result is ignored: the test only gives the form time to close while the bus
            ' keeps being read.
            Run(f.Trigger, Function() Not f.Visible, 10)
        End Using
    End Sub

    <Fact>
    Public Sub ParFileKeepsItsHeaderAndValues()
        ' A fresh folder for each test keeps earlier files out of the read.
        Dim fn = Path.Combine(TestEnv.NewDir(), "SIP_1_2.par")
        ' Clear followed by Assignments rebuilds the record table with its defined entries before
        ' one value is changed.
        SIP_Param_Clear()
        SIP_Param_Assignments()
        SIP_Param(300).vInt32 = 77
        Dim head As New Param_Header With {.company = "ACME", .signature = "J. Doe"}
        ' A nonzero FailNo left over from an earlier step must not make the write report failure.
        S8_GBL.FailNo = 1   ' as a refused S6 file leaves it
        Assert.True(Param_File_Write(fn, ModType.Mbase, head, SIP_Param))
        ' The file has a fixed size whatever the values are.
        Assert.Equal(256000L, New FileInfo(fn).Length)

        Dim back As Param_Header
        ' Read buffer of 2000 records, indices 0 to 1999.
        Dim recs(1999) As Param_Record
        Assert.True(Param_File_Read(fn, ModType.Mbase, back, recs))
        Assert.Equal("ACME", back.company)
        Assert.Equal("J. Doe", back.signature)
        Assert.Equal(77, recs(300).vInt32)
        Assert.Equal(SIP_Param(300).FUN, recs(300).FUN)

        ' Cutting one byte off the fixed length must make the read refuse the file.
        Using s As New FileStream(fn, FileMode.Open) : s.SetLength(255999) : End Using
        Assert.False(Param_File_Read(fn, ModType.Mbase, back, recs))
    End Sub

    <Fact>
    Public Sub PrintingFromPageTwoStartsAfterTheFirstPagesParameters()
        SIP_Param_Clear()
        SIP_Param_Assignments()
        ' Only page 2 is printed; the page counter starts at 1 and the parameter index at 0.
        myPrinter.PrinterSettings.FromPage = 2
        myPrinter.PrinterSettings.ToPage = 2
        myPrintPage = 1 : last_param = 0
        Using g = Drawing.Graphics.FromImage(New Drawing.Bitmap(850, 1100))
            ' False means there are no more pages after page 2.
            Assert.False(Print_SIP_Parameters(g))
        End Using
        ' Counts defined records from index 0 until two pages' worth (2 × rows_per_page) have been
        ' passed. i then sits just past the last of them, which is where printing page 2 must
        ' leave last_param, because page 1's records are stepped over too.
        Dim n = 0, i = 0
        Do While n < 2 * rows_per_page
            If SIP_Param(i).defined Then n += 1
            i += 1
        Loop
        Assert.Equal(i, last_param)
    End Sub

    <Fact>
    Public Sub VariableEditIsWrittenAndReadBack()
        lSel = 0 : mSel = 2
        Dim f As New S8_VARS()
        f.Show()
        ' Waits until the grid has been filled; row 4's label shows that filling is done.
        Assert.True(Run(f.Trigger, Function() CStr(f.fg.Rows(4).Cells(1).Value) = "Vl(04)", 5))
        Dim edit = Function(t As String)
                       ' Setting Value in code raises no end-of-edit event, so the private
                       ' fg_CellEndEdit handler is invoked through reflection for the same column
                       ' 2, row 3 that the edit used.
                       f.fg.Rows(3).Cells(2).Value = t     ' as typed, then the grid's end-of-edit handler
                       GetType(S8_VARS).GetMethod("fg_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                           .Invoke(f, {f.fg, New DataGridViewCellEventArgs(2, 3)})
                       Return CStr(f.fg.Rows(3).Cells(2).Value) & " " & CStr(f.fg.Rows(3).Cells(3).Value)
                   End Function
        ' Column 3 shows the value as eight hex digits: 123 is 7B, padded to 0000007B.
        Assert.Equal("123 0000007B", edit("123"))
        ' 99999999999 exceeds Int32, so the handler stores Integer.MaxValue (2147483647), shown as
        ' 7FFFFFFF. That is also the value read back from the module below.
        Assert.Equal("2147483647 7FFFFFFF", edit("99999999999"))   ' beyond Int32: held at its limit
        Assert.True(ReadFanTask(16, 3, 3))
        Assert.Equal(Integer.MaxValue, comInt32)
        f.Close()
    End Sub

    <Fact>
    Public Sub FlashSendsAMotFileFrameByFrame()
        ' S3, S1 and S2 lines, checksums right: the loader checks each line against its head
        Dim good = {"S00600004844521B", "S3150001000000112233445566778899AABBCCDDEEFFF1",
                    "S113100000112233445566778899AABBCCDDEEFFE4", "S20C0120000102030405060708AE", "S9031000EC"}
        ' Writes the lines to a .mot file, loads it, sets the buttons as opening leaves them and
        ' starts flashing. It then pumps events for up to 10 s until either lbLoaded (done) or
        ' cmdOpen (abandoned) shows.
        Dim flash = Function(lines As String()) As S8_FLASH
                        Dim fn = Path.Combine(TestEnv.NewDir(), "C_SIP.mot")
                        File.WriteAllLines(fn, lines)
                        Dim dlg As New S8_FLASH()
                        dlg.Show()
                        dlg.MOTfile_Read(fn)
                        dlg.cmdOpen.Visible = False : dlg.cmdFlash.Visible = True   ' as cmdOpen_Click leaves them
                        dlg.cmdFlash.PerformClick()
                        Dim until = Now.AddSeconds(10)
                        Do While Not dlg.lbLoaded.Visible And Not dlg.cmdOpen.Visible And Now < until
                            Application.DoEvents()
                            Threading.Thread.Sleep(10)
                        Loop
                        Return dlg
                    End Function
        Dim bad = good.ToArray()
        ' Replaces the last byte of the S1 line, its checksum, so only that line fails its check.
        bad(2) = bad(2).Substring(0, bad(2).Length - 2) & "E5"   ' wrong checksum
        Dim f As S8_FLASH = Nothing
        ' ClosingBoxes closes the error box and returns its text. The failed run puts cmdOpen back
        ' and never shows lbLoaded.
        Assert.Contains("Flash error", ReportTests.ClosingBoxes(Sub() f = flash(bad)))
        Assert.True(f.cmdOpen.Visible)
        Assert.False(f.lbLoaded.Visible)
        f.Close()

        ' flashed again, the good file goes through and its reset takes the apparatus out of the loader
        Assert.Equal("", ReportTests.ClosingBoxes(Sub() f = flash(good)))
        Assert.True(f.lbLoaded.Visible)
        Assert.Equal("5", f.fg.Rows(0).Cells(2).Value)
        f.Close()

        ' The S3 record at FFFF7FE0 holds board, flash ID and revision, words low byte first
        Dim header = Path.Combine(TestEnv.NewDir(), "C_SIP.mot")
        ' A single S3 record is enough for MOTfile_Read to fill the header grid fgMot.
        File.WriteAllLines(header, {"S30BFFFF7FE00100020045034C"})
        f = New S8_FLASH()
        f.Show()
        Assert.True(f.MOTfile_Read(header))
        Assert.Equal("0345", f.fgMot.Rows(1).Cells(3).Value)
        f.Close()
    End Sub

    <Fact>
    Public Sub OffsetThenFeCuNiCalibrationWriteOffsetGainAndMode()
        Using ans As New Answering()
            Dim f As New S8_ADJ()
            f.Show()
            ' Each wait carries a step label, so a timeout names the step where the dialog
            ' stalled.
            Assert.True(Run(f.Trigger, Function() f.MnuOffset.Enabled, 5), "step 1")
            f.MnuOffset.PerformClick()
            Assert.True(Run(f.Trigger, Function() f.cmdOkOffset.Visible, 5), "step 2")
            f.cmdOkOffset.PerformClick()
            ' The offset run ends with a second box after an earlier one, so the condition is more
            ' than one.
            Assert.True(Run(f.Trigger, Function() ans.Count > 1, 90), "step 3")   ' "Offset of all channels is adjusted."
            Assert.True(ReadFunTask(16, 17255))
            Assert.Equal(1000.0F, comSingle)      ' mean of the shorted input
            Assert.True(ReadFunTask(16, 4744))
            Assert.Equal(1, CInt(comByte))        ' cali: offset done

            ' channel 1 at 100 °C, cold end 20 °C: gain = (raw - offset) / (20*100 - 20*20 - lin(125))
            Assert.True(SendFunTask(16, 13139, 6000))
            Assert.True(SendFunTask(16, 16991, 20.0F))
            ' Finally puts the raw value back to 1000, so later tests see the shorted-input level
            ' again whether or not the steps pass.
            Try
                ' Row 15, column 3 showing 1000 confirms the form has picked up the bus values
                ' before calibration starts.
                Assert.True(Run(f.Trigger, Function() CStr(f.fgTable.Rows(15).Cells(3).Value) = "1000", 10), "step 4")
                f.MnuFeCuNi.PerformClick()
                Assert.True(Run(f.Trigger, Function() f.cmdOkTK.Visible, 5), "step 5")
                ' Row 0 is given the LMixYellow background before the first OK; the result is
                ' later read back from row 0 only.
                f.fgTable.Rows(0).Cells(1).Style.BackColor = LMixYellow
                f.cmdOkTK.PerformClick()
                Assert.True(Run(f.Trigger, Function() f.lbInstr_2.Visible And f.cmdOkTK.Visible, 5), "step 6")
                f.cmdOkTK.PerformClick()
                Assert.True(Run(f.Trigger, Function() f.txt_Final.Visible, 60), "step 7")
                ' The entered value 100 matches the 100 °C in the gain formula above.
                f.txt_Final.Text = "100"
                f.cmdOkTK.PerformClick()
                Assert.True(Run(f.Trigger, Function() CStr(f.fgTable.Rows(0).Cells(4).Value) = "2.955", 10), "step 8")
                Assert.True(ReadFunTask(16, 17275))
                ' Compared to four decimal places.
                Assert.Equal(5000.0 / (2000 - 400 + 92), comSingle, 4)
                Assert.True(ReadFunTask(16, 4744))
                Assert.Equal(3, CInt(comByte))
                Assert.True(ReadFunTask(16, 4724))
                Assert.Equal(3, CInt(comByte))    ' def: FeCuNi
            Finally
                SendFunTask(16, 13139, 1000)
                f.Close()
            End Try
        End Using
    End Sub

End Class
