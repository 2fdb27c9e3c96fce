Public Class frmAbout

#Region "Form Events"

    Private Sub frmAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        Me.Close()

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The separators come from frmMain, so the version here follows frmMain's own formatting.
        lblVersion.Text = "Version: " & frmMain.CurrentVersion(True, frmMain.Seperator1, True, frmMain.Seperator2, True)
        lblCopyright.Text = My.Application.Info.Copyright
        ' Chr(13) and Chr(10) form a carriage return and line feed, which puts the company name on
        ' its own line.
        lblPublisher.Text = "Publisher/Developer" + Chr(13) + Chr(10) + My.Application.Info.CompanyName

    End Sub

#End Region

#Region "Link Events"

    Private Sub lblDevURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDevURL.LinkClicked

        ' The label's visible text goes straight to Process.Start, so editing that text changes
        ' what opens.
        Process.Start(lblDevURL.Text)

    End Sub

    Private Sub lblHomeURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblHomeURL.LinkClicked

        Process.Start(lblHomeURL.Text)

    End Sub

#End Region

#Region "Label Events"

    ''' <summary>
    ''' Clicks on child labels don't raise the form's Click event, so each label closes the box
    ''' itself.
    ''' </summary>
    Private Sub lblName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblName.Click
        Me.Close()
    End Sub

    Private Sub lblVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVersion.Click
        Me.Close()
    End Sub

    Private Sub lblCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCopyright.Click
        Me.Close()
    End Sub

    Private Sub lblPublisher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPublisher.Click
        Me.Close()
    End Sub

    Private Sub lblDevSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDevSite.Click
        Me.Close()
    End Sub

    Private Sub lblHomePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHomePage.Click
        Me.Close()
    End Sub


    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        Me.Close()
    End Sub

#End Region

End Class
