Imports System.IO
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on its own STA thread, as the program's UI thread, with a new main form
''' (My.Forms.TorreZo of the program) and a stand-in device (stubs/device.sh) on a pty.
''' </summary>
Public Module Bench
    Public Const Port As String = "/dev/ttyUSB8"
    Public ReadOnly Root As String = FindRoot()

    Function FindRoot() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "stubs", "device.sh"))
            dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Return dir
    End Function

    Sub OnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         Dim form = Global.TorreZo.My.MyProject.Forms.TorreZo
                                         form.SerialPort.Close()
                                         form.Dispose()
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The program's main form as it starts: Load runs Startup.</summary>
    Function StartForm(Optional ByVal partner As Boolean = False) As Global.TorreZo.TorreZo
        ClearxbType()
        UnitNum = 0
        Dim form = Global.TorreZo.My.MyProject.Forms.TorreZo
        form.Show()
        If partner Then
            form.chkReseller.Checked = True
            form.Startup()
        End If
        Return form
    End Function

    ''' <summary>Chooses the stand-in's port and changes to the Device Type tab, which sets up the radio.</summary>
    Function Connect(Optional ByVal partner As Boolean = False) As Global.TorreZo.TorreZo
        Dim form = StartForm(partner)
        form.listCOM.SelectedItem = Port
        form.tabs.SelectedIndex = 1
        form.UpDwnID0.Value = &H1A2B
        form.tabs_Click(Nothing, Nothing)
        form.timerKeepAlive.Enabled = False
        Return form
    End Function

    ''' <summary>Runs body, answers the message box it shows with OK and returns its caption.</summary>
    Function Answering(ByVal body As Action) As String
        Dim caption As String = Nothing
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms
                                       If box.Modal Then
                                           caption = box.Text
                                           box.DialogResult = DialogResult.OK
                                           timer.Stop()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        body()
        timer.Stop()
        Return caption
    End Function

    ''' <summary>The stand-in device, from stubs/device.txt with some lines changed.</summary>
    Public Class StandIn
        Implements IDisposable
        Public ReadOnly LogPath As String = Path.GetTempFileName()
        Private ReadOnly socat As Process

        Sub New(ByVal ParamArray changes() As String)
            Dim state As String = Path.GetTempFileName()
            File.WriteAllLines(state, File.ReadAllLines(Path.Combine(Root, "stubs", "device.txt")).Concat(changes))
            socat = Process.Start(New ProcessStartInfo("bash", String.Format("-c ""exec '{0}/stubs/device.sh' '{1}' {2} 2>'{3}'""", Root, state, Port, LogPath)) With {.UseShellExecute = False})
            Dim waited As Integer = 0
            Do Until (File.Exists(Port) AndAlso Log().Contains("state from")) Or waited > 20000
                Thread.Sleep(100)
                waited += 100
            Loop
        End Sub

        ''' <summary>What the stand-in has printed, after a moment for the frames in flight.</summary>
        Function Log() As String
            Thread.Sleep(200)
            Using reader As New StreamReader(New FileStream(LogPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                Return reader.ReadToEnd()
            End Using
        End Function

        Sub Dispose() Implements IDisposable.Dispose
            Process.Start("kill", socat.Id.ToString()).WaitForExit()
            socat.WaitForExit(5000)
        End Sub
    End Class
End Module
