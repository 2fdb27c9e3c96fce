''' <summary>
''' The update check against the stand-in update server: Python's http.server on port 80 of
''' 127.0.0.1, which is update.example in the project's namespace.
''' </summary>
Public Class UpdateTests
    Private Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(Application.StartupPath, "..", "..", "stubs", "server"))
    Private Const Offered As String = "An update for PCFinder is available! Would you like to view more details?"

    ''' <summary>Runs Body with Folder served as update.example.</summary>
    Private Shared Sub Serve(ByVal Folder As String, ByVal Body As Action)
        Dim Server = Process.Start(New ProcessStartInfo("python3", "-m http.server 80 --bind 127.0.0.1 --directory """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardError = True})
        Try
            Server.BeginErrorReadLine()
            UI.WaitFor(Function()
                           Try
                               Using Client As New Net.Sockets.TcpClient("127.0.0.1", 80)
                               End Using
                               Return True
                           Catch ex As Net.Sockets.SocketException
                               Return False
                           End Try
                       End Function, 10)
            Assert.False(Server.HasExited)
            UI.Run(Body)
        Finally
            Server.Kill()
            Server.WaitForExit()
        End Try
    End Sub

    ''' <summary>Runs Body with a copy of the stand-in file served, offering Version and Revision.</summary>
    Private Shared Sub ServeOffer(ByVal Version As String, ByVal Revision As String, ByVal Body As Action)
        Dim Folder = Path.Combine(Path.GetTempPath(), "pcfinder-update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "pcfinder.xml"), File.ReadAllText(Path.Combine(Stubs, "pcfinder.xml")).Replace("<number>4.1</number>", "<number>" & Version & "</number>").Replace(""" "">1</revision>", """ "">" & Revision & "</revision>"))
        Serve(Folder, Body)
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub UpdateIsOfferedWithItsDetails()
        Serve(Stubs, Sub()
                         UI.Answers.Enqueue("Yes")
                         Assert.True(UI.Start().tmrUpdate.Enabled)
                         Dim Details = PCFinder.My.MyProject.Forms.frmUpdate
                         UI.WaitFor(Function() Details.Visible)
                         Assert.Equal({Offered}, UI.Messages)
                         Assert.False(UI.Main.Visible)
                         Assert.Equal("Installed Version: 4.0 - Update", Details.lblInstalled.Text)
                         Assert.Equal("New Version: 4.1 - Update 1", Details.lblNewVersion.Text)
                         Assert.Equal({"Stand-in feature one", "Stand-in feature two"}, Details.lstFeatures.Items.Cast(Of String)())
                         Assert.Equal({"Stand-in bug fix"}, Details.lstBugs.Items.Cast(Of String)())
                         Assert.Equal("Download Size: 8 KB", Details.lblSize.Text)
                         Assert.Equal("Download Location: http://update.example/Update.exe", Details.lblLocation.Text)
                         Details.btnCancel.PerformClick()
                         Assert.True(UI.Main.Visible)
                         ' Help > Check for Updates offers it again.
                         UI.Main.mnuMainHU.PerformClick()
                         UI.WaitFor(Function() UI.Messages.Count = 2)
                         Assert.Equal(Offered, UI.Messages(1))
                     End Sub)
    End Sub

    <Fact>
    Public Sub NoUpdateOrNoServerIsSaid()
        ' The same version and revision as the installed 4.0 (revision 2): nothing at start.
        ServeOffer("4.0", "2", Sub()
                                   Dim Main = UI.Start()
                                   Assert.False(Main.tmrUpdate.Enabled)
                                   Main.mnuMainHU.PerformClick()
                                   Assert.Equal({"There are currently no updates for PCFinder available."}, UI.Messages)
                               End Sub)
        ' The same version with a newer revision is an update.
        ServeOffer("4.0", "3", Sub() Assert.True(UI.Start().tmrUpdate.Enabled))
        ' No pcfinder.xml on the server.
        Serve(Path.GetTempPath(), Sub()
                                      UI.Start().mnuMainHU.PerformClick()
                                      Assert.Equal({"PCFinder was unable to contact the update server."}, UI.Messages)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub IgnoredUpdateIsKeptAndHonoured()
        Serve(Stubs, Sub()
                         UI.Answers.Enqueue("Yes")
                         UI.Start()
                         Dim Details = PCFinder.My.MyProject.Forms.frmUpdate
                         UI.WaitFor(Function() Details.Visible)
                         Details.chkIgnoreUpdate.Checked = True
                         Details.Close()
                         Assert.Contains("IgnoredUpdate=4.1", File.ReadAllLines(UI.Ini))
                         ' The next start reads it back and offers nothing; the menu still can.
                         UI.Reset()
                         Dim Main = UI.Start()
                         Assert.Equal("4.1", Main.IgnoredUpdate)
                         Assert.False(Main.tmrUpdate.Enabled)
                         Main.mnuMainHU.PerformClick()
                         UI.WaitFor(Function() UI.Messages.Count = 2)
                         Assert.Equal("The only update available is one that you chose to ignore previously. Would you like to view more details?", UI.Messages(1))
                     End Sub)
    End Sub

    ''' <summary>
    ''' RunUpdate, renamed RunningUpdate.exe as PCFinder leaves it, in a folder of its own: it runs
    ''' Update.exe /S (the installer stand-in, which logs its arguments), deletes it and starts
    ''' PCFinder.exe, seen by the PCFinder.ini that PCFinder writes as it starts.
    ''' </summary>
    <Fact>
    Public Sub RunUpdateInstallsAndRestarts()
        Dim Folder = Path.Combine(Path.GetTempPath(), "pcfinder-runupdate-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        For Each Part In Directory.GetFiles(Application.StartupPath, "*.dll").Concat({"PCFinder.exe", "PCFinder.exe.config"})
            File.Copy(Path.Combine(Application.StartupPath, Part), Path.Combine(Folder, Path.GetFileName(Part)))
        Next
        File.Copy(Path.Combine(Application.StartupPath, "RunUpdate.exe"), Path.Combine(Folder, "RunningUpdate.exe"))
        File.Copy(Path.Combine(Stubs, "Update.exe"), Path.Combine(Folder, "Update.exe"))
        Dim Start As New ProcessStartInfo("mono", """" & Path.Combine(Folder, "RunningUpdate.exe") & """") With {.UseShellExecute = False}
        Start.EnvironmentVariables("MONO_PATH") = Folder
        Using RunUpdate = Process.Start(Start)
            Try
                UI.WaitFor(Function() File.Exists(Path.Combine(Folder, "PCFinder.ini")))
                Assert.Equal({"Update.exe /S"}, File.ReadAllLines(Path.Combine(Folder, "Update.log")))
                Assert.False(File.Exists(Path.Combine(Folder, "Update.exe")))
                Assert.True(RunUpdate.WaitForExit(10000))
            Finally
                Process.Start("pkill", "-f " & Folder).WaitForExit()
            End Try
        End Using
        Directory.Delete(Folder, True)
    End Sub
End Class
