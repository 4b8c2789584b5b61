Imports System.Windows.Forms

''' <summary>
''' The program's PEAK code (I_Peak, I_CAN) against the PCAN-Basic stand-in (stubs/pcanbasic), which
''' the build puts beside the tests as libPCANBasic.so.
''' </summary>
Public Class PeakTests
    Implements IDisposable

    ''' <summary>
    ''' Unique ID of the first adapter found when the instance was built; tests that change the ID
    ''' put this value back.
    ''' </summary>
    Private ReadOnly devno As Integer

    ''' <summary>The xunit runner loads the program from a shadow copy; the library must sit beside it.</summary>
    Shared Sub New()
        ' The file is checked first, so an existing copy is left as it is and File.Copy never
        ' meets an existing target.
        Dim so = "libPCANBasic.so"
        Dim dir = Path.GetDirectoryName(GetType(I_PEAK).Assembly.Location)
        If Not File.Exists(Path.Combine(dir, so)) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, so), Path.Combine(dir, so))
    End Sub

    Public Sub New()
        ' Selects the PEAK interface before the driver check and the search run.
        S8_USER.InterfaceNo = cPeak
        myPCID = Create_PC_id()
        I_PEAK.pVersion = Check_Peak()
        ' Peak_Search(0) gives the index of the adapter found (the driver test expects 1), and
        ' CAN_search holds that adapter's entry at this index.
        devno = CAN_search(Peak_Search(0)).uniqueID
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CommClose_CAN()
        ' Clears only the second half of FunAll; the first half is left as it was.
        Array.Clear(FunAll, FunAll.Length \ 2, FunAll.Length \ 2)   ' the live image (fx 1) read from the stand-in
        ' Returns both the interface selection and the communication state to simulated, so
        ' following tests do not start on the CAN link.
        S8_USER.InterfaceNo = cSimulated
        S8_USER.commState = cSimulated
    End Sub

    ''' <summary>Reads the bus as the main timer does until the condition holds or the time is up.</summary>
    Friend Shared Function Poll(cond As Func(Of Boolean), seconds As Double) As Boolean
        ' The deadline is checked at the loop's end, so cond is evaluated at least once even with
        ' zero seconds. With 10 s and a 10 ms sleep, the loop runs up to about a thousand passes.
        Dim until = Now.AddSeconds(seconds)
        Do
            ' The bus is read before cond, so each check sees frames that arrived since the last
            ' pass; DoEvents lets forms handle their timers and painting in between.
            CAN_ReadBuffer()
            Application.DoEvents()
            If cond() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < until
        Return False
    End Function

    Friend Sub Open()
        ' FailNo 0 and commState cPeak together show that the link opened on the PEAK interface.
        CommOpen_CAN(devno)
        Assert.Equal(0, FailNo)
        Assert.Equal(cPeak, S8_USER.commState)
    End Sub

    <Fact>
    Public Sub DriverCheckAndSearchFindTheAdapter()
        Assert.True(S8_USER.Peak_valid)
        Assert.NotEqual("", I_PEAK.pVersion)
        Assert.NotEqual("", Check_PCAN_Driver())
        Assert.Equal(1, Peak_Search(0))
        Assert.Equal(tPeakUSB, CAN_search(1).type)
        Assert.InRange(CAN_search(1).uniqueID, 1, 255)
    End Sub

    <Fact>
    Public Sub ChangeIDGivesTheAdapterANewNumber()
        ' Picks an ID different from the current one: 7, or 8 when the adapter already has 7.
        Dim newID = If(devno = 7, 8, 7)
        Try
            Assert.True(Peak_ChangeID(newID, Peak_Search(0)))
            Assert.Equal(newID, CAN_search(Peak_Search(0)).uniqueID)
        Finally
            ' Restores the original ID even when the asserts fail, so later tests find the adapter
            ' under devno.
            Peak_ChangeID(devno, Peak_Search(0))
        End Try
    End Sub

    <Fact>
    Public Sub SettingsFindTheDriverListTheAdapterAndChangeItsID()
        SimulationTests.StartState()
        datStatus = 100 : datPlant = "P" : datSite = "S" : datName = "N" : datEmail = "a@b.example"
        ' Selects the PEAK interface with the adapter's current ID before the settings form opens.
        S8_USER.InterfaceNo = cPeak : Device_ID = devno
        Dim newID = If(devno = 7, 8, 7)
        Dim f As New S8_SETT()
        f.Show()
        Application.DoEvents()
        f.cmdTorrirel.PerformClick()
        f.opt_Torrirel3.Checked = True
        f.cmdDriver.PerformClick()
        Assert.Contains("installed", f.lbPeak.Text)
        f.cmdCAN.PerformClick()
        Assert.Equal("  Device  " & devno, f.cboDevice.Items(0))

        ' "change ID" asks for the new number in ALL_INP, answered here from a timer
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms
                                     If TypeOf frm Is ALL_INP AndAlso frm.Visible Then
                                         CType(frm, ALL_INP).txtInput.Text = CStr(newID)
                                         CType(frm, ALL_INP).cmdOK.PerformClick()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        Try
            tmr.Start()
            f.cmdID.PerformClick()
            Assert.Equal("  Device  " & newID, f.cboDevice.Items(0))
            Assert.Equal(newID, Device_ID)
        Finally
            tmr.Stop()
            f.Close()
            ' Gives the adapter back its own ID after the form has renamed it.
            Peak_ChangeID(devno, Peak_Search(0))
        End Try
    End Sub

    <Fact>
    Public Sub StartWithAWrongIDFindsNoDevice()
        Open()
        ' Shows that the command goes out over the open link before the same command is tried on
        ' the closed one.
        Assert.True(SendCommand(16, 3S, 616, 0))
        CommClose_CAN()
        Assert.False(SendCommand(16, 3S, 616, 0))   ' the closed link sends nothing
        ' devno + 1 is not the adapter's ID, so the open fails. FailNo is left at COM_is_closed,
        ' FailText carries the device number, and commState switches to cRS232.
        CommOpen_CAN(devno + 1)
        Assert.Equal(COM_is_closed, FailNo)
        Assert.Equal("CAN-device  <" & (devno + 1) & ">  not found !", FailText)
        Assert.Equal(cRS232, S8_USER.commState)
        Assert.False(ReadFunTask(16, &H3031))
        Assert.Equal(failcom, comm)
    End Sub

    <Fact>
    Public Sub WrittenValuesReadBackAndStayInTheLocalImage()
        Open()
        Assert.True(SendFunTask(16, &H2392, CShort(1234)))
        Assert.Equal(1234, GetFunInt(1, 16, &H2392))
        ' Zeroes the local entry, so the 1234 read back must come from the adapter; the read then
        ' writes it into the local image again.
        SetFun(1, 16, &H2392, CShort(0))
        Assert.True(ReadFunTask(16, &H2392))
        Assert.Equal(1234S, comShort)
        Assert.Equal(1234, GetFunInt(1, 16, &H2392))

        Assert.True(SendFunTask(16, &H4366, 12.5F))
        Assert.True(ReadFunTask(16, &H4366))
        Assert.Equal(12.5F, comSingle)
    End Sub

    <Fact>
    Public Sub ModuleComesUpAndTheBusMapListsIt()
        Open()
        ' StatCnt is reset so that the count of 100 is reached only by frames received during this
        ' poll; FlashCnt is not reset.
        StatCnt = 0
        Assert.True(Poll(Function() StatCnt >= 100 And FlashCnt >= 2, 10))
        Assert.True(CanMod(16).valid)
        psw = 0
        Scan_Machine()
        Assert.True(CanMod(16).modul_exists)
        Assert.Equal("SIP", GetModuleName(16))

        Using f As New S8_CAN()
            f.Show()
            f.Refresh_pnlCAN()
            Assert.Equal("SIP  0100", f.fgCAN.Rows(2).Cells(0).Value)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CommunicationTestCountsNoFailures()
        Open()
        lSel = 0 : mSel = 2
        Using f As New S8_COM()
            f.Show()
            ' Forty colour changes, each followed by DoEvents, give the form forty chances to run.
            ' At least nine reads must complete, with no write or read failures.
            For i = 1 To 40
                f.Trigger.BackColor = If(i Mod 2 = 0, Drawing.Color.Gray, Drawing.Color.Yellow)
                Application.DoEvents()
            Next
            Assert.True(CInt(f.lb_read.Text) >= 9)
            Assert.Equal("0", f.lb_wfail.Text)
            Assert.Equal("0", f.lb_rfail.Text)
            Assert.Equal("0", f.lb_failures.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SetpointSentFromTheWorkScreenComesBackFromTheApparatus()
        Open()
        Assert.True(SendFunTask(16, &H43AC, 35.0F))
        ' Cleared first, so the poll passes only once 35 arrives back from the apparatus and not
        ' because of an earlier value.
        Cx_Wiso(0) = 0
        Assert.True(Poll(Function() Cx_Wiso(0) = 35.0F, 5))
        ' The controller's state comes back in the status byte of its setpoint frame.
        Assert.True(SendFunTask(16, FUN_C1_stat, 2S))
        ' The same reset for the status, so the 2 has to come back over the bus.
        Cx_stat(0) = 0
        Assert.True(Poll(Function() Cx_stat(0) = 2, 5))
    End Sub

End Class
