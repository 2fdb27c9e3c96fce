<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblPublisher = New System.Windows.Forms.Label()
        Me.lblDevSite = New System.Windows.Forms.Label()
        Me.lblDevURL = New System.Windows.Forms.LinkLabel()
        Me.lblHomePage = New System.Windows.Forms.Label()
        Me.lblHomeURL = New System.Windows.Forms.LinkLabel()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Black
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(12, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(50, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "PCFinder"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Black
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(12, 31)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(48, 13)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "Version: "
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.Black
        Me.lblCopyright.ForeColor = System.Drawing.Color.White
        Me.lblCopyright.Location = New System.Drawing.Point(12, 53)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(144, 13)
        Me.lblCopyright.TabIndex = 2
        Me.lblCopyright.Text = "My.Application.Info.Copyright"
        '
        'lblPublisher
        '
        Me.lblPublisher.AutoSize = True
        Me.lblPublisher.BackColor = System.Drawing.Color.Black
        Me.lblPublisher.ForeColor = System.Drawing.Color.White
        Me.lblPublisher.Location = New System.Drawing.Point(12, 76)
        Me.lblPublisher.Name = "lblPublisher"
        Me.lblPublisher.Size = New System.Drawing.Size(107, 13)
        Me.lblPublisher.TabIndex = 3
        Me.lblPublisher.Text = "Publisher/Developer:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblDevSite
        '
        Me.lblDevSite.AutoSize = True
        Me.lblDevSite.BackColor = System.Drawing.Color.Black
        Me.lblDevSite.ForeColor = System.Drawing.Color.White
        Me.lblDevSite.Location = New System.Drawing.Point(106, 194)
        Me.lblDevSite.Name = "lblDevSite"
        Me.lblDevSite.Size = New System.Drawing.Size(87, 13)
        Me.lblDevSite.TabIndex = 4
        Me.lblDevSite.Text = "Developer's Site:"
        '
        'lblDevURL
        '
        Me.lblDevURL.ActiveLinkColor = System.Drawing.Color.Lime
        Me.lblDevURL.AutoSize = True
        Me.lblDevURL.BackColor = System.Drawing.Color.Black
        Me.lblDevURL.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDevURL.Location = New System.Drawing.Point(106, 207)
        Me.lblDevURL.Name = "lblDevURL"
        Me.lblDevURL.Size = New System.Drawing.Size(130, 13)
        Me.lblDevURL.TabIndex = 5
        Me.lblDevURL.TabStop = True
        Me.lblDevURL.Text = "http://www.publisher.example/"
        '
        'lblHomePage
        '
        Me.lblHomePage.AutoSize = True
        Me.lblHomePage.BackColor = System.Drawing.Color.Black
        Me.lblHomePage.ForeColor = System.Drawing.Color.White
        Me.lblHomePage.Location = New System.Drawing.Point(106, 229)
        Me.lblHomePage.Name = "lblHomePage"
        Me.lblHomePage.Size = New System.Drawing.Size(112, 13)
        Me.lblHomePage.TabIndex = 6
        Me.lblHomePage.Text = "PCFinder Home Page:"
        '
        'lblHomeURL
        '
        Me.lblHomeURL.ActiveLinkColor = System.Drawing.Color.Lime
        Me.lblHomeURL.AutoSize = True
        Me.lblHomeURL.BackColor = System.Drawing.Color.Black
        Me.lblHomeURL.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHomeURL.Location = New System.Drawing.Point(106, 242)
        Me.lblHomeURL.Name = "lblHomeURL"
        Me.lblHomeURL.Size = New System.Drawing.Size(144, 13)
        Me.lblHomeURL.TabIndex = 7
        Me.lblHomeURL.TabStop = True
        Me.lblHomeURL.Text = "http://pcfinder.publisher.example/"
        '
        'lblClose
        '
        Me.lblClose.AutoSize = True
        Me.lblClose.BackColor = System.Drawing.Color.Black
        Me.lblClose.ForeColor = System.Drawing.Color.White
        Me.lblClose.Location = New System.Drawing.Point(205, 9)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(133, 13)
        Me.lblClose.TabIndex = 8
        Me.lblClose.Text = "( Click Anywhere to Close )"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(344, 268)
        Me.Controls.Add(Me.lblClose)
        Me.Controls.Add(Me.lblHomeURL)
        Me.Controls.Add(Me.lblHomePage)
        Me.Controls.Add(Me.lblDevURL)
        Me.Controls.Add(Me.lblDevSite)
        Me.Controls.Add(Me.lblPublisher)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About PCFinder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblPublisher As System.Windows.Forms.Label
    Friend WithEvents lblDevSite As System.Windows.Forms.Label
    Friend WithEvents lblDevURL As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHomePage As System.Windows.Forms.Label
    Friend WithEvents lblHomeURL As System.Windows.Forms.LinkLabel
    Friend WithEvents lblClose As System.Windows.Forms.Label
End Class
