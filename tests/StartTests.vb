' Check the main form's state after Load, the serial port choice, the radio ID setup done by the
' Device Type tab and the ID buttons, the decimal or hex packet display and the settings kept
' between starts. Tests that use a port create a StandIn first, so its pty exists before the form
' lists ports; the other tests use StartForm alone. Some tests change the saved radio ID or
' settings and put them back at the end, because later starts, such as StartShowsStartupState,
' expect the ID 999.
Imports System.Text.RegularExpressions

Public Class StartTests
    <Fact>
    Sub StartShowsStartupState()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = StartForm()
                     Assert.False(form.chkReseller.Checked)
                     Assert.False(form.butWriteIDs.Enabled)
                     Assert.Equal("999", form.lblID.Text)
                     Assert.Equal(1, form.TxRx.SelectedIndex)
                     Assert.Equal(2, form.DimAcurve.SelectedIndex)
                     ' The StandIn creates the port before StartForm, so the list built at load
                     ' can include it.
                     Assert.Contains(Port, form.listCOM.Items.Cast(Of String)())
                     Assert.Equal(Drawing.Color.LightGray, form.conInd.BackColor)
                     Assert.StartsWith("TorreZo 2.0.0.5", form.Text)
                 End Sub)
        End Using
    End Sub
End Class

Public Class PcComTests
    <Fact>
    Sub ChoosingThePortOpensIt()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = StartForm()
                     ' Selecting the item is the only step here, and the port is expected to open
                     ' from that alone.
                     form.listCOM.SelectedItem = Port
                     Assert.Equal("Port is Open", form.ComStatus.Text)
                     Assert.Equal(Port, form.lblCOM.Text)
                     Assert.True(form.SerialPort.IsOpen)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub APortThatCannotOpenShowsTheProblem()
        OnUi(Sub()
                 Dim form = StartForm()
                 ' Opening a port with no device behind it shows an error box, which Answering
                 ' closes; the debug line keeps the problem text and the port stays closed.
                 Assert.Equal("COM Port Problem", Answering(Sub() form.OpenSerialPort("/dev/ttyUSB7")))
                 Assert.Equal("COM Port Problem:", form.DebugSend.Text)
                 Assert.False(form.SerialPort.IsOpen)
             End Sub)
    End Sub
End Class

Public Class RadioTests
    <Fact>
    Sub DeviceTabsSetUpTheRadioAndClosingDisablesIt()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     ' Connect's tab change sends the public ID 999 and the node name to the
                     ' radio, and closing the form sends ID 0 and closes the port.
                     Assert.Contains("dongle: ATID 999", device.Log())
                     Assert.Contains("dongle: ATNI RC4M_S2_TX", device.Log())
                     form.Close()
                     Assert.Contains("dongle: ATID 0", device.Log())
                     Assert.False(form.SerialPort.IsOpen)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub PublicIdSetsTheIdAndIdChangesSetUpTheRadioAgain()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     form.updwnComID.Value = &H1A2B
                     Assert.Equal("1A2B", form.lblID.Text)
                     form.butID999_Click(Nothing, Nothing)
                     ' butID999 sets the spinner to 2457, which is &H999, and the label shows that
                     ' value in hex as 999.
                     Assert.Equal(2457D, form.updwnComID.Value)
                     Assert.Equal("999", form.lblID.Text)
                     ' Another tab click repeats the radio setup, so the log now holds ATID 999
                     ' twice.
                     form.tabs_Click(Nothing, Nothing)
                     Assert.Equal(2, Regex.Matches(device.Log(), "ATID 999").Count)

                     form.updwnRF.Value = 2
                     form.updwnComID.Value = &H1A2B
                     ' TorreZo_KeyDown is not public, so reflection calls it with F9; that resets
                     ' the ID to 999 and sends the setup a third time, this time with the power
                     ' level from updwnRF.
                     form.GetType().GetMethod("TorreZo_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form, New KeyEventArgs(Keys.F9)})
                     Assert.Equal("999", form.lblID.Text)
                     Assert.Equal(3, Regex.Matches(device.Log(), "ATID 999").Count)
                     Assert.Contains("ATPL  2", device.Log())
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub UserIdButtonsUseTheUserIds()
        OnUi(Sub()
                 Dim form = StartForm()
                 form.UpDwnID0.Value = &H100
                 form.UpDwnID1.Value = &H101
                 form.UpDwnID2.Value = &HFFFF
                 form.butID1_Click(Nothing, Nothing)
                 Assert.Equal("101", form.lblID.Text)
                 form.butID0_Click(Nothing, Nothing)
                 Assert.Equal("100", form.lblID.Text)
                 ' An unset ID (FFFF) is refused.
                 form.butID2_Click(Nothing, Nothing)
                 Assert.Equal("100", form.lblID.Text)
                 ' The ID is a setting that the next start keeps.
                 form.butID999_Click(Nothing, Nothing)
             End Sub)
    End Sub

    <Fact>
    Sub DecAndHexShowThePackets()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     send_action_legacy(0)
                     Assert.Equal(" 170 94 0 0 247", form.DebugSend.Text)
                     form.DiagHex.Checked = True
                     ' Checking DiagHex clears the debug line, and the same packet then shows in
                     ' hex: 170, 94 and 247 are AA, 5E and F7.
                     Assert.Equal("", form.DebugSend.Text)
                     send_action_legacy(0)
                     Assert.Equal(" AA 5E 0 0 F7", form.DebugSend.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub UnsetIdsShowTheFirstTimeMessage()
        OnUi(Sub()
                 Dim form = StartForm()
                 form.UpDwnID0.Value = &HFFFF
                 form.tabs.SelectedIndex = 0
                 ' An ID0 of &HFFFF counts as unset and makes the click on tab 0 show a box; once
                 ' ID0 is set, no box opens and Answering returns Nothing.
                 Assert.Equal("Read RC4Magic Series 2 System IDs", Answering(Sub() form.tabs_Click(Nothing, Nothing)))
                 form.UpDwnID0.Value = &H1A2B
                 Assert.Null(Answering(Sub() form.tabs_Click(Nothing, Nothing)))
             End Sub)
    End Sub
End Class

Public Class SettingsTests
    <Fact>
    Sub IdAndChannelSettingsAreKeptToTheNextStart()
        OnUi(Sub()
                 Dim form = StartForm()
                 form.tabs.SelectedIndex = 1
                 form.UpDwnID1.Value = &H4321
                 form.tabs.SelectedIndex = 3
                 form.dmxch3.Value = 77
                 ' Saving, reloading and disposing the form lets StartForm get a new default form
                 ' instance, which loads the saved values.
                 Global.TorreZo.My.MySettings.Default.Save()
                 Global.TorreZo.My.MySettings.Default.Reload()
                 form.Dispose()
                 form = StartForm()
                 Assert.Equal(CDec(&H4321), form.UpDwnID1.Value)
                 Assert.Equal(77D, form.dmxch3.Value)
                 ' ID1 and DMX channel 3 are reset and saved again so that later starts see the
                 ' values the other tests expect.
                 Global.TorreZo.My.MySettings.Default.ID1 = &HFFFF
                 Global.TorreZo.My.MySettings.Default.DMXch3 = 3
                 Global.TorreZo.My.MySettings.Default.Save()
             End Sub)
    End Sub
End Class
