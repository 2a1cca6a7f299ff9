Imports CommonLibrary
Imports velbeVel

Public Class LicenseTests

    ''' <summary>
    ''' Registry path that the registry tests hand to License, clsVelbeVel and clsLicenseInfo, and
    ''' under which RegValueWrite stores the values they read back.
    ''' </summary>
    Private Const TEST_ROOT As String = "SOFTWARE\\velbeVel Tests"

    ''' <summary>
    ''' Removes the test key with all its subkeys; the False argument means a missing key raises no
    ''' error, so tests call it both to start from nothing and to tidy up afterwards.
    ''' </summary>
    Private Shared Sub ClearRoot()
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\velbeVel Tests", False)
    End Sub

    ''' <summary>
    ''' Clicking picUnLock on the first note opens fRegPM. The test expects a blank key and a
    ''' made-up key both to be refused, the trial not to start, the licence level to stay 0, and the
    ''' old note window to be replaced by a new locked one whose text begins with the invalid-key
    ''' notice.
    ''' </summary>
    <Fact>
    Public Sub RegisterFromTheLockedNoteRefusesKeysAndReplacesTheNote()
        UI.Run(Sub()
                   Dim d As snDash = Start()
                   Dim fOld As fNote = d.NoteGUIs(0)
                   Dim lMessages As New List(Of String)
                   Dim sSerial As String = Nothing
                   ' The handler drives the dialog in a fixed order: register with the key box
                   ' untouched, register with a made-up key, try the trial, then close. It stores
                   ' lbMessage after each click, so lMessages(0), (1) and (2) match the three
                   ' asserts below.
                   OnDialog(Of fRegPM)(Sub(r)
                                           sSerial = r.lbSerial.Text
                                           r.btnRegister.PerformClick()
                                           lMessages.Add(r.lbMessage.Text)
                                           r.txKey.Text = "ABCDEFG-STN-01DW-12345678901"
                                           r.btnRegister.PerformClick()
                                           lMessages.Add(r.lbMessage.Text)
                                           r.btnTrial.PerformClick()
                                           lMessages.Add(r.lbMessage.Text)
                                           r.btnClose.PerformClick()
                                       End Sub)
                   Click(fOld.picUnLock)
                   Pump()
                   ' The serial label must show sixteen word characters after its prefix, the same
                   ' length the registration test checks on clsVelbeVel.SerialNO.
                   Assert.Matches("Serial Number: \w{16}", sSerial)
                   Assert.Contains("enter your license key", lMessages(0))
                   Assert.Contains("could not be verified", lMessages(1))
                   Assert.Contains("could not be started", lMessages(2))
                   Assert.Equal(0, d.iLicLevel)
                   Dim fNew As fNote = d.NoteGUIs.Values.Single()
                   Assert.NotSame(fOld, fNew)
                   Assert.True(fNew.LicenseLocked)
                   Assert.StartsWith("Invalid License Key", fNew.txNoteRT.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Runs Register against a cleared test root for three codes. PSM and THM01 each bring up a
    ''' different dialog class, captioned with the app name plus a fixed suffix. XYZ, using the
    ''' shorter call, must also return True. Afterwards a fresh clsVelbeVel on the same root reports
    ''' a 16-character serial, which shows the install was recorded.
    ''' </summary>
    <Fact>
    Public Sub RegisterRecordsTheInstallAndPicksTheDialogByCode()
        UI.Run(Sub()
                   ClearRoot()
                   Dim sShown As New List(Of String)
                   For Each sCode As String In {"PSM", "THM01"}
                       ' A new handler is set inside the loop, just before the Register call it
                       ' belongs to; it records the concrete class name and caption, then closes
                       ' the window.
                       OnDialog(Of fRegPM)(Sub(r)
                                               sShown.Add(r.GetType.Name & " " & r.Text)
                                               r.btnClose.PerformClick()
                                           End Sub)
                       ' The last two arguments, False and 0.01, are passed only for these two
                       ' codes; the XYZ call below leaves them out.
                       Assert.True(New License().Register(IO.Path.GetTempPath, TEST_ROOT, "Test App", sCode, False, 0.01!))
                   Next
                   Assert.True(New License().Register(IO.Path.GetTempPath, TEST_ROOT, "Test App", "XYZ"))
                   ' PSM must show fPSRegister and THM01 fRegisterSimple, in that order; the XYZ
                   ' call adds no entry to sShown.
                   Assert.Equal({"fPSRegister Test App - SOFTWARE REGISTRATION", "fRegisterSimple Test App - SOFTWARE REGISTRATION"}, sShown)
                   Assert.Equal(16, New clsVelbeVel(TEST_ROOT, IO.Path.GetTempPath, "", "").SerialNO.Length)
                   ClearRoot()
               End Sub)
    End Sub

    ''' <summary>
    ''' With an empty path Register returns False, and the test expects exactly two message boxes,
    ''' both answered OK and collected in lTexts, to report what failed.
    ''' </summary>
    <Fact>
    Public Sub RegisterSaysWhatFailedAndReturnsFalse()
        UI.Run(Sub()
                   Dim lTexts As New List(Of String)
                   OnMessageBox("OK", lTexts, 2)
                   Assert.False(New License().Register("", TEST_ROOT, "Test App", "STN"))
                   Assert.Equal(2, lTexts.Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' Starting from an empty root, a new clsVelbeVel reports a new install and SaveNewInstall
    ''' records it. After a key is written straight into the registry, a second instance no longer
    ''' reports a new install, yet gives licence type 0 and 0 days left, and both Activate with the
    ''' stored key and StartTrial return False.
    ''' </summary>
    <Fact>
    Public Sub LicenceCheckRefusesWhateverIsStored()
        ClearRoot()
        Dim l As New clsVelbeVel(TEST_ROOT, IO.Path.GetTempPath, "", "")
        Assert.True(l.NewInstall)
        Assert.True(l.SaveNewInstall())
        ' The stored key has no dashes, unlike the one typed into fRegPM in the first test.
        RegValueWrite(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, TEST_ROOT, "License Key", "ABCDEFGSTN01DW12345678901234", False)
        ' Rebuilt so that the assertions below see the registry as it now stands.
        l = New clsVelbeVel(TEST_ROOT, IO.Path.GetTempPath, "", "")
        Assert.False(l.NewInstall)
        Assert.Equal(0, l.LicenseType)
        Assert.Equal(0, l.DaysLeft)
        Assert.False(l.Activate(l.LKey))
        Assert.False(l.StartTrial())
        ClearRoot()
    End Sub

    ''' <summary>
    ''' Fills the registry with a key, serial, time-limited serial and workstation id, then writes
    ''' three user files: UInfo.bin under CommonApplicationData, LUInfo.bin in the app folder and a
    ''' prefixed file in its parent. For each field the first non-blank value wins in that order.
    ''' The blank Company Name in UInfo.bin therefore falls through to Acme, First Name stays Ann,
    ''' and Last Name, City, State and Zip come only from the parent file.
    ''' </summary>
    <Fact>
    Public Sub LicenseInfoReadsRegistryAndUserFilesFirstNonBlankWins()
        ClearRoot()
        Dim sParent As String = IO.Path.Combine(IO.Path.GetTempPath, "velbeVelTest")
        Dim sApp As String = IO.Path.Combine(sParent, "app")
        IO.Directory.CreateDirectory(sApp)
        Dim sUInfo As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "cylaZa", "UInfo.bin")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sUInfo))
        Try
            Dim b64 As Boolean = Environment.Is64BitOperatingSystem
            ' These writes pass the OS bitness flag, whereas the clsVelbeVel test writes with
            ' False.
            RegValueWrite(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, TEST_ROOT, "License Key", "ABCDEFGSTNTLDW12345678901234", b64)
            RegValueWrite(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, TEST_ROOT, "Serial Number", "SN1", b64)
            RegValueWrite(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, TEST_ROOT, "Time Limited Serial Number", "TL1", b64)
            RegValueWrite(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, TEST_ROOT, "WStation ID", "WS1", b64)
            IO.File.WriteAllText(sUInfo, "Company Name=  " & vbLf & "First Name=Ann" & vbLf)
            ' Lower-case keys still count, since Company comes out as Acme from this file.
            IO.File.WriteAllText(IO.Path.Combine(sApp, "LUInfo.bin"), "company name=Acme" & vbLf & "first name=Bob" & vbLf)
            IO.File.WriteAllText(IO.Path.Combine(sParent, "pelroriaUInfo.bin"), "Company Name=Other" & vbLf & "Last Name=Lee" & vbLf & "City=Springfield" & vbLf & "State=IL" & vbLf & "Zip=62701")

            Dim l As New clsLicenseInfo(TEST_ROOT, sApp, "", "")
            Assert.Equal("SN1", l.SerialNO)
            Assert.Equal("WS1", l.WStationID)
            Assert.Equal(5, l.RegLKType)
            Assert.Equal("TL1", l.TLSerialNO)
            Assert.Equal("STN", l.ApplicationCode)
            ' User is first and last name joined by one space: Ann from UInfo.bin and Lee from the
            ' parent file. Bob in LUInfo.bin loses because a non-blank First Name was already
            ' found.
            Assert.Equal("Ann Lee", l.User)
            ' Company is the company name, a CRLF, then "City, State Zip"; Other in the parent
            ' file is ignored because Acme came first.
            Assert.Equal("Acme" & vbCrLf & "Springfield, IL 62701", l.Company)
            ' AppMajorVer must equal the text before the first dot of AppVersion.
            Assert.Equal(l.AppVersion.Split("."c)(0), l.AppMajorVer)

            ' Built with no arguments, the instance yields only separators: ",  " for Company,
            ' which is the comma and two spaces of the address part, and a single space for User.
            Dim lEmpty As New clsLicenseInfo()
            Assert.Equal(",  ", lEmpty.Company)
            Assert.Equal(" ", lEmpty.User)
            Assert.Equal("", lEmpty.ApplicationCode)
        Finally
            IO.File.Delete(sUInfo)
            IO.Directory.Delete(sParent, True)
            ClearRoot()
        End Try
    End Sub

    ''' <summary>
    ''' When the text comes in as the third argument with a wrong fourth argument, serial and
    ''' application code both stay blank, even though the text holds both fields.
    ''' </summary>
    <Fact>
    Public Sub LicenseInfoFromStringNeedsTheAccessCode()
        Dim l As New clsLicenseInfo("", "", "serial number=SN9" & vbLf & "application code=PSM", "wrong code")
        Assert.Equal("", l.SerialNO)
        Assert.Equal("", l.ApplicationCode)
    End Sub

    ''' <summary>
    ''' Checks only that the control gets a window handle and keeps its Text when it is hosted in a
    ''' shown form.
    ''' </summary>
    <Fact>
    Public Sub TransparentRichTextBoxIsAPlainRichTextBoxHere()
        UI.Run(Sub()
                   Dim f As New Form()
                   Dim t As New TransparentRichTextBox() With {.Dock = DockStyle.Fill, .Text = "note"}
                   f.Controls.Add(t)
                   f.Show()
                   Pump()
                   Assert.True(t.IsHandleCreated)
                   Assert.Equal("note", t.Text)
               End Sub)
    End Sub

End Class
