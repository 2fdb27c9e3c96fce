<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdate))
        Me.lblInstalled = New System.Windows.Forms.Label
        Me.lblNewVersion = New System.Windows.Forms.Label
        Me.lstFeatures = New System.Windows.Forms.ListBox
        Me.lstBugs = New System.Windows.Forms.ListBox
        Me.lblFeatures = New System.Windows.Forms.Label
        Me.lblBugs = New System.Windows.Forms.Label
        Me.btnDownload = New System.Windows.Forms.Button
        Me.chkIgnoreUpdate = New System.Windows.Forms.CheckBox
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.prgUpdate = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'lblInstalled
        '
        Me.lblInstalled.AutoSize = True
        Me.lblInstalled.Location = New System.Drawing.Point(12, 9)
        Me.lblInstalled.Name = "lblInstalled"
        Me.lblInstalled.Size = New System.Drawing.Size(87, 13)
        Me.lblInstalled.TabIndex = 0
        Me.lblInstalled.Text = "Installed Version:"
        '
        'lblNewVersion
        '
        Me.lblNewVersion.AutoSize = True
        Me.lblNewVersion.Location = New System.Drawing.Point(12, 24)
        Me.lblNewVersion.Name = "lblNewVersion"
        Me.lblNewVersion.Size = New System.Drawing.Size(70, 13)
        Me.lblNewVersion.TabIndex = 1
        Me.lblNewVersion.Text = "New Version:"
        '
        'lstFeatures
        '
        Me.lstFeatures.FormattingEnabled = True
        Me.lstFeatures.Location = New System.Drawing.Point(12, 101)
        Me.lstFeatures.Name = "lstFeatures"
        Me.lstFeatures.Size = New System.Drawing.Size(296, 173)
        Me.lstFeatures.TabIndex = 2
        '
        'lstBugs
        '
        Me.lstBugs.FormattingEnabled = True
        Me.lstBugs.Location = New System.Drawing.Point(324, 101)
        Me.lstBugs.Name = "lstBugs"
        Me.lstBugs.Size = New System.Drawing.Size(296, 173)
        Me.lstBugs.TabIndex = 3
        '
        'lblFeatures
        '
        Me.lblFeatures.AutoSize = True
        Me.lblFeatures.Location = New System.Drawing.Point(9, 85)
        Me.lblFeatures.Name = "lblFeatures"
        Me.lblFeatures.Size = New System.Drawing.Size(76, 13)
        Me.lblFeatures.TabIndex = 4
        Me.lblFeatures.Text = "New Features:"
        '
        'lblBugs
        '
        Me.lblBugs.AutoSize = True
        Me.lblBugs.Location = New System.Drawing.Point(321, 85)
        Me.lblBugs.Name = "lblBugs"
        Me.lblBugs.Size = New System.Drawing.Size(56, 13)
        Me.lblBugs.TabIndex = 5
        Me.lblBugs.Text = "Bug Fixes:"
        '
        'btnDownload
        '
        Me.btnDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.Location = New System.Drawing.Point(324, 12)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(209, 32)
        Me.btnDownload.TabIndex = 6
        Me.btnDownload.Text = "Download Update"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'chkIgnoreUpdate
        '
        Me.chkIgnoreUpdate.AutoSize = True
        Me.chkIgnoreUpdate.Location = New System.Drawing.Point(506, 80)
        Me.chkIgnoreUpdate.Name = "chkIgnoreUpdate"
        Me.chkIgnoreUpdate.Size = New System.Drawing.Size(113, 17)
        Me.chkIgnoreUpdate.TabIndex = 8
        Me.chkIgnoreUpdate.Text = "Ignore this Update"
        Me.chkIgnoreUpdate.UseVisualStyleBackColor = True
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(12, 46)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(81, 13)
        Me.lblSize.TabIndex = 9
        Me.lblSize.Text = "Download Size:"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(12, 59)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(102, 13)
        Me.lblLocation.TabIndex = 10
        Me.lblLocation.Text = "Download Location:"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(539, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 32)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'prgUpdate
        '
        Me.prgUpdate.Location = New System.Drawing.Point(324, 14)
        Me.prgUpdate.Name = "prgUpdate"
        Me.prgUpdate.Size = New System.Drawing.Size(209, 30)
        Me.prgUpdate.TabIndex = 12
        Me.prgUpdate.Visible = False
        '
        'frmUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 286)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.chkIgnoreUpdate)
        Me.Controls.Add(Me.lblBugs)
        Me.Controls.Add(Me.lblFeatures)
        Me.Controls.Add(Me.lstBugs)
        Me.Controls.Add(Me.lstFeatures)
        Me.Controls.Add(Me.lblNewVersion)
        Me.Controls.Add(Me.lblInstalled)
        Me.Controls.Add(Me.prgUpdate)
        Me.Controls.Add(Me.btnDownload)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PCFinder - Update Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInstalled As System.Windows.Forms.Label
    Friend WithEvents lblNewVersion As System.Windows.Forms.Label
    Friend WithEvents lstFeatures As System.Windows.Forms.ListBox
    Friend WithEvents lstBugs As System.Windows.Forms.ListBox
    Friend WithEvents lblFeatures As System.Windows.Forms.Label
    Friend WithEvents lblBugs As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents chkIgnoreUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents prgUpdate As System.Windows.Forms.ProgressBar
End Class
