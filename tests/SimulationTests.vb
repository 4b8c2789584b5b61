Imports System.Threading

''' <summary>
''' The simulated apparatus, installation, settings and the controller, through the
''' program's own modules and forms.
''' </summary>
Public Class SimulationTests

    ''' <summary>
    ''' The arrays that S8_LOAD sets up at the start, and a fresh program folder as myPath.
    ''' </summary>
    Friend Shared Function StartState() As String
        ' Each call makes a new GUID-named temporary folder, so files written by one test never
        ' show up in another test's SIPDAT listing.
        Dim dir = TestEnv.NewDir()
        Directory.CreateDirectory(Path.Combine(dir, "SIPDAT"))
        ' ActPath, UsrPath and PrgPath below are all built from myPath, so myPath must be set
        ' before them.
        myPath = CreatePath(dir)
        For i = 0 To 4
            tCRec(i).Initialize()
            For j = 0 To 7200 : CRec(i, j).Initialize() : Next
        Next
        ' Each entry is set to Nothing and then initialized, so no field a previous test set on
        ' the installation carries over.
        For i = 0 To UBound(Inst) : Inst(i) = Nothing : Inst(i).Initialize() : tmpInst(i).Initialize() : Next
        ActPath = myPath & "SIPDAT\" : UsrPath = ActPath : PrgPath = ActPath
        For i = 0 To 4 : ActFile(i) = "" : Next
        User_Filename = "User.dat"
        viewer = False
        ' Other tests leave channels and values behind; units share the apparatus image.
        Array.Clear(Hitem, 0, Hitem.Length)
        Array.Clear(FunAll, 0, FunAll.Length)
        ' Units B to D work on controllers 2 to 4, as a default installation sets them.
        For i = 1 To 4 : Hmach(i).myCtrl = i - 1 : Next
        ' Simulated communication is selected before any send or read; the following pause is the
        ' same 550 ms the tests wait between read cycles.
        commState = cSimulated
        Thread.Sleep(550)
        ' Returns the scratch folder rather than myPath, so tests can list its SIPDAT subfolder
        ' directly.
        Return dir
    End Function

    ''' <summary>
    ''' Unit A with the default installation's C1, T5, R6 and T7.
    ''' </summary>
    Friend Shared Sub InstallUnitA()
        ' Unit 1 is marked valid with a name and prefix; item slots 0, 4, 5 and 6 get the types
        ' the summary calls C1, T5, R6 and T7.
        Inst(1).valid = True : Inst(1).Appar = "Oven" : Inst(1).Prefix = "OV"
        Inst(1).itype(0) = iCtrl : Inst(1).itype(4) = iTemp : Inst(1).itype(5) = iTref : Inst(1).itype(6) = iTemp
        ' The header and the simulated controller are set up only after the item types are in
        ' place, so both see this unit.
        S8_Header_New(1, True)
        Init_Simulated_TORRIREL()
    End Sub

    ''' <summary>
    ''' Answers each modal message box with its first Yes or OK button from a timer on the UI
    ''' thread, which keeps ticking inside the box's own loop; counts the boxes answered.
    ''' </summary>
    Friend Class BoxAnswerer
        Implements IDisposable
        ''' <summary>
        ''' The WinForms timer ticks on the UI thread, so it still fires while a modal box blocks
        ''' the test inside PerformClick.
        ''' </summary>
        Private WithEvents tmr As New System.Windows.Forms.Timer With {.Interval = 150}
        Public Count As Integer
        Public Sub New()
            tmr.Start()
        End Sub
        Private Sub Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
                ' A box is recognised by a type name containing MessageBox and by being visible,
                ' so the form under test is passed over.
                If frm.GetType().Name.Contains("MessageBox") AndAlso frm.Visible Then
                    For Each c As System.Windows.Forms.Control In frm.Controls
                        ' The ampersand is removed so that a button labelled with an accelerator,
                        ' such as &Yes, still matches.
                        Dim t = c.Text.Replace("&", "")
                        If TypeOf c Is System.Windows.Forms.Button AndAlso (t = "Yes" Or t = "OK") Then
                            Count += 1
                            CType(c, System.Windows.Forms.Button).PerformClick()
                            ' Leaving both loops right after a click means each tick answers at
                            ' most one box.
                            Exit Sub
                        End If
                    Next
                End If
            Next
        End Sub
        ''' <summary>
        ''' Stopping the timer here ends the answering when the Using block closes, so boxes in
        ''' later steps are not clicked.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            tmr.Stop()
        End Sub
    End Class

    <Fact>
    Public Sub IsoModeMovesTheTemperatureTowardTheSetpoint()
        StartState()
        InstallUnitA()
        ' This reads the function number of unit 1's controller item from the image that
        ' InstallUnitA built.
        Dim fun = Hitem(1, Hmach(1).myCtrl).fun_Y
        SetFun(1, 16, fun, 21.4F)
        Dim before = GetFun(1, 16, fun)
        ' The setpoint 40 is sent first, then the status WORD2; each send must report success.
        Assert.True(SendFunTask(16, FUN_Wiso_1, 40.0F))
        Assert.True(SendFunTask(16, FUN_C1_stat, WORD2))
        ' Four cycles, each followed by a pause, let the value move. Starting at 21.4, it must end
        ' between 24.4 and 40, so it rose by at least 3 without passing the setpoint.
        For i = 1 To 4
            CAN_ReadBuffer()
            Thread.Sleep(550)
        Next
        Dim after = GetFun(1, 16, fun)
        Assert.InRange(after, before + 3, 40.0F)
        Assert.Equal(2, Cx_stat(0))
        ' Off drives it back toward room temperature.
        Assert.True(SendFunTask(16, FUN_C1_stat, WORD0))
        Thread.Sleep(550)
        CAN_ReadBuffer()
        ' After one more cycle the value must lie between 21.4 and 0.1 below the earlier peak: it
        ' fell, but not below the starting value.
        Assert.InRange(GetFun(1, 16, fun), 21.4F, after - 0.1F)
    End Sub

    <Fact>
    Public Sub DynModeRampsByTheIncrementAndStopsAtTheSetpoint()
        StartState()
        InstallUnitA()
        ' Wdyn starts at 21.4. With setpoint 30, increment 5 and status WORD3, the first cycle
        ' steps it to 26.4.
        SetFun(1, 16, FUN_Wdyn_1, 21.4F)
        SendFunTask(16, FUN_Wiso_1, 30.0F)
        SendFunTask(16, FUN_Incr_1, 5.0F)
        SendFunTask(16, FUN_C1_stat, WORD3)
        CAN_ReadBuffer()
        Assert.Equal(26.4F, GetFun(1, 16, FUN_Wdyn_1), 3)
        Thread.Sleep(550) : CAN_ReadBuffer()
        Thread.Sleep(550) : CAN_ReadBuffer()
        ' The next step would give 31.4, so reading exactly 30 shows the ramp stops at the
        ' setpoint.
        Assert.Equal(30.0F, GetFun(1, 16, FUN_Wdyn_1), 3)
        ' Once the setpoint is reached, the status reads 2, the same value the iso test sees.
        Assert.Equal(2, GetFunInt(1, 16, FUN_C1_stat))
    End Sub

    <Fact>
    Public Sub SimulatedSendFanThenReadFanReturnsTheValue()
        StartState()
        Init_Simulated_TORRIREL()
        ' A value sent with width 2 is read back into comShort, and one sent with width 7 into
        ' comSingle.
        Assert.True(SendFan(16, 2, &H2005, 1234))
        Assert.True(ReadFan(16, 2, &H2005))
        Assert.Equal(1234S, comShort)
        Assert.True(SendFan(16, 7, &H4006, 2.5F))
        Assert.True(ReadFan(16, 7, &H4006))
        Assert.Equal(2.5F, comSingle)
        ' A width that ReadFan does not know fails.
        Assert.False(ReadFan(16, 9, &H2005))
    End Sub

    <Fact>
    Public Sub SimulatedSyncFramesCarryTheMachineSerialIntoTheImage()
        StartState()
        Init_Simulated_TORRIREL()
        ' The serial is set on the machine and the image entry is zeroed, so 4711 can only arrive
        ' through the frames.
        Hmach(1).TORRIREL_serial = 4711
        SetFun(1, 16, 12888, 0)
        ' One of each five frames is the serial (12888).
        For i = 1 To 5
            CAN_SYNC_Simulated(16) : CAN_Read_Processing()
        Next
        Assert.Equal(4711, GetFunInt(1, 16, 12888))
        ' The last frame processed carries the ID &H200 + 2, that is 514.
        Assert.Equal(&H200 + 2, UcanRx.dwID)
    End Sub

    <Fact>
    Public Sub UserFileWrittenBySettingsReadsBack()
        StartState()
        datPlant = "Plant" : datSite = "Site" : datName = "Name" : datEmail = "a@b.example"
        ' datSetup and auto_login are written as well; auto_login is cleared below, so only the
        ' file can bring it back.
        InterfaceNo = 0 : datStatus = 100 : datSetup = Now : auto_login = True
        USER_Write_File()
        ' The file has a fixed length of 16000 bytes, however short the texts are.
        Assert.Equal(16000, New FileInfo(myPath & "User.dat").Length)
        datPlant = "" : datEmail = "" : datStatus = 0 : auto_login = False
        ' The fields were blanked first, so the values asserted below can only come from the file;
        ' texts are compared after Trim.
        Assert.True(USER_Read(0))
        Assert.Equal("Plant", datPlant.Trim)
        Assert.Equal("a@b.example", datEmail.Trim)
        Assert.Equal(100, datStatus)
        Assert.True(auto_login)
    End Sub

    ''' <summary>Types a text into a grid cell as the user does: the cell must take the edit.</summary>
    Private Shared Sub TypeInto(g As System.Windows.Forms.DataGridView, r As Integer, c As Integer, text As String)
        g.CurrentCell = g.Rows(r).Cells(c)
        g.BeginEdit(True)
        ' BeginEdit does not enter edit mode on a read-only cell, so this assertion fails if the
        ' cell refuses the edit.
        Assert.True(g.IsCurrentCellInEditMode)
        g.EditingControl.Text = text
        ' EndEdit commits the text through the grid's own events, as leaving the cell would.
        g.EndEdit()
    End Sub

    <Fact>
    Public Sub InstallationCreatesSipFilesAndRequiresOneCAndOneR()
        Dim dir = StartState()
        Dim f As New S8_INST()
        f.Show()
        System.Windows.Forms.Application.DoEvents()
        TypeInto(f.fgInst, 0, 1, "Oven") : TypeInto(f.fgInst, 0, 2, "OV-1")   ' saved as "OV_1", which the grid then shows, so closing asks nothing
        ' The types are set directly in tmpInst, which cmdOK then checks: a C in slot 0 but no R.
        tmpInst(1).itype(0) = iCtrl : tmpInst(1).itype(4) = iTemp
        Using answer As New BoxAnswerer()
            ' Without an R the row is refused with a second box, and nothing is written.
            f.cmdOK.PerformClick()
            Assert.Equal(2, answer.Count)
            Assert.False(tmpInst(1).valid)
            Assert.Empty(Directory.GetFiles(Path.Combine(dir, "SIPDAT")))
            ' Adding the R in slot 5 lets the row pass, and exactly one more box appears on this
            ' click.
            tmpInst(1).itype(5) = iTref
            f.cmdOK.PerformClick()
            Assert.Equal(3, answer.Count)
        End Using
        Assert.True(Inst(1).valid)
        Dim files = Directory.GetFiles(Path.Combine(dir, "SIPDAT"), "*.SIP")
        Assert.Single(files)
        Assert.StartsWith("OV_", Path.GetFileName(files(0)))
        ' The file name begins with the saved prefix, and the file has a fixed size of 3840000
        ' bytes.
        Assert.Equal(3840000, New FileInfo(files(0)).Length)
        ' The R type also reaches the image row for unit 1, so the installation is applied and not
        ' only written.
        Assert.Equal(iTref, Hitem(1, 5).itype)
    End Sub

    <Fact>
    Public Sub SettingsTabsKeepTheFinishedStatusWhenLeftWithoutSaving()
        StartState()
        datStatus = 100 : InterfaceNo = 0 : datPlant = "P" : datSite = "S" : datName = "N" : datEmail = "a@b.example"
        Dim f As New S8_SETT()
        f.Show()
        System.Windows.Forms.Application.DoEvents()
        ' Both tab buttons are clicked and the form is closed without saving; datStatus must still
        ' be 100.
        f.cmdTorrirel.PerformClick()
        f.cmdProgr.PerformClick()
        f.Close()
        Assert.Equal(100, datStatus)
    End Sub

    <Fact>
    Public Sub PidDialogReadsWritesAndRefusesOutOfRange()
        StartState()
        InstallUnitA()
        work_Ano = 1
        SetFun(1, 16, FUN_cP_1, 2.0F) : SetFun(1, 16, FUN_cI_1, 300S) : SetFun(1, 16, FUN_cD_1, 131S)   ' the sum of preset 2, other values
        Dim f As New S8_PID()
        f.Show()
        ' The main timer drives the dialog's steps through its Trigger colour.
        Dim tick = Sub()
                       f.Trigger.BackColor = If(f.Trigger.BackColor = Drawing.Color.Red, Drawing.Color.Blue, Drawing.Color.Red)
                   End Sub
        ' Three colour toggles step the dialog far enough to fill the text boxes from the preset
        ' values.
        For i = 1 To 3 : tick() : Next
        Assert.Equal("2.0", f.txt_cP.Text)
        Assert.Equal("300", f.txt_cI.Text)
        Using answer As New BoxAnswerer()
            f.txt_cP.Text = "200"
            f.cmdOk.PerformClick()
            ' A P value of 200 is refused with one box; the dialog stays open, so OK can be
            ' clicked again below.
            Assert.Equal(1, answer.Count)
        End Using
        f.txt_cP.Text = "5" : f.txt_cI.Text = "100" : f.txt_cD.Text = "10"
        f.cmdOk.PerformClick()
        ' After valid values, three more toggles let the dialog send them and close itself; the
        ' image then holds 5, 100 and 10.
        For i = 1 To 3 : tick() : Next
        Assert.True(f.IsDisposed)
        Assert.Equal(5.0F, GetFun(1, 16, FUN_cP_1))
        Assert.Equal(100, GetFunInt(1, 16, FUN_cI_1))
        Assert.Equal(10, GetFunInt(1, 16, FUN_cD_1))
    End Sub

    <Fact>
    Public Sub InputDialogRefusesAValueOutOfRange()
        ' The dialog reads sInput when it opens and writes to it on OK; the range is 0 to 1500 and
        ' the start value is 300.
        sInput.header = "Ymax (temperature)" : sInput.label = "°C"
        sInput.range_min = 0 : sInput.range_max = 1500 : sInput.value = 300
        Dim f As New ALL_INP()
        f.Show()
        f.txtInput.Text = "1600"
        f.cmdOK.PerformClick()
        ' 1600 is above range_max, so lbCheck is shown and neither isNew nor value changes.
        Assert.True(f.lbCheck.Visible)
        Assert.False(sInput.isNew)
        Assert.Equal(300.0, sInput.value)
        f.txtInput.Text = "400"
        f.cmdOK.PerformClick()
        Assert.True(sInput.isNew)
        Assert.Equal(400.0, sInput.value)
    End Sub

    <Fact>
    Public Sub WorkScreenShowsTheChannelsAndWritesEditedDescriptionsBack()
        StartState()
        InstallUnitA()
        ' An act file for unit 1 is created and written first, so S8_ActFile_Read below has a file
        ' to read back.
        ActFile(1) = S8_Filename_Create(1, ActPath)
        S8_ActFile_Write(1, ActFile(1), True)
        work_Ano = 1
        SetFun(1, 16, Hitem(1, 0).fun_Y, 33.3F)
        ' All three refresh flags are set, so the single Trigger toggle below fills the file info,
        ' the table and the actual values.
        do_refresh_Fileinfo = True : do_refresh_Table = True : do_refresh_Actual = True
        Dim f = TELBENO.My.MyProject.Forms.S8_WORK
        f.Show()
        f.Trigger.BackColor = If(f.Trigger.BackColor = Drawing.Color.Red, Drawing.Color.Blue, Drawing.Color.Red)
        Assert.Equal("C1", f.fgTable.Rows(0).Cells(0).Value)
        Assert.Equal("controller", f.fgTable.Rows(0).Cells(2).Value)
        ' Row 0 shows the 33.3 preset through fun_Y, and row 5 holds the item named R6.
        Assert.Contains("33.3", CStr(f.fgTable.Rows(0).Cells(1).Value))
        Assert.Equal("R6", f.fgTable.Rows(5).Cells(0).Value)
        TypeInto(f.fgTable, 4, 2, "oven wall")
        f.Close()
        Assert.Equal("oven wall", Hitem(1, 4).descr)
        Hitem(1, 4).descr = ""
        ' The description is cleared in memory and then read back from the act file, which shows
        ' it was saved to disk as well.
        S8_ActFile_Read(1, ActFile(1))
        Assert.Equal("oven wall", Hitem(1, 4).descr.Trim)
    End Sub

End Class
