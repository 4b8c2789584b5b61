''' <summary>
''' Help / Update (ALL_UPD): the list against the update folder, Update copying and handing over.
''' </summary>
Public Class UpdateTests

    ' A program folder (myPath) with Update.dat naming upd as the update folder.
    Private Function Setup_Folders(ByRef upd As String) As String
        ' Both folders end in a backslash because the tests append file names directly to them.
        Dim prog = TestEnv.NewDir() & "\"
        upd = TestEnv.NewDir() & "\"
        myPath = prog
        ' Update.dat is created in myPath, and intranet is written into it after that, so myPath
        ' must already be set.
        Update_Setup_NewFile()
        intranet = upd
        Update_Write_File()
        Return prog
    End Function

    Private Function Found_Files(f As ALL_UPD) As String
        Dim l As New Collections.Generic.List(Of String)
        For Each r As Windows.Forms.DataGridViewRow In f.fgUpd.Rows
            ' Row 0 is skipped, and only rows with text in column 2 count; the result is their
            ' first-column names joined by commas.
            If r.Index > 0 AndAlso CStr(r.Cells(2).Value).Trim() <> "" Then l.Add(CStr(r.Cells(0).Value).Trim())
        Next
        Return String.Join(",", l)
    End Function

    <Fact>
    Public Sub UpdateCopiesNewerMaskAndHandsOverForNewerProgram()
        Dim upd As String = Nothing
        Dim prog = Setup_Folders(upd)
        File.WriteAllText(prog & "S8_English.rtf", "{\rtf1 old}")
        ' The two files share a name, and the update copy is the one written second.
        File.WriteAllText(upd & "S8_English.rtf", "{\rtf1 new}")
        Dim f As New ALL_UPD
        Try
            f.Show()
            Assert.Equal("S8_English.rtf", Found_Files(f))
            ' Put into the folder while the dialog is open.
            File.WriteAllText(upd & "TELBENO.exe", "new program")

            f.cmdUpdate.PerformClick()

            Assert.True(do_update)
            Assert.Equal("{\rtf1 new}", File.ReadAllText(prog & "S8_English.rtf"))
            ' The program file itself is not copied; do_update is set instead, which hands it
            ' over.
            Assert.False(File.Exists(prog & "TELBENO.exe"))
            ' Update.dat notes the mask as downloaded, the old version as previous.
            Assert.True(Update_Read_File())
            ' Entry 8 is now marked downloaded, its previous version is 6472, and its actual
            ' version equals its new one; entry 2 has a new version set.
            Assert.Equal(CShort(1), myFile(8).Downloaded)
            Assert.Equal(CShort(6472), myFile(8).PreVer)
            Assert.Equal(myFile(8).NewVer, myFile(8).ActVer)
            Assert.NotEqual(CShort(0), myFile(2).NewVer)
        Finally
            do_update = False
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NothingNewerChangesNothing()
        Dim upd As String = Nothing
        Dim prog = Setup_Folders(upd)
        File.WriteAllText(upd & "S8_English.rtf", "{\rtf1 old}")
        ' The back-dated file is not counted as newer, even though the program folder has no copy
        ' of it.
        File.SetLastWriteTime(upd & "S8_English.rtf", New Date(2001, 1, 10))
        ' The bytes are captured so the test can prove Update.dat is left untouched.
        Dim before = File.ReadAllBytes(prog & "Update.dat")
        Dim f As New ALL_UPD
        Try
            f.Show()
            Assert.Equal("", Found_Files(f))

            f.cmdUpdate.PerformClick()

            ' With nothing listed, Update only reports this message: it sets no update and copies
            ' no file.
            Assert.Equal("Nothing newer in the update folder", f.lbCheck.Text)
            Assert.False(do_update)
            Assert.False(File.Exists(prog & "S8_English.rtf"))
            Assert.Equal(before, File.ReadAllBytes(prog & "Update.dat"))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
