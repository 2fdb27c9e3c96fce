<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilter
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
        Me.grpResponding = New System.Windows.Forms.GroupBox
        Me.radNotResponding = New System.Windows.Forms.RadioButton
        Me.radResponding = New System.Windows.Forms.RadioButton
        Me.radRespondEither = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnFilter = New System.Windows.Forms.Button
        Me.dlgExport = New System.Windows.Forms.SaveFileDialog
        Me.grpHostNames = New System.Windows.Forms.GroupBox
        Me.radNotResolved = New System.Windows.Forms.RadioButton
        Me.radResolved = New System.Windows.Forms.RadioButton
        Me.radHostEither = New System.Windows.Forms.RadioButton
        Me.radSelected = New System.Windows.Forms.RadioButton
        Me.radAll = New System.Windows.Forms.RadioButton
        Me.grpCriteria = New System.Windows.Forms.GroupBox
        Me.chkSelItems = New System.Windows.Forms.CheckBox
        Me.grpResponding.SuspendLayout()
        Me.grpHostNames.SuspendLayout()
        Me.grpCriteria.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpResponding
        '
        Me.grpResponding.Controls.Add(Me.radNotResponding)
        Me.grpResponding.Controls.Add(Me.radResponding)
        Me.grpResponding.Controls.Add(Me.radRespondEither)
        Me.grpResponding.Location = New System.Drawing.Point(13, 66)
        Me.grpResponding.Name = "grpResponding"
        Me.grpResponding.Size = New System.Drawing.Size(268, 48)
        Me.grpResponding.TabIndex = 9
        Me.grpResponding.TabStop = False
        Me.grpResponding.Text = "If Host Is..."
        '
        'radNotResponding
        '
        Me.radNotResponding.AutoSize = True
        Me.radNotResponding.Location = New System.Drawing.Point(154, 16)
        Me.radNotResponding.Name = "radNotResponding"
        Me.radNotResponding.Size = New System.Drawing.Size(102, 17)
        Me.radNotResponding.TabIndex = 2
        Me.radNotResponding.TabStop = True
        Me.radNotResponding.Text = "Not Responding"
        Me.radNotResponding.UseVisualStyleBackColor = True
        '
        'radResponding
        '
        Me.radResponding.AutoSize = True
        Me.radResponding.Location = New System.Drawing.Point(68, 16)
        Me.radResponding.Name = "radResponding"
        Me.radResponding.Size = New System.Drawing.Size(82, 17)
        Me.radResponding.TabIndex = 1
        Me.radResponding.Text = "Responding"
        Me.radResponding.UseVisualStyleBackColor = True
        '
        'radRespondEither
        '
        Me.radRespondEither.AutoSize = True
        Me.radRespondEither.Checked = True
        Me.radRespondEither.Location = New System.Drawing.Point(12, 16)
        Me.radRespondEither.Name = "radRespondEither"
        Me.radRespondEither.Size = New System.Drawing.Size(52, 17)
        Me.radRespondEither.TabIndex = 0
        Me.radRespondEither.TabStop = True
        Me.radRespondEither.Text = "Either"
        Me.radRespondEither.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(206, 174)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(125, 174)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(75, 23)
        Me.btnFilter.TabIndex = 12
        Me.btnFilter.Text = "Filter"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'grpHostNames
        '
        Me.grpHostNames.Controls.Add(Me.radNotResolved)
        Me.grpHostNames.Controls.Add(Me.radResolved)
        Me.grpHostNames.Controls.Add(Me.radHostEither)
        Me.grpHostNames.Location = New System.Drawing.Point(13, 120)
        Me.grpHostNames.Name = "grpHostNames"
        Me.grpHostNames.Size = New System.Drawing.Size(268, 48)
        Me.grpHostNames.TabIndex = 8
        Me.grpHostNames.TabStop = False
        Me.grpHostNames.Text = "Only If Host Name Was..."
        '
        'radNotResolved
        '
        Me.radNotResolved.AutoSize = True
        Me.radNotResolved.Location = New System.Drawing.Point(165, 17)
        Me.radNotResolved.Name = "radNotResolved"
        Me.radNotResolved.Size = New System.Drawing.Size(90, 17)
        Me.radNotResolved.TabIndex = 2
        Me.radNotResolved.Text = "Not Resolved"
        Me.radNotResolved.UseVisualStyleBackColor = True
        '
        'radResolved
        '
        Me.radResolved.AutoSize = True
        Me.radResolved.Location = New System.Drawing.Point(79, 17)
        Me.radResolved.Name = "radResolved"
        Me.radResolved.Size = New System.Drawing.Size(70, 17)
        Me.radResolved.TabIndex = 1
        Me.radResolved.Text = "Resolved"
        Me.radResolved.UseVisualStyleBackColor = True
        '
        'radHostEither
        '
        Me.radHostEither.AutoSize = True
        Me.radHostEither.Checked = True
        Me.radHostEither.Location = New System.Drawing.Point(11, 17)
        Me.radHostEither.Name = "radHostEither"
        Me.radHostEither.Size = New System.Drawing.Size(52, 17)
        Me.radHostEither.TabIndex = 0
        Me.radHostEither.TabStop = True
        Me.radHostEither.Text = "Either"
        Me.radHostEither.UseVisualStyleBackColor = True
        '
        'radSelected
        '
        Me.radSelected.AutoSize = True
        Me.radSelected.Location = New System.Drawing.Point(131, 17)
        Me.radSelected.Name = "radSelected"
        Me.radSelected.Size = New System.Drawing.Size(105, 17)
        Me.radSelected.TabIndex = 1
        Me.radSelected.Text = "Selected Results"
        Me.radSelected.UseVisualStyleBackColor = True
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.Checked = True
        Me.radAll.Location = New System.Drawing.Point(33, 17)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(74, 17)
        Me.radAll.TabIndex = 0
        Me.radAll.TabStop = True
        Me.radAll.Text = "All Results"
        Me.radAll.UseVisualStyleBackColor = True
        '
        'grpCriteria
        '
        Me.grpCriteria.Controls.Add(Me.radSelected)
        Me.grpCriteria.Controls.Add(Me.radAll)
        Me.grpCriteria.Location = New System.Drawing.Point(13, 12)
        Me.grpCriteria.Name = "grpCriteria"
        Me.grpCriteria.Size = New System.Drawing.Size(268, 48)
        Me.grpCriteria.TabIndex = 7
        Me.grpCriteria.TabStop = False
        Me.grpCriteria.Text = "Include..."
        '
        'chkSelItems
        '
        Me.chkSelItems.AutoSize = True
        Me.chkSelItems.Location = New System.Drawing.Point(13, 178)
        Me.chkSelItems.Name = "chkSelItems"
        Me.chkSelItems.Size = New System.Drawing.Size(106, 17)
        Me.chkSelItems.TabIndex = 13
        Me.chkSelItems.Text = "Just Select Items"
        Me.chkSelItems.UseVisualStyleBackColor = True
        '
        'frmFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(293, 206)
        Me.Controls.Add(Me.chkSelItems)
        Me.Controls.Add(Me.grpResponding)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFilter)
        Me.Controls.Add(Me.grpHostNames)
        Me.Controls.Add(Me.grpCriteria)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmFilter"
        Me.ShowInTaskbar = False
        Me.Text = "Filter Results"
        Me.grpResponding.ResumeLayout(False)
        Me.grpResponding.PerformLayout()
        Me.grpHostNames.ResumeLayout(False)
        Me.grpHostNames.PerformLayout()
        Me.grpCriteria.ResumeLayout(False)
        Me.grpCriteria.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpResponding As System.Windows.Forms.GroupBox
    Friend WithEvents radNotResponding As System.Windows.Forms.RadioButton
    Friend WithEvents radResponding As System.Windows.Forms.RadioButton
    Friend WithEvents radRespondEither As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents dlgExport As System.Windows.Forms.SaveFileDialog
    Friend WithEvents grpHostNames As System.Windows.Forms.GroupBox
    Friend WithEvents radNotResolved As System.Windows.Forms.RadioButton
    Friend WithEvents radResolved As System.Windows.Forms.RadioButton
    Friend WithEvents radHostEither As System.Windows.Forms.RadioButton
    Friend WithEvents radSelected As System.Windows.Forms.RadioButton
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents chkSelItems As System.Windows.Forms.CheckBox
End Class
