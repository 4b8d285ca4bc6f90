Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Dim EmptyBorder1 As FarPoint.Win.Input.EmptyBorder = New FarPoint.Win.Input.EmptyBorder
        Dim EmptyBorder2 As FarPoint.Win.Input.EmptyBorder = New FarPoint.Win.Input.EmptyBorder
        Me.boxIgnition = New System.Windows.Forms.GroupBox
        Me.LogPressure = New System.Windows.Forms.CheckBox
        Me.btnStopLogging = New System.Windows.Forms.Button
        Me.btnStartLogging = New System.Windows.Forms.Button
        Me.btn_WraspDone = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.UsbLogger = New UsbLibrary.UsbHidPort(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.RevisePropellantInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnalyzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PoundsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewtonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveWRASPFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.ZG1 = New ZedGraph.ZedGraphControl
        Me.barpressure = New FarPoint.Win.Input.FpDouble
        Me.barthrust = New FarPoint.Win.Input.FpDouble
        Me.ZGBar = New ZedGraph.ZedGraphControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.boxCalibration = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.ThrustPage = New System.Windows.Forms.TabPage
        Me.OffsetT = New FarPoint.Win.Input.FpInteger
        Me.ZeroOffsetT = New FarPoint.Win.Input.FpInteger
        Me.ValueT1 = New FarPoint.Win.Input.FpDouble
        Me.ValueT = New FarPoint.Win.Input.FpDouble
        Me.btnCalibrateT1 = New System.Windows.Forms.Button
        Me.btnCalibrateT = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.PressurePage = New System.Windows.Forms.TabPage
        Me.OffsetP = New FarPoint.Win.Input.FpInteger
        Me.ZeroOffsetP = New FarPoint.Win.Input.FpInteger
        Me.ValueP1 = New FarPoint.Win.Input.FpDouble
        Me.ValueP = New FarPoint.Win.Input.FpDouble
        Me.btnCalibrateP1 = New System.Windows.Forms.Button
        Me.btnCalibrateP = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.boxSystemCheck = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_Connect = New System.Windows.Forms.TextBox
        Me.txt_12Volt = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.boxResults = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.MotorClass = New System.Windows.Forms.TextBox
        Me.Impulse = New FarPoint.Win.Input.FpDouble
        Me.Label17 = New System.Windows.Forms.Label
        Me.BurnTime = New FarPoint.Win.Input.FpDouble
        Me.Label16 = New System.Windows.Forms.Label
        Me.AvgPressure = New FarPoint.Win.Input.FpDouble
        Me.Label15 = New System.Windows.Forms.Label
        Me.AvgThrust = New FarPoint.Win.Input.FpDouble
        Me.MaxPressure = New FarPoint.Win.Input.FpDouble
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.MaxThrust = New FarPoint.Win.Input.FpDouble
        Me.chk_SelectedAvg = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.boxIgnition.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.boxCalibration.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.ThrustPage.SuspendLayout()
        Me.PressurePage.SuspendLayout()
        Me.boxSystemCheck.SuspendLayout()
        Me.boxResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'boxIgnition
        '
        Me.boxIgnition.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.boxIgnition.Controls.Add(Me.LogPressure)
        Me.boxIgnition.Controls.Add(Me.btnStopLogging)
        Me.boxIgnition.Controls.Add(Me.btnStartLogging)
        Me.boxIgnition.Location = New System.Drawing.Point(799, 489)
        Me.boxIgnition.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.boxIgnition.Name = "boxIgnition"
        Me.boxIgnition.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.boxIgnition.Size = New System.Drawing.Size(229, 156)
        Me.boxIgnition.TabIndex = 14
        Me.boxIgnition.TabStop = False
        Me.boxIgnition.Text = "Ignition"
        '
        'LogPressure
        '
        Me.LogPressure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogPressure.AutoSize = True
        Me.LogPressure.Checked = True
        Me.LogPressure.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LogPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogPressure.Location = New System.Drawing.Point(11, 20)
        Me.LogPressure.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LogPressure.Name = "LogPressure"
        Me.LogPressure.Size = New System.Drawing.Size(200, 21)
        Me.LogPressure.TabIndex = 52
        Me.LogPressure.Text = "Log Pressure Readings"
        Me.LogPressure.UseVisualStyleBackColor = True
        '
        'btnStopLogging
        '
        Me.btnStopLogging.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStopLogging.Enabled = False
        Me.btnStopLogging.Location = New System.Drawing.Point(119, 44)
        Me.btnStopLogging.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnStopLogging.Name = "btnStopLogging"
        Me.btnStopLogging.Size = New System.Drawing.Size(101, 106)
        Me.btnStopLogging.TabIndex = 1
        Me.btnStopLogging.Text = "Stop Recording"
        Me.btnStopLogging.UseVisualStyleBackColor = True
        '
        'btnStartLogging
        '
        Me.btnStartLogging.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStartLogging.Enabled = False
        Me.btnStartLogging.Location = New System.Drawing.Point(11, 44)
        Me.btnStartLogging.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnStartLogging.Name = "btnStartLogging"
        Me.btnStartLogging.Size = New System.Drawing.Size(103, 106)
        Me.btnStartLogging.TabIndex = 0
        Me.btnStartLogging.Text = "Start Recording"
        Me.btnStartLogging.UseVisualStyleBackColor = True
        '
        'btn_WraspDone
        '
        Me.btn_WraspDone.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btn_WraspDone.Location = New System.Drawing.Point(382, 364)
        Me.btn_WraspDone.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_WraspDone.Name = "btn_WraspDone"
        Me.btn_WraspDone.Size = New System.Drawing.Size(173, 75)
        Me.btn_WraspDone.TabIndex = 21
        Me.btn_WraspDone.Text = "Done Entering Points"
        Me.btn_WraspDone.UseVisualStyleBackColor = True
        Me.btn_WraspDone.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(138, 52)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 37)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Calibrate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(138, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 36)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Calibrate"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(5, 24)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(55, 22)
        Me.TextBox5.TabIndex = 19
        Me.TextBox5.Text = "0.00"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "0 Offset"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(66, 67)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(55, 22)
        Me.TextBox6.TabIndex = 17
        Me.TextBox6.Text = "0.00"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(66, 24)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(55, 22)
        Me.TextBox7.TabIndex = 16
        Me.TextBox7.Text = "0.00"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(6, 67)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(55, 22)
        Me.TextBox8.TabIndex = 15
        Me.TextBox8.Text = "0.00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(63, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Value"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(63, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 17)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Value"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 17)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Offset"
        '
        'UsbLogger
        '
        Me.UsbLogger.ProductId = 2000
        Me.UsbLogger.VendorId = 6017
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1040, 28)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFileMenuItem, Me.toolStripSeparator, Me.SaveFileMenuItem, Me.toolStripSeparator1, Me.ExportToClipboardToolStripMenuItem, Me.ToolStripSeparator6, Me.PrintMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(44, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenFileMenuItem
        '
        Me.OpenFileMenuItem.Image = CType(resources.GetObject("OpenFileMenuItem.Image"), System.Drawing.Image)
        Me.OpenFileMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenFileMenuItem.Name = "OpenFileMenuItem"
        Me.OpenFileMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenFileMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.OpenFileMenuItem.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(206, 6)
        '
        'SaveFileMenuItem
        '
        Me.SaveFileMenuItem.Image = CType(resources.GetObject("SaveFileMenuItem.Image"), System.Drawing.Image)
        Me.SaveFileMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveFileMenuItem.Name = "SaveFileMenuItem"
        Me.SaveFileMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveFileMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.SaveFileMenuItem.Text = "&Save"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(206, 6)
        '
        'ExportToClipboardToolStripMenuItem
        '
        Me.ExportToClipboardToolStripMenuItem.Name = "ExportToClipboardToolStripMenuItem"
        Me.ExportToClipboardToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.ExportToClipboardToolStripMenuItem.Text = "Export to Clipboard"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(206, 6)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Image = CType(resources.GetObject("PrintMenuItem.Image"), System.Drawing.Image)
        Me.PrintMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.PrintMenuItem.Text = "&Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(206, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator3, Me.toolStripSeparator4, Me.RevisePropellantInfoToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(47, 24)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(222, 6)
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(222, 6)
        '
        'RevisePropellantInfoToolStripMenuItem
        '
        Me.RevisePropellantInfoToolStripMenuItem.Name = "RevisePropellantInfoToolStripMenuItem"
        Me.RevisePropellantInfoToolStripMenuItem.Size = New System.Drawing.Size(225, 24)
        Me.RevisePropellantInfoToolStripMenuItem.Text = "Revise Propellant Info."
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrimToolStripMenuItem, Me.AnalyzeToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.SaveWRASPFileToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(57, 24)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'TrimToolStripMenuItem
        '
        Me.TrimToolStripMenuItem.Name = "TrimToolStripMenuItem"
        Me.TrimToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.TrimToolStripMenuItem.Text = "Trim"
        Me.TrimToolStripMenuItem.Visible = False
        '
        'AnalyzeToolStripMenuItem
        '
        Me.AnalyzeToolStripMenuItem.Name = "AnalyzeToolStripMenuItem"
        Me.AnalyzeToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.AnalyzeToolStripMenuItem.Text = "Analyze "
        Me.AnalyzeToolStripMenuItem.Visible = False
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PoundsToolStripMenuItem, Me.NewtonsToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'PoundsToolStripMenuItem
        '
        Me.PoundsToolStripMenuItem.Checked = True
        Me.PoundsToolStripMenuItem.CheckOnClick = True
        Me.PoundsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PoundsToolStripMenuItem.Name = "PoundsToolStripMenuItem"
        Me.PoundsToolStripMenuItem.Size = New System.Drawing.Size(136, 24)
        Me.PoundsToolStripMenuItem.Text = "Pounds"
        '
        'NewtonsToolStripMenuItem
        '
        Me.NewtonsToolStripMenuItem.CheckOnClick = True
        Me.NewtonsToolStripMenuItem.Name = "NewtonsToolStripMenuItem"
        Me.NewtonsToolStripMenuItem.Size = New System.Drawing.Size(136, 24)
        Me.NewtonsToolStripMenuItem.Text = "Newtons"
        '
        'SaveWRASPFileToolStripMenuItem
        '
        Me.SaveWRASPFileToolStripMenuItem.Name = "SaveWRASPFileToolStripMenuItem"
        Me.SaveWRASPFileToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.SaveWRASPFileToolStripMenuItem.Text = "Create WRASP File"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(53, 24)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(125, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(128, 24)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 30)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_WraspDone)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ZG1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.barpressure)
        Me.SplitContainer1.Panel2.Controls.Add(Me.barthrust)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ZGBar)
        Me.SplitContainer1.Size = New System.Drawing.Size(1028, 458)
        Me.SplitContainer1.SplitterDistance = 892
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 22
        Me.SplitContainer1.TabStop = False
        '
        'ZG1
        '
        Me.ZG1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZG1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.ZG1.IsEnableHPan = False
        Me.ZG1.IsEnableVPan = False
        Me.ZG1.IsZoomOnMouseCenter = True
        Me.ZG1.Location = New System.Drawing.Point(0, 2)
        Me.ZG1.Margin = New System.Windows.Forms.Padding(5)
        Me.ZG1.Name = "ZG1"
        Me.ZG1.PanButtons = System.Windows.Forms.MouseButtons.None
        Me.ZG1.PanButtons2 = System.Windows.Forms.MouseButtons.Left
        Me.ZG1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.ZG1.PointValueFormat = "0.###"
        Me.ZG1.ScrollGrace = 0
        Me.ZG1.ScrollMaxX = 0
        Me.ZG1.ScrollMaxY = 0
        Me.ZG1.ScrollMaxY2 = 0
        Me.ZG1.ScrollMinX = 0
        Me.ZG1.ScrollMinY = 0
        Me.ZG1.ScrollMinY2 = 0
        Me.ZG1.SelectModifierKeys = System.Windows.Forms.Keys.None
        Me.ZG1.Size = New System.Drawing.Size(886, 455)
        Me.ZG1.TabIndex = 21
        Me.ZG1.TabStop = False
        Me.ZG1.ZoomButtons2 = System.Windows.Forms.MouseButtons.Left
        '
        'barpressure
        '
        Me.barpressure.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Center
        Me.barpressure.AllowClipboardKeys = True
        Me.barpressure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.barpressure.BackColor = System.Drawing.Color.Transparent
        Me.barpressure.Border = EmptyBorder1
        Me.barpressure.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.barpressure.DecimalPlaces = 1
        Me.barpressure.FixedPoint = True
        Me.barpressure.Location = New System.Drawing.Point(85, 2)
        Me.barpressure.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barpressure.MinValue = 0
        Me.barpressure.Name = "barpressure"
        Me.barpressure.Size = New System.Drawing.Size(29, 18)
        Me.barpressure.TabIndex = 24
        Me.barpressure.Text = "0"
        '
        'barthrust
        '
        Me.barthrust.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Center
        Me.barthrust.AllowClipboardKeys = True
        Me.barthrust.BackColor = System.Drawing.Color.Transparent
        Me.barthrust.Border = EmptyBorder2
        Me.barthrust.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.barthrust.DecimalPlaces = 1
        Me.barthrust.FixedPoint = True
        Me.barthrust.Location = New System.Drawing.Point(35, 2)
        Me.barthrust.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barthrust.MinValue = 0
        Me.barthrust.Name = "barthrust"
        Me.barthrust.Size = New System.Drawing.Size(51, 18)
        Me.barthrust.TabIndex = 23
        Me.barthrust.Text = "0"
        '
        'ZGBar
        '
        Me.ZGBar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZGBar.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.ZGBar.IsEnableVZoom = False
        Me.ZGBar.IsEnableWheelZoom = False
        Me.ZGBar.IsPrintFillPage = False
        Me.ZGBar.IsPrintKeepAspectRatio = False
        Me.ZGBar.IsShowContextMenu = False
        Me.ZGBar.IsShowCopyMessage = False
        Me.ZGBar.IsShowPointValues = True
        Me.ZGBar.Location = New System.Drawing.Point(4, 5)
        Me.ZGBar.Margin = New System.Windows.Forms.Padding(5)
        Me.ZGBar.Name = "ZGBar"
        Me.ZGBar.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.ZGBar.ScrollGrace = 0
        Me.ZGBar.ScrollMaxX = 0
        Me.ZGBar.ScrollMaxY = 0
        Me.ZGBar.ScrollMaxY2 = 0
        Me.ZGBar.ScrollMinX = 0
        Me.ZGBar.ScrollMinY = 0
        Me.ZGBar.ScrollMinY2 = 0
        Me.ZGBar.Size = New System.Drawing.Size(131, 452)
        Me.ZGBar.TabIndex = 22
        Me.ZGBar.ZoomButtons = System.Windows.Forms.MouseButtons.None
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.boxCalibration)
        Me.Panel1.Controls.Add(Me.boxSystemCheck)
        Me.Panel1.Controls.Add(Me.boxResults)
        Me.Panel1.Location = New System.Drawing.Point(3, 489)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(690, 169)
        Me.Panel1.TabIndex = 23
        '
        'boxCalibration
        '
        Me.boxCalibration.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.boxCalibration.Controls.Add(Me.TabControl1)
        Me.boxCalibration.Location = New System.Drawing.Point(146, 3)
        Me.boxCalibration.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.boxCalibration.MaximumSize = New System.Drawing.Size(245, 162)
        Me.boxCalibration.MinimumSize = New System.Drawing.Size(245, 162)
        Me.boxCalibration.Name = "boxCalibration"
        Me.boxCalibration.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.boxCalibration.Size = New System.Drawing.Size(245, 162)
        Me.boxCalibration.TabIndex = 22
        Me.boxCalibration.TabStop = False
        Me.boxCalibration.Text = "Calibration"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.ThrustPage)
        Me.TabControl1.Controls.Add(Me.PressurePage)
        Me.TabControl1.Location = New System.Drawing.Point(5, 21)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(244, 140)
        Me.TabControl1.TabIndex = 0
        '
        'ThrustPage
        '
        Me.ThrustPage.Controls.Add(Me.OffsetT)
        Me.ThrustPage.Controls.Add(Me.ZeroOffsetT)
        Me.ThrustPage.Controls.Add(Me.ValueT1)
        Me.ThrustPage.Controls.Add(Me.ValueT)
        Me.ThrustPage.Controls.Add(Me.btnCalibrateT1)
        Me.ThrustPage.Controls.Add(Me.btnCalibrateT)
        Me.ThrustPage.Controls.Add(Me.Label21)
        Me.ThrustPage.Controls.Add(Me.Label22)
        Me.ThrustPage.Controls.Add(Me.Label23)
        Me.ThrustPage.Controls.Add(Me.Label24)
        Me.ThrustPage.Location = New System.Drawing.Point(4, 25)
        Me.ThrustPage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ThrustPage.Name = "ThrustPage"
        Me.ThrustPage.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ThrustPage.Size = New System.Drawing.Size(236, 111)
        Me.ThrustPage.TabIndex = 0
        Me.ThrustPage.Text = "Thrust"
        Me.ThrustPage.UseVisualStyleBackColor = True
        '
        'OffsetT
        '
        Me.OffsetT.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.OffsetT.AllowClipboardKeys = True
        Me.OffsetT.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.OffsetT.Enabled = False
        Me.OffsetT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffsetT.Location = New System.Drawing.Point(5, 68)
        Me.OffsetT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OffsetT.Name = "OffsetT"
        Me.OffsetT.Size = New System.Drawing.Size(55, 22)
        Me.OffsetT.TabIndex = 38
        Me.OffsetT.Text = ""
        '
        'ZeroOffsetT
        '
        Me.ZeroOffsetT.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.ZeroOffsetT.AllowClipboardKeys = False
        Me.ZeroOffsetT.AllowNull = True
        Me.ZeroOffsetT.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.ZeroOffsetT.Enabled = False
        Me.ZeroOffsetT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZeroOffsetT.Location = New System.Drawing.Point(5, 22)
        Me.ZeroOffsetT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ZeroOffsetT.Name = "ZeroOffsetT"
        Me.ZeroOffsetT.Size = New System.Drawing.Size(55, 22)
        Me.ZeroOffsetT.TabIndex = 37
        Me.ZeroOffsetT.Text = "0"
        '
        'ValueT1
        '
        Me.ValueT1.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.ValueT1.AllowClipboardKeys = True
        Me.ValueT1.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.ValueT1.DecimalPlaces = 1
        Me.ValueT1.FixedPoint = True
        Me.ValueT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueT1.Location = New System.Drawing.Point(68, 68)
        Me.ValueT1.Margin = New System.Windows.Forms.Padding(4)
        Me.ValueT1.MinValue = 0
        Me.ValueT1.Name = "ValueT1"
        Me.ValueT1.Size = New System.Drawing.Size(64, 22)
        Me.ValueT1.TabIndex = 35
        Me.ValueT1.Text = "0.0"
        '
        'ValueT
        '
        Me.ValueT.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.ValueT.AllowClipboardKeys = True
        Me.ValueT.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.ValueT.DecimalPlaces = 1
        Me.ValueT.Enabled = False
        Me.ValueT.FixedPoint = True
        Me.ValueT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueT.Location = New System.Drawing.Point(68, 22)
        Me.ValueT.Margin = New System.Windows.Forms.Padding(4)
        Me.ValueT.Name = "ValueT"
        Me.ValueT.Size = New System.Drawing.Size(64, 22)
        Me.ValueT.TabIndex = 34
        Me.ValueT.Text = "0.0"
        '
        'btnCalibrateT1
        '
        Me.btnCalibrateT1.Location = New System.Drawing.Point(139, 53)
        Me.btnCalibrateT1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCalibrateT1.Name = "btnCalibrateT1"
        Me.btnCalibrateT1.Size = New System.Drawing.Size(76, 37)
        Me.btnCalibrateT1.TabIndex = 31
        Me.btnCalibrateT1.Text = "Calibrate"
        Me.btnCalibrateT1.UseVisualStyleBackColor = True
        '
        'btnCalibrateT
        '
        Me.btnCalibrateT.Location = New System.Drawing.Point(139, 11)
        Me.btnCalibrateT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCalibrateT.Name = "btnCalibrateT"
        Me.btnCalibrateT.Size = New System.Drawing.Size(75, 36)
        Me.btnCalibrateT.TabIndex = 30
        Me.btnCalibrateT.Text = "Calibrate"
        Me.btnCalibrateT.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 17)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "0 Offset"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(71, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 17)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Value"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(67, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 17)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Value"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 50)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 17)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Offset"
        '
        'PressurePage
        '
        Me.PressurePage.Controls.Add(Me.OffsetP)
        Me.PressurePage.Controls.Add(Me.ZeroOffsetP)
        Me.PressurePage.Controls.Add(Me.ValueP1)
        Me.PressurePage.Controls.Add(Me.ValueP)
        Me.PressurePage.Controls.Add(Me.btnCalibrateP1)
        Me.PressurePage.Controls.Add(Me.btnCalibrateP)
        Me.PressurePage.Controls.Add(Me.Label11)
        Me.PressurePage.Controls.Add(Me.Label12)
        Me.PressurePage.Controls.Add(Me.Label13)
        Me.PressurePage.Controls.Add(Me.Label14)
        Me.PressurePage.Location = New System.Drawing.Point(4, 25)
        Me.PressurePage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PressurePage.Name = "PressurePage"
        Me.PressurePage.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PressurePage.Size = New System.Drawing.Size(236, 111)
        Me.PressurePage.TabIndex = 1
        Me.PressurePage.Text = "Pressure"
        Me.PressurePage.UseVisualStyleBackColor = True
        '
        'OffsetP
        '
        Me.OffsetP.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.OffsetP.AllowClipboardKeys = True
        Me.OffsetP.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.OffsetP.Enabled = False
        Me.OffsetP.Location = New System.Drawing.Point(3, 66)
        Me.OffsetP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OffsetP.Name = "OffsetP"
        Me.OffsetP.Size = New System.Drawing.Size(53, 22)
        Me.OffsetP.TabIndex = 41
        Me.OffsetP.Text = "4095"
        '
        'ZeroOffsetP
        '
        Me.ZeroOffsetP.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.ZeroOffsetP.AllowClipboardKeys = True
        Me.ZeroOffsetP.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.ZeroOffsetP.Enabled = False
        Me.ZeroOffsetP.Location = New System.Drawing.Point(3, 21)
        Me.ZeroOffsetP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ZeroOffsetP.Name = "ZeroOffsetP"
        Me.ZeroOffsetP.Size = New System.Drawing.Size(53, 22)
        Me.ZeroOffsetP.TabIndex = 40
        Me.ZeroOffsetP.Text = "0"
        '
        'ValueP1
        '
        Me.ValueP1.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.ValueP1.AllowClipboardKeys = True
        Me.ValueP1.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.ValueP1.DecimalPlaces = 0
        Me.ValueP1.FixedPoint = True
        Me.ValueP1.LeadZero = FarPoint.Win.Input.LeadZero.Yes
        Me.ValueP1.Location = New System.Drawing.Point(64, 66)
        Me.ValueP1.Margin = New System.Windows.Forms.Padding(4)
        Me.ValueP1.Name = "ValueP1"
        Me.ValueP1.Size = New System.Drawing.Size(53, 22)
        Me.ValueP1.TabIndex = 39
        Me.ValueP1.Text = "0"
        '
        'ValueP
        '
        Me.ValueP.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.ValueP.AllowClipboardKeys = True
        Me.ValueP.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.ValueP.DecimalPlaces = 0
        Me.ValueP.Enabled = False
        Me.ValueP.FixedPoint = True
        Me.ValueP.Location = New System.Drawing.Point(64, 21)
        Me.ValueP.Margin = New System.Windows.Forms.Padding(4)
        Me.ValueP.Name = "ValueP"
        Me.ValueP.Size = New System.Drawing.Size(53, 22)
        Me.ValueP.TabIndex = 38
        Me.ValueP.Text = "0"
        '
        'btnCalibrateP1
        '
        Me.btnCalibrateP1.Location = New System.Drawing.Point(139, 52)
        Me.btnCalibrateP1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCalibrateP1.Name = "btnCalibrateP1"
        Me.btnCalibrateP1.Size = New System.Drawing.Size(76, 37)
        Me.btnCalibrateP1.TabIndex = 21
        Me.btnCalibrateP1.Text = "Calibrate"
        Me.btnCalibrateP1.UseVisualStyleBackColor = True
        Me.btnCalibrateP1.Visible = False
        '
        'btnCalibrateP
        '
        Me.btnCalibrateP.Location = New System.Drawing.Point(139, 10)
        Me.btnCalibrateP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCalibrateP.Name = "btnCalibrateP"
        Me.btnCalibrateP.Size = New System.Drawing.Size(75, 36)
        Me.btnCalibrateP.TabIndex = 20
        Me.btnCalibrateP.Text = "Calibrate"
        Me.btnCalibrateP.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 17)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "0 Offset"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(63, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 17)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Value"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(63, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 17)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Value"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 17)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Offset"
        '
        'boxSystemCheck
        '
        Me.boxSystemCheck.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.boxSystemCheck.Controls.Add(Me.Label1)
        Me.boxSystemCheck.Controls.Add(Me.txt_Connect)
        Me.boxSystemCheck.Controls.Add(Me.txt_12Volt)
        Me.boxSystemCheck.Controls.Add(Me.Label3)
        Me.boxSystemCheck.Location = New System.Drawing.Point(0, 2)
        Me.boxSystemCheck.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.boxSystemCheck.MinimumSize = New System.Drawing.Size(140, 162)
        Me.boxSystemCheck.Name = "boxSystemCheck"
        Me.boxSystemCheck.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.boxSystemCheck.Size = New System.Drawing.Size(140, 162)
        Me.boxSystemCheck.TabIndex = 21
        Me.boxSystemCheck.TabStop = False
        Me.boxSystemCheck.Text = "System Check"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(78, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 20)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Volts"
        '
        'txt_Connect
        '
        Me.txt_Connect.BackColor = System.Drawing.Color.Red
        Me.txt_Connect.Enabled = False
        Me.txt_Connect.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Connect.ForeColor = System.Drawing.Color.Black
        Me.txt_Connect.Location = New System.Drawing.Point(9, 99)
        Me.txt_Connect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_Connect.Name = "txt_Connect"
        Me.txt_Connect.Size = New System.Drawing.Size(119, 27)
        Me.txt_Connect.TabIndex = 17
        Me.txt_Connect.Text = "Not Connected"
        '
        'txt_12Volt
        '
        Me.txt_12Volt.BackColor = System.Drawing.Color.Red
        Me.txt_12Volt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_12Volt.ForeColor = System.Drawing.Color.Yellow
        Me.txt_12Volt.Location = New System.Drawing.Point(9, 53)
        Me.txt_12Volt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_12Volt.Name = "txt_12Volt"
        Me.txt_12Volt.Size = New System.Drawing.Size(63, 27)
        Me.txt_12Volt.TabIndex = 5
        Me.txt_12Volt.TabStop = False
        Me.txt_12Volt.Text = "0.00"
        Me.txt_12Volt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Battery"
        '
        'boxResults
        '
        Me.boxResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.boxResults.Controls.Add(Me.Label25)
        Me.boxResults.Controls.Add(Me.Label20)
        Me.boxResults.Controls.Add(Me.Label19)
        Me.boxResults.Controls.Add(Me.Label18)
        Me.boxResults.Controls.Add(Me.Label6)
        Me.boxResults.Controls.Add(Me.MotorClass)
        Me.boxResults.Controls.Add(Me.Impulse)
        Me.boxResults.Controls.Add(Me.Label17)
        Me.boxResults.Controls.Add(Me.BurnTime)
        Me.boxResults.Controls.Add(Me.Label16)
        Me.boxResults.Controls.Add(Me.AvgPressure)
        Me.boxResults.Controls.Add(Me.Label15)
        Me.boxResults.Controls.Add(Me.AvgThrust)
        Me.boxResults.Controls.Add(Me.MaxPressure)
        Me.boxResults.Controls.Add(Me.Label7)
        Me.boxResults.Controls.Add(Me.Label5)
        Me.boxResults.Controls.Add(Me.Label2)
        Me.boxResults.Controls.Add(Me.MaxThrust)
        Me.boxResults.Location = New System.Drawing.Point(397, 2)
        Me.boxResults.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.boxResults.MaximumSize = New System.Drawing.Size(300, 162)
        Me.boxResults.MinimumSize = New System.Drawing.Size(300, 162)
        Me.boxResults.Name = "boxResults"
        Me.boxResults.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.boxResults.Size = New System.Drawing.Size(300, 162)
        Me.boxResults.TabIndex = 20
        Me.boxResults.TabStop = False
        Me.boxResults.Text = "Results"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(195, 129)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 17)
        Me.Label25.TabIndex = 57
        Me.Label25.Text = "lb-s"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(244, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 17)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = "PSI"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(137, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 17)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "lb."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(137, 65)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 17)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "lb."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(244, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 17)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "PSI"
        '
        'MotorClass
        '
        Me.MotorClass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MotorClass.Enabled = False
        Me.MotorClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MotorClass.Location = New System.Drawing.Point(172, 92)
        Me.MotorClass.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MotorClass.Name = "MotorClass"
        Me.MotorClass.Size = New System.Drawing.Size(106, 29)
        Me.MotorClass.TabIndex = 52
        Me.MotorClass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Impulse
        '
        Me.Impulse.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.Impulse.AllowClipboardKeys = True
        Me.Impulse.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Impulse.DecimalPlaces = 2
        Me.Impulse.Enabled = False
        Me.Impulse.FixedPoint = True
        Me.Impulse.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Impulse.Location = New System.Drawing.Point(119, 124)
        Me.Impulse.Margin = New System.Windows.Forms.Padding(4)
        Me.Impulse.Name = "Impulse"
        Me.Impulse.Size = New System.Drawing.Size(69, 22)
        Me.Impulse.TabIndex = 48
        Me.Impulse.Text = "0000.00"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(105, 17)
        Me.Label17.TabIndex = 47
        Me.Label17.Text = "Total Impulse"
        '
        'BurnTime
        '
        Me.BurnTime.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.BurnTime.AllowClipboardKeys = True
        Me.BurnTime.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.BurnTime.DecimalPlaces = 2
        Me.BurnTime.Enabled = False
        Me.BurnTime.FixedPoint = True
        Me.BurnTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BurnTime.Location = New System.Drawing.Point(96, 94)
        Me.BurnTime.Margin = New System.Windows.Forms.Padding(4)
        Me.BurnTime.Name = "BurnTime"
        Me.BurnTime.Size = New System.Drawing.Size(69, 22)
        Me.BurnTime.TabIndex = 45
        Me.BurnTime.Text = "0.00"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 17)
        Me.Label16.TabIndex = 44
        Me.Label16.Tag = ""
        Me.Label16.Text = "Burn Time"
        '
        'AvgPressure
        '
        Me.AvgPressure.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.AvgPressure.AllowClipboardKeys = True
        Me.AvgPressure.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.AvgPressure.DecimalPlaces = 2
        Me.AvgPressure.Enabled = False
        Me.AvgPressure.FixedPoint = True
        Me.AvgPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvgPressure.Location = New System.Drawing.Point(172, 64)
        Me.AvgPressure.Margin = New System.Windows.Forms.Padding(4)
        Me.AvgPressure.Name = "AvgPressure"
        Me.AvgPressure.Size = New System.Drawing.Size(71, 22)
        Me.AvgPressure.TabIndex = 42
        Me.AvgPressure.Text = "0000.00"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 17)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Avg."
        '
        'AvgThrust
        '
        Me.AvgThrust.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.AvgThrust.AllowClipboardKeys = True
        Me.AvgThrust.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.AvgThrust.DecimalPlaces = 2
        Me.AvgThrust.Enabled = False
        Me.AvgThrust.FixedPoint = True
        Me.AvgThrust.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvgThrust.Location = New System.Drawing.Point(61, 64)
        Me.AvgThrust.Margin = New System.Windows.Forms.Padding(4)
        Me.AvgThrust.Name = "AvgThrust"
        Me.AvgThrust.Size = New System.Drawing.Size(69, 22)
        Me.AvgThrust.TabIndex = 40
        Me.AvgThrust.Text = "0000.00"
        '
        'MaxPressure
        '
        Me.MaxPressure.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.MaxPressure.AllowClipboardKeys = True
        Me.MaxPressure.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.MaxPressure.DecimalPlaces = 2
        Me.MaxPressure.Enabled = False
        Me.MaxPressure.FixedPoint = True
        Me.MaxPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxPressure.Location = New System.Drawing.Point(172, 34)
        Me.MaxPressure.Margin = New System.Windows.Forms.Padding(4)
        Me.MaxPressure.Name = "MaxPressure"
        Me.MaxPressure.Size = New System.Drawing.Size(71, 22)
        Me.MaxPressure.TabIndex = 39
        Me.MaxPressure.Text = "0000.00"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(168, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Pressure"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(63, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 17)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Thrust"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label2.Location = New System.Drawing.Point(3, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 17)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Max"
        '
        'MaxThrust
        '
        Me.MaxThrust.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Far
        Me.MaxThrust.AllowClipboardKeys = True
        Me.MaxThrust.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.MaxThrust.DecimalPlaces = 2
        Me.MaxThrust.Enabled = False
        Me.MaxThrust.FixedPoint = True
        Me.MaxThrust.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxThrust.ForeColor = System.Drawing.SystemColors.InfoText
        Me.MaxThrust.Location = New System.Drawing.Point(61, 34)
        Me.MaxThrust.Margin = New System.Windows.Forms.Padding(4)
        Me.MaxThrust.Name = "MaxThrust"
        Me.MaxThrust.Size = New System.Drawing.Size(69, 22)
        Me.MaxThrust.TabIndex = 35
        Me.MaxThrust.Text = "0000.00"
        '
        'chk_SelectedAvg
        '
        Me.chk_SelectedAvg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_SelectedAvg.AutoSize = True
        Me.chk_SelectedAvg.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chk_SelectedAvg.Checked = True
        Me.chk_SelectedAvg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_SelectedAvg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_SelectedAvg.Location = New System.Drawing.Point(720, 489)
        Me.chk_SelectedAvg.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chk_SelectedAvg.Name = "chk_SelectedAvg"
        Me.chk_SelectedAvg.Size = New System.Drawing.Size(80, 72)
        Me.chk_SelectedAvg.TabIndex = 53
        Me.chk_SelectedAvg.Text = " Display" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selected " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Avg."
        Me.chk_SelectedAvg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_SelectedAvg.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1040, 655)
        Me.Controls.Add(Me.chk_SelectedAvg)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.boxIgnition)
        Me.Controls.Add(Me.Panel1)
        Me.Location = New System.Drawing.Point(1, 1)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinimumSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Thrust Curve Logger"
        Me.boxIgnition.ResumeLayout(False)
        Me.boxIgnition.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.boxCalibration.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ThrustPage.ResumeLayout(False)
        Me.ThrustPage.PerformLayout()
        Me.PressurePage.ResumeLayout(False)
        Me.PressurePage.PerformLayout()
        Me.boxSystemCheck.ResumeLayout(False)
        Me.boxSystemCheck.PerformLayout()
        Me.boxResults.ResumeLayout(False)
        Me.boxResults.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
