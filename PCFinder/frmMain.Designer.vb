Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.grpControls = New System.Windows.Forms.GroupBox
        Me.btnFilter = New System.Windows.Forms.Button
        Me.btnFind = New System.Windows.Forms.Button
        Me.btnOptions = New System.Windows.Forms.Button
        Me.txtEndOctet3 = New System.Windows.Forms.TextBox
        Me.txtEndOctet2 = New System.Windows.Forms.TextBox
        Me.btnStart = New System.Windows.Forms.Button
        Me.txtEndOctet1 = New System.Windows.Forms.TextBox
        Me.txtEndOctet4 = New System.Windows.Forms.TextBox
        Me.txtStartOctet3 = New System.Windows.Forms.TextBox
        Me.txtStartOctet2 = New System.Windows.Forms.TextBox
        Me.txtStartOctet1 = New System.Windows.Forms.TextBox
        Me.lblEndingIP = New System.Windows.Forms.Label
        Me.lblStartIP = New System.Windows.Forms.Label
        Me.txtStartOctet4 = New System.Windows.Forms.TextBox
        Me.staMain = New System.Windows.Forms.StatusStrip
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.prgScanProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.grpOptions = New System.Windows.Forms.GroupBox
        Me.chkUpdates = New System.Windows.Forms.CheckBox
        Me.chkHostDNS = New System.Windows.Forms.CheckBox
        Me.chkFastMAC = New System.Windows.Forms.CheckBox
        Me.chkWANScan = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtThreads = New System.Windows.Forms.TextBox
        Me.lblThreads = New System.Windows.Forms.Label
        Me.chkResolveNames = New System.Windows.Forms.CheckBox
        Me.lstResults = New System.Windows.Forms.ListView
        Me.colIPAddr = New System.Windows.Forms.ColumnHeader
        Me.colMACAddr = New System.Windows.Forms.ColumnHeader
        Me.colHostName = New System.Windows.Forms.ColumnHeader
        Me.ctxResults = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxResultsS = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsSA = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsSI = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsSD = New System.Windows.Forms.ToolStripMenuItem
        Me.DeletionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsDS = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsDN = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsDA = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsC = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCS = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCST = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCSC = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCSS = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCSA = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCC = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxResultsCH = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCI = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCM = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxResultsCN = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuMainF = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainFE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainFET = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainFEE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainFEW = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainFX = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainES = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainESA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainESI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainESD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainED = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainEDS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainEDN = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainEDA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainEC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECST = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECSC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECSS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECSA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECC = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainECH = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainECN = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainESep1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainEF = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainET = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainEO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainV = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSIA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSID = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSMA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSMD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSN = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSNA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainVSND = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainH = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainHU = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMainHA = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrScanStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdated = New System.Windows.Forms.Timer(Me.components)
        Me.grpControls.SuspendLayout()
        Me.staMain.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        Me.ctxResults.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpControls
        '
        Me.grpControls.Controls.Add(Me.btnFilter)
        Me.grpControls.Controls.Add(Me.btnFind)
        Me.grpControls.Controls.Add(Me.btnOptions)
        Me.grpControls.Controls.Add(Me.txtEndOctet3)
        Me.grpControls.Controls.Add(Me.txtEndOctet2)
        Me.grpControls.Controls.Add(Me.btnStart)
        Me.grpControls.Controls.Add(Me.txtEndOctet1)
        Me.grpControls.Controls.Add(Me.txtEndOctet4)
        Me.grpControls.Controls.Add(Me.txtStartOctet3)
        Me.grpControls.Controls.Add(Me.txtStartOctet2)
        Me.grpControls.Controls.Add(Me.txtStartOctet1)
        Me.grpControls.Controls.Add(Me.lblEndingIP)
        Me.grpControls.Controls.Add(Me.lblStartIP)
        Me.grpControls.Controls.Add(Me.txtStartOctet4)
        Me.grpControls.Location = New System.Drawing.Point(12, 35)
        Me.grpControls.Name = "grpControls"
        Me.grpControls.Size = New System.Drawing.Size(136, 215)
        Me.grpControls.TabIndex = 12
        Me.grpControls.TabStop = False
        Me.grpControls.Text = "Scan Controls"
        '
        'btnFilter
        '
        Me.btnFilter.Enabled = False
        Me.btnFilter.Location = New System.Drawing.Point(12, 186)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(114, 23)
        Me.btnFilter.TabIndex = 19
        Me.btnFilter.Text = "Filter Results"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.Enabled = False
        Me.btnFind.Location = New System.Drawing.Point(12, 157)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(114, 23)
        Me.btnFind.TabIndex = 18
        Me.btnFind.Text = "Find in Results"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'btnOptions
        '
        Me.btnOptions.Location = New System.Drawing.Point(31, 100)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(75, 23)
        Me.btnOptions.TabIndex = 6
        Me.btnOptions.Text = "Options"
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'txtEndOctet3
        '
        Me.txtEndOctet3.Location = New System.Drawing.Point(72, 74)
        Me.txtEndOctet3.Name = "txtEndOctet3"
        Me.txtEndOctet3.Size = New System.Drawing.Size(24, 20)
        Me.txtEndOctet3.TabIndex = 10
        Me.txtEndOctet3.Tag = ""
        '
        'txtEndOctet2
        '
        Me.txtEndOctet2.Location = New System.Drawing.Point(42, 74)
        Me.txtEndOctet2.Name = "txtEndOctet2"
        Me.txtEndOctet2.Size = New System.Drawing.Size(24, 20)
        Me.txtEndOctet2.TabIndex = 9
        Me.txtEndOctet2.Tag = ""
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(31, 129)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 23)
        Me.btnStart.TabIndex = 5
        Me.btnStart.Text = "Start Scan"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'txtEndOctet1
        '
        Me.txtEndOctet1.Location = New System.Drawing.Point(12, 74)
        Me.txtEndOctet1.Name = "txtEndOctet1"
        Me.txtEndOctet1.Size = New System.Drawing.Size(24, 20)
        Me.txtEndOctet1.TabIndex = 8
        Me.txtEndOctet1.Tag = ""
        '
        'txtEndOctet4
        '
        Me.txtEndOctet4.Location = New System.Drawing.Point(102, 74)
        Me.txtEndOctet4.Name = "txtEndOctet4"
        Me.txtEndOctet4.Size = New System.Drawing.Size(24, 20)
        Me.txtEndOctet4.TabIndex = 4
        Me.txtEndOctet4.Tag = ""
        '
        'txtStartOctet3
        '
        Me.txtStartOctet3.Location = New System.Drawing.Point(72, 32)
        Me.txtStartOctet3.Name = "txtStartOctet3"
        Me.txtStartOctet3.Size = New System.Drawing.Size(24, 20)
        Me.txtStartOctet3.TabIndex = 2
        Me.txtStartOctet3.Tag = ""
        '
        'txtStartOctet2
        '
        Me.txtStartOctet2.Location = New System.Drawing.Point(42, 32)
        Me.txtStartOctet2.Name = "txtStartOctet2"
        Me.txtStartOctet2.Size = New System.Drawing.Size(24, 20)
        Me.txtStartOctet2.TabIndex = 1
        Me.txtStartOctet2.Tag = ""
        '
        'txtStartOctet1
        '
        Me.txtStartOctet1.Location = New System.Drawing.Point(12, 32)
        Me.txtStartOctet1.Name = "txtStartOctet1"
        Me.txtStartOctet1.Size = New System.Drawing.Size(24, 20)
        Me.txtStartOctet1.TabIndex = 0
        Me.txtStartOctet1.Tag = ""
        '
        'lblEndingIP
        '
        Me.lblEndingIP.AutoSize = True
        Me.lblEndingIP.Location = New System.Drawing.Point(9, 58)
        Me.lblEndingIP.Name = "lblEndingIP"
        Me.lblEndingIP.Size = New System.Drawing.Size(97, 13)
        Me.lblEndingIP.TabIndex = 8
        Me.lblEndingIP.Text = "Ending IP Address:"
        '
        'lblStartIP
        '
        Me.lblStartIP.AutoSize = True
        Me.lblStartIP.Location = New System.Drawing.Point(9, 16)
        Me.lblStartIP.Name = "lblStartIP"
        Me.lblStartIP.Size = New System.Drawing.Size(100, 13)
        Me.lblStartIP.TabIndex = 6
        Me.lblStartIP.Text = "Starting IP Address:"
        '
        'txtStartOctet4
        '
        Me.txtStartOctet4.Location = New System.Drawing.Point(102, 32)
        Me.txtStartOctet4.Name = "txtStartOctet4"
        Me.txtStartOctet4.Size = New System.Drawing.Size(24, 20)
        Me.txtStartOctet4.TabIndex = 3
        Me.txtStartOctet4.Tag = ""
        '
        'staMain
        '
        Me.staMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.prgScanProgress})
        Me.staMain.Location = New System.Drawing.Point(0, 261)
        Me.staMain.Name = "staMain"
        Me.staMain.Size = New System.Drawing.Size(632, 25)
        Me.staMain.SizingGrip = False
        Me.staMain.TabIndex = 14
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = False
        Me.lblStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.IsLink = True
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(5, 3, 10, 2)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(300, 20)
        Me.lblStatus.Text = "Created by Sample Author - http://www.author.example/"
        '
        'prgScanProgress
        '
        Me.prgScanProgress.AutoSize = False
        Me.prgScanProgress.Margin = New System.Windows.Forms.Padding(10, 3, 5, 3)
        Me.prgScanProgress.Name = "prgScanProgress"
        Me.prgScanProgress.Size = New System.Drawing.Size(300, 19)
        Me.prgScanProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkUpdates)
        Me.grpOptions.Controls.Add(Me.chkHostDNS)
        Me.grpOptions.Controls.Add(Me.chkFastMAC)
        Me.grpOptions.Controls.Add(Me.chkWANScan)
        Me.grpOptions.Controls.Add(Me.btnOK)
        Me.grpOptions.Controls.Add(Me.btnCancel)
        Me.grpOptions.Controls.Add(Me.txtThreads)
        Me.grpOptions.Controls.Add(Me.lblThreads)
        Me.grpOptions.Controls.Add(Me.chkResolveNames)
        Me.grpOptions.Location = New System.Drawing.Point(170, 35)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(332, 123)
        Me.grpOptions.TabIndex = 18
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        Me.grpOptions.Visible = False
        '
        'chkUpdates
        '
        Me.chkUpdates.AutoSize = True
        Me.chkUpdates.Checked = True
        Me.chkUpdates.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUpdates.Location = New System.Drawing.Point(148, 66)
        Me.chkUpdates.Name = "chkUpdates"
        Me.chkUpdates.Size = New System.Drawing.Size(115, 17)
        Me.chkUpdates.TabIndex = 24
        Me.chkUpdates.Text = "Check for Updates"
        Me.chkUpdates.UseVisualStyleBackColor = True
        '
        'chkHostDNS
        '
        Me.chkHostDNS.AutoSize = True
        Me.chkHostDNS.Enabled = False
        Me.chkHostDNS.Location = New System.Drawing.Point(148, 20)
        Me.chkHostDNS.Name = "chkHostDNS"
        Me.chkHostDNS.Size = New System.Drawing.Size(178, 17)
        Me.chkHostDNS.TabIndex = 23
        Me.chkHostDNS.Text = "Use Alternate Method on Failure"
        Me.chkHostDNS.UseVisualStyleBackColor = True
        '
        'chkFastMAC
        '
        Me.chkFastMAC.AutoSize = True
        Me.chkFastMAC.Checked = True
        Me.chkFastMAC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFastMAC.Location = New System.Drawing.Point(6, 43)
        Me.chkFastMAC.Name = "chkFastMAC"
        Me.chkFastMAC.Size = New System.Drawing.Size(111, 17)
        Me.chkFastMAC.TabIndex = 22
        Me.chkFastMAC.Text = "Fast MAC Lookup"
        Me.chkFastMAC.UseVisualStyleBackColor = True
        '
        'chkWANScan
        '
        Me.chkWANScan.AutoSize = True
        Me.chkWANScan.Location = New System.Drawing.Point(6, 66)
        Me.chkWANScan.Name = "chkWANScan"
        Me.chkWANScan.Size = New System.Drawing.Size(125, 17)
        Me.chkWANScan.TabIndex = 21
        Me.chkWANScan.Text = "WAN Scan (Internet)"
        Me.chkWANScan.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(164, 94)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 19
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(246, 94)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtThreads
        '
        Me.txtThreads.Location = New System.Drawing.Point(297, 41)
        Me.txtThreads.Name = "txtThreads"
        Me.txtThreads.Size = New System.Drawing.Size(24, 20)
        Me.txtThreads.TabIndex = 18
        Me.txtThreads.Text = "100"
        '
        'lblThreads
        '
        Me.lblThreads.AutoSize = True
        Me.lblThreads.Location = New System.Drawing.Point(148, 43)
        Me.lblThreads.Name = "lblThreads"
        Me.lblThreads.Size = New System.Drawing.Size(143, 13)
        Me.lblThreads.TabIndex = 17
        Me.lblThreads.Text = "Number of Threads (1 - 256):"
        '
        'chkResolveNames
        '
        Me.chkResolveNames.AutoSize = True
        Me.chkResolveNames.Checked = True
        Me.chkResolveNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResolveNames.Location = New System.Drawing.Point(6, 20)
        Me.chkResolveNames.Name = "chkResolveNames"
        Me.chkResolveNames.Size = New System.Drawing.Size(141, 17)
        Me.chkResolveNames.TabIndex = 16
        Me.chkResolveNames.Text = "Resolve Host Names  ---"
        Me.chkResolveNames.UseVisualStyleBackColor = True
        '
        'lstResults
        '
        Me.lstResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colIPAddr, Me.colMACAddr, Me.colHostName})
        Me.lstResults.ContextMenuStrip = Me.ctxResults
        Me.lstResults.FullRowSelect = True
        Me.lstResults.Location = New System.Drawing.Point(165, 35)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.Size = New System.Drawing.Size(450, 215)
        Me.lstResults.TabIndex = 19
        Me.lstResults.UseCompatibleStateImageBehavior = False
        Me.lstResults.View = System.Windows.Forms.View.Details
        '
        'colIPAddr
        '
        Me.colIPAddr.Text = "IP Address"
        Me.colIPAddr.Width = 143
        '
        'colMACAddr
        '
        Me.colMACAddr.Text = "MAC Address"
        Me.colMACAddr.Width = 143
        '
        'colHostName
        '
        Me.colHostName.Text = "Host Name"
        Me.colHostName.Width = 143
        '
        'ctxResults
        '
        Me.ctxResults.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxResultsS, Me.DeletionToolStripMenuItem, Me.ctxResultsC})
        Me.ctxResults.Name = "ctxResults"
        Me.ctxResults.Size = New System.Drawing.Size(172, 70)
        '
        'ctxResultsS
        '
        Me.ctxResultsS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxResultsSA, Me.ctxResultsSI, Me.ctxResultsSD})
        Me.ctxResultsS.Name = "ctxResultsS"
        Me.ctxResultsS.Size = New System.Drawing.Size(171, 22)
        Me.ctxResultsS.Text = "&Selection"
        '
        'ctxResultsSA
        '
        Me.ctxResultsSA.Name = "ctxResultsSA"
        Me.ctxResultsSA.Size = New System.Drawing.Size(156, 22)
        Me.ctxResultsSA.Text = "Select &All"
        '
        'ctxResultsSI
        '
        Me.ctxResultsSI.Name = "ctxResultsSI"
        Me.ctxResultsSI.Size = New System.Drawing.Size(156, 22)
        Me.ctxResultsSI.Text = "Select &Inverse"
        '
        'ctxResultsSD
        '
        Me.ctxResultsSD.Name = "ctxResultsSD"
        Me.ctxResultsSD.Size = New System.Drawing.Size(156, 22)
        Me.ctxResultsSD.Text = "&Deselect Items"
        '
        'DeletionToolStripMenuItem
        '
        Me.DeletionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxResultsDS, Me.ctxResultsDN, Me.ctxResultsDA})
        Me.DeletionToolStripMenuItem.Name = "DeletionToolStripMenuItem"
        Me.DeletionToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.DeletionToolStripMenuItem.Text = "&Deletion"
        '
        'ctxResultsDS
        '
        Me.ctxResultsDS.Name = "ctxResultsDS"
        Me.ctxResultsDS.Size = New System.Drawing.Size(198, 22)
        Me.ctxResultsDS.Text = "Delete &Selected"
        '
        'ctxResultsDN
        '
        Me.ctxResultsDN.Name = "ctxResultsDN"
        Me.ctxResultsDN.Size = New System.Drawing.Size(198, 22)
        Me.ctxResultsDN.Text = "Delete &Non-Responding"
        '
        'ctxResultsDA
        '
        Me.ctxResultsDA.Name = "ctxResultsDA"
        Me.ctxResultsDA.Size = New System.Drawing.Size(198, 22)
        Me.ctxResultsDA.Text = "Delete &All"
        '
        'ctxResultsC
        '
        Me.ctxResultsC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxResultsCS, Me.ctxResultsCC, Me.ToolStripSeparator1, Me.ctxResultsCH, Me.ctxResultsCI, Me.ctxResultsCM, Me.ctxResultsCN})
        Me.ctxResultsC.Name = "ctxResultsC"
        Me.ctxResultsC.Size = New System.Drawing.Size(171, 22)
        Me.ctxResultsC.Text = "&Copy to Clipboard"
        '
        'ctxResultsCS
        '
        Me.ctxResultsCS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxResultsCST, Me.ctxResultsCSC, Me.ctxResultsCSS, Me.ctxResultsCSA})
        Me.ctxResultsCS.Name = "ctxResultsCS"
        Me.ctxResultsCS.Size = New System.Drawing.Size(174, 22)
        Me.ctxResultsCS.Text = "&Seperate Items By"
        '
        'ctxResultsCST
        '
        Me.ctxResultsCST.Checked = True
        Me.ctxResultsCST.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ctxResultsCST.Name = "ctxResultsCST"
        Me.ctxResultsCST.Size = New System.Drawing.Size(187, 22)
        Me.ctxResultsCST.Text = "&Tabs"
        '
        'ctxResultsCSC
        '
        Me.ctxResultsCSC.Name = "ctxResultsCSC"
        Me.ctxResultsCSC.Size = New System.Drawing.Size(187, 22)
        Me.ctxResultsCSC.Text = "&Commas"
        '
        'ctxResultsCSS
        '
        Me.ctxResultsCSS.Name = "ctxResultsCSS"
        Me.ctxResultsCSS.Size = New System.Drawing.Size(187, 22)
        Me.ctxResultsCSS.Text = "&Spaces"
        '
        'ctxResultsCSA
        '
        Me.ctxResultsCSA.Name = "ctxResultsCSA"
        Me.ctxResultsCSA.Size = New System.Drawing.Size(187, 22)
        Me.ctxResultsCSA.Text = "Commas &and a Space"
        '
        'ctxResultsCC
        '
        Me.ctxResultsCC.Name = "ctxResultsCC"
        Me.ctxResultsCC.Size = New System.Drawing.Size(174, 22)
        Me.ctxResultsCC.Text = "&Copy Information"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(171, 6)
        '
        'ctxResultsCH
        '
        Me.ctxResultsCH.Checked = True
        Me.ctxResultsCH.CheckOnClick = True
        Me.ctxResultsCH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ctxResultsCH.Name = "ctxResultsCH"
        Me.ctxResultsCH.Size = New System.Drawing.Size(174, 22)
        Me.ctxResultsCH.Text = "Column &Headers"
        '
        'ctxResultsCI
        '
        Me.ctxResultsCI.Checked = True
        Me.ctxResultsCI.CheckOnClick = True
        Me.ctxResultsCI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ctxResultsCI.Name = "ctxResultsCI"
        Me.ctxResultsCI.Size = New System.Drawing.Size(174, 22)
        Me.ctxResultsCI.Text = "&IP Address(es)"
        '
        'ctxResultsCM
        '
        Me.ctxResultsCM.Checked = True
        Me.ctxResultsCM.CheckOnClick = True
        Me.ctxResultsCM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ctxResultsCM.Name = "ctxResultsCM"
        Me.ctxResultsCM.Size = New System.Drawing.Size(174, 22)
        Me.ctxResultsCM.Text = "&MAC Address(es)"
        '
        'ctxResultsCN
        '
        Me.ctxResultsCN.Checked = True
        Me.ctxResultsCN.CheckOnClick = True
        Me.ctxResultsCN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ctxResultsCN.Name = "ctxResultsCN"
        Me.ctxResultsCN.Size = New System.Drawing.Size(174, 22)
        Me.ctxResultsCN.Text = "Host &Name(s)"
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainF, Me.mnuMainE, Me.mnuMainV, Me.mnuMainH})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.mnuMain.Size = New System.Drawing.Size(632, 24)
        Me.mnuMain.TabIndex = 20
        '
        'mnuMainF
        '
        Me.mnuMainF.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainFE, Me.mnuMainFX})
        Me.mnuMainF.Name = "mnuMainF"
        Me.mnuMainF.Size = New System.Drawing.Size(35, 20)
        Me.mnuMainF.Text = "&File"
        '
        'mnuMainFE
        '
        Me.mnuMainFE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainFET, Me.mnuMainFEE, Me.mnuMainFEW})
        Me.mnuMainFE.Enabled = False
        Me.mnuMainFE.Name = "mnuMainFE"
        Me.mnuMainFE.Size = New System.Drawing.Size(155, 22)
        Me.mnuMainFE.Text = "&Export Results"
        '
        'mnuMainFET
        '
        Me.mnuMainFET.Name = "mnuMainFET"
        Me.mnuMainFET.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainFET.Text = "&Text File (Tabs)"
        '
        'mnuMainFEE
        '
        Me.mnuMainFEE.Name = "mnuMainFEE"
        Me.mnuMainFEE.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainFEE.Text = "&Excel File (CSV)"
        '
        'mnuMainFEW
        '
        Me.mnuMainFEW.Name = "mnuMainFEW"
        Me.mnuMainFEW.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainFEW.Text = "&Web Page (HTML)"
        '
        'mnuMainFX
        '
        Me.mnuMainFX.Name = "mnuMainFX"
        Me.mnuMainFX.Size = New System.Drawing.Size(155, 22)
        Me.mnuMainFX.Text = "E&xit"
        '
        'mnuMainE
        '
        Me.mnuMainE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainES, Me.mnuMainED, Me.mnuMainEC, Me.mnuMainESep1, Me.mnuMainEF, Me.mnuMainET, Me.mnuMainEO})
        Me.mnuMainE.Name = "mnuMainE"
        Me.mnuMainE.Size = New System.Drawing.Size(37, 20)
        Me.mnuMainE.Text = "&Edit"
        '
        'mnuMainES
        '
        Me.mnuMainES.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainESA, Me.mnuMainESI, Me.mnuMainESD})
        Me.mnuMainES.Enabled = False
        Me.mnuMainES.Name = "mnuMainES"
        Me.mnuMainES.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainES.Text = "&Selection"
        '
        'mnuMainESA
        '
        Me.mnuMainESA.Name = "mnuMainESA"
        Me.mnuMainESA.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuMainESA.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainESA.Text = "Select &All"
        '
        'mnuMainESI
        '
        Me.mnuMainESI.Name = "mnuMainESI"
        Me.mnuMainESI.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainESI.Text = "Select &Inverse"
        '
        'mnuMainESD
        '
        Me.mnuMainESD.Name = "mnuMainESD"
        Me.mnuMainESD.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainESD.Text = "&Deselect Items"
        '
        'mnuMainED
        '
        Me.mnuMainED.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainEDS, Me.mnuMainEDN, Me.mnuMainEDA})
        Me.mnuMainED.Enabled = False
        Me.mnuMainED.Name = "mnuMainED"
        Me.mnuMainED.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainED.Text = "&Deletion"
        '
        'mnuMainEDS
        '
        Me.mnuMainEDS.Name = "mnuMainEDS"
        Me.mnuMainEDS.Size = New System.Drawing.Size(228, 22)
        Me.mnuMainEDS.Text = "Delete &Selected"
        '
        'mnuMainEDN
        '
        Me.mnuMainEDN.Name = "mnuMainEDN"
        Me.mnuMainEDN.Size = New System.Drawing.Size(228, 22)
        Me.mnuMainEDN.Text = "Delete &Non-Responding Hosts"
        '
        'mnuMainEDA
        '
        Me.mnuMainEDA.Name = "mnuMainEDA"
        Me.mnuMainEDA.Size = New System.Drawing.Size(228, 22)
        Me.mnuMainEDA.Text = "Delete &All"
        '
        'mnuMainEC
        '
        Me.mnuMainEC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainECS, Me.mnuMainECC, Me.ToolStripSeparator2, Me.mnuMainECH, Me.mnuMainECI, Me.mnuMainECM, Me.mnuMainECN})
        Me.mnuMainEC.Enabled = False
        Me.mnuMainEC.Name = "mnuMainEC"
        Me.mnuMainEC.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainEC.Text = "&Copy to Clipboard"
        '
        'mnuMainECS
        '
        Me.mnuMainECS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainECST, Me.mnuMainECSC, Me.mnuMainECSS, Me.mnuMainECSA})
        Me.mnuMainECS.Name = "mnuMainECS"
        Me.mnuMainECS.Size = New System.Drawing.Size(174, 22)
        Me.mnuMainECS.Text = "&Seperate Items By"
        '
        'mnuMainECST
        '
        Me.mnuMainECST.Checked = True
        Me.mnuMainECST.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuMainECST.Name = "mnuMainECST"
        Me.mnuMainECST.Size = New System.Drawing.Size(187, 22)
        Me.mnuMainECST.Text = "&Tabs"
        '
        'mnuMainECSC
        '
        Me.mnuMainECSC.Name = "mnuMainECSC"
        Me.mnuMainECSC.Size = New System.Drawing.Size(187, 22)
        Me.mnuMainECSC.Text = "&Commas"
        '
        'mnuMainECSS
        '
        Me.mnuMainECSS.Name = "mnuMainECSS"
        Me.mnuMainECSS.Size = New System.Drawing.Size(187, 22)
        Me.mnuMainECSS.Text = "&Spaces"
        '
        'mnuMainECSA
        '
        Me.mnuMainECSA.Name = "mnuMainECSA"
        Me.mnuMainECSA.Size = New System.Drawing.Size(187, 22)
        Me.mnuMainECSA.Text = "Commas &and a Space"
        '
        'mnuMainECC
        '
        Me.mnuMainECC.Name = "mnuMainECC"
        Me.mnuMainECC.Size = New System.Drawing.Size(174, 22)
        Me.mnuMainECC.Text = "&Copy Information"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(171, 6)
        '
        'mnuMainECH
        '
        Me.mnuMainECH.Checked = True
        Me.mnuMainECH.CheckOnClick = True
        Me.mnuMainECH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuMainECH.Name = "mnuMainECH"
        Me.mnuMainECH.Size = New System.Drawing.Size(174, 22)
        Me.mnuMainECH.Text = "Column &Header(s)"
        '
        'mnuMainECI
        '
        Me.mnuMainECI.Checked = True
        Me.mnuMainECI.CheckOnClick = True
        Me.mnuMainECI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuMainECI.Name = "mnuMainECI"
        Me.mnuMainECI.Size = New System.Drawing.Size(174, 22)
        Me.mnuMainECI.Text = "&IP Address(es)"
        '
        'mnuMainECM
        '
        Me.mnuMainECM.Checked = True
        Me.mnuMainECM.CheckOnClick = True
        Me.mnuMainECM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuMainECM.Name = "mnuMainECM"
        Me.mnuMainECM.Size = New System.Drawing.Size(174, 22)
        Me.mnuMainECM.Text = "&MAC Address(es)"
        '
        'mnuMainECN
        '
        Me.mnuMainECN.Checked = True
        Me.mnuMainECN.CheckOnClick = True
        Me.mnuMainECN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuMainECN.Name = "mnuMainECN"
        Me.mnuMainECN.Size = New System.Drawing.Size(174, 22)
        Me.mnuMainECN.Text = "Host &Name(s)"
        '
        'mnuMainESep1
        '
        Me.mnuMainESep1.Name = "mnuMainESep1"
        Me.mnuMainESep1.Size = New System.Drawing.Size(168, 6)
        '
        'mnuMainEF
        '
        Me.mnuMainEF.Enabled = False
        Me.mnuMainEF.Name = "mnuMainEF"
        Me.mnuMainEF.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainEF.Text = "&Find in Results"
        '
        'mnuMainET
        '
        Me.mnuMainET.Enabled = False
        Me.mnuMainET.Name = "mnuMainET"
        Me.mnuMainET.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainET.Text = "Fil&ter Results"
        '
        'mnuMainEO
        '
        Me.mnuMainEO.Name = "mnuMainEO"
        Me.mnuMainEO.Size = New System.Drawing.Size(171, 22)
        Me.mnuMainEO.Text = "&Options"
        '
        'mnuMainV
        '
        Me.mnuMainV.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainVS})
        Me.mnuMainV.Name = "mnuMainV"
        Me.mnuMainV.Size = New System.Drawing.Size(41, 20)
        Me.mnuMainV.Text = "&View"
        '
        'mnuMainVS
        '
        Me.mnuMainVS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainVSI, Me.mnuMainVSM, Me.mnuMainVSN})
        Me.mnuMainVS.Enabled = False
        Me.mnuMainVS.Name = "mnuMainVS"
        Me.mnuMainVS.Size = New System.Drawing.Size(143, 22)
        Me.mnuMainVS.Text = "&Sort Results"
        '
        'mnuMainVSI
        '
        Me.mnuMainVSI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainVSIA, Me.mnuMainVSID})
        Me.mnuMainVSI.Name = "mnuMainVSI"
        Me.mnuMainVSI.Size = New System.Drawing.Size(187, 22)
        Me.mnuMainVSI.Text = "Sort by &IP Address"
        '
        'mnuMainVSIA
        '
        Me.mnuMainVSIA.Name = "mnuMainVSIA"
        Me.mnuMainVSIA.Size = New System.Drawing.Size(140, 22)
        Me.mnuMainVSIA.Text = "&Ascending"
        '
        'mnuMainVSID
        '
        Me.mnuMainVSID.Name = "mnuMainVSID"
        Me.mnuMainVSID.Size = New System.Drawing.Size(140, 22)
        Me.mnuMainVSID.Text = "&Descending"
        '
        'mnuMainVSM
        '
        Me.mnuMainVSM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainVSMA, Me.mnuMainVSMD})
        Me.mnuMainVSM.Name = "mnuMainVSM"
        Me.mnuMainVSM.Size = New System.Drawing.Size(187, 22)
        Me.mnuMainVSM.Text = "Sort by &MAC Address"
        '
        'mnuMainVSMA
        '
        Me.mnuMainVSMA.Name = "mnuMainVSMA"
        Me.mnuMainVSMA.Size = New System.Drawing.Size(140, 22)
        Me.mnuMainVSMA.Text = "&Ascending"
        '
        'mnuMainVSMD
        '
        Me.mnuMainVSMD.Name = "mnuMainVSMD"
        Me.mnuMainVSMD.Size = New System.Drawing.Size(140, 22)
        Me.mnuMainVSMD.Text = "&Descending"
        '
        'mnuMainVSN
        '
        Me.mnuMainVSN.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainVSNA, Me.mnuMainVSND})
        Me.mnuMainVSN.Name = "mnuMainVSN"
        Me.mnuMainVSN.Size = New System.Drawing.Size(187, 22)
        Me.mnuMainVSN.Text = "Sort by Host &Name"
        '
        'mnuMainVSNA
        '
        Me.mnuMainVSNA.Name = "mnuMainVSNA"
        Me.mnuMainVSNA.Size = New System.Drawing.Size(140, 22)
        Me.mnuMainVSNA.Text = "&Ascending"
        '
        'mnuMainVSND
        '
        Me.mnuMainVSND.Name = "mnuMainVSND"
        Me.mnuMainVSND.Size = New System.Drawing.Size(140, 22)
        Me.mnuMainVSND.Text = "&Descending"
        '
        'mnuMainH
        '
        Me.mnuMainH.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainHU, Me.mnuMainHA})
        Me.mnuMainH.Name = "mnuMainH"
        Me.mnuMainH.Size = New System.Drawing.Size(40, 20)
        Me.mnuMainH.Text = "&Help"
        '
        'mnuMainHU
        '
        Me.mnuMainHU.Name = "mnuMainHU"
        Me.mnuMainHU.Size = New System.Drawing.Size(174, 22)
        Me.mnuMainHU.Text = "Check for &Updates"
        '
        'mnuMainHA
        '
        Me.mnuMainHA.Name = "mnuMainHA"
        Me.mnuMainHA.Size = New System.Drawing.Size(174, 22)
        Me.mnuMainHA.Text = "&About PCFinder"
        '
        'tmrScanStatus
        '
        '
        'tmrUpdate
        '
        Me.tmrUpdate.Interval = 1
        '
        'tmrUpdated
        '
        Me.tmrUpdated.Enabled = True
        Me.tmrUpdated.Interval = 1
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 286)
        Me.Controls.Add(Me.staMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.grpControls)
        Me.Controls.Add(Me.lstResults)
        Me.Controls.Add(Me.grpOptions)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(640, 320)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PCFinder"
        Me.grpControls.ResumeLayout(False)
        Me.grpControls.PerformLayout()
        Me.staMain.ResumeLayout(False)
        Me.staMain.PerformLayout()
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        Me.ctxResults.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
