' Startup prepares the main form by setting its title, rebuilding its tooltips, switching editing
' controls on or off according to the reseller checkbox, and resetting list selections to their
' defaults. The reseller branch must run after the title is set, because it appends to that title.
' After the defaults are applied, the routine calls unknown_connection, passes the COM port list
' to SetPortNameValues, and finally shows the communication ID in hexadecimal on lblID.
Imports System.IO.Ports

Partial Public Class TorreZo

    Inherits System.Windows.Forms.Form

    Public Sub Startup()
        ' The title is set first because the full-access branch below appends to whatever text is
        ' already here.
        Me.Text = "TorreZo " & Application.ProductVersion

        ' Clearing every tip first means a repeated call with the reseller box unchecked does not
        ' leave the F6–F12 and PageUp/PageDown tips on controls that are now disabled.
        ToolTip.RemoveAll()

        ToolTip.SetToolTip(Me.listCOM, "click COM port of TorreZo dongle")
        ' The tip goes on child control index 1 of each up-down, not on the up-down itself, so it
        ' appears when the pointer is over that inner child.
        ToolTip.SetToolTip(Me.updwnRF.Controls(1), "use the lowest possible" & vbCrLf & "setting (usually zero)")
        ToolTip.SetToolTip(Me.updwnComID.Controls(1), "must match the RC4Magic device ID")
        ' Both read buttons get the same F5 shortcut text.
        ToolTip.SetToolTip(Me.butReadType, "get all settings from RC4Magic device" & vbCrLf & "Shortcut: F5")
        ToolTip.SetToolTip(Me.butReadSettings, "get all settings from RC4Magic device" & vbCrLf & "Shortcut: F5")
        ToolTip.SetToolTip(Me.lev1.Controls(1), "double-click 0/100%")
        ToolTip.SetToolTip(Me.lev2.Controls(1), "double-click 0/100%")
        ToolTip.SetToolTip(Me.lev3.Controls(1), "double-click 0/100%")
        ToolTip.SetToolTip(Me.lev4.Controls(1), "double-click 0/100%")
        ToolTip.SetToolTip(Me.lev5.Controls(1), "double-click 0/100%")
        ToolTip.SetToolTip(Me.lev6.Controls(1), "double-click 0/100%")
        ToolTip.SetToolTip(Me.chase1, "include fader 1 in chase")
        ToolTip.SetToolTip(Me.chase2, "include fader 2 in chase")
        ToolTip.SetToolTip(Me.chase3, "include fader 3 in chase")
        ToolTip.SetToolTip(Me.chase4, "include fader 4 in chase")
        ToolTip.SetToolTip(Me.chase5, "include fader 5 in chase")
        ToolTip.SetToolTip(Me.chase6, "include fader 6 in chase")
        ToolTip.SetToolTip(Me.dmxch1.Controls(1), "fader 1 DMX channel")
        ToolTip.SetToolTip(Me.dmxch2.Controls(1), "fader 2 DMX channel")
        ToolTip.SetToolTip(Me.dmxch3.Controls(1), "fader 3 DMX channel")
        ToolTip.SetToolTip(Me.dmxch4.Controls(1), "fader 4 DMX channel")
        ToolTip.SetToolTip(Me.dmxch5.Controls(1), "fader 5 DMX channel")
        ToolTip.SetToolTip(Me.dmxch6.Controls(1), "fader 6 DMX channel")
        ToolTip.SetToolTip(Me.butID999, "Shortcut: F9")

        ToolTip.SetToolTip(Me.lblID, "Communicating with devices on this ID." & vbCrLf & "Change setting on PC Com tab.")

        ' Shortcut tips are added only for the controls that the branch below enables in reseller
        ' mode.
        If Me.chkReseller.Checked Then
            'the next lines create tooltips that describe a control on the main form when pointer hovers over control
            ToolTip.SetToolTip(Me.butWriteType, "Shortcut: F6")
            ToolTip.SetToolTip(Me.butWriteIDs, "Shortcut: F7")
            ToolTip.SetToolTip(Me.butWriteSettings, "Shortcut: F8")
            ToolTip.SetToolTip(Me.butID0, "Shortcut: F10")
            ToolTip.SetToolTip(Me.butID1, "Shortcut: F11")
            ToolTip.SetToolTip(Me.butID2, "Shortcut: F12")
            ToolTip.SetToolTip(Me.SerNumInc, "Shortcut: PageUp")
            ToolTip.SetToolTip(Me.SerNumDec, "Shortcut: PageDown")
        End If

        ' One checkbox drives the whole access level. Checked makes the write, serial-number and
        ' ID-list controls usable and lets the ID up-downs be edited.
        If Me.chkReseller.Checked Then
            Me.txtAccNotes.Text = "Authorized BRANODOR Partner use ONLY.  This release of TorreZo provides access to all system IDs and critical RC4Magic internal device settings. To avoid data collision and interference, do NOT operate this program at the same time and on the same ID as other nearby transmitters."
            Me.DevType.Enabled = True
            Me.butWriteType.Enabled = True
            Me.SerNumInc.Enabled = True
            Me.SerNumDec.Enabled = True
            Me.chkAutoInc.Enabled = True
            Me.butWriteIDs.Enabled = True
            Me.butWriteSettings.Enabled = True
            Me.butAddToDevList.Enabled = True
            Me.butNext.Enabled = True
            Me.butClear.Enabled = True
            Me.SerNum.ReadOnly = False
            Me.updwnComID.ReadOnly = False
            Me.updwnComID.Increment = 1
            Me.UpDwnID0.ReadOnly = False
            Me.UpDwnID0.Increment = 1
            Me.UpDwnID1.ReadOnly = False
            Me.UpDwnID1.Increment = 1
            Me.UpDwnID2.ReadOnly = False
            Me.UpDwnID2.Increment = 1
            Me.linkZoho.Visible = True
            Me.Text = Me.Text & " FULL ACCESS"
        Else
            Me.txtAccNotes.Text = "This version of TorreZo will transmit ONLY on the Public ID, and IDs read from RC4Magic devices.  To avoid data collision and interference, do NOT operate this program at the same time and on the same ID as other nearby transmitters."
            Me.DevType.Enabled = False
            Me.butWriteType.Enabled = False
            Me.SerNumInc.Enabled = False
            Me.SerNumDec.Enabled = False
            Me.chkAutoInc.Enabled = False
            Me.butWriteIDs.Enabled = False
            Me.butWriteSettings.Enabled = False
            Me.butAddToDevList.Enabled = False
            Me.butNext.Enabled = False
            Me.butClear.Enabled = False

            ' ReadOnly blocks typing, and an Increment of 0 makes the arrow buttons add nothing,
            ' so a value of 5 stays 5 when the user clicks up. Together they lock the IDs at
            ' whatever the code sets.
            Me.SerNum.ReadOnly = True
            Me.updwnComID.ReadOnly = True
            Me.updwnComID.Increment = 0
            Me.UpDwnID0.ReadOnly = True
            Me.UpDwnID0.Increment = 0
            Me.UpDwnID1.ReadOnly = True
            Me.UpDwnID1.Increment = 0
            Me.UpDwnID2.ReadOnly = True
            Me.UpDwnID2.Increment = 0
            Me.linkZoho.Visible = False
        End If

        ' Defaults are chosen by list position, so they depend on the item order in each list.
        ' TxRx takes its second entry, and the four curve lists take their third.
        Me.DevType.SelectedIndex = 0
        Me.DevType2.Text = ""
        Me.TxRx.SelectedIndex = 1
        Me.RFpow.SelectedIndex = 0
        Me.ChGroups.SelectedIndex = 0
        Me.IDsel.SelectedIndex = 0
        Me.DimAcurve.SelectedIndex = 2
        Me.DimBcurve.SelectedIndex = 2
        Me.DimCcurve.SelectedIndex = 2
        Me.DimDcurve.SelectedIndex = 2
        ' These calls run only after every default selection above is in place.
        unknown_connection()
        SetPortNameValues(Me.listCOM)
        ' The ID is shown in hexadecimal without padding, so a value of 255 reads "FF" and a value
        ' of 10 reads "A".
        lblID.Text = Hex(updwnComID.Value)
    End Sub

End Class
