' Drive the main form's device read, write, partner and battery actions on the UI thread against a
' StandIn device, then check the form's controls and the StandIn's log. Each test either uses the
' default device.txt state or overrides a few lines through StandIn's arguments. It then calls
' Connect, or StartForm when no device is needed, invokes handlers directly with Nothing arguments
' and asserts afterwards, so each handler must finish its serial exchange before it returns. Log()
' returns everything printed so far, so an assertion that text is absent covers the whole test,
' not just the last call.
Imports System.IO

Public Class ReadDeviceTests
    <Fact>
    Sub ReadFillsADimmerType()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     form.butReadType_Click(Nothing, Nothing)
                     Assert.Equal("3.2", form.fwVer.Text)
                     ' The default state answers as firmware 3.2 and gives 3002, and the 2.9 case
                     ' below gives 2009, so the stored version is major times 1000 plus minor.
                     Assert.Equal(3002, form.DeviceFirmwareVersion)
                     Assert.Equal("", form.lblFWnote.Text)
                     Assert.Equal(4, form.DevType.SelectedIndex)
                     Assert.Equal("DMX4dim", form.DevType2.Text)
                     Assert.Equal("RC4S2-100123", form.SerNum.Text)
                     ' ID1 is expected as &H1A2C in its spinner and ID2 as the hex text 1A2D, one
                     ' and two above the ID0 of &H1A2B that Connect sets.
                     Assert.Equal(CDec(&H1A2C), form.UpDwnID1.Value)
                     Assert.Equal("1A2D", form.ID2U.Text)
                     Assert.Equal("5", form.ReturnedUnitNum.Text)
                     Assert.Equal("Stage Left", form.DevName.Text)
                     Assert.Equal(3, form.IDsel.SelectedIndex)
                     Assert.Equal({10D, 11D, 300D, 512D}, {form.dimAdmx.Value, form.dimBdmx.Value, form.dimCdmx.Value, form.dimDdmx.Value})
                     Assert.Equal({0, 1, 3, 2}, {form.DimAcurve.SelectedIndex, form.DimBcurve.SelectedIndex, form.DimCcurve.SelectedIndex, form.DimDcurve.SelectedIndex})
                     Assert.True(form.boxDimD.Enabled)
                     Assert.False(form.RFpow.Enabled)
                     ' A finished read leaves the progress bar at 100 and the indicator green; the
                     ' unheard-ID test below expects the opposite, 0 and red.
                     Assert.Equal(100, form.progBar.Value)
                     Assert.Equal(Drawing.Color.LimeGreen, form.conInd.BackColor)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub ReadFillsATransceiverAndOldFirmwareGetsTheNote()
        ' These lines are appended after device.txt, so the rest of the default state still
        ' applies.
        Using device As New StandIn("type = 2", "firmware = 2.9", "mode = 0", "rfpow = 4", "chgroups = 3", "serial = DX-7")
            OnUi(Sub()
                     Dim form = Connect()
                     form.butReadSettings_Click(Nothing, Nothing)
                     Assert.Equal(2009, form.DeviceFirmwareVersion)
                     ' Firmware 2.9 is expected to fill the note label, while 3.2 in the test
                     ' above leaves it empty.
                     Assert.NotEqual("", form.lblFWnote.Text)
                     Assert.Equal("DMXioR3 (buttons)", form.DevType2.Text)
                     Assert.Equal("DX-7", form.SerNum.Text)
                     Assert.Equal({0, 4, 3}, {form.TxRx.SelectedIndex, form.RFpow.SelectedIndex, form.ChGroups.SelectedIndex})
                     ' For this transceiver type the radio controls are enabled and dimmer box A
                     ' is not, the reverse of the dimmer type above, where RFpow is disabled.
                     Assert.True(form.TxRx.Enabled And form.RFpow.Enabled And form.ChGroups.Enabled And form.IDsel.Enabled)
                     Assert.False(form.boxDimA.Enabled)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub TypesPastTheListAreNamed()
        ' Type 6 has no entry in the DevType list, so that selection falls to index 0 while
        ' DevType2 still shows a name and dimmer D stays enabled.
        Using device As New StandIn("type = 6")
            OnUi(Sub()
                     Dim form = Connect()
                     form.ReadDevice()
                     Assert.Equal("DMX8dim", form.DevType2.Text)
                     Assert.Equal(0, form.DevType.SelectedIndex)
                     Assert.True(form.boxDimD.Enabled)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub ReadOnAnIdTheDeviceDoesNotHearClearsTheDisplay()
        ' With idsel = 0 the StandIn ignores the form's ID and logs that it was not heard; the
        ' read must then blank the fields instead of leaving earlier values.
        Using device As New StandIn("idsel = 0")
            OnUi(Sub()
                     Dim form = Connect()
                     form.ReadDevice()
                     Assert.Contains("not heard", device.Log())
                     Assert.Equal("", form.fwVer.Text)
                     Assert.Equal("", form.DevName.Text)
                     Assert.Equal(0, form.progBar.Value)
                     Assert.Equal(Drawing.Color.Red, form.conInd.BackColor)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub UnitNumberFramesReachOnlyThatUnit()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     ' Setting either unit-number spinner updates the module's UnitNum and mirrors
                     ' the value into the other spinner; the two halves of this test check both
                     ' directions.
                     form.UnitNumSettings.Value = 5
                     Assert.Equal(5, UnitNum)
                     Assert.Equal(5D, form.UnitNumDevType.Value)
                     form.ReadDevice()
                     Assert.Equal("Stage Left", form.DevName.Text)
                     ' The logged frame must include unit number 5, and no frame with the excluded
                     ' header may appear during the read.
                     Assert.Contains("frame: AA 5D 5 40", device.Log())
                     Assert.DoesNotContain("frame: AA 5F", device.Log())

                     form.UnitNumDevType.Value = 6
                     Assert.Equal(6D, form.UnitNumSettings.Value)
                     form.ReadDevice()
                     ' Unit 6 differs from the unit 5 that the default state reports in
                     ' ReturnedUnitNum, so the StandIn rejects the frame and the read clears the
                     ' name.
                     Assert.Contains("not for this unit", device.Log())
                     Assert.Equal("", form.DevName.Text)
                 End Sub)
        End Using
    End Sub
End Class

Public Class WriteDeviceTests
    <Fact>
    Sub SendSettingsWritesWhatADimmerTypeHas()
        Using device As New StandIn("type = 3")
            OnUi(Sub()
                     ' partner:=True checks chkReseller and runs Startup again before the port is
                     ' chosen.
                     Dim form = Connect(partner:=True)
                     form.ReadDevice()
                     form.dimAdmx.Value = 42
                     form.DimBcurve.SelectedIndex = 3
                     form.DevName.Text = "Rear"
                     form.butWriteSettings_Click(Nothing, Nothing)
                     Assert.Equal(100, form.progBar.Value)
                     Dim log As String = device.Log()
                     ' The spinner holds 42 but register 14 is expected to receive 41, while curve
                     ' index 3 for dimmer B reaches register 20 unchanged.
                     Assert.Contains("register 14 written: 41", log)
                     Assert.Contains("register 20 written: 3", log)
                     Assert.Contains("register 65 written: " & AscW("e"c), log)
                     Assert.Contains("register 13 written: 3", log)
                     ' Type 3 has no dimmers C and D, and no TX/RX.
                     Assert.DoesNotContain("register 22 written", log)
                     Assert.DoesNotContain("register 40 written", log)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub SendSettingsToADeviceThatDoesNotAnswerFails()
        OnUi(Sub()
                 Dim form = StartForm(partner:=True)
                 ' No StandIn runs here, so nothing answers; two retries bound the attempts before
                 ' the write reports the error and resets the progress bar.
                 form.ReadRetries.Value = 2
                 form.WriteSettings()
                 Assert.Equal("Error: Data Write Failed ", form.DebugSend.Text)
                 Assert.Equal(0, form.progBar.Value)
             End Sub)
    End Sub

    <Fact>
    Sub WriteIdsPassesForEachId()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect(partner:=True)
                     ' butClear fills ID1 and ID2 with the IDs after &H2000, which is why ID2F
                     ' reads 2002 once the write has run.
                     form.UpDwnID0.Value = &H2000
                     form.butClear_Click(Nothing, Nothing)
                     form.butWriteIDs_Click(Nothing, Nothing)
                     Assert.Equal({"PASS", "PASS", "PASS"}, {form.ID0conf.Text, form.ID1conf.Text, form.ID2conf.Text})
                     Assert.Equal("2002", form.ID2F.Text)
                     Assert.Contains("register 11 written: 32", device.Log())
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub SetUnitNumWritesTheChosenNumber()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     form.UnitNumSettings.Value = 9
                     ' Answering closes the confirmation box with OK and returns its caption, so
                     ' the click goes on to send unit 9.
                     Assert.Equal("Set Unit Num?", Answering(Sub() form.butSetUnitNum_Click(Nothing, Nothing)))
                     Assert.Contains("frame: AA 5F 27 9 1", device.Log())
                     ' The device now answers unit-number frames for unit 9.
                     form.DeviceFirmwareVersion = 3002
                     ' Before E2UNITNUM is read back with get_E2data8, DeviceFirmwareVersion is
                     ' set to 3002, the value that firmware 3.2 produced in the read test.
                     Assert.Equal(9, get_E2data8(E2UNITNUM))
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub ResetReachesTheDevice()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     form.butDevRes_Click(Nothing, Nothing)
                     Assert.Contains("hard reset", device.Log())
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub AddToDeviceListAddsTheDeviceOnScreen()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect(partner:=True)
                     Dim list As String = Path.Combine(Application.StartupPath, "DeviceList.txt")
                     ' The file is deleted first so lines from earlier runs cannot mix with the
                     ' one expected line: serial, type name, firmware, ID0 to ID2 in hex, unit
                     ' number and name.
                     File.Delete(list)
                     form.ReadDevice()
                     form.butAddToDevList_Click(Nothing, Nothing)
                     Assert.Equal({"RC4S2-100123,DMX4dim,3.2,1A2B,1A2C,1A2D,5,Stage Left"}, File.ReadAllLines(list))
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub SupportLinkOpensTheSite()
        OnUi(Sub()
                 Dim form = StartForm()
                 ' A fake xdg-open placed first on PATH writes its argument to a file, so the test
                 ' sees the URL the link launches without opening a browser.
                 Dim bin As String = Path.Combine(Path.GetTempPath(), "fake-xdg")
                 Dim opened As String = Path.Combine(bin, "opened")
                 Directory.CreateDirectory(bin)
                 File.Delete(opened)
                 File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & vbLf)
                 Process.Start("chmod", "+x " & bin & "/xdg-open").WaitForExit()
                 Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
                 form.supportLink_LinkClicked(Nothing, Nothing)
                 ' The launcher runs as a separate process, so the test waits before it reads the
                 ' file.
                 Threading.Thread.Sleep(1000)
                 Assert.Equal("http://www.stagelink.example", File.ReadAllText(opened).Trim())
             End Sub)
    End Sub
End Class

Public Class PartnerTests
    <Fact>
    Sub WriteTypeNeedsAType()
        OnUi(Sub()
                 Dim form = StartForm(partner:=True)
                 ' With no device type chosen, the click shows a box instead of writing, and the
                 ' box's caption is the result.
                 Assert.Equal("No Device Type", Answering(Sub() form.butWriteType_Click(Nothing, Nothing)))
             End Sub)
    End Sub

    <Fact>
    Sub WriteTypeAndSerialNumberThenAutoIncrement()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect(partner:=True)
                     form.DevType.SelectedIndex = 3
                     form.SerNum.Text = "AB999999"
                     form.chkAutoInc.Checked = True
                     form.butWriteType_Click(Nothing, Nothing)
                     Assert.Contains("register 43 written: 3", device.Log())
                     Assert.Contains("register 63 written: 32", device.Log())
                     ' Past 999999 the number wraps to 100000.
                     Assert.Equal("AB100000", form.SerNum.Text)
                     ' Decr_SerialNum reverses the wrap and takes AB100000 back to AB999999.
                     Decr_SerialNum()
                     Assert.Equal("AB999999", form.SerNum.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub ConsecutiveAndNextThreeIds()
        OnUi(Sub()
                 Dim form = StartForm(partner:=True)
                 ' From &HFFFE the following IDs would pass &HFFFF, and both are expected to stay
                 ' at &HFFFF rather than wrap to 0.
                 form.UpDwnID0.Value = &HFFFE
                 form.butClear_Click(Nothing, Nothing)
                 Assert.Equal({CDec(&HFFFF), CDec(&HFFFF)}, {form.UpDwnID1.Value, form.UpDwnID2.Value})
                 form.UpDwnID0.Value = &H10
                 form.butClear_Click(Nothing, Nothing)
                 ' butNext moves the three IDs past the current consecutive run, so &H10, &H11,
                 ' &H12 become &H13, &H14, &H15.
                 form.butNext_Click(Nothing, Nothing)
                 Assert.Equal({CDec(&H13), CDec(&H14), CDec(&H15)}, {form.UpDwnID0.Value, form.UpDwnID1.Value, form.UpDwnID2.Value})
             End Sub)
    End Sub
End Class

Public Class BatteryTests
    <Fact>
    Sub KeepAliveShowsTheBatteryOfAUnitNumberedDimmer()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     form.ReadDevice()
                     ' UnitNum is still 0 from StartForm, so a tick leaves the battery fields
                     ' blank and keeps the timer at 3000 ms.
                     form.timerKeepAlive_Tick(Nothing, Nothing)
                     Assert.Equal({"", "", ""}, {form.BattV.Text.Trim(), form.DegreesF.Text.Trim(), form.LoadAmps.Text.Trim()})
                     Assert.Equal(3000, form.timerKeepAlive.Interval)

                     form.UnitNumSettings.Value = 5
                     ' Once unit 5 is chosen, a tick shows volts, temperature and load from the
                     ' StandIn and shortens the interval to 333 ms.
                     form.timerKeepAlive_Tick(Nothing, Nothing)
                     Assert.Equal({"12.34", "75.5", "1.25"}, {form.BattV.Text, form.DegreesF.Text, form.LoadAmps.Text})
                     Assert.Equal(333, form.timerKeepAlive.Interval)

                     ' A unit that does not answer leaves the values and shows not connected.
                     form.UnitNumSettings.Value = 6
                     form.timerKeepAlive_Tick(Nothing, Nothing)
                     Assert.Equal("12.34", form.BattV.Text)
                     Assert.Equal(Drawing.Color.Red, form.conInd.BackColor)
                 End Sub)
        End Using
    End Sub
End Class
