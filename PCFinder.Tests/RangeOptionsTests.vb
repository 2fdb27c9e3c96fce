''' <summary>
''' Tests the range octet boxes, the Options panel and the About dialog. Each octet box is checked
''' as its text changes: a value out of range is cleared, and a trailing "." moves focus on. The
''' first three start octets are copied to the end address and back. Options are written to UI.Ini,
''' which UI.Run deletes before each body. LoadOptions reads that file back, and the message boxes
''' it shows are answered in order from UI.Answers.
''' </summary>
Public Class RangeOptionsTests
    <Fact>
    Public Sub OctetBoxesKeepARange()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   ' The first octet takes 1 to 223 and is mirrored to the end address.
                   For Each Wrong In {"224", "0", "a"}
                       Main.txtStartOctet1.Text = Wrong
                       Assert.Equal("", Main.txtStartOctet1.Text)
                   Next
                   ' The "." is dropped, 19 is copied to the end box, and focus moves to the next
                   ' octet of the start address.
                   Main.txtStartOctet1.Text = "19."
                   Assert.Equal({"19", "19"}, {Main.txtStartOctet1.Text, Main.txtEndOctet1.Text})
                   Assert.Same(Main.txtStartOctet2, Main.ActiveControl)
                   ' Editing the end octet copies back to the start, and focus moves to the next
                   ' octet of the end address.
                   Main.txtEndOctet1.Text = "192"
                   Assert.Equal("192", Main.txtStartOctet1.Text)
                   Assert.Same(Main.txtEndOctet2, Main.ActiveControl)
                   ' The others take 0 to 255; the second and third are mirrored too.
                   Main.txtEndOctet2.Text = "256"
                   Assert.Equal({"", ""}, {Main.txtEndOctet2.Text, Main.txtStartOctet2.Text})
                   Main.txtStartOctet3.Text = "0"
                   Assert.Equal("0", Main.txtEndOctet3.Text)
                   ' The text is cleared even though its number, 255, is in range.
                   Main.txtStartOctet4.Text = "0255"
                   Assert.Equal("", Main.txtStartOctet4.Text)
                   ' Leaving a fourth octet keeps the start no higher than the end.
                   Main.txtStartOctet4.Text = "200"
                   Main.txtEndOctet4.Text = "50"
                   ' Giving focus to the start box and then taking it away triggers the leave
                   ' check, which raises the end from 50 to 200.
                   Main.txtStartOctet4.Focus()
                   Main.btnStart.Focus()
                   Assert.Equal("200", Main.txtEndOctet4.Text)
                   Main.txtEndOctet4.Focus()
                   ' The end box has focus here, so leaving it lowers the start to 20.
                   Main.txtEndOctet4.Text = "20"
                   Main.btnStart.Focus()
                   Assert.Equal("20", Main.txtStartOctet4.Text)
                   ' An empty octet stops Start Scan with its message.
                   Main.btnStart.PerformClick()
                   Assert.Equal({"The second octet in the starting range is empty!"}, UI.Messages)
                   Assert.Equal("Start Scan", Main.btnStart.Text)
                   Assert.Empty(Main.lstResults.Items)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsAreSavedCancelledAndLoaded()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   Main.btnOptions.PerformClick()
                   Assert.True(Main.grpOptions.Visible)
                   Assert.False(Main.lstResults.Visible)
                   Main.chkResolveNames.Checked = False
                   Main.txtThreads.Text = "50"
                   Main.btnOK.PerformClick()
                   ' The file lists each option in a fixed order: ResolveNames=0 and Threads=50
                   ' come from the edits, the rest from first-start defaults.
                   Assert.Equal({"Version=4.0", "ResolveNames=0", "AlternateHostNames=0", "FastMAC=1", "WANScan=0", "Threads=50", "CheckUpdates=1"}, File.ReadAllLines(UI.Ini))
                   Assert.Equal("Options Saved - Ready to Scan!", Main.lblStatus.Text)
                   Assert.True(Main.lstResults.Visible)
                   ' Cancel, here the Options button itself, reloads what was saved.
                   Main.mnuMainEO.PerformClick()
                   Main.chkUpdates.Checked = False
                   Main.btnOptions.PerformClick()
                   Assert.True(Main.chkUpdates.Checked)
                   Assert.Equal("Ready to Scan!", Main.lblStatus.Text)
                   ' A file with Fast MAC off or WAN Scan on asks whether to keep them.
                   File.WriteAllLines(UI.Ini, {"Version=4.0", "FastMAC=0", "WANScan=1", "Threads=300", "IgnoredUpdate=9.9"})
                   ' The two answers go to the two message boxes in order, and both options end up
                   ' unchecked.
                   UI.Answers.Enqueue("Yes")
                   UI.Answers.Enqueue("No")
                   Main.LoadOptions()
                   Assert.Equal(2, UI.Messages.Count)
                   Assert.False(Main.chkFastMAC.Checked)
                   Assert.False(Main.chkWANScan.Checked)
                   ' Threads=300 from the file is not applied, so the box keeps the saved 50.
                   Assert.Equal("50", Main.txtThreads.Text)
                   Assert.Equal("9.9", Main.IgnoredUpdate)
                   ' A file of another version is rewritten from the controls.
                   File.WriteAllLines(UI.Ini, {"Version=3.0", "ResolveNames=1"})
                   ' The 3.0 file is replaced from the controls, so ResolveNames=0 is written over
                   ' the file's 1.
                   Main.LoadOptions()
                   Assert.Equal({"Version=4.0", "ResolveNames=0"}, File.ReadAllLines(UI.Ini).Take(2))
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblysVersionAndPublisher()
        UI.Run(Sub()
                   Dim Shown As String() = Nothing
                   UI.OnModal = Sub(Dialog)
                                    Dim About = DirectCast(Dialog, PCFinder.frmAbout)
                                    ' The labels are read inside the handler, before Close, while
                                    ' the dialog is still open.
                                    Shown = {About.lblVersion.Text, About.lblCopyright.Text, About.lblPublisher.Text}
                                    About.Close()
                                End Sub
                   UI.Start().mnuMainHA.PerformClick()
                   ' My.Application.Info describes the program that was started: xunit.console.exe here,
                   ' PCFinder.exe, which names its publisher, when PCFinder runs.
                   Dim Started = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetEntryAssembly().Location)
                   Assert.Equal({"Version: 4.0 - Update 2", Started.LegalCopyright, "Publisher/Developer" & vbCrLf & Started.CompanyName}, Shown)
                   ' Checks the version resource of PCFinder.exe itself, from the program's
                   ' startup folder.
                   Dim Program = FileVersionInfo.GetVersionInfo(Path.Combine(Application.StartupPath, "PCFinder.exe"))
                   Assert.Equal({"Copyright © Sample Publisher", "Sample Publisher", "PCFinder"}, {Program.LegalCopyright, Program.CompanyName, Program.ProductName})
               End Sub)
    End Sub
End Class
