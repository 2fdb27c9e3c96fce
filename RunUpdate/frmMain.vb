''' <summary>
''' Blocks closing while a timer tick silently runs Update.exe and waits for it, then deletes it,
''' starts PCFinder.exe without waiting, and ends the process.
''' </summary>
Public Class frmMain
    Private UpdateDone As Boolean = False

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Close requests are cancelled until the update step sets this flag.
        If UpdateDone = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmrUpdate.Enabled = True
    End Sub

    Private Sub tmrUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpdate.Tick
        ' True makes Shell wait for the installer to exit before continuing.
        Shell(Application.StartupPath & "\Update.exe /S", AppWinStyle.NormalFocus, True)
        UpdateDone = True
        My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Update.exe")
        Shell(Application.StartupPath & "\PCFinder.exe", AppWinStyle.NormalFocus, False)
        End
    End Sub
End Class
