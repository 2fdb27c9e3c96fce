<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFind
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
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.chkIPAddr = New System.Windows.Forms.CheckBox
        Me.chkMACAddr = New System.Windows.Forms.CheckBox
        Me.chkHostName = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnFind = New System.Windows.Forms.Button
        Me.grpSearch = New System.Windows.Forms.GroupBox
        Me.grpFields = New System.Windows.Forms.GroupBox
        Me.grpSensitivity = New System.Windows.Forms.GroupBox
        Me.radNo = New System.Windows.Forms.RadioButton
        Me.radYes = New System.Windows.Forms.RadioButton
        Me.chkSelItems = New System.Windows.Forms.CheckBox
        Me.grpSearch.SuspendLayout()
        Me.grpFields.SuspendLayout()
        Me.grpSensitivity.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(12, 18)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(262, 20)
        Me.txtSearch.TabIndex = 0
        '
        'chkIPAddr
        '
        Me.chkIPAddr.AutoSize = True
        Me.chkIPAddr.Location = New System.Drawing.Point(12, 18)
        Me.chkIPAddr.Name = "chkIPAddr"
        Me.chkIPAddr.Size = New System.Drawing.Size(77, 17)
        Me.chkIPAddr.TabIndex = 0
        Me.chkIPAddr.Text = "IP Address"
        Me.chkIPAddr.UseVisualStyleBackColor = True
        '
        'chkMACAddr
        '
        Me.chkMACAddr.AutoSize = True
        Me.chkMACAddr.Location = New System.Drawing.Point(96, 18)
        Me.chkMACAddr.Name = "chkMACAddr"
        Me.chkMACAddr.Size = New System.Drawing.Size(90, 17)
        Me.chkMACAddr.TabIndex = 1
        Me.chkMACAddr.Text = "MAC Address"
        Me.chkMACAddr.UseVisualStyleBackColor = True
        '
        'chkHostName
        '
        Me.chkHostName.AutoSize = True
        Me.chkHostName.Location = New System.Drawing.Point(193, 18)
        Me.chkHostName.Name = "chkHostName"
        Me.chkHostName.Size = New System.Drawing.Size(79, 17)
        Me.chkHostName.TabIndex = 2
        Me.chkHostName.Text = "Host Name"
        Me.chkHostName.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(225, 177)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(144, 177)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 23)
        Me.btnFind.TabIndex = 4
        Me.btnFind.Text = "Find"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.txtSearch)
        Me.grpSearch.Location = New System.Drawing.Point(12, 12)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(286, 48)
        Me.grpSearch.TabIndex = 0
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Enter Search Term - Wildcards Supported"
        '
        'grpFields
        '
        Me.grpFields.Controls.Add(Me.chkIPAddr)
        Me.grpFields.Controls.Add(Me.chkMACAddr)
        Me.grpFields.Controls.Add(Me.chkHostName)
        Me.grpFields.Location = New System.Drawing.Point(14, 66)
        Me.grpFields.Name = "grpFields"
        Me.grpFields.Size = New System.Drawing.Size(286, 48)
        Me.grpFields.TabIndex = 1
        Me.grpFields.TabStop = False
        Me.grpFields.Text = "Select Fields to Search"
        '
        'grpSensitivity
        '
        Me.grpSensitivity.Controls.Add(Me.radNo)
        Me.grpSensitivity.Controls.Add(Me.radYes)
        Me.grpSensitivity.Location = New System.Drawing.Point(14, 120)
        Me.grpSensitivity.Name = "grpSensitivity"
        Me.grpSensitivity.Size = New System.Drawing.Size(286, 48)
        Me.grpSensitivity.TabIndex = 2
        Me.grpSensitivity.TabStop = False
        Me.grpSensitivity.Text = "Case Sensitivity"
        '
        'radNo
        '
        Me.radNo.AutoSize = True
        Me.radNo.Checked = True
        Me.radNo.Location = New System.Drawing.Point(12, 18)
        Me.radNo.Name = "radNo"
        Me.radNo.Size = New System.Drawing.Size(127, 17)
        Me.radNo.TabIndex = 3
        Me.radNo.TabStop = True
        Me.radNo.Text = "No / Case Insensitive"
        Me.radNo.UseVisualStyleBackColor = True
        '
        'radYes
        '
        Me.radYes.AutoSize = True
        Me.radYes.Location = New System.Drawing.Point(146, 18)
        Me.radYes.Name = "radYes"
        Me.radYes.Size = New System.Drawing.Size(124, 17)
        Me.radYes.TabIndex = 4
        Me.radYes.Text = "Yes / Case Sensitive"
        Me.radYes.UseVisualStyleBackColor = True
        '
        'chkSelItems
        '
        Me.chkSelItems.AutoSize = True
        Me.chkSelItems.Location = New System.Drawing.Point(26, 181)
        Me.chkSelItems.Name = "chkSelItems"
        Me.chkSelItems.Size = New System.Drawing.Size(106, 17)
        Me.chkSelItems.TabIndex = 3
        Me.chkSelItems.Text = "Just Select Items"
        Me.chkSelItems.UseVisualStyleBackColor = True
        '
        'frmFind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 206)
        Me.Controls.Add(Me.chkSelItems)
        Me.Controls.Add(Me.grpSensitivity)
        Me.Controls.Add(Me.grpFields)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmFind"
        Me.ShowInTaskbar = False
        Me.Text = "Find in Results"
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.grpFields.ResumeLayout(False)
        Me.grpFields.PerformLayout()
        Me.grpSensitivity.ResumeLayout(False)
        Me.grpSensitivity.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents chkIPAddr As System.Windows.Forms.CheckBox
    Friend WithEvents chkMACAddr As System.Windows.Forms.CheckBox
    Friend WithEvents chkHostName As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Friend WithEvents grpFields As System.Windows.Forms.GroupBox
    Friend WithEvents grpSensitivity As System.Windows.Forms.GroupBox
    Friend WithEvents radYes As System.Windows.Forms.RadioButton
    Friend WithEvents radNo As System.Windows.Forms.RadioButton
    Friend WithEvents chkSelItems As System.Windows.Forms.CheckBox
End Class
