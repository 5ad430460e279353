Partial Class TorreZo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TorreZo))
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabCOM = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkReseller = New System.Windows.Forms.CheckBox()
        Me.listCOM = New System.Windows.Forms.ListBox()
        Me.ComStatus = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.butID2 = New System.Windows.Forms.Button()
        Me.butID1 = New System.Windows.Forms.Button()
        Me.PacketReadDelay = New System.Windows.Forms.NumericUpDown()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.E2WriteTime = New System.Windows.Forms.NumericUpDown()
        Me.WriteRetries = New System.Windows.Forms.NumericUpDown()
        Me.ReadRetries = New System.Windows.Forms.NumericUpDown()
        Me.butID0 = New System.Windows.Forms.Button()
        Me.updwnComID = New System.Windows.Forms.NumericUpDown()
        Me.butID999 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.updwnRF = New System.Windows.Forms.NumericUpDown()
        Me.txtAccNotes = New System.Windows.Forms.TextBox()
        Me.tabIDs = New System.Windows.Forms.TabPage()
        Me.UnitNumDevType = New System.Windows.Forms.NumericUpDown()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.butReadType = New System.Windows.Forms.Button()
        Me.DevType = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.boxTypeSer = New System.Windows.Forms.GroupBox()
        Me.SerNumDec = New System.Windows.Forms.Button()
        Me.lblFWnote = New System.Windows.Forms.Label()
        Me.linkZoho = New System.Windows.Forms.LinkLabel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.butNext = New System.Windows.Forms.Button()
        Me.fwVer = New System.Windows.Forms.TextBox()
        Me.butClear = New System.Windows.Forms.Button()
        Me.chkAutoInc = New System.Windows.Forms.CheckBox()
        Me.ID2U = New System.Windows.Forms.Label()
        Me.ID2F = New System.Windows.Forms.Label()
        Me.SerNumInc = New System.Windows.Forms.Button()
        Me.ID1U = New System.Windows.Forms.Label()
        Me.butWriteType = New System.Windows.Forms.Button()
        Me.ID1F = New System.Windows.Forms.Label()
        Me.ID0U = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ID0F = New System.Windows.Forms.Label()
        Me.ID2conf = New System.Windows.Forms.Label()
        Me.SerNum = New System.Windows.Forms.TextBox()
        Me.ID1conf = New System.Windows.Forms.Label()
        Me.ID0conf = New System.Windows.Forms.Label()
        Me.UpDwnID0 = New System.Windows.Forms.NumericUpDown()
        Me.UpDwnID1 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UpDwnID2 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butWriteIDs = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabBRANODOR = New System.Windows.Forms.TabPage()
        Me.Albl = New System.Windows.Forms.Label()
        Me.LoadAmps = New System.Windows.Forms.TextBox()
        Me.Flbl = New System.Windows.Forms.Label()
        Me.DegreesF = New System.Windows.Forms.TextBox()
        Me.Vlbl = New System.Windows.Forms.Label()
        Me.butSetUnitNum = New System.Windows.Forms.Button()
        Me.BattV = New System.Windows.Forms.TextBox()
        Me.DevType2 = New System.Windows.Forms.TextBox()
        Me.butAddToDevList = New System.Windows.Forms.Button()
        Me.butWriteSettings = New System.Windows.Forms.Button()
        Me.butReadSettings = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.UnitNumSettings = New System.Windows.Forms.NumericUpDown()
        Me.boxDimC = New System.Windows.Forms.GroupBox()
        Me.dimCdmx = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DimCcurve = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.boxDimD = New System.Windows.Forms.GroupBox()
        Me.dimDdmx = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DimDcurve = New System.Windows.Forms.ComboBox()
        Me.boxDimB = New System.Windows.Forms.GroupBox()
        Me.dimBdmx = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.DimBcurve = New System.Windows.Forms.ComboBox()
        Me.boxDimA = New System.Windows.Forms.GroupBox()
        Me.dimAdmx = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.DimAcurve = New System.Windows.Forms.ComboBox()
        Me.boxDeviceSysSettings = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ReturnedUnitNum = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.DevName = New System.Windows.Forms.TextBox()
        Me.txtCommon = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxRx = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ChGroups = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.RFpow = New System.Windows.Forms.ComboBox()
        Me.IDsel = New System.Windows.Forms.ComboBox()
        Me.tabTX = New System.Windows.Forms.TabPage()
        Me.contMaster = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chaseSpeed = New System.Windows.Forms.TrackBar()
        Me.selSwCh = New System.Windows.Forms.Button()
        Me.allOn = New System.Windows.Forms.Button()
        Me.allOff = New System.Windows.Forms.Button()
        Me.cont6 = New System.Windows.Forms.GroupBox()
        Me.chase6 = New System.Windows.Forms.CheckBox()
        Me.slide6 = New System.Windows.Forms.TrackBar()
        Me.lev6 = New System.Windows.Forms.NumericUpDown()
        Me.dmxch6 = New System.Windows.Forms.NumericUpDown()
        Me.cont5 = New System.Windows.Forms.GroupBox()
        Me.chase5 = New System.Windows.Forms.CheckBox()
        Me.slide5 = New System.Windows.Forms.TrackBar()
        Me.lev5 = New System.Windows.Forms.NumericUpDown()
        Me.dmxch5 = New System.Windows.Forms.NumericUpDown()
        Me.cont4 = New System.Windows.Forms.GroupBox()
        Me.chase4 = New System.Windows.Forms.CheckBox()
        Me.slide4 = New System.Windows.Forms.TrackBar()
        Me.lev4 = New System.Windows.Forms.NumericUpDown()
        Me.dmxch4 = New System.Windows.Forms.NumericUpDown()
        Me.cont3 = New System.Windows.Forms.GroupBox()
        Me.chase3 = New System.Windows.Forms.CheckBox()
        Me.slide3 = New System.Windows.Forms.TrackBar()
        Me.lev3 = New System.Windows.Forms.NumericUpDown()
        Me.dmxch3 = New System.Windows.Forms.NumericUpDown()
        Me.cont2 = New System.Windows.Forms.GroupBox()
        Me.chase2 = New System.Windows.Forms.CheckBox()
        Me.slide2 = New System.Windows.Forms.TrackBar()
        Me.lev2 = New System.Windows.Forms.NumericUpDown()
        Me.dmxch2 = New System.Windows.Forms.NumericUpDown()
        Me.cont1 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.chase1 = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.slide1 = New System.Windows.Forms.TrackBar()
        Me.lev1 = New System.Windows.Forms.NumericUpDown()
        Me.dmxch1 = New System.Windows.Forms.NumericUpDown()
        Me.DebugRec = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.diagDec = New System.Windows.Forms.RadioButton()
        Me.DiagHex = New System.Windows.Forms.RadioButton()
        Me.timerKeepAlive = New System.Windows.Forms.Timer(Me.components)
        Me.TimerVTX = New System.Windows.Forms.Timer(Me.components)
        Me.conInd = New System.Windows.Forms.Button()
        Me.recRetries = New System.Windows.Forms.Label()
        Me.sendRetries = New System.Windows.Forms.Label()
        Me.progBar = New System.Windows.Forms.ProgressBar()
        Me.supportLink = New System.Windows.Forms.LinkLabel()
        Me.DebugSend = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblCOM = New System.Windows.Forms.Label()
        Me.butDevRes = New System.Windows.Forms.Button()
        Me.tabs.SuspendLayout()
        Me.tabCOM.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PacketReadDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.E2WriteTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WriteRetries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadRetries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updwnComID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updwnRF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabIDs.SuspendLayout()
        CType(Me.UnitNumDevType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxTypeSer.SuspendLayout()
        CType(Me.UpDwnID0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDwnID1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDwnID2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBRANODOR.SuspendLayout()
        CType(Me.UnitNumSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxDimC.SuspendLayout()
        CType(Me.dimCdmx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxDimD.SuspendLayout()
        CType(Me.dimDdmx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxDimB.SuspendLayout()
        CType(Me.dimBdmx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxDimA.SuspendLayout()
        CType(Me.dimAdmx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxDeviceSysSettings.SuspendLayout()
        Me.tabTX.SuspendLayout()
        Me.contMaster.SuspendLayout()
        CType(Me.chaseSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cont6.SuspendLayout()
        CType(Me.slide6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lev6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dmxch6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cont5.SuspendLayout()
        CType(Me.slide5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lev5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dmxch5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cont4.SuspendLayout()
        CType(Me.slide4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lev4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dmxch4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cont3.SuspendLayout()
        CType(Me.slide3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lev3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dmxch3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cont2.SuspendLayout()
        CType(Me.slide2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lev2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dmxch2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cont1.SuspendLayout()
        CType(Me.slide1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lev1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dmxch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort
        '
        Me.SerialPort.BaudRate = 115200
        Me.SerialPort.Handshake = System.IO.Ports.Handshake.RequestToSend
        Me.SerialPort.ReadBufferSize = 512
        Me.SerialPort.ReadTimeout = 100
        Me.SerialPort.StopBits = System.IO.Ports.StopBits.Two
        Me.SerialPort.WriteBufferSize = 68
        Me.SerialPort.WriteTimeout = 100
        '
        'tabs
        '
        Me.tabs.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabs.Controls.Add(Me.tabCOM)
        Me.tabs.Controls.Add(Me.tabIDs)
        Me.tabs.Controls.Add(Me.tabBRANODOR)
        Me.tabs.Controls.Add(Me.tabTX)
        Me.tabs.Location = New System.Drawing.Point(7, 9)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(416, 353)
        Me.tabs.TabIndex = 0
        '
        'tabCOM
        '
        Me.tabCOM.Controls.Add(Me.GroupBox4)
        Me.tabCOM.Controls.Add(Me.GroupBox3)
        Me.tabCOM.Location = New System.Drawing.Point(4, 25)
        Me.tabCOM.Name = "tabCOM"
        Me.tabCOM.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCOM.Size = New System.Drawing.Size(408, 324)
        Me.tabCOM.TabIndex = 0
        Me.tabCOM.Text = "PC Com"
        Me.tabCOM.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkReseller)
        Me.GroupBox4.Controls.Add(Me.listCOM)
        Me.GroupBox4.Controls.Add(Me.ComStatus)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(389, 142)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PC COM Port Select"
        '
        'chkReseller
        '
        Me.chkReseller.AutoSize = True
        Me.chkReseller.Location = New System.Drawing.Point(8, 97)
        Me.chkReseller.Name = "chkReseller"
        Me.chkReseller.Size = New System.Drawing.Size(131, 17)
        Me.chkReseller.TabIndex = 175
        Me.chkReseller.TabStop = False
        Me.chkReseller.Text = "Reseller FULL Access"
        Me.chkReseller.UseVisualStyleBackColor = True
        '
        'listCOM
        '
        Me.listCOM.FormattingEnabled = True
        Me.listCOM.Location = New System.Drawing.Point(197, 19)
        Me.listCOM.Name = "listCOM"
        Me.listCOM.Size = New System.Drawing.Size(145, 95)
        Me.listCOM.TabIndex = 1
        '
        'ComStatus
        '
        Me.ComStatus.AutoSize = True
        Me.ComStatus.Location = New System.Drawing.Point(194, 117)
        Me.ComStatus.Name = "ComStatus"
        Me.ComStatus.Size = New System.Drawing.Size(108, 13)
        Me.ComStatus.TabIndex = 156
        Me.ComStatus.Text = "(Select a Port Above)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(125, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 157
        Me.Label11.Text = "Select Port:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.butID2)
        Me.GroupBox3.Controls.Add(Me.butID1)
        Me.GroupBox3.Controls.Add(Me.PacketReadDelay)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.E2WriteTime)
        Me.GroupBox3.Controls.Add(Me.WriteRetries)
        Me.GroupBox3.Controls.Add(Me.ReadRetries)
        Me.GroupBox3.Controls.Add(Me.butID0)
        Me.GroupBox3.Controls.Add(Me.updwnComID)
        Me.GroupBox3.Controls.Add(Me.butID999)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.updwnRF)
        Me.GroupBox3.Controls.Add(Me.txtAccNotes)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 165)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(389, 159)
        Me.GroupBox3.TabIndex = 164
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "BRANODOR System Port Setup"
        '
        'butID2
        '
        Me.butID2.Location = New System.Drawing.Point(262, 96)
        Me.butID2.Name = "butID2"
        Me.butID2.Size = New System.Drawing.Size(80, 20)
        Me.butID2.TabIndex = 6
        Me.butID2.Text = "Use User ID2"
        Me.butID2.UseVisualStyleBackColor = True
        '
        'butID1
        '
        Me.butID1.Location = New System.Drawing.Point(262, 70)
        Me.butID1.Name = "butID1"
        Me.butID1.Size = New System.Drawing.Size(80, 20)
        Me.butID1.TabIndex = 5
        Me.butID1.Text = "Use User ID1"
        Me.butID1.UseVisualStyleBackColor = True
        '
        'PacketReadDelay
        '
        Me.PacketReadDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PacketReadDelay.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PacketReadDelay.Location = New System.Drawing.Point(163, 134)
        Me.PacketReadDelay.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.PacketReadDelay.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PacketReadDelay.Name = "PacketReadDelay"
        Me.PacketReadDelay.Size = New System.Drawing.Size(49, 18)
        Me.PacketReadDelay.TabIndex = 172
        Me.PacketReadDelay.TabStop = False
        Me.PacketReadDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PacketReadDelay.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.PacketReadDelay.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(101, 136)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(61, 12)
        Me.Label37.TabIndex = 171
        Me.Label37.Text = "Pack R Delay"
        Me.Label37.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(113, 112)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(49, 12)
        Me.Label36.TabIndex = 170
        Me.Label36.Text = "E2 W Time"
        Me.Label36.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(4, 136)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 12)
        Me.Label35.TabIndex = 169
        Me.Label35.Text = "W Retries"
        Me.Label35.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 112)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(44, 12)
        Me.Label34.TabIndex = 168
        Me.Label34.Text = "R Retries"
        Me.Label34.Visible = False
        '
        'E2WriteTime
        '
        Me.E2WriteTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.E2WriteTime.Location = New System.Drawing.Point(163, 110)
        Me.E2WriteTime.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.E2WriteTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.E2WriteTime.Name = "E2WriteTime"
        Me.E2WriteTime.Size = New System.Drawing.Size(49, 18)
        Me.E2WriteTime.TabIndex = 167
        Me.E2WriteTime.TabStop = False
        Me.E2WriteTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.E2WriteTime.Value = New Decimal(New Integer() {75, 0, 0, 0})
        Me.E2WriteTime.Visible = False
        '
        'WriteRetries
        '
        Me.WriteRetries.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WriteRetries.Location = New System.Drawing.Point(51, 134)
        Me.WriteRetries.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WriteRetries.Name = "WriteRetries"
        Me.WriteRetries.Size = New System.Drawing.Size(47, 18)
        Me.WriteRetries.TabIndex = 166
        Me.WriteRetries.TabStop = False
        Me.WriteRetries.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.WriteRetries.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.WriteRetries.Visible = False
        '
        'ReadRetries
        '
        Me.ReadRetries.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadRetries.Location = New System.Drawing.Point(51, 110)
        Me.ReadRetries.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.ReadRetries.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ReadRetries.Name = "ReadRetries"
        Me.ReadRetries.Size = New System.Drawing.Size(47, 18)
        Me.ReadRetries.TabIndex = 165
        Me.ReadRetries.TabStop = False
        Me.ReadRetries.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ReadRetries.Value = New Decimal(New Integer() {20, 0, 0, 0})
        Me.ReadRetries.Visible = False
        '
        'butID0
        '
        Me.butID0.Location = New System.Drawing.Point(262, 44)
        Me.butID0.Name = "butID0"
        Me.butID0.Size = New System.Drawing.Size(80, 20)
        Me.butID0.TabIndex = 4
        Me.butID0.Text = "Use User ID0"
        Me.butID0.UseVisualStyleBackColor = True
        '
        'updwnComID
        '
        Me.updwnComID.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "PCsystemID", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.updwnComID.Hexadecimal = True
        Me.updwnComID.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.updwnComID.Location = New System.Drawing.Point(197, 18)
        Me.updwnComID.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.updwnComID.Name = "updwnComID"
        Me.updwnComID.ReadOnly = True
        Me.updwnComID.Size = New System.Drawing.Size(59, 20)
        Me.updwnComID.TabIndex = 2
        Me.updwnComID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.updwnComID.Value = My.MySettings.Default.PCsystemID
        '
        'butID999
        '
        Me.butID999.Location = New System.Drawing.Point(262, 18)
        Me.butID999.Name = "butID999"
        Me.butID999.Size = New System.Drawing.Size(80, 20)
        Me.butID999.TabIndex = 3
        Me.butID999.Text = "Use Public ID"
        Me.butID999.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(42, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(131, 13)
        Me.Label17.TabIndex = 159
        Me.Label17.Text = "BRANODOR ID for Sys Messages:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(222, 131)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 162
        Me.Label18.Text = "RF Power:"
        '
        'updwnRF
        '
        Me.updwnRF.Hexadecimal = True
        Me.updwnRF.Location = New System.Drawing.Point(283, 129)
        Me.updwnRF.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.updwnRF.Name = "updwnRF"
        Me.updwnRF.Size = New System.Drawing.Size(59, 20)
        Me.updwnRF.TabIndex = 7
        Me.updwnRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccNotes
        '
        Me.txtAccNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAccNotes.Location = New System.Drawing.Point(17, 44)
        Me.txtAccNotes.Multiline = True
        Me.txtAccNotes.Name = "txtAccNotes"
        Me.txtAccNotes.ReadOnly = True
        Me.txtAccNotes.Size = New System.Drawing.Size(237, 109)
        Me.txtAccNotes.TabIndex = 158
        Me.txtAccNotes.TabStop = False
        '
        'tabIDs
        '
        Me.tabIDs.Controls.Add(Me.UnitNumDevType)
        Me.tabIDs.Controls.Add(Me.Label41)
        Me.tabIDs.Controls.Add(Me.butReadType)
        Me.tabIDs.Controls.Add(Me.DevType)
        Me.tabIDs.Controls.Add(Me.Label20)
        Me.tabIDs.Controls.Add(Me.boxTypeSer)
        Me.tabIDs.Location = New System.Drawing.Point(4, 25)
        Me.tabIDs.Name = "tabIDs"
        Me.tabIDs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIDs.Size = New System.Drawing.Size(408, 324)
        Me.tabIDs.TabIndex = 5
        Me.tabIDs.Text = "Device Type, Serial Number, IDs"
        Me.tabIDs.UseVisualStyleBackColor = True
        '
        'UnitNumDevType
        '
        Me.UnitNumDevType.Location = New System.Drawing.Point(58, 14)
        Me.UnitNumDevType.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UnitNumDevType.Name = "UnitNumDevType"
        Me.UnitNumDevType.Size = New System.Drawing.Size(40, 20)
        Me.UnitNumDevType.TabIndex = 31
        Me.UnitNumDevType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(7, 17)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(51, 13)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "Unit Num"
        '
        'butReadType
        '
        Me.butReadType.Location = New System.Drawing.Point(104, 11)
        Me.butReadType.Name = "butReadType"
        Me.butReadType.Size = New System.Drawing.Size(80, 24)
        Me.butReadType.TabIndex = 1
        Me.butReadType.Text = "Read Device"
        Me.butReadType.UseVisualStyleBackColor = True
        '
        'DevType
        '
        Me.DevType.Enabled = False
        Me.DevType.FormattingEnabled = True
        Me.DevType.Items.AddRange(New Object() {"[type not set]", "DMXio (dipswitches)", "DMXioR3 (buttons)", "DMX2dim", "DMX4dim"})
        Me.DevType.Location = New System.Drawing.Point(218, 13)
        Me.DevType.Name = "DevType"
        Me.DevType.Size = New System.Drawing.Size(152, 21)
        Me.DevType.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(188, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "Type"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'boxTypeSer
        '
        Me.boxTypeSer.Controls.Add(Me.SerNumDec)
        Me.boxTypeSer.Controls.Add(Me.lblFWnote)
        Me.boxTypeSer.Controls.Add(Me.linkZoho)
        Me.boxTypeSer.Controls.Add(Me.Label33)
        Me.boxTypeSer.Controls.Add(Me.butNext)
        Me.boxTypeSer.Controls.Add(Me.fwVer)
        Me.boxTypeSer.Controls.Add(Me.butClear)
        Me.boxTypeSer.Controls.Add(Me.chkAutoInc)
        Me.boxTypeSer.Controls.Add(Me.ID2U)
        Me.boxTypeSer.Controls.Add(Me.ID2F)
        Me.boxTypeSer.Controls.Add(Me.SerNumInc)
        Me.boxTypeSer.Controls.Add(Me.ID1U)
        Me.boxTypeSer.Controls.Add(Me.butWriteType)
        Me.boxTypeSer.Controls.Add(Me.ID1F)
        Me.boxTypeSer.Controls.Add(Me.ID0U)
        Me.boxTypeSer.Controls.Add(Me.Label21)
        Me.boxTypeSer.Controls.Add(Me.ID0F)
        Me.boxTypeSer.Controls.Add(Me.ID2conf)
        Me.boxTypeSer.Controls.Add(Me.SerNum)
        Me.boxTypeSer.Controls.Add(Me.ID1conf)
        Me.boxTypeSer.Controls.Add(Me.ID0conf)
        Me.boxTypeSer.Controls.Add(Me.UpDwnID0)
        Me.boxTypeSer.Controls.Add(Me.UpDwnID1)
        Me.boxTypeSer.Controls.Add(Me.Label3)
        Me.boxTypeSer.Controls.Add(Me.UpDwnID2)
        Me.boxTypeSer.Controls.Add(Me.Label2)
        Me.boxTypeSer.Controls.Add(Me.butWriteIDs)
        Me.boxTypeSer.Controls.Add(Me.Label1)
        Me.boxTypeSer.Location = New System.Drawing.Point(3, 55)
        Me.boxTypeSer.Name = "boxTypeSer"
        Me.boxTypeSer.Size = New System.Drawing.Size(408, 272)
        Me.boxTypeSer.TabIndex = 0
        Me.boxTypeSer.TabStop = False
        Me.boxTypeSer.Text = "Device Type, Serial Number and System IDs"
        '
        'SerNumDec
        '
        Me.SerNumDec.Enabled = False
        Me.SerNumDec.Location = New System.Drawing.Point(292, 48)
        Me.SerNumDec.Name = "SerNumDec"
        Me.SerNumDec.Size = New System.Drawing.Size(17, 20)
        Me.SerNumDec.TabIndex = 43
        Me.SerNumDec.Text = "-"
        Me.SerNumDec.UseVisualStyleBackColor = True
        '
        'lblFWnote
        '
        Me.lblFWnote.AutoSize = True
        Me.lblFWnote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFWnote.ForeColor = System.Drawing.Color.DarkRed
        Me.lblFWnote.Location = New System.Drawing.Point(249, 23)
        Me.lblFWnote.Name = "lblFWnote"
        Me.lblFWnote.Size = New System.Drawing.Size(0, 16)
        Me.lblFWnote.TabIndex = 42
        '
        'linkZoho
        '
        Me.linkZoho.AutoSize = True
        Me.linkZoho.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.linkZoho.Location = New System.Drawing.Point(74, 80)
        Me.linkZoho.Name = "linkZoho"
        Me.linkZoho.Size = New System.Drawing.Size(137, 13)
        Me.linkZoho.TabIndex = 41
        Me.linkZoho.TabStop = True
        Me.linkZoho.Text = "Open Online HW Database"
        Me.linkZoho.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(82, 23)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(87, 13)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "Firmware Version"
        '
        'butNext
        '
        Me.butNext.Enabled = False
        Me.butNext.Location = New System.Drawing.Point(303, 191)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(54, 24)
        Me.butNext.TabIndex = 10
        Me.butNext.Text = "Next 3"
        Me.butNext.UseVisualStyleBackColor = True
        '
        'fwVer
        '
        Me.fwVer.Location = New System.Drawing.Point(175, 19)
        Me.fwVer.Name = "fwVer"
        Me.fwVer.ReadOnly = True
        Me.fwVer.Size = New System.Drawing.Size(68, 20)
        Me.fwVer.TabIndex = 0
        Me.fwVer.TabStop = False
        Me.fwVer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'butClear
        '
        Me.butClear.Enabled = False
        Me.butClear.Location = New System.Drawing.Point(190, 191)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(104, 24)
        Me.butClear.TabIndex = 11
        Me.butClear.Text = "Make Consecutive"
        Me.butClear.UseVisualStyleBackColor = True
        '
        'chkAutoInc
        '
        Me.chkAutoInc.AutoSize = True
        Me.chkAutoInc.Enabled = False
        Me.chkAutoInc.Location = New System.Drawing.Point(315, 50)
        Me.chkAutoInc.Name = "chkAutoInc"
        Me.chkAutoInc.Size = New System.Drawing.Size(72, 17)
        Me.chkAutoInc.TabIndex = 5
        Me.chkAutoInc.Text = "Auto Incr."
        Me.chkAutoInc.UseVisualStyleBackColor = True
        '
        'ID2U
        '
        Me.ID2U.AutoSize = True
        Me.ID2U.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID2U.Location = New System.Drawing.Point(151, 167)
        Me.ID2U.Name = "ID2U"
        Me.ID2U.Size = New System.Drawing.Size(28, 13)
        Me.ID2U.TabIndex = 40
        Me.ID2U.Text = "- - - -"
        Me.ID2U.Visible = False
        '
        'ID2F
        '
        Me.ID2F.AutoSize = True
        Me.ID2F.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID2F.Location = New System.Drawing.Point(117, 167)
        Me.ID2F.Name = "ID2F"
        Me.ID2F.Size = New System.Drawing.Size(28, 13)
        Me.ID2F.TabIndex = 39
        Me.ID2F.Text = "- - - -"
        Me.ID2F.Visible = False
        '
        'SerNumInc
        '
        Me.SerNumInc.Enabled = False
        Me.SerNumInc.Location = New System.Drawing.Point(249, 48)
        Me.SerNumInc.Name = "SerNumInc"
        Me.SerNumInc.Size = New System.Drawing.Size(39, 20)
        Me.SerNumInc.TabIndex = 4
        Me.SerNumInc.Text = "+"
        Me.SerNumInc.UseVisualStyleBackColor = True
        '
        'ID1U
        '
        Me.ID1U.AutoSize = True
        Me.ID1U.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID1U.Location = New System.Drawing.Point(151, 141)
        Me.ID1U.Name = "ID1U"
        Me.ID1U.Size = New System.Drawing.Size(28, 13)
        Me.ID1U.TabIndex = 38
        Me.ID1U.Text = "- - - -"
        Me.ID1U.Visible = False
        '
        'butWriteType
        '
        Me.butWriteType.Enabled = False
        Me.butWriteType.Location = New System.Drawing.Point(217, 74)
        Me.butWriteType.Name = "butWriteType"
        Me.butWriteType.Size = New System.Drawing.Size(141, 24)
        Me.butWriteType.TabIndex = 6
        Me.butWriteType.Text = "Write Type and Ser Num"
        Me.butWriteType.UseVisualStyleBackColor = True
        '
        'ID1F
        '
        Me.ID1F.AutoSize = True
        Me.ID1F.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID1F.Location = New System.Drawing.Point(117, 141)
        Me.ID1F.Name = "ID1F"
        Me.ID1F.Size = New System.Drawing.Size(28, 13)
        Me.ID1F.TabIndex = 37
        Me.ID1F.Text = "- - - -"
        Me.ID1F.Visible = False
        '
        'ID0U
        '
        Me.ID0U.AutoSize = True
        Me.ID0U.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID0U.Location = New System.Drawing.Point(151, 115)
        Me.ID0U.Name = "ID0U"
        Me.ID0U.Size = New System.Drawing.Size(28, 13)
        Me.ID0U.TabIndex = 36
        Me.ID0U.Text = "- - - -"
        Me.ID0U.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(66, 51)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 30
        Me.Label21.Text = "Ser Num"
        '
        'ID0F
        '
        Me.ID0F.AutoSize = True
        Me.ID0F.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID0F.Location = New System.Drawing.Point(117, 115)
        Me.ID0F.Name = "ID0F"
        Me.ID0F.Size = New System.Drawing.Size(28, 13)
        Me.ID0F.TabIndex = 35
        Me.ID0F.Text = "- - - -"
        Me.ID0F.Visible = False
        '
        'ID2conf
        '
        Me.ID2conf.AutoSize = True
        Me.ID2conf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID2conf.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID2conf.Location = New System.Drawing.Point(300, 167)
        Me.ID2conf.Name = "ID2conf"
        Me.ID2conf.Size = New System.Drawing.Size(35, 13)
        Me.ID2conf.TabIndex = 34
        Me.ID2conf.Text = "- - - -"
        '
        'SerNum
        '
        Me.SerNum.Location = New System.Drawing.Point(120, 48)
        Me.SerNum.MaxLength = 20
        Me.SerNum.Name = "SerNum"
        Me.SerNum.ReadOnly = True
        Me.SerNum.Size = New System.Drawing.Size(123, 20)
        Me.SerNum.TabIndex = 3
        Me.SerNum.Text = "--------------------"
        Me.SerNum.WordWrap = False
        '
        'ID1conf
        '
        Me.ID1conf.AutoSize = True
        Me.ID1conf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID1conf.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID1conf.Location = New System.Drawing.Point(300, 141)
        Me.ID1conf.Name = "ID1conf"
        Me.ID1conf.Size = New System.Drawing.Size(35, 13)
        Me.ID1conf.TabIndex = 33
        Me.ID1conf.Text = "- - - -"
        '
        'ID0conf
        '
        Me.ID0conf.AutoSize = True
        Me.ID0conf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID0conf.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ID0conf.Location = New System.Drawing.Point(300, 115)
        Me.ID0conf.Name = "ID0conf"
        Me.ID0conf.Size = New System.Drawing.Size(35, 13)
        Me.ID0conf.TabIndex = 32
        Me.ID0conf.Text = "- - - -"
        '
        'UpDwnID0
        '
        Me.UpDwnID0.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "ID0", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UpDwnID0.Hexadecimal = True
        Me.UpDwnID0.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UpDwnID0.Location = New System.Drawing.Point(217, 113)
        Me.UpDwnID0.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.UpDwnID0.Name = "UpDwnID0"
        Me.UpDwnID0.Size = New System.Drawing.Size(59, 20)
        Me.UpDwnID0.TabIndex = 7
        Me.UpDwnID0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDwnID0.Value = My.MySettings.Default.ID0
        '
        'UpDwnID1
        '
        Me.UpDwnID1.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "ID1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UpDwnID1.Hexadecimal = True
        Me.UpDwnID1.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UpDwnID1.Location = New System.Drawing.Point(217, 139)
        Me.UpDwnID1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.UpDwnID1.Name = "UpDwnID1"
        Me.UpDwnID1.Size = New System.Drawing.Size(59, 20)
        Me.UpDwnID1.TabIndex = 8
        Me.UpDwnID1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDwnID1.Value = My.MySettings.Default.ID1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(187, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "ID2"
        '
        'UpDwnID2
        '
        Me.UpDwnID2.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "ID2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UpDwnID2.Hexadecimal = True
        Me.UpDwnID2.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UpDwnID2.Location = New System.Drawing.Point(217, 165)
        Me.UpDwnID2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.UpDwnID2.Name = "UpDwnID2"
        Me.UpDwnID2.Size = New System.Drawing.Size(59, 20)
        Me.UpDwnID2.TabIndex = 9
        Me.UpDwnID2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UpDwnID2.Value = My.MySettings.Default.ID2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(187, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "ID1"
        '
        'butWriteIDs
        '
        Me.butWriteIDs.Enabled = False
        Me.butWriteIDs.Location = New System.Drawing.Point(248, 221)
        Me.butWriteIDs.Name = "butWriteIDs"
        Me.butWriteIDs.Size = New System.Drawing.Size(142, 24)
        Me.butWriteIDs.TabIndex = 12
        Me.butWriteIDs.Text = "Write IDs"
        Me.butWriteIDs.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(187, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "ID0"
        '
        'tabBRANODOR
        '
        Me.tabBRANODOR.Controls.Add(Me.Albl)
        Me.tabBRANODOR.Controls.Add(Me.LoadAmps)
        Me.tabBRANODOR.Controls.Add(Me.Flbl)
        Me.tabBRANODOR.Controls.Add(Me.DegreesF)
        Me.tabBRANODOR.Controls.Add(Me.Vlbl)
        Me.tabBRANODOR.Controls.Add(Me.butSetUnitNum)
        Me.tabBRANODOR.Controls.Add(Me.BattV)
        Me.tabBRANODOR.Controls.Add(Me.DevType2)
        Me.tabBRANODOR.Controls.Add(Me.butAddToDevList)
        Me.tabBRANODOR.Controls.Add(Me.butWriteSettings)
        Me.tabBRANODOR.Controls.Add(Me.butReadSettings)
        Me.tabBRANODOR.Controls.Add(Me.Label31)
        Me.tabBRANODOR.Controls.Add(Me.UnitNumSettings)
        Me.tabBRANODOR.Controls.Add(Me.boxDimC)
        Me.tabBRANODOR.Controls.Add(Me.Label29)
        Me.tabBRANODOR.Controls.Add(Me.boxDimD)
        Me.tabBRANODOR.Controls.Add(Me.boxDimB)
        Me.tabBRANODOR.Controls.Add(Me.boxDimA)
        Me.tabBRANODOR.Controls.Add(Me.boxDeviceSysSettings)
        Me.tabBRANODOR.Location = New System.Drawing.Point(4, 25)
        Me.tabBRANODOR.Name = "tabBRANODOR"
        Me.tabBRANODOR.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBRANODOR.Size = New System.Drawing.Size(408, 324)
        Me.tabBRANODOR.TabIndex = 1
        Me.tabBRANODOR.Text = "Device Settings"
        Me.tabBRANODOR.UseVisualStyleBackColor = True
        '
        'Albl
        '
        Me.Albl.AutoSize = True
        Me.Albl.Enabled = False
        Me.Albl.Location = New System.Drawing.Point(356, 42)
        Me.Albl.Name = "Albl"
        Me.Albl.Size = New System.Drawing.Size(14, 13)
        Me.Albl.TabIndex = 40
        Me.Albl.Text = "A"
        '
        'LoadAmps
        '
        Me.LoadAmps.Enabled = False
        Me.LoadAmps.Location = New System.Drawing.Point(327, 39)
        Me.LoadAmps.MaxLength = 20
        Me.LoadAmps.Name = "LoadAmps"
        Me.LoadAmps.ReadOnly = True
        Me.LoadAmps.Size = New System.Drawing.Size(29, 20)
        Me.LoadAmps.TabIndex = 39
        Me.LoadAmps.TabStop = False
        Me.LoadAmps.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LoadAmps.WordWrap = False
        '
        'Flbl
        '
        Me.Flbl.AutoSize = True
        Me.Flbl.Enabled = False
        Me.Flbl.Location = New System.Drawing.Point(302, 42)
        Me.Flbl.Name = "Flbl"
        Me.Flbl.Size = New System.Drawing.Size(13, 13)
        Me.Flbl.TabIndex = 38
        Me.Flbl.Text = "F"
        '
        'DegreesF
        '
        Me.DegreesF.Enabled = False
        Me.DegreesF.Location = New System.Drawing.Point(273, 39)
        Me.DegreesF.MaxLength = 20
        Me.DegreesF.Name = "DegreesF"
        Me.DegreesF.ReadOnly = True
        Me.DegreesF.Size = New System.Drawing.Size(29, 20)
        Me.DegreesF.TabIndex = 37
        Me.DegreesF.TabStop = False
        Me.DegreesF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DegreesF.WordWrap = False
        '
        'Vlbl
        '
        Me.Vlbl.AutoSize = True
        Me.Vlbl.Enabled = False
        Me.Vlbl.Location = New System.Drawing.Point(247, 42)
        Me.Vlbl.Name = "Vlbl"
        Me.Vlbl.Size = New System.Drawing.Size(14, 13)
        Me.Vlbl.TabIndex = 36
        Me.Vlbl.Text = "V"
        '
        'butSetUnitNum
        '
        Me.butSetUnitNum.Location = New System.Drawing.Point(119, 289)
        Me.butSetUnitNum.Name = "butSetUnitNum"
        Me.butSetUnitNum.Size = New System.Drawing.Size(80, 24)
        Me.butSetUnitNum.TabIndex = 33
        Me.butSetUnitNum.Text = "Set Unit Num"
        Me.butSetUnitNum.UseVisualStyleBackColor = True
        '
        'BattV
        '
        Me.BattV.Enabled = False
        Me.BattV.Location = New System.Drawing.Point(218, 39)
        Me.BattV.MaxLength = 20
        Me.BattV.Name = "BattV"
        Me.BattV.ReadOnly = True
        Me.BattV.Size = New System.Drawing.Size(29, 20)
        Me.BattV.TabIndex = 35
        Me.BattV.TabStop = False
        Me.BattV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BattV.WordWrap = False
        '
        'DevType2
        '
        Me.DevType2.Location = New System.Drawing.Point(218, 13)
        Me.DevType2.MaxLength = 20
        Me.DevType2.Name = "DevType2"
        Me.DevType2.ReadOnly = True
        Me.DevType2.Size = New System.Drawing.Size(152, 20)
        Me.DevType2.TabIndex = 32
        Me.DevType2.TabStop = False
        Me.DevType2.WordWrap = False
        '
        'butAddToDevList
        '
        Me.butAddToDevList.Enabled = False
        Me.butAddToDevList.Location = New System.Drawing.Point(10, 290)
        Me.butAddToDevList.Name = "butAddToDevList"
        Me.butAddToDevList.Size = New System.Drawing.Size(103, 23)
        Me.butAddToDevList.TabIndex = 31
        Me.butAddToDevList.Text = "Add to Device List File"
        Me.butAddToDevList.UseVisualStyleBackColor = True
        '
        'butWriteSettings
        '
        Me.butWriteSettings.Enabled = False
        Me.butWriteSettings.Location = New System.Drawing.Point(251, 290)
        Me.butWriteSettings.Name = "butWriteSettings"
        Me.butWriteSettings.Size = New System.Drawing.Size(142, 24)
        Me.butWriteSettings.TabIndex = 16
        Me.butWriteSettings.Text = "Send Settings"
        Me.butWriteSettings.UseVisualStyleBackColor = True
        '
        'butReadSettings
        '
        Me.butReadSettings.Location = New System.Drawing.Point(104, 11)
        Me.butReadSettings.Name = "butReadSettings"
        Me.butReadSettings.Size = New System.Drawing.Size(80, 24)
        Me.butReadSettings.TabIndex = 1
        Me.butReadSettings.Text = "Read Device"
        Me.butReadSettings.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(188, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(31, 13)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "Type"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UnitNumSettings
        '
        Me.UnitNumSettings.Location = New System.Drawing.Point(58, 14)
        Me.UnitNumSettings.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UnitNumSettings.Name = "UnitNumSettings"
        Me.UnitNumSettings.Size = New System.Drawing.Size(40, 20)
        Me.UnitNumSettings.TabIndex = 7
        Me.UnitNumSettings.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'boxDimC
        '
        Me.boxDimC.Controls.Add(Me.dimCdmx)
        Me.boxDimC.Controls.Add(Me.Label25)
        Me.boxDimC.Controls.Add(Me.DimCcurve)
        Me.boxDimC.Enabled = False
        Me.boxDimC.Location = New System.Drawing.Point(212, 194)
        Me.boxDimC.Name = "boxDimC"
        Me.boxDimC.Size = New System.Drawing.Size(98, 83)
        Me.boxDimC.TabIndex = 2
        Me.boxDimC.TabStop = False
        Me.boxDimC.Text = "DimC"
        '
        'dimCdmx
        '
        Me.dimCdmx.Location = New System.Drawing.Point(51, 19)
        Me.dimCdmx.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dimCdmx.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dimCdmx.Name = "dimCdmx"
        Me.dimCdmx.Size = New System.Drawing.Size(41, 20)
        Me.dimCdmx.TabIndex = 12
        Me.dimCdmx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dimCdmx.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(2, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 13)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "DMX Ch"
        '
        'DimCcurve
        '
        Me.DimCcurve.FormattingEnabled = True
        Me.DimCcurve.Items.AddRange(New Object() {"ISL Slow", "ISL Fast", "Linear", "Non-Dim"})
        Me.DimCcurve.Location = New System.Drawing.Point(6, 45)
        Me.DimCcurve.Name = "DimCcurve"
        Me.DimCcurve.Size = New System.Drawing.Size(86, 21)
        Me.DimCcurve.TabIndex = 13
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(51, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Unit Num"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'boxDimD
        '
        Me.boxDimD.Controls.Add(Me.dimDdmx)
        Me.boxDimD.Controls.Add(Me.Label26)
        Me.boxDimD.Controls.Add(Me.DimDcurve)
        Me.boxDimD.Enabled = False
        Me.boxDimD.Location = New System.Drawing.Point(316, 194)
        Me.boxDimD.Name = "boxDimD"
        Me.boxDimD.Size = New System.Drawing.Size(98, 83)
        Me.boxDimD.TabIndex = 3
        Me.boxDimD.TabStop = False
        Me.boxDimD.Text = "DimD"
        '
        'dimDdmx
        '
        Me.dimDdmx.Location = New System.Drawing.Point(51, 19)
        Me.dimDdmx.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dimDdmx.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dimDdmx.Name = "dimDdmx"
        Me.dimDdmx.Size = New System.Drawing.Size(41, 20)
        Me.dimDdmx.TabIndex = 14
        Me.dimDdmx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dimDdmx.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 13)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "DMX Ch"
        '
        'DimDcurve
        '
        Me.DimDcurve.FormattingEnabled = True
        Me.DimDcurve.Items.AddRange(New Object() {"ISL Slow", "ISL Fast", "Linear", "Non-Dim"})
        Me.DimDcurve.Location = New System.Drawing.Point(7, 45)
        Me.DimDcurve.Name = "DimDcurve"
        Me.DimDcurve.Size = New System.Drawing.Size(86, 21)
        Me.DimDcurve.TabIndex = 15
        '
        'boxDimB
        '
        Me.boxDimB.Controls.Add(Me.dimBdmx)
        Me.boxDimB.Controls.Add(Me.Label24)
        Me.boxDimB.Controls.Add(Me.DimBcurve)
        Me.boxDimB.Enabled = False
        Me.boxDimB.Location = New System.Drawing.Point(107, 194)
        Me.boxDimB.Name = "boxDimB"
        Me.boxDimB.Size = New System.Drawing.Size(98, 83)
        Me.boxDimB.TabIndex = 2
        Me.boxDimB.TabStop = False
        Me.boxDimB.Text = "DimB"
        '
        'dimBdmx
        '
        Me.dimBdmx.Location = New System.Drawing.Point(51, 19)
        Me.dimBdmx.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dimBdmx.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dimBdmx.Name = "dimBdmx"
        Me.dimBdmx.Size = New System.Drawing.Size(41, 20)
        Me.dimBdmx.TabIndex = 10
        Me.dimBdmx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dimBdmx.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(2, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 13)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "DMX Ch"
        '
        'DimBcurve
        '
        Me.DimBcurve.FormattingEnabled = True
        Me.DimBcurve.Items.AddRange(New Object() {"ISL Slow", "ISL Fast", "Linear", "Non-Dim"})
        Me.DimBcurve.Location = New System.Drawing.Point(6, 45)
        Me.DimBcurve.Name = "DimBcurve"
        Me.DimBcurve.Size = New System.Drawing.Size(86, 21)
        Me.DimBcurve.TabIndex = 11
        '
        'boxDimA
        '
        Me.boxDimA.Controls.Add(Me.dimAdmx)
        Me.boxDimA.Controls.Add(Me.Label23)
        Me.boxDimA.Controls.Add(Me.DimAcurve)
        Me.boxDimA.Enabled = False
        Me.boxDimA.Location = New System.Drawing.Point(3, 194)
        Me.boxDimA.Name = "boxDimA"
        Me.boxDimA.Size = New System.Drawing.Size(98, 83)
        Me.boxDimA.TabIndex = 1
        Me.boxDimA.TabStop = False
        Me.boxDimA.Text = "DimA"
        '
        'dimAdmx
        '
        Me.dimAdmx.Location = New System.Drawing.Point(51, 19)
        Me.dimAdmx.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dimAdmx.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dimAdmx.Name = "dimAdmx"
        Me.dimAdmx.Size = New System.Drawing.Size(41, 20)
        Me.dimAdmx.TabIndex = 8
        Me.dimAdmx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dimAdmx.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(2, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(47, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "DMX Ch"
        '
        'DimAcurve
        '
        Me.DimAcurve.FormattingEnabled = True
        Me.DimAcurve.Items.AddRange(New Object() {"ISL Slow", "ISL Fast", "Linear", "Non-Dim"})
        Me.DimAcurve.Location = New System.Drawing.Point(6, 45)
        Me.DimAcurve.Name = "DimAcurve"
        Me.DimAcurve.Size = New System.Drawing.Size(86, 21)
        Me.DimAcurve.TabIndex = 9
        '
        'boxDeviceSysSettings
        '
        Me.boxDeviceSysSettings.Controls.Add(Me.Label42)
        Me.boxDeviceSysSettings.Controls.Add(Me.ReturnedUnitNum)
        Me.boxDeviceSysSettings.Controls.Add(Me.Label40)
        Me.boxDeviceSysSettings.Controls.Add(Me.DevName)
        Me.boxDeviceSysSettings.Controls.Add(Me.txtCommon)
        Me.boxDeviceSysSettings.Controls.Add(Me.Label32)
        Me.boxDeviceSysSettings.Controls.Add(Me.TxRx)
        Me.boxDeviceSysSettings.Controls.Add(Me.Label30)
        Me.boxDeviceSysSettings.Controls.Add(Me.ChGroups)
        Me.boxDeviceSysSettings.Controls.Add(Me.Label28)
        Me.boxDeviceSysSettings.Controls.Add(Me.Label27)
        Me.boxDeviceSysSettings.Controls.Add(Me.RFpow)
        Me.boxDeviceSysSettings.Controls.Add(Me.IDsel)
        Me.boxDeviceSysSettings.Location = New System.Drawing.Point(3, 56)
        Me.boxDeviceSysSettings.Name = "boxDeviceSysSettings"
        Me.boxDeviceSysSettings.Size = New System.Drawing.Size(408, 132)
        Me.boxDeviceSysSettings.TabIndex = 0
        Me.boxDeviceSysSettings.TabStop = False
        Me.boxDeviceSysSettings.Text = "Device System Settings"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(37, 22)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(51, 13)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "Unit Num"
        '
        'ReturnedUnitNum
        '
        Me.ReturnedUnitNum.Location = New System.Drawing.Point(92, 19)
        Me.ReturnedUnitNum.MaxLength = 20
        Me.ReturnedUnitNum.Name = "ReturnedUnitNum"
        Me.ReturnedUnitNum.ReadOnly = True
        Me.ReturnedUnitNum.Size = New System.Drawing.Size(29, 20)
        Me.ReturnedUnitNum.TabIndex = 33
        Me.ReturnedUnitNum.TabStop = False
        Me.ReturnedUnitNum.WordWrap = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(131, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(72, 13)
        Me.Label40.TabIndex = 32
        Me.Label40.Text = "Device Name"
        '
        'DevName
        '
        Me.DevName.Location = New System.Drawing.Point(206, 19)
        Me.DevName.MaxLength = 20
        Me.DevName.Name = "DevName"
        Me.DevName.Size = New System.Drawing.Size(123, 20)
        Me.DevName.TabIndex = 31
        Me.DevName.Text = "--------------------"
        Me.DevName.WordWrap = False
        '
        'txtCommon
        '
        Me.txtCommon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommon.Location = New System.Drawing.Point(215, 76)
        Me.txtCommon.Multiline = True
        Me.txtCommon.Name = "txtCommon"
        Me.txtCommon.ReadOnly = True
        Me.txtCommon.Size = New System.Drawing.Size(177, 51)
        Me.txtCommon.TabIndex = 12
        Me.txtCommon.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(45, 49)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 13)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "TX/RX"
        '
        'TxRx
        '
        Me.TxRx.FormattingEnabled = True
        Me.TxRx.Items.AddRange(New Object() {"Transmitter", "Receiver"})
        Me.TxRx.Location = New System.Drawing.Point(92, 46)
        Me.TxRx.Name = "TxRx"
        Me.TxRx.Size = New System.Drawing.Size(104, 21)
        Me.TxRx.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(17, 103)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(69, 13)
        Me.Label30.TabIndex = 8
        Me.Label30.Text = "Chan Groups"
        '
        'ChGroups
        '
        Me.ChGroups.Enabled = False
        Me.ChGroups.FormattingEnabled = True
        Me.ChGroups.Items.AddRange(New Object() {"Full Universe", "Chans 1 - 128", "Chans 1 - 256", "Chans 1 - 384"})
        Me.ChGroups.Location = New System.Drawing.Point(92, 100)
        Me.ChGroups.Name = "ChGroups"
        Me.ChGroups.Size = New System.Drawing.Size(104, 21)
        Me.ChGroups.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(15, 76)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "RF TX Power"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(220, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "ID Select"
        '
        'RFpow
        '
        Me.RFpow.Enabled = False
        Me.RFpow.FormattingEnabled = True
        Me.RFpow.Items.AddRange(New Object() {"10 dBm (CE)", "12 dBm", "14 dBm", "16 dBm", "18 dBm (NA)"})
        Me.RFpow.Location = New System.Drawing.Point(92, 73)
        Me.RFpow.Name = "RFpow"
        Me.RFpow.Size = New System.Drawing.Size(104, 21)
        Me.RFpow.TabIndex = 4
        '
        'IDsel
        '
        Me.IDsel.FormattingEnabled = True
        Me.IDsel.Items.AddRange(New Object() {"ID0", "ID1", "ID2", "ID3 Public"})
        Me.IDsel.Location = New System.Drawing.Point(277, 46)
        Me.IDsel.Name = "IDsel"
        Me.IDsel.Size = New System.Drawing.Size(86, 21)
        Me.IDsel.TabIndex = 6
        '
        'tabTX
        '
        Me.tabTX.Controls.Add(Me.contMaster)
        Me.tabTX.Controls.Add(Me.cont6)
        Me.tabTX.Controls.Add(Me.cont5)
        Me.tabTX.Controls.Add(Me.cont4)
        Me.tabTX.Controls.Add(Me.cont3)
        Me.tabTX.Controls.Add(Me.cont2)
        Me.tabTX.Controls.Add(Me.cont1)
        Me.tabTX.Location = New System.Drawing.Point(4, 25)
        Me.tabTX.Name = "tabTX"
        Me.tabTX.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTX.Size = New System.Drawing.Size(408, 324)
        Me.tabTX.TabIndex = 4
        Me.tabTX.Text = "Virtual TX"
        Me.tabTX.UseVisualStyleBackColor = True
        '
        'contMaster
        '
        Me.contMaster.Controls.Add(Me.Label22)
        Me.contMaster.Controls.Add(Me.chaseSpeed)
        Me.contMaster.Controls.Add(Me.selSwCh)
        Me.contMaster.Controls.Add(Me.allOn)
        Me.contMaster.Controls.Add(Me.allOff)
        Me.contMaster.Location = New System.Drawing.Point(354, 0)
        Me.contMaster.Name = "contMaster"
        Me.contMaster.Size = New System.Drawing.Size(57, 324)
        Me.contMaster.TabIndex = 6
        Me.contMaster.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 46)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 12)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Speed"
        '
        'chaseSpeed
        '
        Me.chaseSpeed.LargeChange = 1
        Me.chaseSpeed.Location = New System.Drawing.Point(6, 60)
        Me.chaseSpeed.Minimum = 1
        Me.chaseSpeed.Name = "chaseSpeed"
        Me.chaseSpeed.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.chaseSpeed.Size = New System.Drawing.Size(45, 92)
        Me.chaseSpeed.TabIndex = 0
        Me.chaseSpeed.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.chaseSpeed.Value = 3
        '
        'selSwCh
        '
        Me.selSwCh.BackColor = System.Drawing.SystemColors.Control
        Me.selSwCh.Location = New System.Drawing.Point(5, 154)
        Me.selSwCh.Name = "selSwCh"
        Me.selSwCh.Size = New System.Drawing.Size(45, 39)
        Me.selSwCh.TabIndex = 1
        Me.selSwCh.Text = "Chase"
        Me.selSwCh.UseVisualStyleBackColor = False
        '
        'allOn
        '
        Me.allOn.Location = New System.Drawing.Point(5, 235)
        Me.allOn.Name = "allOn"
        Me.allOn.Size = New System.Drawing.Size(45, 38)
        Me.allOn.TabIndex = 2
        Me.allOn.Text = "All ON"
        Me.allOn.UseVisualStyleBackColor = True
        '
        'allOff
        '
        Me.allOff.Location = New System.Drawing.Point(5, 279)
        Me.allOff.Name = "allOff"
        Me.allOff.Size = New System.Drawing.Size(45, 39)
        Me.allOff.TabIndex = 3
        Me.allOff.Text = "All OFF"
        Me.allOff.UseVisualStyleBackColor = True
        '
        'cont6
        '
        Me.cont6.Controls.Add(Me.chase6)
        Me.cont6.Controls.Add(Me.slide6)
        Me.cont6.Controls.Add(Me.lev6)
        Me.cont6.Controls.Add(Me.dmxch6)
        Me.cont6.Location = New System.Drawing.Point(291, 0)
        Me.cont6.Name = "cont6"
        Me.cont6.Size = New System.Drawing.Size(57, 324)
        Me.cont6.TabIndex = 5
        Me.cont6.TabStop = False
        '
        'chase6
        '
        Me.chase6.AutoSize = True
        Me.chase6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chase6.Location = New System.Drawing.Point(21, 303)
        Me.chase6.Name = "chase6"
        Me.chase6.Size = New System.Drawing.Size(15, 14)
        Me.chase6.TabIndex = 3
        Me.chase6.UseVisualStyleBackColor = True
        '
        'slide6
        '
        Me.slide6.Location = New System.Drawing.Point(6, 60)
        Me.slide6.Maximum = 255
        Me.slide6.Name = "slide6"
        Me.slide6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.slide6.Size = New System.Drawing.Size(45, 199)
        Me.slide6.TabIndex = 1
        Me.slide6.TickFrequency = 5
        Me.slide6.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'lev6
        '
        Me.lev6.Location = New System.Drawing.Point(6, 265)
        Me.lev6.Name = "lev6"
        Me.lev6.Size = New System.Drawing.Size(45, 20)
        Me.lev6.TabIndex = 2
        Me.lev6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dmxch6
        '
        Me.dmxch6.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DMXch6", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dmxch6.Location = New System.Drawing.Point(6, 30)
        Me.dmxch6.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dmxch6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dmxch6.Name = "dmxch6"
        Me.dmxch6.Size = New System.Drawing.Size(45, 20)
        Me.dmxch6.TabIndex = 0
        Me.dmxch6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dmxch6.Value = My.MySettings.Default.DMXch6
        '
        'cont5
        '
        Me.cont5.Controls.Add(Me.chase5)
        Me.cont5.Controls.Add(Me.slide5)
        Me.cont5.Controls.Add(Me.lev5)
        Me.cont5.Controls.Add(Me.dmxch5)
        Me.cont5.Location = New System.Drawing.Point(234, 0)
        Me.cont5.Name = "cont5"
        Me.cont5.Size = New System.Drawing.Size(57, 324)
        Me.cont5.TabIndex = 4
        Me.cont5.TabStop = False
        '
        'chase5
        '
        Me.chase5.AutoSize = True
        Me.chase5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chase5.Location = New System.Drawing.Point(21, 303)
        Me.chase5.Name = "chase5"
        Me.chase5.Size = New System.Drawing.Size(15, 14)
        Me.chase5.TabIndex = 3
        Me.chase5.UseVisualStyleBackColor = True
        '
        'slide5
        '
        Me.slide5.Location = New System.Drawing.Point(6, 60)
        Me.slide5.Maximum = 255
        Me.slide5.Name = "slide5"
        Me.slide5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.slide5.Size = New System.Drawing.Size(45, 199)
        Me.slide5.TabIndex = 1
        Me.slide5.TickFrequency = 5
        Me.slide5.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'lev5
        '
        Me.lev5.Location = New System.Drawing.Point(6, 265)
        Me.lev5.Name = "lev5"
        Me.lev5.Size = New System.Drawing.Size(45, 20)
        Me.lev5.TabIndex = 2
        Me.lev5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dmxch5
        '
        Me.dmxch5.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DMXch5", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dmxch5.Location = New System.Drawing.Point(6, 30)
        Me.dmxch5.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dmxch5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dmxch5.Name = "dmxch5"
        Me.dmxch5.Size = New System.Drawing.Size(45, 20)
        Me.dmxch5.TabIndex = 0
        Me.dmxch5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dmxch5.Value = My.MySettings.Default.DMXch5
        '
        'cont4
        '
        Me.cont4.Controls.Add(Me.chase4)
        Me.cont4.Controls.Add(Me.slide4)
        Me.cont4.Controls.Add(Me.lev4)
        Me.cont4.Controls.Add(Me.dmxch4)
        Me.cont4.Location = New System.Drawing.Point(177, 0)
        Me.cont4.Name = "cont4"
        Me.cont4.Size = New System.Drawing.Size(57, 324)
        Me.cont4.TabIndex = 3
        Me.cont4.TabStop = False
        '
        'chase4
        '
        Me.chase4.AutoSize = True
        Me.chase4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chase4.Location = New System.Drawing.Point(20, 303)
        Me.chase4.Name = "chase4"
        Me.chase4.Size = New System.Drawing.Size(15, 14)
        Me.chase4.TabIndex = 3
        Me.chase4.UseVisualStyleBackColor = True
        '
        'slide4
        '
        Me.slide4.Location = New System.Drawing.Point(6, 60)
        Me.slide4.Maximum = 255
        Me.slide4.Name = "slide4"
        Me.slide4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.slide4.Size = New System.Drawing.Size(45, 199)
        Me.slide4.TabIndex = 1
        Me.slide4.TickFrequency = 5
        Me.slide4.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'lev4
        '
        Me.lev4.Location = New System.Drawing.Point(6, 265)
        Me.lev4.Name = "lev4"
        Me.lev4.Size = New System.Drawing.Size(45, 20)
        Me.lev4.TabIndex = 2
        Me.lev4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dmxch4
        '
        Me.dmxch4.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DMXch4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dmxch4.Location = New System.Drawing.Point(6, 30)
        Me.dmxch4.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dmxch4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dmxch4.Name = "dmxch4"
        Me.dmxch4.Size = New System.Drawing.Size(45, 20)
        Me.dmxch4.TabIndex = 0
        Me.dmxch4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dmxch4.Value = My.MySettings.Default.DMXch4
        '
        'cont3
        '
        Me.cont3.Controls.Add(Me.chase3)
        Me.cont3.Controls.Add(Me.slide3)
        Me.cont3.Controls.Add(Me.lev3)
        Me.cont3.Controls.Add(Me.dmxch3)
        Me.cont3.Location = New System.Drawing.Point(120, 0)
        Me.cont3.Name = "cont3"
        Me.cont3.Size = New System.Drawing.Size(57, 324)
        Me.cont3.TabIndex = 2
        Me.cont3.TabStop = False
        '
        'chase3
        '
        Me.chase3.AutoSize = True
        Me.chase3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chase3.Location = New System.Drawing.Point(21, 303)
        Me.chase3.Name = "chase3"
        Me.chase3.Size = New System.Drawing.Size(15, 14)
        Me.chase3.TabIndex = 3
        Me.chase3.UseVisualStyleBackColor = True
        '
        'slide3
        '
        Me.slide3.Location = New System.Drawing.Point(6, 60)
        Me.slide3.Maximum = 255
        Me.slide3.Name = "slide3"
        Me.slide3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.slide3.Size = New System.Drawing.Size(45, 199)
        Me.slide3.TabIndex = 1
        Me.slide3.TickFrequency = 5
        Me.slide3.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'lev3
        '
        Me.lev3.Location = New System.Drawing.Point(6, 265)
        Me.lev3.Name = "lev3"
        Me.lev3.Size = New System.Drawing.Size(45, 20)
        Me.lev3.TabIndex = 2
        Me.lev3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dmxch3
        '
        Me.dmxch3.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DMXch3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dmxch3.Location = New System.Drawing.Point(6, 30)
        Me.dmxch3.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dmxch3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dmxch3.Name = "dmxch3"
        Me.dmxch3.Size = New System.Drawing.Size(45, 20)
        Me.dmxch3.TabIndex = 0
        Me.dmxch3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dmxch3.Value = My.MySettings.Default.DMXch3
        '
        'cont2
        '
        Me.cont2.Controls.Add(Me.chase2)
        Me.cont2.Controls.Add(Me.slide2)
        Me.cont2.Controls.Add(Me.lev2)
        Me.cont2.Controls.Add(Me.dmxch2)
        Me.cont2.Location = New System.Drawing.Point(63, 0)
        Me.cont2.Name = "cont2"
        Me.cont2.Size = New System.Drawing.Size(57, 324)
        Me.cont2.TabIndex = 1
        Me.cont2.TabStop = False
        '
        'chase2
        '
        Me.chase2.AutoSize = True
        Me.chase2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chase2.Location = New System.Drawing.Point(21, 303)
        Me.chase2.Name = "chase2"
        Me.chase2.Size = New System.Drawing.Size(15, 14)
        Me.chase2.TabIndex = 3
        Me.chase2.UseVisualStyleBackColor = True
        '
        'slide2
        '
        Me.slide2.Location = New System.Drawing.Point(6, 60)
        Me.slide2.Maximum = 255
        Me.slide2.Name = "slide2"
        Me.slide2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.slide2.Size = New System.Drawing.Size(45, 199)
        Me.slide2.TabIndex = 1
        Me.slide2.TickFrequency = 5
        Me.slide2.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'lev2
        '
        Me.lev2.Location = New System.Drawing.Point(6, 265)
        Me.lev2.Name = "lev2"
        Me.lev2.Size = New System.Drawing.Size(45, 20)
        Me.lev2.TabIndex = 2
        Me.lev2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dmxch2
        '
        Me.dmxch2.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DMXch2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dmxch2.Location = New System.Drawing.Point(6, 30)
        Me.dmxch2.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dmxch2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dmxch2.Name = "dmxch2"
        Me.dmxch2.Size = New System.Drawing.Size(45, 20)
        Me.dmxch2.TabIndex = 0
        Me.dmxch2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dmxch2.Value = My.MySettings.Default.DMXch2
        '
        'cont1
        '
        Me.cont1.Controls.Add(Me.Label38)
        Me.cont1.Controls.Add(Me.chase1)
        Me.cont1.Controls.Add(Me.Label19)
        Me.cont1.Controls.Add(Me.slide1)
        Me.cont1.Controls.Add(Me.lev1)
        Me.cont1.Controls.Add(Me.dmxch1)
        Me.cont1.Location = New System.Drawing.Point(6, 0)
        Me.cont1.Name = "cont1"
        Me.cont1.Size = New System.Drawing.Size(57, 324)
        Me.cont1.TabIndex = 0
        Me.cont1.TabStop = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(11, 288)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(30, 12)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "chase"
        '
        'chase1
        '
        Me.chase1.AutoSize = True
        Me.chase1.Checked = True
        Me.chase1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chase1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chase1.Location = New System.Drawing.Point(18, 303)
        Me.chase1.Name = "chase1"
        Me.chase1.Size = New System.Drawing.Size(15, 14)
        Me.chase1.TabIndex = 4
        Me.chase1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "DMX ch"
        '
        'slide1
        '
        Me.slide1.Location = New System.Drawing.Point(6, 60)
        Me.slide1.Maximum = 255
        Me.slide1.Name = "slide1"
        Me.slide1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.slide1.Size = New System.Drawing.Size(45, 199)
        Me.slide1.TabIndex = 1
        Me.slide1.TickFrequency = 5
        Me.slide1.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'lev1
        '
        Me.lev1.Location = New System.Drawing.Point(4, 265)
        Me.lev1.Name = "lev1"
        Me.lev1.Size = New System.Drawing.Size(45, 20)
        Me.lev1.TabIndex = 2
        Me.lev1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dmxch1
        '
        Me.dmxch1.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DMXch1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dmxch1.Location = New System.Drawing.Point(4, 30)
        Me.dmxch1.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.dmxch1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.dmxch1.Name = "dmxch1"
        Me.dmxch1.Size = New System.Drawing.Size(45, 20)
        Me.dmxch1.TabIndex = 0
        Me.dmxch1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dmxch1.Value = My.MySettings.Default.DMXch1
        '
        'DebugRec
        '
        Me.DebugRec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DebugRec.Location = New System.Drawing.Point(59, 420)
        Me.DebugRec.Name = "DebugRec"
        Me.DebugRec.Size = New System.Drawing.Size(300, 20)
        Me.DebugRec.TabIndex = 129
        Me.DebugRec.Text = "[debug: incoming configuration packet data]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(151, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "- - - -"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(151, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "- - - -"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(151, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "- - - -"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(57, 169)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(154, 13)
        Me.ProgressBar1.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "ID2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "ID1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(40, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "ID0"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(57, 134)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(154, 29)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Overwrite Factory IDs"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Hexadecimal = True
        Me.NumericUpDown1.Location = New System.Drawing.Point(70, 93)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown1.TabIndex = 2
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.Value = New Decimal(New Integer() {12290, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Hexadecimal = True
        Me.NumericUpDown2.Location = New System.Drawing.Point(70, 67)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown2.TabIndex = 1
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown2.Value = New Decimal(New Integer() {12289, 0, 0, 0})
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Hexadecimal = True
        Me.NumericUpDown3.Location = New System.Drawing.Point(70, 41)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown3.TabIndex = 0
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown3.Value = New Decimal(New Integer() {12288, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(151, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "- - - -"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(151, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "- - - -"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(151, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "- - - -"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(57, 169)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(154, 13)
        Me.ProgressBar2.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(40, 95)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "ID2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(40, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "ID1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(40, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "ID0"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(57, 134)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(154, 29)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Overwrite Factory IDs"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Hexadecimal = True
        Me.NumericUpDown4.Location = New System.Drawing.Point(70, 93)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown4.TabIndex = 2
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown4.Value = New Decimal(New Integer() {12290, 0, 0, 0})
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Hexadecimal = True
        Me.NumericUpDown5.Location = New System.Drawing.Point(70, 67)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown5.TabIndex = 1
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown5.Value = New Decimal(New Integer() {12289, 0, 0, 0})
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Hexadecimal = True
        Me.NumericUpDown6.Location = New System.Drawing.Point(70, 41)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown6.TabIndex = 0
        Me.NumericUpDown6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown6.Value = New Decimal(New Integer() {12288, 0, 0, 0})
        '
        'diagDec
        '
        Me.diagDec.AutoSize = True
        Me.diagDec.Checked = True
        Me.diagDec.Location = New System.Drawing.Point(8, 398)
        Me.diagDec.Name = "diagDec"
        Me.diagDec.Size = New System.Drawing.Size(45, 17)
        Me.diagDec.TabIndex = 51
        Me.diagDec.TabStop = True
        Me.diagDec.Text = "Dec"
        Me.diagDec.UseVisualStyleBackColor = True
        '
        'DiagHex
        '
        Me.DiagHex.AutoSize = True
        Me.DiagHex.Location = New System.Drawing.Point(8, 421)
        Me.DiagHex.Name = "DiagHex"
        Me.DiagHex.Size = New System.Drawing.Size(44, 17)
        Me.DiagHex.TabIndex = 52
        Me.DiagHex.Text = "Hex"
        Me.DiagHex.UseVisualStyleBackColor = True
        '
        'timerKeepAlive
        '
        Me.timerKeepAlive.Enabled = True
        Me.timerKeepAlive.Interval = 5000
        '
        'TimerVTX
        '
        Me.TimerVTX.Interval = 6
        '
        'conInd
        '
        Me.conInd.BackColor = System.Drawing.Color.LightGray
        Me.conInd.Location = New System.Drawing.Point(398, 422)
        Me.conInd.Name = "conInd"
        Me.conInd.Size = New System.Drawing.Size(20, 20)
        Me.conInd.TabIndex = 132
        Me.conInd.TabStop = False
        Me.conInd.UseVisualStyleBackColor = False
        '
        'recRetries
        '
        Me.recRetries.Location = New System.Drawing.Point(365, 426)
        Me.recRetries.Name = "recRetries"
        Me.recRetries.Size = New System.Drawing.Size(25, 13)
        Me.recRetries.TabIndex = 133
        Me.recRetries.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sendRetries
        '
        Me.sendRetries.Location = New System.Drawing.Point(365, 403)
        Me.sendRetries.Name = "sendRetries"
        Me.sendRetries.Size = New System.Drawing.Size(25, 13)
        Me.sendRetries.TabIndex = 134
        Me.sendRetries.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'progBar
        '
        Me.progBar.Location = New System.Drawing.Point(220, 371)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(186, 13)
        Me.progBar.TabIndex = 136
        '
        'supportLink
        '
        Me.supportLink.AutoSize = True
        Me.supportLink.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.supportLink.Location = New System.Drawing.Point(60, 445)
        Me.supportLink.Name = "supportLink"
        Me.supportLink.Size = New System.Drawing.Size(206, 13)
        Me.supportLink.TabIndex = 53
        Me.supportLink.TabStop = True
        Me.supportLink.Text = "TorreZo at www.stagelink.example"
        '
        'DebugSend
        '
        Me.DebugSend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DebugSend.Location = New System.Drawing.Point(59, 397)
        Me.DebugSend.Name = "DebugSend"
        Me.DebugSend.Size = New System.Drawing.Size(300, 20)
        Me.DebugSend.TabIndex = 128
        Me.DebugSend.Text = "[debug: outbound configuration packet data]"
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 300
        Me.ToolTip.AutoPopDelay = 6000
        Me.ToolTip.InitialDelay = 300
        Me.ToolTip.ReshowDelay = 60
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(64, 371)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(18, 13)
        Me.Label39.TabIndex = 137
        Me.Label39.Text = "ID"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(81, 371)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(11, 13)
        Me.lblID.TabIndex = 138
        Me.lblID.Text = "*"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCOM
        '
        Me.lblCOM.AutoSize = True
        Me.lblCOM.Location = New System.Drawing.Point(18, 371)
        Me.lblCOM.Name = "lblCOM"
        Me.lblCOM.Size = New System.Drawing.Size(11, 13)
        Me.lblCOM.TabIndex = 139
        Me.lblCOM.Text = "*"
        Me.lblCOM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butDevRes
        '
        Me.butDevRes.Enabled = False
        Me.butDevRes.Location = New System.Drawing.Point(130, 367)
        Me.butDevRes.Name = "butDevRes"
        Me.butDevRes.Size = New System.Drawing.Size(80, 22)
        Me.butDevRes.TabIndex = 140
        Me.butDevRes.Text = "Reset Device"
        Me.butDevRes.UseVisualStyleBackColor = True
        '
        'TorreZo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 465)
        Me.Controls.Add(Me.butDevRes)
        Me.Controls.Add(Me.lblCOM)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.supportLink)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.sendRetries)
        Me.Controls.Add(Me.recRetries)
        Me.Controls.Add(Me.conInd)
        Me.Controls.Add(Me.DiagHex)
        Me.Controls.Add(Me.diagDec)
        Me.Controls.Add(Me.DebugRec)
        Me.Controls.Add(Me.DebugSend)
        Me.Controls.Add(Me.tabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TorreZo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TorreZo"
        Me.tabs.ResumeLayout(False)
        Me.tabCOM.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PacketReadDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.E2WriteTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WriteRetries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadRetries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updwnComID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updwnRF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIDs.ResumeLayout(False)
        Me.tabIDs.PerformLayout()
        CType(Me.UnitNumDevType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxTypeSer.ResumeLayout(False)
        Me.boxTypeSer.PerformLayout()
        CType(Me.UpDwnID0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDwnID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDwnID2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBRANODOR.ResumeLayout(False)
        Me.tabBRANODOR.PerformLayout()
        CType(Me.UnitNumSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxDimC.ResumeLayout(False)
        Me.boxDimC.PerformLayout()
        CType(Me.dimCdmx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxDimD.ResumeLayout(False)
        Me.boxDimD.PerformLayout()
        CType(Me.dimDdmx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxDimB.ResumeLayout(False)
        Me.boxDimB.PerformLayout()
        CType(Me.dimBdmx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxDimA.ResumeLayout(False)
        Me.boxDimA.PerformLayout()
        CType(Me.dimAdmx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxDeviceSysSettings.ResumeLayout(False)
        Me.boxDeviceSysSettings.PerformLayout()
        Me.tabTX.ResumeLayout(False)
        Me.contMaster.ResumeLayout(False)
        Me.contMaster.PerformLayout()
        CType(Me.chaseSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cont6.ResumeLayout(False)
        Me.cont6.PerformLayout()
        CType(Me.slide6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lev6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dmxch6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cont5.ResumeLayout(False)
        Me.cont5.PerformLayout()
        CType(Me.slide5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lev5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dmxch5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cont4.ResumeLayout(False)
        Me.cont4.PerformLayout()
        CType(Me.slide4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lev4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dmxch4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cont3.ResumeLayout(False)
        Me.cont3.PerformLayout()
        CType(Me.slide3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lev3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dmxch3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cont2.ResumeLayout(False)
        Me.cont2.PerformLayout()
        CType(Me.slide2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lev2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dmxch2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cont1.ResumeLayout(False)
        Me.cont1.PerformLayout()
        CType(Me.slide1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lev1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dmxch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

    End Sub
End Class
