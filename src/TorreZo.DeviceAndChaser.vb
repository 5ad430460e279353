Partial Public Class TorreZo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain text file, beside the program, that "Add to Device List File" adds a line to.
    ''' </summary>
    Const DEVICE_LIST_FILE As String = "DeviceList.txt"

    ' The site that supportLink's text names.
    Const SUPPORT_SITE As String = "http://www.stagelink.example"

#Region " Connection indicator "

    ' conInd shows the link state: green after a good reply, red after a failed transfer, and its
    ' designer colour LightGray while unknown.
    Sub is_connected()
        conInd.BackColor = Color.LimeGreen
        conInd.Refresh()
    End Sub

    Sub not_connected()
        conInd.BackColor = Color.Red
        conInd.Refresh()
    End Sub

    Sub unknown_connection()
        conInd.BackColor = Color.LightGray
        conInd.Refresh()
    End Sub

#End Region

#Region " Read and write device "

    ''' <summary>
    ''' Reads everything the device holds into the form. The configuration packet that
    ''' ACTION_SEND_CONFIG asks for is AA B3 major minor checksum, and the firmware version is
    ''' major * 1000 + minor. A communication error stops the read and leaves the display cleared.
    ''' </summary>
    Sub ReadDevice()
        Dim devTypeNum As Byte
        Dim txrxMode As Byte
        Dim value As Integer

        ComErrors = COM_NO_ERRORS
        progBar.Value = 0
        Call ClearDisplay()

        Call send_action(ACTION_SEND_CONFIG)
        Call RecConfigPacket(5)
        If ComErrors Then GoTo ErrOut
        DeviceFirmwareVersion = DataRecBuffer(2) * 1000 + DataRecBuffer(3)
        fwVer.Text = DataRecBuffer(2) & "." & DataRecBuffer(3)
        If (DeviceFirmwareVersion < 3000) Then
            lblFWnote.Text = "Unit Num: FW 3.0+"
        End If
        Call IncProgBar(2)

        devTypeNum = get_E2data8(E2DEVTYPE)
        If ComErrors Then GoTo ErrOut
        Select Case devTypeNum
            Case Is < DevType.Items.Count
                DevType.SelectedIndex = devTypeNum
                DevType2.Text = DevType.Items(devTypeNum)
            Case DEVTYPE_DMX6DIM
                DevType2.Text = "DMX6dim"
            Case DEVTYPE_DMX8DIM
                DevType2.Text = "DMX8dim"
            Case Else
                DevType2.Text = "type" & Str(devTypeNum)
        End Select

        Call ReadSerNum()
        If ComErrors Then GoTo ErrOut
        Call ReadIDs()
        If ComErrors Then GoTo ErrOut
        value = get_E2data8(E2UNITNUM)
        If ComErrors Then GoTo ErrOut
        ReturnedUnitNum.Text = value
        Call ReadDevName()
        If ComErrors Then GoTo ErrOut

        txrxMode = get_E2data8(E2MODE)
        If ComErrors Then GoTo ErrOut
        TxRx.SelectedIndex = LimitRange(txrxMode, 0, TxRx.Items.Count - 1)
        value = get_E2data8(E2RFPOW)
        If ComErrors Then GoTo ErrOut
        RFpow.SelectedIndex = LimitRange(value, 0, RFpow.Items.Count - 1)
        value = get_E2data8(E2CHGRPS)
        If ComErrors Then GoTo ErrOut
        ChGroups.SelectedIndex = LimitRange(value, 0, ChGroups.Items.Count - 1)
        value = get_E2data8(E2IDSEL)
        If ComErrors Then GoTo ErrOut
        IDsel.SelectedIndex = LimitRange(value, 0, IDsel.Items.Count - 1)

        ' The dimmer channel is stored from 0 and shown from 1, as WriteDimAdmx writes it.
        Dim dimDmx() As NumericUpDown = {dimAdmx, dimBdmx, dimCdmx, dimDdmx}
        Dim dimCurve() As ComboBox = {DimAcurve, DimBcurve, DimCcurve, DimDcurve}
        For i As Integer = 0 To 3
            value = get_E2data16(E2DIM0CHAN + i * 4)
            If ComErrors Then GoTo ErrOut
            dimDmx(i).Value = LimitRange(value + 1, 1, 512)
            value = get_E2data8(E2DIM0CURVE + i * 4)
            If ComErrors Then GoTo ErrOut
            dimCurve(i).SelectedIndex = LimitRange(value, 0, dimCurve(i).Items.Count - 1)
        Next i

        Call EnableBoxes(devTypeNum, txrxMode)
        progBar.Value = 100
        Exit Sub

ErrOut:
        Call ClearDisplay()
        progBar.Value = 0
    End Sub

    ''' <summary>
    ''' Writes what the device type has: the boxes that EnableBoxes enables for it, then the name.
    ''' </summary>
    Sub WriteSettings()
        Dim devTypeNum As Integer = DevType.SelectedIndex
        Dim writes As New List(Of Action)

        ComErrors = COM_NO_ERRORS
        send_action(0)
        progBar.Value = 10

        If (devTypeNum = 2) Then
            writes.AddRange(New Action() {AddressOf WriteTxRx, AddressOf WriteRFpow, AddressOf WriteChGroups})
        End If
        If (devTypeNum >= 2) Then
            writes.Add(AddressOf WriteIDsel)
        End If
        If (devTypeNum >= 3) Then
            writes.AddRange(New Action() {AddressOf WriteDimAdmx, AddressOf WriteDimAcurve, AddressOf WriteDimBdmx, AddressOf WriteDimBcurve})
        End If
        If (devTypeNum >= 4) Then
            writes.AddRange(New Action() {AddressOf WriteDimCdmx, AddressOf WriteDimCcurve, AddressOf WriteDimDdmx, AddressOf WriteDimDcurve})
        End If
        writes.Add(AddressOf WriteDevName)

        For Each write As Action In writes
            write()
            If ComErrors Then GoTo ErrOut
            Call IncProgBar(2)
        Next write
        progBar.Value = 100
        Exit Sub

ErrOut:
        DebugSend.Text = "Error: Data Write Failed "
        DebugSend.Refresh()
        progBar.Value = 0
        progBar.Refresh()
    End Sub

    ''' <summary>
    ''' Asks a unit-numbered device for its battery reading: AA B4, then the voltage, degrees F
    ''' and load current, each 16 bits in hundredths with the high byte first, then the checksum.
    ''' </summary>
    Sub readVFA()
        ComErrors = COM_NO_ERRORS
        Call send_action(ACTION_GET_BATTV)
        Call RecConfigPacket(9)
        If ComErrors Then Exit Sub

        BattV.Text = Format(Make16(DataRecBuffer(2), DataRecBuffer(3)) / 100, "0.00")
        DegreesF.Text = Format(Make16(DataRecBuffer(4), DataRecBuffer(5)) / 100, "0.0")
        LoadAmps.Text = Format(Make16(DataRecBuffer(6), DataRecBuffer(7)) / 100, "0.00")
    End Sub

    Sub butReadSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReadSettings.Click
        Call ReadDevice()
    End Sub

    Sub butWriteSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWriteSettings.Click
        Call WriteSettings()
    End Sub

    Sub butWriteIDs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWriteIDs.Click
        Call DoWriteIDs()
    End Sub

    Sub butID0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butID0.Click
        Call SetSysID(UpDwnID0.Value)
    End Sub

    Sub butID1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butID1.Click
        Call SetSysID(UpDwnID1.Value)
    End Sub

    Sub butID2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butID2.Click
        Call SetSysID(UpDwnID2.Value)
    End Sub

    ' The two Unit Num boxes choose the unit to talk to and show the same number.
    Sub UnitNumDevType_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitNumDevType.ValueChanged
        UnitNum = UnitNumDevType.Value
        UnitNumSettings.Value = UnitNumDevType.Value
    End Sub

    Sub UnitNumSettings_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitNumSettings.ValueChanged
        UnitNum = UnitNumSettings.Value
        UnitNumDevType.Value = UnitNumSettings.Value
    End Sub

    Sub butSetUnitNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSetUnitNum.Click
        Call WriteUnitNum()
    End Sub

    Sub butDevRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDevRes.Click
        Call DeviceHardReset()
    End Sub

    Sub butAddToDevList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddToDevList.Click
        Call WriteDeviceToList(IO.Path.Combine(Application.StartupPath, DEVICE_LIST_FILE), _
            SerNum.Text & "," & DevType2.Text & "," & fwVer.Text & "," & Hex(UpDwnID0.Value) & "," & _
            Hex(UpDwnID1.Value) & "," & Hex(UpDwnID2.Value) & "," & ReturnedUnitNum.Text & "," & DevName.Text)
    End Sub

    Sub supportLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles supportLink.LinkClicked
        ' Mono cannot hand a URL to the shell (Process.Start throws "Cannot find the specified
        ' file"), so on Unix the site goes to xdg-open.
        If (Environment.OSVersion.Platform = PlatformID.Unix) Then
            Process.Start(New ProcessStartInfo("xdg-open", SUPPORT_SITE) With {.UseShellExecute = False})
        Else
            Process.Start(SUPPORT_SITE)
        End If
    End Sub

#End Region

#Region " Virtual TX chaser "

    ''' <summary>
    ''' Called on every TimerVTX tick. ChaseLev counts up by chaseSpeed each tick; at 100 the
    ''' current fader's step ends (fade up ends off, fade down ends on, iterate passes full level
    ''' on) and ChaseChan moves to the next fader chosen with chase1..chase6.
    ''' </summary>
    Sub Chaser()
        Dim levels() As NumericUpDown = {lev1, lev2, lev3, lev4, lev5, lev6}
        Dim chosen() As CheckBox = {chase1, chase2, chase3, chase4, chase5, chase6}

        If (ChaseMode = CHASE_OFF) Then Exit Sub

        For i As Integer = 1 To 6
            If chosen(ChaseChan - 1).Checked Then Exit For
            ChaseChan = ChaseChan Mod 6 + 1
            ChaseLev = 0
        Next i
        If Not chosen(ChaseChan - 1).Checked Then Exit Sub

        ChaseLev = LimitRange(ChaseLev + chaseSpeed.Value * CHASE_MULT, 0, 100)
        Select Case ChaseMode
            Case CHASE_FADEUP
                levels(ChaseChan - 1).Value = ChaseLev
            Case CHASE_FADEDWN
                levels(ChaseChan - 1).Value = 100 - ChaseLev
            Case CHASE_NEXTCHAN
                levels(ChaseChan - 1).Value = 100
        End Select

        If (ChaseLev >= 100) Then
            If (ChaseMode = CHASE_FADEDWN) Then
                levels(ChaseChan - 1).Value = 100
            Else
                levels(ChaseChan - 1).Value = 0
            End If
            ChaseChan = ChaseChan Mod 6 + 1
            ChaseLev = 0
        End If
    End Sub

    Sub selSwCh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selSwCh.Click
        ChaseMode = (ChaseMode + 1) Mod (CHASE_NEXTCHAN + 1)
        ChaseLev = 0
    End Sub

    Sub allOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allOn.Click
        For Each level As NumericUpDown In New NumericUpDown() {lev1, lev2, lev3, lev4, lev5, lev6}
            level.Value = 100
        Next level
    End Sub

    Sub allOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allOff.Click
        For Each level As NumericUpDown In New NumericUpDown() {lev1, lev2, lev3, lev4, lev5, lev6}
            level.Value = 0
        Next level
    End Sub

#End Region

End Class
