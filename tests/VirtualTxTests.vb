''' <summary>
''' Drive the main form's virtual transmitter faders, the chaser and the all on and all off buttons,
''' then check the fader levels or the StandIn's log. The test turns the VTX timer off after the tab
''' starts it, so TimerVTX_Tick and Chaser run only when the test calls them, and each call is one
''' step. Levels gathers the six level spinners so that each assertion compares all the faders at
''' once.
''' </summary>
Public Class VirtualTxTests
    Shared Function Levels(ByVal form As Global.TorreZo.TorreZo) As Decimal()
        Return {form.lev1.Value, form.lev2.Value, form.lev3.Value, form.lev4.Value, form.lev5.Value, form.lev6.Value}
    End Function

    <Fact>
    Sub FaderLevelsReachTheDevice()
        Using device As New StandIn()
            OnUi(Sub()
                     Dim form = Connect()
                     form.tabs.SelectedIndex = 3
                     form.tabs_Click(Nothing, Nothing)
                     form.TimerVTX.Enabled = False
                     form.dmxch1.Value = 1
                     form.dmxch2.Value = 130
                     form.lev1.Value = 100
                     form.lev2.Value = 50
                     For tick As Integer = 1 To 4
                         form.TimerVTX_Tick(Nothing, Nothing)
                         Threading.Thread.Sleep(20)
                     Next
                     Threading.Thread.Sleep(200)
                     Dim log As String = device.Log()
                     ' Level 100 on channel 1 is held as 255, and level 50 on channel 130 as 127,
                     ' which is 127.5 rounded down.
                     Assert.Contains("levels now held: ch1=255 ch130=127", log)
                     Assert.Contains("DMX configuration: period 24500, 513 channels", log)
                     Assert.Contains("frame: AA 52", log)
                     Assert.DoesNotContain("frame: AA 51", log)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Sub ChaseModesMoveTheChosenFaders()
        OnUi(Sub()
                 Dim form = StartForm()
                 form.chase1.Checked = False
                 form.chase2.Checked = True
                 form.chase4.Checked = True
                 form.chaseSpeed.Value = 10
                 form.lev6.Value = 30

                 ' Mode 0 changes nothing.
                 form.Chaser()
                 Assert.Equal({0D, 0D, 0D, 0D, 0D, 30D}, Levels(form))

                 ' In mode 1 each call raises the current checked fader by chaseSpeed, so lev2 is
                 ' 50 with its slider at 127 after five calls; after twelve calls lev2 is back at
                 ' 0 and lev4, the next checked chase, is at 20.
                 form.selSwCh_Click(Nothing, Nothing)   ' fade up and off
                 For tick As Integer = 1 To 5
                     form.Chaser()
                 Next
                 Assert.Equal({0D, 50D, 0D, 0D, 0D, 30D}, Levels(form))
                 Assert.Equal(127, form.slide2.Value)
                 For tick As Integer = 1 To 7
                     form.Chaser()
                 Next
                 Assert.Equal({0D, 0D, 0D, 20D, 0D, 30D}, Levels(form))

                 ' In mode 2 the first call puts lev4 at 90; after ten more calls lev4 is at 100
                 ' and lev2 has reached 90.
                 form.selSwCh_Click(Nothing, Nothing)   ' fade down and on
                 Assert.Equal(2, form.ChaseMode)
                 form.Chaser()
                 Assert.Equal(90D, form.lev4.Value)
                 For tick As Integer = 1 To 10
                     form.Chaser()
                 Next
                 Assert.Equal({0D, 90D, 0D, 100D, 0D, 30D}, Levels(form))

                 ' In mode 3, ten calls leave lev2 at 0 and lev4 at 100, and one more call keeps
                 ' lev4 at 100.
                 form.selSwCh_Click(Nothing, Nothing)   ' iterate channels
                 For tick As Integer = 1 To 10
                     form.Chaser()
                 Next
                 Assert.Equal({0D, 0D, 0D, 100D, 0D, 30D}, Levels(form))
                 form.Chaser()
                 Assert.Equal(100D, form.lev4.Value)

                 ' A fourth click brings ChaseMode back to 0, so the modes cycle from 0 to 3.
                 form.selSwCh_Click(Nothing, Nothing)
                 Assert.Equal(0, form.ChaseMode)
             End Sub)
    End Sub

    <Fact>
    Sub AllOnAndAllOff()
        OnUi(Sub()
                 Dim form = StartForm()
                 form.allOn_Click(Nothing, Nothing)
                 Assert.Equal({100D, 100D, 100D, 100D, 100D, 100D}, Levels(form))
                 ' A level of 100 corresponds to a slider value of 255.
                 Assert.Equal(255, form.slide6.Value)
                 form.allOff_Click(Nothing, Nothing)
                 Assert.Equal({0D, 0D, 0D, 0D, 0D, 0D}, Levels(form))
             End Sub)
    End Sub
End Class
