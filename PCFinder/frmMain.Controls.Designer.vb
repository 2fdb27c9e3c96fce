Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpControls As System.Windows.Forms.GroupBox
    Friend WithEvents lblEndingIP As System.Windows.Forms.Label
    Friend WithEvents lblStartIP As System.Windows.Forms.Label
    Friend WithEvents txtStartOctet4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEndOctet3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEndOctet2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEndOctet1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEndOctet4 As System.Windows.Forms.TextBox
    Friend WithEvents txtStartOctet3 As System.Windows.Forms.TextBox
    Friend WithEvents txtStartOctet2 As System.Windows.Forms.TextBox
    Friend WithEvents txtStartOctet1 As System.Windows.Forms.TextBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents staMain As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents prgScanProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkResolveNames As System.Windows.Forms.CheckBox
    Friend WithEvents txtThreads As System.Windows.Forms.TextBox
    Friend WithEvents lblThreads As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstResults As System.Windows.Forms.ListView
    Friend WithEvents colIPAddr As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMACAddr As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHostName As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuMainF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainFE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainFET As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainFEE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainFEW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainFX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSIA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSMA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSMD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSNA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainVSND As System.Windows.Forms.ToolStripMenuItem
End Class
