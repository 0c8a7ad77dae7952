Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.txtInputDebounce = New System.Windows.Forms.NumericUpDown()
        Me.txtThrowNormal = New System.Windows.Forms.NumericUpDown()
        Me.txtThrowReverse = New System.Windows.Forms.NumericUpDown()
        Me.txtMotorStarter = New System.Windows.Forms.NumericUpDown()
        Me.txtKeepalive = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkLimitedDTMF = New System.Windows.Forms.CheckBox()
        Me.txtDelayAnnounceCounter = New System.Windows.Forms.NumericUpDown()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtAUXReverseDebounce = New System.Windows.Forms.NumericUpDown()
        Me.txtAUXNormalDebounce = New System.Windows.Forms.NumericUpDown()
        Me.txtReverseDebounce = New System.Windows.Forms.NumericUpDown()
        Me.txtNormalDebounce = New System.Windows.Forms.NumericUpDown()
        Me.chkbits2 = New System.Windows.Forms.CheckBox()
        Me.chkbits8 = New System.Windows.Forms.CheckBox()
        Me.chkbits1 = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkbits14 = New System.Windows.Forms.CheckBox()
        Me.chkbits3 = New System.Windows.Forms.CheckBox()
        Me.chkbits9 = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkbits13 = New System.Windows.Forms.CheckBox()
        Me.chkbits4 = New System.Windows.Forms.CheckBox()
        Me.chkbits10 = New System.Windows.Forms.CheckBox()
        Me.txtDTMFPulseTime = New System.Windows.Forms.NumericUpDown()
        Me.chkbits11 = New System.Windows.Forms.CheckBox()
        Me.chkbits6 = New System.Windows.Forms.CheckBox()
        Me.chkbits12 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chkbits16 = New System.Windows.Forms.CheckBox()
        Me.txtAUXKeepalive = New System.Windows.Forms.NumericUpDown()
        Me.txtAutoRestore = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkbits7 = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkbits15 = New System.Windows.Forms.CheckBox()
        Me.txtDTMFTimeLock = New System.Windows.Forms.NumericUpDown()
        Me.chkbits5 = New System.Windows.Forms.CheckBox()
        Me.txtProxDebounce = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtGappedBlinkTime = New System.Windows.Forms.NumericUpDown()
        Me.txtLOSTimer = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtThrowDisableDebounce = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtVoltageFault = New System.Windows.Forms.NumericUpDown()
        Me.txtVoltageWarning = New System.Windows.Forms.NumericUpDown()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbReadParameters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbWriteParameters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tabEventLog = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbReadLog = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExportLog = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.lstEventLog = New System.Windows.Forms.ListView()
        Me.clmID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tabRemoteFunctions = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Faults8 = New System.Windows.Forms.PictureBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.btnReadBitfieldCont = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.btnReadBitfield = New System.Windows.Forms.Button()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Bitfield15 = New System.Windows.Forms.PictureBox()
        Me.Bitfield14 = New System.Windows.Forms.PictureBox()
        Me.Bitfield13 = New System.Windows.Forms.PictureBox()
        Me.Bitfield12 = New System.Windows.Forms.PictureBox()
        Me.Bitfield11 = New System.Windows.Forms.PictureBox()
        Me.Bitfield10 = New System.Windows.Forms.PictureBox()
        Me.Bitfield9 = New System.Windows.Forms.PictureBox()
        Me.Bitfield8 = New System.Windows.Forms.PictureBox()
        Me.Bitfield7 = New System.Windows.Forms.PictureBox()
        Me.Bitfield6 = New System.Windows.Forms.PictureBox()
        Me.Bitfield5 = New System.Windows.Forms.PictureBox()
        Me.Bitfield4 = New System.Windows.Forms.PictureBox()
        Me.Bitfield3 = New System.Windows.Forms.PictureBox()
        Me.Bitfield2 = New System.Windows.Forms.PictureBox()
        Me.Bitfield1 = New System.Windows.Forms.PictureBox()
        Me.Input0 = New System.Windows.Forms.PictureBox()
        Me.Bitfield0 = New System.Windows.Forms.PictureBox()
        Me.Input1 = New System.Windows.Forms.PictureBox()
        Me.Faults0 = New System.Windows.Forms.PictureBox()
        Me.Input2 = New System.Windows.Forms.PictureBox()
        Me.Faults1 = New System.Windows.Forms.PictureBox()
        Me.Input3 = New System.Windows.Forms.PictureBox()
        Me.Faults2 = New System.Windows.Forms.PictureBox()
        Me.Input4 = New System.Windows.Forms.PictureBox()
        Me.Faults3 = New System.Windows.Forms.PictureBox()
        Me.Input5 = New System.Windows.Forms.PictureBox()
        Me.Faults4 = New System.Windows.Forms.PictureBox()
        Me.Input6 = New System.Windows.Forms.PictureBox()
        Me.Faults5 = New System.Windows.Forms.PictureBox()
        Me.Input7 = New System.Windows.Forms.PictureBox()
        Me.Faults6 = New System.Windows.Forms.PictureBox()
        Me.Input8 = New System.Windows.Forms.PictureBox()
        Me.Faults7 = New System.Windows.Forms.PictureBox()
        Me.Input9 = New System.Windows.Forms.PictureBox()
        Me.Output15 = New System.Windows.Forms.PictureBox()
        Me.Input10 = New System.Windows.Forms.PictureBox()
        Me.Output14 = New System.Windows.Forms.PictureBox()
        Me.Input11 = New System.Windows.Forms.PictureBox()
        Me.Output13 = New System.Windows.Forms.PictureBox()
        Me.Input12 = New System.Windows.Forms.PictureBox()
        Me.Output12 = New System.Windows.Forms.PictureBox()
        Me.Input13 = New System.Windows.Forms.PictureBox()
        Me.Output11 = New System.Windows.Forms.PictureBox()
        Me.Input14 = New System.Windows.Forms.PictureBox()
        Me.Output10 = New System.Windows.Forms.PictureBox()
        Me.Input15 = New System.Windows.Forms.PictureBox()
        Me.Output9 = New System.Windows.Forms.PictureBox()
        Me.Output0 = New System.Windows.Forms.PictureBox()
        Me.Output8 = New System.Windows.Forms.PictureBox()
        Me.Output1 = New System.Windows.Forms.PictureBox()
        Me.Output7 = New System.Windows.Forms.PictureBox()
        Me.Output2 = New System.Windows.Forms.PictureBox()
        Me.Output6 = New System.Windows.Forms.PictureBox()
        Me.Output3 = New System.Windows.Forms.PictureBox()
        Me.Output5 = New System.Windows.Forms.PictureBox()
        Me.Output4 = New System.Windows.Forms.PictureBox()
        Me.btnSwitchEnable = New System.Windows.Forms.Button()
        Me.btnSwitchDisable = New System.Windows.Forms.Button()
        Me.btnRemoteThrowReverse = New System.Windows.Forms.Button()
        Me.btnRemoteThrowNormal = New System.Windows.Forms.Button()
        Me.pnlListView = New System.Windows.Forms.Panel()
        Me.lstUDPSearch = New System.Windows.Forms.ListView()
        Me.clmIPAddress = New System.Windows.Forms.ColumnHeader()
        Me.clmName = New System.Windows.Forms.ColumnHeader()
        Me.clmVersion = New System.Windows.Forms.ColumnHeader()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDateTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDefaultUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBootVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.statusLocalIP = New System.Windows.Forms.ToolStripStatusLabel()
        Me.statusRemoteIP = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssUserMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.BackgroundWorkerEventLog = New System.ComponentModel.BackgroundWorker()
        Me.TimerRemoteFunctions = New System.Windows.Forms.Timer(Me.components)
        CType(Me.txtInputDebounce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThrowNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThrowReverse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMotorStarter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKeepalive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtDelayAnnounceCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAUXReverseDebounce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAUXNormalDebounce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReverseDebounce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNormalDebounce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDTMFPulseTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAUXKeepalive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutoRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDTMFTimeLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxDebounce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGappedBlinkTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLOSTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThrowDisableDebounce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoltageFault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoltageWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.tabEventLog.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.tabRemoteFunctions.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.Faults8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bitfield0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Faults0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Faults1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Faults2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Faults3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Faults4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Faults5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Faults6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Faults7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Input15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlListView.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtInputDebounce
        '
        Me.txtInputDebounce.DecimalPlaces = 2
        Me.txtInputDebounce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputDebounce.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtInputDebounce.Location = New System.Drawing.Point(204, 15)
        Me.txtInputDebounce.Maximum = New Decimal(New Integer() {12, 0, 0, 65536})
        Me.txtInputDebounce.Name = "txtInputDebounce"
        Me.txtInputDebounce.Size = New System.Drawing.Size(71, 20)
        Me.txtInputDebounce.TabIndex = 2
        Me.txtInputDebounce.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtThrowNormal
        '
        Me.txtThrowNormal.DecimalPlaces = 2
        Me.txtThrowNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThrowNormal.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtThrowNormal.Location = New System.Drawing.Point(204, 120)
        Me.txtThrowNormal.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtThrowNormal.Name = "txtThrowNormal"
        Me.txtThrowNormal.Size = New System.Drawing.Size(71, 20)
        Me.txtThrowNormal.TabIndex = 3
        Me.txtThrowNormal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtThrowReverse
        '
        Me.txtThrowReverse.DecimalPlaces = 2
        Me.txtThrowReverse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThrowReverse.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtThrowReverse.Location = New System.Drawing.Point(204, 141)
        Me.txtThrowReverse.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtThrowReverse.Name = "txtThrowReverse"
        Me.txtThrowReverse.Size = New System.Drawing.Size(71, 20)
        Me.txtThrowReverse.TabIndex = 4
        Me.txtThrowReverse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMotorStarter
        '
        Me.txtMotorStarter.DecimalPlaces = 2
        Me.txtMotorStarter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotorStarter.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtMotorStarter.Location = New System.Drawing.Point(204, 162)
        Me.txtMotorStarter.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtMotorStarter.Name = "txtMotorStarter"
        Me.txtMotorStarter.Size = New System.Drawing.Size(71, 20)
        Me.txtMotorStarter.TabIndex = 5
        Me.txtMotorStarter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKeepalive
        '
        Me.txtKeepalive.DecimalPlaces = 2
        Me.txtKeepalive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeepalive.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtKeepalive.Location = New System.Drawing.Point(204, 183)
        Me.txtKeepalive.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtKeepalive.Name = "txtKeepalive"
        Me.txtKeepalive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKeepalive.Size = New System.Drawing.Size(71, 20)
        Me.txtKeepalive.TabIndex = 10
        Me.txtKeepalive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(71, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Inputs Debounce Time"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(69, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 15)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Throw Normal Timeout"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(65, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(137, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Throw Reverse Timeout"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(80, 165)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 15)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Direction Valve Delay"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(45, 186)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(157, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Pressure Switch Load Time"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.pnlListView)
        Me.Panel2.Location = New System.Drawing.Point(0, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(817, 503)
        Me.Panel2.TabIndex = 42
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Location = New System.Drawing.Point(251, 1)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(566, 502)
        Me.Panel3.TabIndex = 44
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tabEventLog)
        Me.TabControl1.Controls.Add(Me.tabRemoteFunctions)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(566, 500)
        Me.TabControl1.TabIndex = 45
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.ToolStrip2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(558, 467)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    Config    "
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.chkLimitedDTMF)
        Me.GroupBox2.Controls.Add(Me.txtDelayAnnounceCounter)
        Me.GroupBox2.Controls.Add(Me.Label99)
        Me.GroupBox2.Controls.Add(Me.Label100)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.GroupBox2.Controls.Add(Me.Label96)
        Me.GroupBox2.Controls.Add(Me.Label95)
        Me.GroupBox2.Controls.Add(Me.Label94)
        Me.GroupBox2.Controls.Add(Me.Label93)
        Me.GroupBox2.Controls.Add(Me.Label92)
        Me.GroupBox2.Controls.Add(Me.Label91)
        Me.GroupBox2.Controls.Add(Me.txtAUXReverseDebounce)
        Me.GroupBox2.Controls.Add(Me.txtAUXNormalDebounce)
        Me.GroupBox2.Controls.Add(Me.txtReverseDebounce)
        Me.GroupBox2.Controls.Add(Me.txtNormalDebounce)
        Me.GroupBox2.Controls.Add(Me.chkbits2)
        Me.GroupBox2.Controls.Add(Me.chkbits8)
        Me.GroupBox2.Controls.Add(Me.chkbits1)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.chkbits14)
        Me.GroupBox2.Controls.Add(Me.chkbits3)
        Me.GroupBox2.Controls.Add(Me.chkbits9)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.chkbits13)
        Me.GroupBox2.Controls.Add(Me.chkbits4)
        Me.GroupBox2.Controls.Add(Me.chkbits10)
        Me.GroupBox2.Controls.Add(Me.txtDTMFPulseTime)
        Me.GroupBox2.Controls.Add(Me.chkbits11)
        Me.GroupBox2.Controls.Add(Me.chkbits6)
        Me.GroupBox2.Controls.Add(Me.chkbits12)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.chkbits16)
        Me.GroupBox2.Controls.Add(Me.txtAUXKeepalive)
        Me.GroupBox2.Controls.Add(Me.txtAutoRestore)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.chkbits7)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.chkbits15)
        Me.GroupBox2.Controls.Add(Me.txtDTMFTimeLock)
        Me.GroupBox2.Controls.Add(Me.chkbits5)
        Me.GroupBox2.Controls.Add(Me.txtProxDebounce)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtGappedBlinkTime)
        Me.GroupBox2.Controls.Add(Me.txtThrowNormal)
        Me.GroupBox2.Controls.Add(Me.txtLOSTimer)
        Me.GroupBox2.Controls.Add(Me.txtKeepalive)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtInputDebounce)
        Me.GroupBox2.Controls.Add(Me.txtThrowDisableDebounce)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtThrowReverse)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtMotorStarter)
        Me.GroupBox2.Controls.Add(Me.txtVoltageFault)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtVoltageWarning)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(-12, 33)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(567, 438)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        '
        'chkLimitedDTMF
        '
        Me.chkLimitedDTMF.AutoSize = True
        Me.chkLimitedDTMF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLimitedDTMF.Enabled = False
        Me.chkLimitedDTMF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimitedDTMF.Location = New System.Drawing.Point(409, 190)
        Me.chkLimitedDTMF.Name = "chkLimitedDTMF"
        Me.chkLimitedDTMF.Size = New System.Drawing.Size(131, 19)
        Me.chkLimitedDTMF.TabIndex = 98
        Me.chkLimitedDTMF.Text = "Limited DTMF Only"
        Me.chkLimitedDTMF.UseVisualStyleBackColor = True
        '
        'txtDelayAnnounceCounter
        '
        Me.txtDelayAnnounceCounter.DecimalPlaces = 2
        Me.txtDelayAnnounceCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelayAnnounceCounter.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtDelayAnnounceCounter.Location = New System.Drawing.Point(204, 414)
        Me.txtDelayAnnounceCounter.Maximum = New Decimal(New Integer() {12, 0, 0, 65536})
        Me.txtDelayAnnounceCounter.Name = "txtDelayAnnounceCounter"
        Me.txtDelayAnnounceCounter.Size = New System.Drawing.Size(71, 20)
        Me.txtDelayAnnounceCounter.TabIndex = 97
        Me.txtDelayAnnounceCounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(277, 418)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(14, 13)
        Me.Label99.TabIndex = 96
        Me.Label99.Text = "S"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(64, 416)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(135, 15)
        Me.Label100.TabIndex = 95
        Me.Label100.Text = "Delay Before Announce"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(277, 103)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(14, 13)
        Me.Label98.TabIndex = 93
        Me.Label98.Text = "S"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(277, 82)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(14, 13)
        Me.Label97.TabIndex = 92
        Me.Label97.Text = "S"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(277, 61)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(14, 13)
        Me.Label96.TabIndex = 91
        Me.Label96.Text = "S"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(277, 40)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(14, 13)
        Me.Label95.TabIndex = 90
        Me.Label95.Text = "S"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(23, 102)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(179, 15)
        Me.Label94.TabIndex = 89
        Me.Label94.Text = "AUX Reverse Pickup Debounce"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(27, 81)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(175, 15)
        Me.Label93.TabIndex = 88
        Me.Label93.Text = "AUX Normal Pickup Debounce"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(50, 60)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(152, 15)
        Me.Label92.TabIndex = 87
        Me.Label92.Text = "Reverse Pickup Debounce"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(54, 39)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(148, 15)
        Me.Label91.TabIndex = 86
        Me.Label91.Text = "Normal Pickup Debounce"
        '
        'txtAUXReverseDebounce
        '
        Me.txtAUXReverseDebounce.DecimalPlaces = 2
        Me.txtAUXReverseDebounce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAUXReverseDebounce.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtAUXReverseDebounce.Location = New System.Drawing.Point(204, 99)
        Me.txtAUXReverseDebounce.Maximum = New Decimal(New Integer() {12, 0, 0, 65536})
        Me.txtAUXReverseDebounce.Name = "txtAUXReverseDebounce"
        Me.txtAUXReverseDebounce.Size = New System.Drawing.Size(71, 20)
        Me.txtAUXReverseDebounce.TabIndex = 85
        Me.txtAUXReverseDebounce.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAUXNormalDebounce
        '
        Me.txtAUXNormalDebounce.DecimalPlaces = 2
        Me.txtAUXNormalDebounce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAUXNormalDebounce.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtAUXNormalDebounce.Location = New System.Drawing.Point(204, 78)
        Me.txtAUXNormalDebounce.Maximum = New Decimal(New Integer() {12, 0, 0, 65536})
        Me.txtAUXNormalDebounce.Name = "txtAUXNormalDebounce"
        Me.txtAUXNormalDebounce.Size = New System.Drawing.Size(71, 20)
        Me.txtAUXNormalDebounce.TabIndex = 84
        Me.txtAUXNormalDebounce.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtReverseDebounce
        '
        Me.txtReverseDebounce.DecimalPlaces = 2
        Me.txtReverseDebounce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReverseDebounce.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtReverseDebounce.Location = New System.Drawing.Point(204, 57)
        Me.txtReverseDebounce.Maximum = New Decimal(New Integer() {12, 0, 0, 65536})
        Me.txtReverseDebounce.Name = "txtReverseDebounce"
        Me.txtReverseDebounce.Size = New System.Drawing.Size(71, 20)
        Me.txtReverseDebounce.TabIndex = 83
        Me.txtReverseDebounce.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNormalDebounce
        '
        Me.txtNormalDebounce.DecimalPlaces = 2
        Me.txtNormalDebounce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNormalDebounce.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtNormalDebounce.Location = New System.Drawing.Point(204, 36)
        Me.txtNormalDebounce.Maximum = New Decimal(New Integer() {12, 0, 0, 65536})
        Me.txtNormalDebounce.Name = "txtNormalDebounce"
        Me.txtNormalDebounce.Size = New System.Drawing.Size(71, 20)
        Me.txtNormalDebounce.TabIndex = 82
        Me.txtNormalDebounce.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkbits2
        '
        Me.chkbits2.AutoSize = True
        Me.chkbits2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits2.Location = New System.Drawing.Point(347, 388)
        Me.chkbits2.Name = "chkbits2"
        Me.chkbits2.Size = New System.Drawing.Size(194, 19)
        Me.chkbits2.TabIndex = 81
        Me.chkbits2.Text = "Correspondence Mode Enable"
        Me.chkbits2.UseVisualStyleBackColor = True
        '
        'chkbits8
        '
        Me.chkbits8.AutoSize = True
        Me.chkbits8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits8.Location = New System.Drawing.Point(400, 366)
        Me.chkbits8.Name = "chkbits8"
        Me.chkbits8.Size = New System.Drawing.Size(141, 19)
        Me.chkbits8.TabIndex = 80
        Me.chkbits8.Text = "Master Mode Enable"
        Me.chkbits8.UseVisualStyleBackColor = True
        '
        'chkbits1
        '
        Me.chkbits1.AutoSize = True
        Me.chkbits1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits1.Location = New System.Drawing.Point(372, 344)
        Me.chkbits1.Name = "chkbits1"
        Me.chkbits1.Size = New System.Drawing.Size(169, 19)
        Me.chkbits1.TabIndex = 79
        Me.chkbits1.Text = "Remote Crossover Enable"
        Me.chkbits1.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(277, 355)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(14, 13)
        Me.Label30.TabIndex = 78
        Me.Label30.Text = "S"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(277, 376)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(26, 13)
        Me.Label25.TabIndex = 77
        Me.Label25.Text = "min."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(277, 397)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(26, 13)
        Me.Label24.TabIndex = 76
        Me.Label24.Text = "min."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(277, 334)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(14, 13)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "S"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(277, 313)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(14, 13)
        Me.Label20.TabIndex = 74
        Me.Label20.Text = "S"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(277, 292)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(14, 13)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "S"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(277, 271)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 13)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "S"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(277, 250)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(14, 13)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "V"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(277, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "S"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(277, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 13)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "S"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(277, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "S"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(277, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "S"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(277, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "S"
        '
        'chkbits14
        '
        Me.chkbits14.AutoSize = True
        Me.chkbits14.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits14.Location = New System.Drawing.Point(382, 146)
        Me.chkbits14.Name = "chkbits14"
        Me.chkbits14.Size = New System.Drawing.Size(159, 19)
        Me.chkbits14.TabIndex = 38
        Me.chkbits14.Text = "Pressure Switch Enable "
        Me.chkbits14.UseVisualStyleBackColor = True
        '
        'chkbits3
        '
        Me.chkbits3.AutoSize = True
        Me.chkbits3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits3.Location = New System.Drawing.Point(400, 322)
        Me.chkbits3.Name = "chkbits3"
        Me.chkbits3.Size = New System.Drawing.Size(141, 19)
        Me.chkbits3.TabIndex = 41
        Me.chkbits3.Text = "Auto Restore Enable "
        Me.chkbits3.UseVisualStyleBackColor = True
        '
        'chkbits9
        '
        Me.chkbits9.AutoSize = True
        Me.chkbits9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits9.Location = New System.Drawing.Point(409, 36)
        Me.chkbits9.Name = "chkbits9"
        Me.chkbits9.Size = New System.Drawing.Size(132, 19)
        Me.chkbits9.TabIndex = 29
        Me.chkbits9.Text = "Auto Return Enable"
        Me.chkbits9.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(96, 333)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(106, 15)
        Me.Label29.TabIndex = 65
        Me.Label29.Text = "DTMF Pulse Time"
        '
        'chkbits13
        '
        Me.chkbits13.AutoSize = True
        Me.chkbits13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits13.Location = New System.Drawing.Point(342, 124)
        Me.chkbits13.Name = "chkbits13"
        Me.chkbits13.Size = New System.Drawing.Size(199, 19)
        Me.chkbits13.TabIndex = 33
        Me.chkbits13.Text = "Pressure Switch Normal Closed"
        Me.chkbits13.UseVisualStyleBackColor = True
        '
        'chkbits4
        '
        Me.chkbits4.AutoSize = True
        Me.chkbits4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits4.Location = New System.Drawing.Point(328, 300)
        Me.chkbits4.Name = "chkbits4"
        Me.chkbits4.Size = New System.Drawing.Size(213, 19)
        Me.chkbits4.TabIndex = 40
        Me.chkbits4.Text = "Maintenance Input Normal Closed"
        Me.chkbits4.UseVisualStyleBackColor = True
        '
        'chkbits10
        '
        Me.chkbits10.AutoSize = True
        Me.chkbits10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits10.Location = New System.Drawing.Point(341, 58)
        Me.chkbits10.Name = "chkbits10"
        Me.chkbits10.Size = New System.Drawing.Size(200, 19)
        Me.chkbits10.TabIndex = 30
        Me.chkbits10.Text = "Throw Disable #3 Normal Close"
        Me.chkbits10.UseVisualStyleBackColor = True
        '
        'txtDTMFPulseTime
        '
        Me.txtDTMFPulseTime.DecimalPlaces = 1
        Me.txtDTMFPulseTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDTMFPulseTime.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtDTMFPulseTime.Location = New System.Drawing.Point(204, 330)
        Me.txtDTMFPulseTime.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtDTMFPulseTime.Name = "txtDTMFPulseTime"
        Me.txtDTMFPulseTime.Size = New System.Drawing.Size(71, 20)
        Me.txtDTMFPulseTime.TabIndex = 64
        Me.txtDTMFPulseTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkbits11
        '
        Me.chkbits11.AutoSize = True
        Me.chkbits11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits11.Location = New System.Drawing.Point(341, 80)
        Me.chkbits11.Name = "chkbits11"
        Me.chkbits11.Size = New System.Drawing.Size(200, 19)
        Me.chkbits11.TabIndex = 31
        Me.chkbits11.Text = "Throw Disable #2 Normal Close"
        Me.chkbits11.UseVisualStyleBackColor = True
        '
        'chkbits6
        '
        Me.chkbits6.AutoSize = True
        Me.chkbits6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits6.Location = New System.Drawing.Point(358, 256)
        Me.chkbits6.Name = "chkbits6"
        Me.chkbits6.Size = New System.Drawing.Size(183, 19)
        Me.chkbits6.TabIndex = 39
        Me.chkbits6.Text = "AUX Pressure Switch Enable"
        Me.chkbits6.UseVisualStyleBackColor = True
        '
        'chkbits12
        '
        Me.chkbits12.AutoSize = True
        Me.chkbits12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits12.Location = New System.Drawing.Point(341, 102)
        Me.chkbits12.Name = "chkbits12"
        Me.chkbits12.Size = New System.Drawing.Size(200, 19)
        Me.chkbits12.TabIndex = 32
        Me.chkbits12.Text = "Throw Disable #1 Normal Close"
        Me.chkbits12.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(94, 396)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(108, 15)
        Me.Label28.TabIndex = 63
        Me.Label28.Text = "Auto Restore Time"
        '
        'chkbits16
        '
        Me.chkbits16.AutoSize = True
        Me.chkbits16.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits16.Location = New System.Drawing.Point(419, 212)
        Me.chkbits16.Name = "chkbits16"
        Me.chkbits16.Size = New System.Drawing.Size(122, 19)
        Me.chkbits16.TabIndex = 36
        Me.chkbits16.Text = "Crossover Enable"
        Me.chkbits16.UseVisualStyleBackColor = True
        '
        'txtAUXKeepalive
        '
        Me.txtAUXKeepalive.DecimalPlaces = 2
        Me.txtAUXKeepalive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAUXKeepalive.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtAUXKeepalive.Location = New System.Drawing.Point(204, 204)
        Me.txtAUXKeepalive.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtAUXKeepalive.Name = "txtAUXKeepalive"
        Me.txtAUXKeepalive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAUXKeepalive.Size = New System.Drawing.Size(71, 20)
        Me.txtAUXKeepalive.TabIndex = 51
        Me.txtAUXKeepalive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAutoRestore
        '
        Me.txtAutoRestore.DecimalPlaces = 1
        Me.txtAutoRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutoRestore.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtAutoRestore.Location = New System.Drawing.Point(204, 393)
        Me.txtAutoRestore.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtAutoRestore.Name = "txtAutoRestore"
        Me.txtAutoRestore.Size = New System.Drawing.Size(71, 20)
        Me.txtAutoRestore.TabIndex = 62
        Me.txtAutoRestore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 207)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(181, 15)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "AUXPressure Switch Load Time"
        '
        'chkbits7
        '
        Me.chkbits7.AutoSize = True
        Me.chkbits7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits7.Location = New System.Drawing.Point(315, 278)
        Me.chkbits7.Name = "chkbits7"
        Me.chkbits7.Size = New System.Drawing.Size(226, 19)
        Me.chkbits7.TabIndex = 42
        Me.chkbits7.Text = "AUX Pressure Switch Normal Closed"
        Me.chkbits7.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(277, 229)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 13)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "V"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(101, 375)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 15)
        Me.Label27.TabIndex = 61
        Me.Label27.Text = "DTMF Time Lock"
        '
        'chkbits15
        '
        Me.chkbits15.AutoSize = True
        Me.chkbits15.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits15.Location = New System.Drawing.Point(391, 168)
        Me.chkbits15.Name = "chkbits15"
        Me.chkbits15.Size = New System.Drawing.Size(150, 19)
        Me.chkbits15.TabIndex = 35
        Me.chkbits15.Text = "DTMF  Outputs Enable"
        Me.chkbits15.UseVisualStyleBackColor = True
        '
        'txtDTMFTimeLock
        '
        Me.txtDTMFTimeLock.DecimalPlaces = 1
        Me.txtDTMFTimeLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDTMFTimeLock.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtDTMFTimeLock.Location = New System.Drawing.Point(204, 372)
        Me.txtDTMFTimeLock.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtDTMFTimeLock.Name = "txtDTMFTimeLock"
        Me.txtDTMFTimeLock.Size = New System.Drawing.Size(71, 20)
        Me.txtDTMFTimeLock.TabIndex = 60
        Me.txtDTMFTimeLock.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkbits5
        '
        Me.chkbits5.AutoSize = True
        Me.chkbits5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbits5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbits5.Location = New System.Drawing.Point(376, 234)
        Me.chkbits5.Name = "chkbits5"
        Me.chkbits5.Size = New System.Drawing.Size(165, 19)
        Me.chkbits5.TabIndex = 37
        Me.chkbits5.Text = "AUX Throw Inputs Enable"
        Me.chkbits5.UseVisualStyleBackColor = True
        '
        'txtProxDebounce
        '
        Me.txtProxDebounce.DecimalPlaces = 2
        Me.txtProxDebounce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProxDebounce.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtProxDebounce.Location = New System.Drawing.Point(204, 267)
        Me.txtProxDebounce.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtProxDebounce.Name = "txtProxDebounce"
        Me.txtProxDebounce.Size = New System.Drawing.Size(71, 20)
        Me.txtProxDebounce.TabIndex = 47
        Me.txtProxDebounce.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(136, 354)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 15)
        Me.Label21.TabIndex = 59
        Me.Label21.Text = "LOS Timer"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(277, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(14, 13)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "S"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(62, 270)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(140, 15)
        Me.Label26.TabIndex = 49
        Me.Label26.Text = "Prox ON-OFF Debounce"
        '
        'txtGappedBlinkTime
        '
        Me.txtGappedBlinkTime.DecimalPlaces = 2
        Me.txtGappedBlinkTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGappedBlinkTime.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGappedBlinkTime.Location = New System.Drawing.Point(204, 288)
        Me.txtGappedBlinkTime.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtGappedBlinkTime.Name = "txtGappedBlinkTime"
        Me.txtGappedBlinkTime.Size = New System.Drawing.Size(71, 20)
        Me.txtGappedBlinkTime.TabIndex = 54
        Me.txtGappedBlinkTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLOSTimer
        '
        Me.txtLOSTimer.DecimalPlaces = 1
        Me.txtLOSTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLOSTimer.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtLOSTimer.Location = New System.Drawing.Point(204, 351)
        Me.txtLOSTimer.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtLOSTimer.Name = "txtLOSTimer"
        Me.txtLOSTimer.Size = New System.Drawing.Size(71, 20)
        Me.txtLOSTimer.TabIndex = 58
        Me.txtLOSTimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(51, 291)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(151, 15)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Gapped Output Blink Time"
        '
        'txtThrowDisableDebounce
        '
        Me.txtThrowDisableDebounce.DecimalPlaces = 2
        Me.txtThrowDisableDebounce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThrowDisableDebounce.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtThrowDisableDebounce.Location = New System.Drawing.Point(204, 309)
        Me.txtThrowDisableDebounce.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtThrowDisableDebounce.Name = "txtThrowDisableDebounce"
        Me.txtThrowDisableDebounce.Size = New System.Drawing.Size(71, 20)
        Me.txtThrowDisableDebounce.TabIndex = 50
        Me.txtThrowDisableDebounce.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(66, 249)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 15)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Voltage Threshold Fault"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(66, 312)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(134, 15)
        Me.Label16.TabIndex = 57
        Me.Label16.Text = "Switch Point Debounce"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(47, 228)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(155, 15)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Voltage Threshold Warning"
        '
        'txtVoltageFault
        '
        Me.txtVoltageFault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoltageFault.Location = New System.Drawing.Point(204, 246)
        Me.txtVoltageFault.Maximum = New Decimal(New Integer() {35, 0, 0, 0})
        Me.txtVoltageFault.Name = "txtVoltageFault"
        Me.txtVoltageFault.Size = New System.Drawing.Size(71, 20)
        Me.txtVoltageFault.TabIndex = 42
        Me.txtVoltageFault.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVoltageWarning
        '
        Me.txtVoltageWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoltageWarning.Location = New System.Drawing.Point(204, 225)
        Me.txtVoltageWarning.Maximum = New Decimal(New Integer() {35, 0, 0, 0})
        Me.txtVoltageWarning.Name = "txtVoltageWarning"
        Me.txtVoltageWarning.Size = New System.Drawing.Size(71, 20)
        Me.txtVoltageWarning.TabIndex = 37
        Me.txtVoltageWarning.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator6, Me.tsbReadParameters, Me.ToolStripSeparator1, Me.tsbWriteParameters, Me.ToolStripSeparator7})
        Me.ToolStrip2.Location = New System.Drawing.Point(-1, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(559, 30)
        Me.ToolStrip2.TabIndex = 43
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 30)
        '
        'tsbReadParameters
        '
        Me.tsbReadParameters.Image = CType(resources.GetObject("tsbReadParameters.Image"), System.Drawing.Image)
        Me.tsbReadParameters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReadParameters.Name = "tsbReadParameters"
        Me.tsbReadParameters.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbReadParameters.Size = New System.Drawing.Size(85, 27)
        Me.tsbReadParameters.Text = "  Read  "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'tsbWriteParameters
        '
        Me.tsbWriteParameters.Image = CType(resources.GetObject("tsbWriteParameters.Image"), System.Drawing.Image)
        Me.tsbWriteParameters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWriteParameters.Name = "tsbWriteParameters"
        Me.tsbWriteParameters.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbWriteParameters.Size = New System.Drawing.Size(87, 27)
        Me.tsbWriteParameters.Text = "  Write  "
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 30)
        '
        'tabEventLog
        '
        Me.tabEventLog.Controls.Add(Me.Panel1)
        Me.tabEventLog.Location = New System.Drawing.Point(4, 29)
        Me.tabEventLog.Name = "tabEventLog"
        Me.tabEventLog.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEventLog.Size = New System.Drawing.Size(558, 467)
        Me.tabEventLog.TabIndex = 1
        Me.tabEventLog.Text = "  Event Log  "
        Me.tabEventLog.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Controls.Add(Me.lstEventLog)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(555, 467)
        Me.Panel1.TabIndex = 41
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.tsbReadLog, Me.ToolStripSeparator4, Me.tsbExportLog, Me.ToolStripSeparator5})
        Me.ToolStrip1.Location = New System.Drawing.Point(-1, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(559, 30)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'tsbReadLog
        '
        Me.tsbReadLog.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.tsbReadLog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsbReadLog.ForeColor = System.Drawing.Color.Black
        Me.tsbReadLog.Image = CType(resources.GetObject("tsbReadLog.Image"), System.Drawing.Image)
        Me.tsbReadLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReadLog.Name = "tsbReadLog"
        Me.tsbReadLog.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbReadLog.Size = New System.Drawing.Size(96, 27)
        Me.tsbReadLog.Text = "Read Log"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 30)
        '
        'tsbExportLog
        '
        Me.tsbExportLog.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.tsbExportLog.Image = CType(resources.GetObject("tsbExportLog.Image"), System.Drawing.Image)
        Me.tsbExportLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportLog.Name = "tsbExportLog"
        Me.tsbExportLog.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbExportLog.Size = New System.Drawing.Size(104, 27)
        Me.tsbExportLog.Text = "Export Log"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 30)
        '
        'lstEventLog
        '
        Me.lstEventLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstEventLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmID, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lstEventLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEventLog.FullRowSelect = True
        Me.lstEventLog.GridLines = True
        Me.lstEventLog.Location = New System.Drawing.Point(0, 33)
        Me.lstEventLog.MultiSelect = False
        Me.lstEventLog.Name = "lstEventLog"
        Me.lstEventLog.Size = New System.Drawing.Size(556, 438)
        Me.lstEventLog.TabIndex = 0
        Me.lstEventLog.UseCompatibleStateImageBehavior = False
        Me.lstEventLog.View = System.Windows.Forms.View.Details
        '
        'clmID
        '
        Me.clmID.Text = "ID"
        Me.clmID.Width = 30
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Date/Time"
        Me.ColumnHeader1.Width = 92
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Event Type "
        Me.ColumnHeader2.Width = 118
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Description"
        Me.ColumnHeader3.Width = 346
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Event String"
        Me.ColumnHeader4.Width = 143
        '
        'tabRemoteFunctions
        '
        Me.tabRemoteFunctions.BackColor = System.Drawing.Color.Silver
        Me.tabRemoteFunctions.Controls.Add(Me.Panel4)
        Me.tabRemoteFunctions.Controls.Add(Me.btnSwitchEnable)
        Me.tabRemoteFunctions.Controls.Add(Me.btnSwitchDisable)
        Me.tabRemoteFunctions.Controls.Add(Me.btnRemoteThrowReverse)
        Me.tabRemoteFunctions.Controls.Add(Me.btnRemoteThrowNormal)
        Me.tabRemoteFunctions.Location = New System.Drawing.Point(4, 29)
        Me.tabRemoteFunctions.Name = "tabRemoteFunctions"
        Me.tabRemoteFunctions.Size = New System.Drawing.Size(558, 467)
        Me.tabRemoteFunctions.TabIndex = 2
        Me.tabRemoteFunctions.Text = "Remote Functions"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label101)
        Me.Panel4.Controls.Add(Me.Faults8)
        Me.Panel4.Controls.Add(Me.Label90)
        Me.Panel4.Controls.Add(Me.Label89)
        Me.Panel4.Controls.Add(Me.Label88)
        Me.Panel4.Controls.Add(Me.Label87)
        Me.Panel4.Controls.Add(Me.Label86)
        Me.Panel4.Controls.Add(Me.btnReadBitfieldCont)
        Me.Panel4.Controls.Add(Me.Label85)
        Me.Panel4.Controls.Add(Me.btnReadBitfield)
        Me.Panel4.Controls.Add(Me.Label84)
        Me.Panel4.Controls.Add(Me.Label83)
        Me.Panel4.Controls.Add(Me.Label67)
        Me.Panel4.Controls.Add(Me.Label68)
        Me.Panel4.Controls.Add(Me.Label69)
        Me.Panel4.Controls.Add(Me.Label70)
        Me.Panel4.Controls.Add(Me.Label71)
        Me.Panel4.Controls.Add(Me.Label72)
        Me.Panel4.Controls.Add(Me.Label73)
        Me.Panel4.Controls.Add(Me.Label74)
        Me.Panel4.Controls.Add(Me.Label75)
        Me.Panel4.Controls.Add(Me.Label76)
        Me.Panel4.Controls.Add(Me.Label77)
        Me.Panel4.Controls.Add(Me.Label78)
        Me.Panel4.Controls.Add(Me.Label79)
        Me.Panel4.Controls.Add(Me.Label80)
        Me.Panel4.Controls.Add(Me.Label81)
        Me.Panel4.Controls.Add(Me.Label82)
        Me.Panel4.Controls.Add(Me.Label51)
        Me.Panel4.Controls.Add(Me.Label52)
        Me.Panel4.Controls.Add(Me.Label53)
        Me.Panel4.Controls.Add(Me.Label54)
        Me.Panel4.Controls.Add(Me.Label55)
        Me.Panel4.Controls.Add(Me.Label56)
        Me.Panel4.Controls.Add(Me.Label57)
        Me.Panel4.Controls.Add(Me.Label58)
        Me.Panel4.Controls.Add(Me.Label59)
        Me.Panel4.Controls.Add(Me.Label60)
        Me.Panel4.Controls.Add(Me.Label61)
        Me.Panel4.Controls.Add(Me.Label62)
        Me.Panel4.Controls.Add(Me.Label63)
        Me.Panel4.Controls.Add(Me.Label64)
        Me.Panel4.Controls.Add(Me.Label65)
        Me.Panel4.Controls.Add(Me.Label66)
        Me.Panel4.Controls.Add(Me.Label50)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Controls.Add(Me.Label43)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.Bitfield15)
        Me.Panel4.Controls.Add(Me.Bitfield14)
        Me.Panel4.Controls.Add(Me.Bitfield13)
        Me.Panel4.Controls.Add(Me.Bitfield12)
        Me.Panel4.Controls.Add(Me.Bitfield11)
        Me.Panel4.Controls.Add(Me.Bitfield10)
        Me.Panel4.Controls.Add(Me.Bitfield9)
        Me.Panel4.Controls.Add(Me.Bitfield8)
        Me.Panel4.Controls.Add(Me.Bitfield7)
        Me.Panel4.Controls.Add(Me.Bitfield6)
        Me.Panel4.Controls.Add(Me.Bitfield5)
        Me.Panel4.Controls.Add(Me.Bitfield4)
        Me.Panel4.Controls.Add(Me.Bitfield3)
        Me.Panel4.Controls.Add(Me.Bitfield2)
        Me.Panel4.Controls.Add(Me.Bitfield1)
        Me.Panel4.Controls.Add(Me.Input0)
        Me.Panel4.Controls.Add(Me.Bitfield0)
        Me.Panel4.Controls.Add(Me.Input1)
        Me.Panel4.Controls.Add(Me.Faults0)
        Me.Panel4.Controls.Add(Me.Input2)
        Me.Panel4.Controls.Add(Me.Faults1)
        Me.Panel4.Controls.Add(Me.Input3)
        Me.Panel4.Controls.Add(Me.Faults2)
        Me.Panel4.Controls.Add(Me.Input4)
        Me.Panel4.Controls.Add(Me.Faults3)
        Me.Panel4.Controls.Add(Me.Input5)
        Me.Panel4.Controls.Add(Me.Faults4)
        Me.Panel4.Controls.Add(Me.Input6)
        Me.Panel4.Controls.Add(Me.Faults5)
        Me.Panel4.Controls.Add(Me.Input7)
        Me.Panel4.Controls.Add(Me.Faults6)
        Me.Panel4.Controls.Add(Me.Input8)
        Me.Panel4.Controls.Add(Me.Faults7)
        Me.Panel4.Controls.Add(Me.Input9)
        Me.Panel4.Controls.Add(Me.Output15)
        Me.Panel4.Controls.Add(Me.Input10)
        Me.Panel4.Controls.Add(Me.Output14)
        Me.Panel4.Controls.Add(Me.Input11)
        Me.Panel4.Controls.Add(Me.Output13)
        Me.Panel4.Controls.Add(Me.Input12)
        Me.Panel4.Controls.Add(Me.Output12)
        Me.Panel4.Controls.Add(Me.Input13)
        Me.Panel4.Controls.Add(Me.Output11)
        Me.Panel4.Controls.Add(Me.Input14)
        Me.Panel4.Controls.Add(Me.Output10)
        Me.Panel4.Controls.Add(Me.Input15)
        Me.Panel4.Controls.Add(Me.Output9)
        Me.Panel4.Controls.Add(Me.Output0)
        Me.Panel4.Controls.Add(Me.Output8)
        Me.Panel4.Controls.Add(Me.Output1)
        Me.Panel4.Controls.Add(Me.Output7)
        Me.Panel4.Controls.Add(Me.Output2)
        Me.Panel4.Controls.Add(Me.Output6)
        Me.Panel4.Controls.Add(Me.Output3)
        Me.Panel4.Controls.Add(Me.Output5)
        Me.Panel4.Controls.Add(Me.Output4)
        Me.Panel4.Location = New System.Drawing.Point(3, 44)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(555, 311)
        Me.Panel4.TabIndex = 174
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label101.Location = New System.Drawing.Point(444, 36)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(83, 13)
        Me.Label101.TabIndex = 232
        Me.Label101.Text = "Pressure Switch"
        '
        'Faults8
        '
        Me.Faults8.BackColor = System.Drawing.Color.Silver
        Me.Faults8.Location = New System.Drawing.Point(533, 37)
        Me.Faults8.Name = "Faults8"
        Me.Faults8.Size = New System.Drawing.Size(10, 10)
        Me.Faults8.TabIndex = 231
        Me.Faults8.TabStop = False
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label90.Location = New System.Drawing.Point(436, 49)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(91, 13)
        Me.Label90.TabIndex = 230
        Me.Label90.Text = "RemoteCommand"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label89.Location = New System.Drawing.Point(445, 63)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(82, 13)
        Me.Label89.TabIndex = 229
        Me.Label89.Text = "RemoteTimeout"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label88.Location = New System.Drawing.Point(434, 77)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(93, 13)
        Me.Label88.TabIndex = 228
        Me.Label88.Text = "RCorrespondence"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label87.Location = New System.Drawing.Point(442, 91)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(85, 13)
        Me.Label87.TabIndex = 227
        Me.Label87.Text = "Correspondence"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label86.Location = New System.Drawing.Point(496, 105)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(31, 13)
        Me.Label86.TabIndex = 226
        Me.Label86.Text = "Prox."
        '
        'btnReadBitfieldCont
        '
        Me.btnReadBitfieldCont.Location = New System.Drawing.Point(288, 275)
        Me.btnReadBitfieldCont.Name = "btnReadBitfieldCont"
        Me.btnReadBitfieldCont.Size = New System.Drawing.Size(108, 31)
        Me.btnReadBitfieldCont.TabIndex = 174
        Me.btnReadBitfieldCont.Text = "Cont... Read"
        Me.btnReadBitfieldCont.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label85.Location = New System.Drawing.Point(449, 119)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(78, 13)
        Me.Label85.TabIndex = 225
        Me.Label85.Text = "Throw Timeout"
        '
        'btnReadBitfield
        '
        Me.btnReadBitfield.Location = New System.Drawing.Point(156, 275)
        Me.btnReadBitfield.Name = "btnReadBitfield"
        Me.btnReadBitfield.Size = New System.Drawing.Size(108, 31)
        Me.btnReadBitfield.TabIndex = 173
        Me.btnReadBitfield.Text = "Single Read"
        Me.btnReadBitfield.UseVisualStyleBackColor = True
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label84.Location = New System.Drawing.Point(484, 133)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(43, 13)
        Me.Label84.TabIndex = 224
        Me.Label84.Text = "Voltage"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label83.Location = New System.Drawing.Point(472, 147)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(55, 13)
        Me.Label83.TabIndex = 223
        Me.Label83.Text = "Loopback"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label67.Location = New System.Drawing.Point(335, 35)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(83, 13)
        Me.Label67.TabIndex = 222
        Me.Label67.Text = "Switch Disabled"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label68.Location = New System.Drawing.Point(307, 49)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(111, 13)
        Me.Label68.TabIndex = 221
        Me.Label68.Text = "Maintenance Lockout"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.Location = New System.Drawing.Point(296, 63)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(122, 13)
        Me.Label69.TabIndex = 220
        Me.Label69.Text = "Out Of Correspondence "
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label70.Location = New System.Drawing.Point(344, 76)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(74, 13)
        Me.Label70.TabIndex = 219
        Me.Label70.Text = "Machine Fault"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label71.Location = New System.Drawing.Point(294, 90)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(124, 13)
        Me.Label71.TabIndex = 218
        Me.Label71.Text = "Requesed AUX Reverse"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label72.Location = New System.Drawing.Point(298, 105)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 13)
        Me.Label72.TabIndex = 217
        Me.Label72.Text = "Requested AUX Normal"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label73.Location = New System.Drawing.Point(276, 119)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(142, 13)
        Me.Label73.TabIndex = 216
        Me.Label73.Text = "Requested Remote Reverse"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label74.Location = New System.Drawing.Point(283, 133)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(135, 13)
        Me.Label74.TabIndex = 215
        Me.Label74.Text = "Requested Remote Normal"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label75.Location = New System.Drawing.Point(266, 147)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(152, 13)
        Me.Label75.TabIndex = 214
        Me.Label75.Text = "Requested Crossover Reverse"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label76.Location = New System.Drawing.Point(273, 161)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(145, 13)
        Me.Label76.TabIndex = 213
        Me.Label76.Text = "Requested Crossover Normal"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label77.Location = New System.Drawing.Point(306, 175)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(112, 13)
        Me.Label77.TabIndex = 212
        Me.Label77.Text = "Requested PB Toggle"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label78.Location = New System.Drawing.Point(299, 189)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(119, 13)
        Me.Label78.TabIndex = 211
        Me.Label78.Text = "Requested PB Reverse"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label79.Location = New System.Drawing.Point(306, 203)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(112, 13)
        Me.Label79.TabIndex = 210
        Me.Label79.Text = "Requested PB Normal"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label80.Location = New System.Drawing.Point(298, 217)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(120, 13)
        Me.Label80.TabIndex = 209
        Me.Label80.Text = "Switch Position Gapped"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label81.Location = New System.Drawing.Point(296, 231)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(122, 13)
        Me.Label81.TabIndex = 208
        Me.Label81.Text = "Switch Position Reverse"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label82.Location = New System.Drawing.Point(303, 245)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(115, 13)
        Me.Label82.TabIndex = 207
        Me.Label82.Text = "Switch Position Normal"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label51.Location = New System.Drawing.Point(136, 35)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(111, 13)
        Me.Label51.TabIndex = 206
        Me.Label51.Text = "Maintenance Lockout"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label52.Location = New System.Drawing.Point(145, 49)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(102, 13)
        Me.Label52.TabIndex = 205
        Me.Label52.Text = "AUX Valve Reverse"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label53.Location = New System.Drawing.Point(170, 63)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(77, 13)
        Me.Label53.TabIndex = 204
        Me.Label53.Text = "Valve Reverse"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label54.Location = New System.Drawing.Point(152, 77)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(95, 13)
        Me.Label54.TabIndex = 203
        Me.Label54.Text = "AUX Valve Normal"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label55.Location = New System.Drawing.Point(177, 91)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(70, 13)
        Me.Label55.TabIndex = 202
        Me.Label55.Text = "Valve Normal"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label56.Location = New System.Drawing.Point(154, 105)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(93, 13)
        Me.Label56.TabIndex = 201
        Me.Label56.Text = "AUX Motor Starter"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label57.Location = New System.Drawing.Point(179, 119)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(68, 13)
        Me.Label57.TabIndex = 200
        Me.Label57.Text = "Motor Starter"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label58.Location = New System.Drawing.Point(162, 133)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(85, 13)
        Me.Label58.TabIndex = 199
        Me.Label58.Text = "Position Gapped"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label59.Location = New System.Drawing.Point(160, 147)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(87, 13)
        Me.Label59.TabIndex = 198
        Me.Label59.Text = "Position Reverse"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label60.Location = New System.Drawing.Point(167, 161)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(80, 13)
        Me.Label60.TabIndex = 197
        Me.Label60.Text = "Position Normal"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label61.Location = New System.Drawing.Point(169, 175)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(78, 13)
        Me.Label61.TabIndex = 196
        Me.Label61.Text = "DTMF Gapped"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label62.Location = New System.Drawing.Point(167, 189)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(80, 13)
        Me.Label62.TabIndex = 195
        Me.Label62.Text = "DTMF Reverse"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label63.Location = New System.Drawing.Point(174, 203)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(73, 13)
        Me.Label63.TabIndex = 194
        Me.Label63.Text = "DTMF Normal"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label64.Location = New System.Drawing.Point(173, 217)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(74, 13)
        Me.Label64.TabIndex = 193
        Me.Label64.Text = "Machine Fault"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label65.Location = New System.Drawing.Point(162, 231)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(85, 13)
        Me.Label65.TabIndex = 192
        Me.Label65.Text = "Manual Override"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label66.Location = New System.Drawing.Point(164, 245)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(83, 13)
        Me.Label66.TabIndex = 191
        Me.Label66.Text = "Switch Disabled"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label50.Location = New System.Drawing.Point(4, 35)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(111, 13)
        Me.Label50.TabIndex = 190
        Me.Label50.Text = "Maintenance Lockout"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label49.Location = New System.Drawing.Point(5, 49)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(111, 13)
        Me.Label49.TabIndex = 189
        Me.Label49.Text = "AUX Pressure Switch "
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label48.Location = New System.Drawing.Point(31, 63)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(85, 13)
        Me.Label48.TabIndex = 188
        Me.Label48.Text = "Manual Override"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label47.Location = New System.Drawing.Point(25, 77)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(91, 13)
        Me.Label47.TabIndex = 187
        Me.Label47.Text = "Throw Disable #3"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label46.Location = New System.Drawing.Point(25, 91)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(91, 13)
        Me.Label46.TabIndex = 186
        Me.Label46.Text = "Throw Disable #2"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label45.Location = New System.Drawing.Point(25, 105)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(91, 13)
        Me.Label45.TabIndex = 185
        Me.Label45.Text = "Throw Disable #1"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label44.Location = New System.Drawing.Point(30, 119)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(86, 13)
        Me.Label44.TabIndex = 184
        Me.Label44.Text = "Pressure Switch "
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label43.Location = New System.Drawing.Point(20, 133)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(96, 13)
        Me.Label43.TabIndex = 183
        Me.Label43.Text = "AUX Prox Reverse"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label42.Location = New System.Drawing.Point(27, 147)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(89, 13)
        Me.Label42.TabIndex = 182
        Me.Label42.Text = "AUX Prox Normal"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label41.Location = New System.Drawing.Point(45, 161)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(71, 13)
        Me.Label41.TabIndex = 181
        Me.Label41.Text = "Prox Reverse"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label40.Location = New System.Drawing.Point(52, 175)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(64, 13)
        Me.Label40.TabIndex = 180
        Me.Label40.Text = "Prox Normal"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label39.Location = New System.Drawing.Point(11, 189)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(105, 13)
        Me.Label39.TabIndex = 179
        Me.Label39.Text = "AUX Throw Reverse"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label38.Location = New System.Drawing.Point(18, 203)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(98, 13)
        Me.Label38.TabIndex = 178
        Me.Label38.Text = "AUX Throw Normal"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label37.Location = New System.Drawing.Point(59, 217)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 13)
        Me.Label37.TabIndex = 177
        Me.Label37.Text = "PB Toggle"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.Location = New System.Drawing.Point(19, 231)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(97, 13)
        Me.Label36.TabIndex = 176
        Me.Label36.Text = "PB Throw Reverse"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.Location = New System.Drawing.Point(26, 245)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(90, 13)
        Me.Label35.TabIndex = 175
        Me.Label35.Text = "PB Throw Normal"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(62, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 25)
        Me.Label31.TabIndex = 96
        Me.Label31.Text = "Inputs"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(182, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(87, 25)
        Me.Label32.TabIndex = 97
        Me.Label32.Text = "Outputs"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(362, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(73, 25)
        Me.Label34.TabIndex = 99
        Me.Label34.Text = "Status"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(474, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 25)
        Me.Label33.TabIndex = 98
        Me.Label33.Text = "Faults"
        '
        'Bitfield15
        '
        Me.Bitfield15.BackColor = System.Drawing.Color.Silver
        Me.Bitfield15.Location = New System.Drawing.Point(424, 246)
        Me.Bitfield15.Name = "Bitfield15"
        Me.Bitfield15.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield15.TabIndex = 171
        Me.Bitfield15.TabStop = False
        '
        'Bitfield14
        '
        Me.Bitfield14.BackColor = System.Drawing.Color.Silver
        Me.Bitfield14.Location = New System.Drawing.Point(424, 232)
        Me.Bitfield14.Name = "Bitfield14"
        Me.Bitfield14.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield14.TabIndex = 170
        Me.Bitfield14.TabStop = False
        '
        'Bitfield13
        '
        Me.Bitfield13.BackColor = System.Drawing.Color.Silver
        Me.Bitfield13.Location = New System.Drawing.Point(424, 218)
        Me.Bitfield13.Name = "Bitfield13"
        Me.Bitfield13.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield13.TabIndex = 169
        Me.Bitfield13.TabStop = False
        '
        'Bitfield12
        '
        Me.Bitfield12.BackColor = System.Drawing.Color.Silver
        Me.Bitfield12.Location = New System.Drawing.Point(424, 204)
        Me.Bitfield12.Name = "Bitfield12"
        Me.Bitfield12.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield12.TabIndex = 168
        Me.Bitfield12.TabStop = False
        '
        'Bitfield11
        '
        Me.Bitfield11.BackColor = System.Drawing.Color.Silver
        Me.Bitfield11.Location = New System.Drawing.Point(424, 190)
        Me.Bitfield11.Name = "Bitfield11"
        Me.Bitfield11.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield11.TabIndex = 167
        Me.Bitfield11.TabStop = False
        '
        'Bitfield10
        '
        Me.Bitfield10.BackColor = System.Drawing.Color.Silver
        Me.Bitfield10.Location = New System.Drawing.Point(424, 176)
        Me.Bitfield10.Name = "Bitfield10"
        Me.Bitfield10.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield10.TabIndex = 166
        Me.Bitfield10.TabStop = False
        '
        'Bitfield9
        '
        Me.Bitfield9.BackColor = System.Drawing.Color.Silver
        Me.Bitfield9.Location = New System.Drawing.Point(424, 162)
        Me.Bitfield9.Name = "Bitfield9"
        Me.Bitfield9.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield9.TabIndex = 165
        Me.Bitfield9.TabStop = False
        '
        'Bitfield8
        '
        Me.Bitfield8.BackColor = System.Drawing.Color.Silver
        Me.Bitfield8.Location = New System.Drawing.Point(424, 148)
        Me.Bitfield8.Name = "Bitfield8"
        Me.Bitfield8.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield8.TabIndex = 164
        Me.Bitfield8.TabStop = False
        '
        'Bitfield7
        '
        Me.Bitfield7.BackColor = System.Drawing.Color.Silver
        Me.Bitfield7.Location = New System.Drawing.Point(424, 134)
        Me.Bitfield7.Name = "Bitfield7"
        Me.Bitfield7.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield7.TabIndex = 163
        Me.Bitfield7.TabStop = False
        '
        'Bitfield6
        '
        Me.Bitfield6.BackColor = System.Drawing.Color.Silver
        Me.Bitfield6.Location = New System.Drawing.Point(424, 120)
        Me.Bitfield6.Name = "Bitfield6"
        Me.Bitfield6.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield6.TabIndex = 162
        Me.Bitfield6.TabStop = False
        '
        'Bitfield5
        '
        Me.Bitfield5.BackColor = System.Drawing.Color.Silver
        Me.Bitfield5.Location = New System.Drawing.Point(424, 106)
        Me.Bitfield5.Name = "Bitfield5"
        Me.Bitfield5.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield5.TabIndex = 161
        Me.Bitfield5.TabStop = False
        '
        'Bitfield4
        '
        Me.Bitfield4.BackColor = System.Drawing.Color.Silver
        Me.Bitfield4.Location = New System.Drawing.Point(424, 92)
        Me.Bitfield4.Name = "Bitfield4"
        Me.Bitfield4.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield4.TabIndex = 160
        Me.Bitfield4.TabStop = False
        '
        'Bitfield3
        '
        Me.Bitfield3.BackColor = System.Drawing.Color.Silver
        Me.Bitfield3.Location = New System.Drawing.Point(424, 78)
        Me.Bitfield3.Name = "Bitfield3"
        Me.Bitfield3.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield3.TabIndex = 159
        Me.Bitfield3.TabStop = False
        '
        'Bitfield2
        '
        Me.Bitfield2.BackColor = System.Drawing.Color.Silver
        Me.Bitfield2.Location = New System.Drawing.Point(424, 64)
        Me.Bitfield2.Name = "Bitfield2"
        Me.Bitfield2.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield2.TabIndex = 158
        Me.Bitfield2.TabStop = False
        '
        'Bitfield1
        '
        Me.Bitfield1.BackColor = System.Drawing.Color.Silver
        Me.Bitfield1.Location = New System.Drawing.Point(424, 50)
        Me.Bitfield1.Name = "Bitfield1"
        Me.Bitfield1.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield1.TabIndex = 157
        Me.Bitfield1.TabStop = False
        '
        'Input0
        '
        Me.Input0.BackColor = System.Drawing.Color.Silver
        Me.Input0.Location = New System.Drawing.Point(122, 36)
        Me.Input0.Name = "Input0"
        Me.Input0.Size = New System.Drawing.Size(10, 10)
        Me.Input0.TabIndex = 116
        Me.Input0.TabStop = False
        '
        'Bitfield0
        '
        Me.Bitfield0.BackColor = System.Drawing.Color.Silver
        Me.Bitfield0.Location = New System.Drawing.Point(424, 36)
        Me.Bitfield0.Name = "Bitfield0"
        Me.Bitfield0.Size = New System.Drawing.Size(10, 10)
        Me.Bitfield0.TabIndex = 156
        Me.Bitfield0.TabStop = False
        '
        'Input1
        '
        Me.Input1.BackColor = System.Drawing.Color.Silver
        Me.Input1.Location = New System.Drawing.Point(122, 50)
        Me.Input1.Name = "Input1"
        Me.Input1.Size = New System.Drawing.Size(10, 10)
        Me.Input1.TabIndex = 117
        Me.Input1.TabStop = False
        '
        'Faults0
        '
        Me.Faults0.BackColor = System.Drawing.Color.Silver
        Me.Faults0.Location = New System.Drawing.Point(533, 148)
        Me.Faults0.Name = "Faults0"
        Me.Faults0.Size = New System.Drawing.Size(10, 10)
        Me.Faults0.TabIndex = 155
        Me.Faults0.TabStop = False
        '
        'Input2
        '
        Me.Input2.BackColor = System.Drawing.Color.Silver
        Me.Input2.Location = New System.Drawing.Point(122, 64)
        Me.Input2.Name = "Input2"
        Me.Input2.Size = New System.Drawing.Size(10, 10)
        Me.Input2.TabIndex = 118
        Me.Input2.TabStop = False
        '
        'Faults1
        '
        Me.Faults1.BackColor = System.Drawing.Color.Silver
        Me.Faults1.Location = New System.Drawing.Point(533, 134)
        Me.Faults1.Name = "Faults1"
        Me.Faults1.Size = New System.Drawing.Size(10, 10)
        Me.Faults1.TabIndex = 154
        Me.Faults1.TabStop = False
        '
        'Input3
        '
        Me.Input3.BackColor = System.Drawing.Color.Silver
        Me.Input3.Location = New System.Drawing.Point(122, 78)
        Me.Input3.Name = "Input3"
        Me.Input3.Size = New System.Drawing.Size(10, 10)
        Me.Input3.TabIndex = 119
        Me.Input3.TabStop = False
        '
        'Faults2
        '
        Me.Faults2.BackColor = System.Drawing.Color.Silver
        Me.Faults2.Location = New System.Drawing.Point(533, 120)
        Me.Faults2.Name = "Faults2"
        Me.Faults2.Size = New System.Drawing.Size(10, 10)
        Me.Faults2.TabIndex = 153
        Me.Faults2.TabStop = False
        '
        'Input4
        '
        Me.Input4.BackColor = System.Drawing.Color.Silver
        Me.Input4.Location = New System.Drawing.Point(122, 92)
        Me.Input4.Name = "Input4"
        Me.Input4.Size = New System.Drawing.Size(10, 10)
        Me.Input4.TabIndex = 120
        Me.Input4.TabStop = False
        '
        'Faults3
        '
        Me.Faults3.BackColor = System.Drawing.Color.Silver
        Me.Faults3.Location = New System.Drawing.Point(533, 106)
        Me.Faults3.Name = "Faults3"
        Me.Faults3.Size = New System.Drawing.Size(10, 10)
        Me.Faults3.TabIndex = 152
        Me.Faults3.TabStop = False
        '
        'Input5
        '
        Me.Input5.BackColor = System.Drawing.Color.Silver
        Me.Input5.Location = New System.Drawing.Point(122, 106)
        Me.Input5.Name = "Input5"
        Me.Input5.Size = New System.Drawing.Size(10, 10)
        Me.Input5.TabIndex = 121
        Me.Input5.TabStop = False
        '
        'Faults4
        '
        Me.Faults4.BackColor = System.Drawing.Color.Silver
        Me.Faults4.Location = New System.Drawing.Point(533, 92)
        Me.Faults4.Name = "Faults4"
        Me.Faults4.Size = New System.Drawing.Size(10, 10)
        Me.Faults4.TabIndex = 151
        Me.Faults4.TabStop = False
        '
        'Input6
        '
        Me.Input6.BackColor = System.Drawing.Color.Silver
        Me.Input6.Location = New System.Drawing.Point(122, 120)
        Me.Input6.Name = "Input6"
        Me.Input6.Size = New System.Drawing.Size(10, 10)
        Me.Input6.TabIndex = 122
        Me.Input6.TabStop = False
        '
        'Faults5
        '
        Me.Faults5.BackColor = System.Drawing.Color.Silver
        Me.Faults5.Location = New System.Drawing.Point(533, 78)
        Me.Faults5.Name = "Faults5"
        Me.Faults5.Size = New System.Drawing.Size(10, 10)
        Me.Faults5.TabIndex = 150
        Me.Faults5.TabStop = False
        '
        'Input7
        '
        Me.Input7.BackColor = System.Drawing.Color.Silver
        Me.Input7.Location = New System.Drawing.Point(122, 134)
        Me.Input7.Name = "Input7"
        Me.Input7.Size = New System.Drawing.Size(10, 10)
        Me.Input7.TabIndex = 123
        Me.Input7.TabStop = False
        '
        'Faults6
        '
        Me.Faults6.BackColor = System.Drawing.Color.Silver
        Me.Faults6.Location = New System.Drawing.Point(533, 64)
        Me.Faults6.Name = "Faults6"
        Me.Faults6.Size = New System.Drawing.Size(10, 10)
        Me.Faults6.TabIndex = 149
        Me.Faults6.TabStop = False
        '
        'Input8
        '
        Me.Input8.BackColor = System.Drawing.Color.Silver
        Me.Input8.Location = New System.Drawing.Point(122, 148)
        Me.Input8.Name = "Input8"
        Me.Input8.Size = New System.Drawing.Size(10, 10)
        Me.Input8.TabIndex = 124
        Me.Input8.TabStop = False
        '
        'Faults7
        '
        Me.Faults7.BackColor = System.Drawing.Color.Silver
        Me.Faults7.Location = New System.Drawing.Point(533, 50)
        Me.Faults7.Name = "Faults7"
        Me.Faults7.Size = New System.Drawing.Size(10, 10)
        Me.Faults7.TabIndex = 148
        Me.Faults7.TabStop = False
        '
        'Input9
        '
        Me.Input9.BackColor = System.Drawing.Color.Silver
        Me.Input9.Location = New System.Drawing.Point(122, 162)
        Me.Input9.Name = "Input9"
        Me.Input9.Size = New System.Drawing.Size(10, 10)
        Me.Input9.TabIndex = 125
        Me.Input9.TabStop = False
        '
        'Output15
        '
        Me.Output15.BackColor = System.Drawing.Color.Silver
        Me.Output15.Location = New System.Drawing.Point(254, 246)
        Me.Output15.Name = "Output15"
        Me.Output15.Size = New System.Drawing.Size(10, 10)
        Me.Output15.TabIndex = 147
        Me.Output15.TabStop = False
        '
        'Input10
        '
        Me.Input10.BackColor = System.Drawing.Color.Silver
        Me.Input10.Location = New System.Drawing.Point(122, 176)
        Me.Input10.Name = "Input10"
        Me.Input10.Size = New System.Drawing.Size(10, 10)
        Me.Input10.TabIndex = 126
        Me.Input10.TabStop = False
        '
        'Output14
        '
        Me.Output14.BackColor = System.Drawing.Color.Silver
        Me.Output14.Location = New System.Drawing.Point(254, 232)
        Me.Output14.Name = "Output14"
        Me.Output14.Size = New System.Drawing.Size(10, 10)
        Me.Output14.TabIndex = 146
        Me.Output14.TabStop = False
        '
        'Input11
        '
        Me.Input11.BackColor = System.Drawing.Color.Silver
        Me.Input11.Location = New System.Drawing.Point(122, 190)
        Me.Input11.Name = "Input11"
        Me.Input11.Size = New System.Drawing.Size(10, 10)
        Me.Input11.TabIndex = 127
        Me.Input11.TabStop = False
        '
        'Output13
        '
        Me.Output13.BackColor = System.Drawing.Color.Silver
        Me.Output13.Location = New System.Drawing.Point(254, 218)
        Me.Output13.Name = "Output13"
        Me.Output13.Size = New System.Drawing.Size(10, 10)
        Me.Output13.TabIndex = 145
        Me.Output13.TabStop = False
        '
        'Input12
        '
        Me.Input12.BackColor = System.Drawing.Color.Silver
        Me.Input12.Location = New System.Drawing.Point(122, 204)
        Me.Input12.Name = "Input12"
        Me.Input12.Size = New System.Drawing.Size(10, 10)
        Me.Input12.TabIndex = 128
        Me.Input12.TabStop = False
        '
        'Output12
        '
        Me.Output12.BackColor = System.Drawing.Color.Silver
        Me.Output12.Location = New System.Drawing.Point(254, 204)
        Me.Output12.Name = "Output12"
        Me.Output12.Size = New System.Drawing.Size(10, 10)
        Me.Output12.TabIndex = 144
        Me.Output12.TabStop = False
        '
        'Input13
        '
        Me.Input13.BackColor = System.Drawing.Color.Silver
        Me.Input13.Location = New System.Drawing.Point(122, 218)
        Me.Input13.Name = "Input13"
        Me.Input13.Size = New System.Drawing.Size(10, 10)
        Me.Input13.TabIndex = 129
        Me.Input13.TabStop = False
        '
        'Output11
        '
        Me.Output11.BackColor = System.Drawing.Color.Silver
        Me.Output11.Location = New System.Drawing.Point(254, 190)
        Me.Output11.Name = "Output11"
        Me.Output11.Size = New System.Drawing.Size(10, 10)
        Me.Output11.TabIndex = 143
        Me.Output11.TabStop = False
        '
        'Input14
        '
        Me.Input14.BackColor = System.Drawing.Color.Silver
        Me.Input14.Location = New System.Drawing.Point(122, 232)
        Me.Input14.Name = "Input14"
        Me.Input14.Size = New System.Drawing.Size(10, 10)
        Me.Input14.TabIndex = 130
        Me.Input14.TabStop = False
        '
        'Output10
        '
        Me.Output10.BackColor = System.Drawing.Color.Silver
        Me.Output10.Location = New System.Drawing.Point(254, 176)
        Me.Output10.Name = "Output10"
        Me.Output10.Size = New System.Drawing.Size(10, 10)
        Me.Output10.TabIndex = 142
        Me.Output10.TabStop = False
        '
        'Input15
        '
        Me.Input15.BackColor = System.Drawing.Color.Silver
        Me.Input15.Location = New System.Drawing.Point(122, 246)
        Me.Input15.Name = "Input15"
        Me.Input15.Size = New System.Drawing.Size(10, 10)
        Me.Input15.TabIndex = 131
        Me.Input15.TabStop = False
        '
        'Output9
        '
        Me.Output9.BackColor = System.Drawing.Color.Silver
        Me.Output9.Location = New System.Drawing.Point(254, 162)
        Me.Output9.Name = "Output9"
        Me.Output9.Size = New System.Drawing.Size(10, 10)
        Me.Output9.TabIndex = 141
        Me.Output9.TabStop = False
        '
        'Output0
        '
        Me.Output0.BackColor = System.Drawing.Color.Silver
        Me.Output0.Location = New System.Drawing.Point(254, 36)
        Me.Output0.Name = "Output0"
        Me.Output0.Size = New System.Drawing.Size(10, 10)
        Me.Output0.TabIndex = 132
        Me.Output0.TabStop = False
        '
        'Output8
        '
        Me.Output8.BackColor = System.Drawing.Color.Silver
        Me.Output8.Location = New System.Drawing.Point(254, 148)
        Me.Output8.Name = "Output8"
        Me.Output8.Size = New System.Drawing.Size(10, 10)
        Me.Output8.TabIndex = 140
        Me.Output8.TabStop = False
        '
        'Output1
        '
        Me.Output1.BackColor = System.Drawing.Color.Silver
        Me.Output1.Location = New System.Drawing.Point(254, 50)
        Me.Output1.Name = "Output1"
        Me.Output1.Size = New System.Drawing.Size(10, 10)
        Me.Output1.TabIndex = 133
        Me.Output1.TabStop = False
        '
        'Output7
        '
        Me.Output7.BackColor = System.Drawing.Color.Silver
        Me.Output7.Location = New System.Drawing.Point(254, 134)
        Me.Output7.Name = "Output7"
        Me.Output7.Size = New System.Drawing.Size(10, 10)
        Me.Output7.TabIndex = 139
        Me.Output7.TabStop = False
        '
        'Output2
        '
        Me.Output2.BackColor = System.Drawing.Color.Silver
        Me.Output2.Location = New System.Drawing.Point(254, 64)
        Me.Output2.Name = "Output2"
        Me.Output2.Size = New System.Drawing.Size(10, 10)
        Me.Output2.TabIndex = 134
        Me.Output2.TabStop = False
        '
        'Output6
        '
        Me.Output6.BackColor = System.Drawing.Color.Silver
        Me.Output6.Location = New System.Drawing.Point(254, 120)
        Me.Output6.Name = "Output6"
        Me.Output6.Size = New System.Drawing.Size(10, 10)
        Me.Output6.TabIndex = 138
        Me.Output6.TabStop = False
        '
        'Output3
        '
        Me.Output3.BackColor = System.Drawing.Color.Silver
        Me.Output3.Location = New System.Drawing.Point(254, 78)
        Me.Output3.Name = "Output3"
        Me.Output3.Size = New System.Drawing.Size(10, 10)
        Me.Output3.TabIndex = 135
        Me.Output3.TabStop = False
        '
        'Output5
        '
        Me.Output5.BackColor = System.Drawing.Color.Silver
        Me.Output5.Location = New System.Drawing.Point(254, 106)
        Me.Output5.Name = "Output5"
        Me.Output5.Size = New System.Drawing.Size(10, 10)
        Me.Output5.TabIndex = 137
        Me.Output5.TabStop = False
        '
        'Output4
        '
        Me.Output4.BackColor = System.Drawing.Color.Silver
        Me.Output4.Location = New System.Drawing.Point(254, 92)
        Me.Output4.Name = "Output4"
        Me.Output4.Size = New System.Drawing.Size(10, 10)
        Me.Output4.TabIndex = 136
        Me.Output4.TabStop = False
        '
        'btnSwitchEnable
        '
        Me.btnSwitchEnable.Location = New System.Drawing.Point(287, 408)
        Me.btnSwitchEnable.Name = "btnSwitchEnable"
        Me.btnSwitchEnable.Size = New System.Drawing.Size(124, 31)
        Me.btnSwitchEnable.TabIndex = 95
        Me.btnSwitchEnable.Text = "Switch Enable"
        Me.btnSwitchEnable.UseVisualStyleBackColor = True
        '
        'btnSwitchDisable
        '
        Me.btnSwitchDisable.Location = New System.Drawing.Point(287, 372)
        Me.btnSwitchDisable.Name = "btnSwitchDisable"
        Me.btnSwitchDisable.Size = New System.Drawing.Size(124, 31)
        Me.btnSwitchDisable.TabIndex = 94
        Me.btnSwitchDisable.Text = "Switch Disable"
        Me.btnSwitchDisable.UseVisualStyleBackColor = True
        '
        'btnRemoteThrowReverse
        '
        Me.btnRemoteThrowReverse.Location = New System.Drawing.Point(144, 409)
        Me.btnRemoteThrowReverse.Name = "btnRemoteThrowReverse"
        Me.btnRemoteThrowReverse.Size = New System.Drawing.Size(124, 31)
        Me.btnRemoteThrowReverse.TabIndex = 93
        Me.btnRemoteThrowReverse.Text = "Throw Reverse"
        Me.btnRemoteThrowReverse.UseVisualStyleBackColor = True
        '
        'btnRemoteThrowNormal
        '
        Me.btnRemoteThrowNormal.Location = New System.Drawing.Point(144, 372)
        Me.btnRemoteThrowNormal.Name = "btnRemoteThrowNormal"
        Me.btnRemoteThrowNormal.Size = New System.Drawing.Size(124, 31)
        Me.btnRemoteThrowNormal.TabIndex = 92
        Me.btnRemoteThrowNormal.Text = "Throw Normal"
        Me.btnRemoteThrowNormal.UseVisualStyleBackColor = True
        '
        'pnlListView
        '
        Me.pnlListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlListView.Controls.Add(Me.lstUDPSearch)
        Me.pnlListView.Controls.Add(Me.Panel5)
        Me.pnlListView.Location = New System.Drawing.Point(0, 1)
        Me.pnlListView.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlListView.Name = "pnlListView"
        Me.pnlListView.Size = New System.Drawing.Size(254, 500)
        Me.pnlListView.TabIndex = 47
        '
        'lstUDPSearch
        '
        Me.lstUDPSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUDPSearch.BackColor = System.Drawing.SystemColors.Window
        Me.lstUDPSearch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmIPAddress, Me.clmName, Me.clmVersion})
        Me.lstUDPSearch.FullRowSelect = True
        Me.lstUDPSearch.GridLines = True
        Me.lstUDPSearch.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstUDPSearch.HideSelection = False
        Me.lstUDPSearch.Location = New System.Drawing.Point(0, 31)
        Me.lstUDPSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.lstUDPSearch.MultiSelect = False
        Me.lstUDPSearch.Name = "lstUDPSearch"
        Me.lstUDPSearch.Size = New System.Drawing.Size(251, 469)
        Me.lstUDPSearch.TabIndex = 1
        Me.lstUDPSearch.TabStop = False
        Me.lstUDPSearch.UseCompatibleStateImageBehavior = False
        Me.lstUDPSearch.View = System.Windows.Forms.View.Details
        '
        'clmIPAddress
        '
        Me.clmIPAddress.Text = "IP Address"
        Me.clmIPAddress.Width = 88
        '
        'clmName
        '
        Me.clmName.Text = "Name"
        Me.clmName.Width = 85
        '
        'clmVersion
        '
        Me.clmVersion.Text = "Version"
        Me.clmVersion.Width = 74
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel5.Controls.Add(Me.btnEdit)
        Me.Panel5.Controls.Add(Me.btnSearch)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(251, 30)
        Me.Panel5.TabIndex = 0
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEdit.Location = New System.Drawing.Point(93, 0)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(76, 30)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(3, 0)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(84, 30)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "Search"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(817, 24)
        Me.MenuStrip1.TabIndex = 43
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuOpen})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(103, 22)
        Me.mnuSave.Text = "Save"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(103, 22)
        Me.mnuOpen.Text = "Open"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDateTime, Me.mnuUpdate, Me.mnuDefaultUpdate, Me.mnuBootVersion})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(71, 20)
        Me.ToolStripMenuItem2.Text = "Functions"
        '
        'mnuDateTime
        '
        Me.mnuDateTime.Name = "mnuDateTime"
        Me.mnuDateTime.Size = New System.Drawing.Size(196, 22)
        Me.mnuDateTime.Text = "Set Date/Time"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(196, 22)
        Me.mnuUpdate.Text = "Firmware Update"
        '
        'mnuDefaultUpdate
        '
        Me.mnuDefaultUpdate.Name = "mnuDefaultUpdate"
        Me.mnuDefaultUpdate.Size = New System.Drawing.Size(196, 22)
        Me.mnuDefaultUpdate.Text = "Recover Firmware"
        '
        'mnuBootVersion
        '
        Me.mnuBootVersion.Name = "mnuBootVersion"
        Me.mnuBootVersion.Size = New System.Drawing.Size(196, 22)
        Me.mnuBootVersion.Text = "Boot/Hardware Version"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusLocalIP, Me.statusRemoteIP, Me.tssUserMessage, Me.tssProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 533)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(817, 24)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 44
        Me.StatusStrip1.Text = "StatusStrip"
        '
        'statusLocalIP
        '
        Me.statusLocalIP.AutoSize = True
        Me.statusLocalIP.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.statusLocalIP.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.statusLocalIP.Name = "statusLocalIP"
        Me.statusLocalIP.Size = New System.Drawing.Size(135, 19)
        Me.statusLocalIP.Text = "Local IP:"
        Me.statusLocalIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statusRemoteIP
        '
        Me.statusRemoteIP.AutoSize = False
        Me.statusRemoteIP.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.statusRemoteIP.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.statusRemoteIP.Name = "statusRemoteIP"
        Me.statusRemoteIP.Padding = New System.Windows.Forms.Padding(100, 0, 100, 0)
        Me.statusRemoteIP.Size = New System.Drawing.Size(250, 19)
        Me.statusRemoteIP.Text = "Remote IP:"
        Me.statusRemoteIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tssUserMessage
        '
        Me.tssUserMessage.AutoSize = False
        Me.tssUserMessage.Name = "tssUserMessage"
        Me.tssUserMessage.Padding = New System.Windows.Forms.Padding(225, 0, 0, 0)
        Me.tssUserMessage.Size = New System.Drawing.Size(225, 19)
        Me.tssUserMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tssProgressBar
        '
        Me.tssProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tssProgressBar.AutoSize = False
        Me.tssProgressBar.Name = "tssProgressBar"
        Me.tssProgressBar.Size = New System.Drawing.Size(140, 18)
        Me.tssProgressBar.Step = 1
        Me.tssProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TimerRemoteFunctions
        '
        Me.TimerRemoteFunctions.Interval = 250
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 557)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "19138 Switch Controller"
        CType(Me.txtInputDebounce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThrowNormal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThrowReverse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMotorStarter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKeepalive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.txtDelayAnnounceCounter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAUXReverseDebounce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAUXNormalDebounce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReverseDebounce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNormalDebounce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDTMFPulseTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAUXKeepalive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutoRestore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDTMFTimeLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProxDebounce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGappedBlinkTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLOSTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThrowDisableDebounce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoltageFault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoltageWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.tabEventLog.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabRemoteFunctions.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.Faults8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bitfield0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Faults0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Faults1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Faults2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Faults3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Faults4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Faults5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Faults6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Faults7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Input15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlListView.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
