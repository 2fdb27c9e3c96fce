' Runs the main window of a range scanner. It checks an address range, resets the shared arrays
' and flags that the scan threads work from, and polls those arrays on a timer to fill the results
' list. The form has three modes, told apart by button captions and switched by DisableUI and
' EnableUI: idle, options (btnOptions reads "Cancel") and scanning (btnStart reads "Cancel"). A
' scan goes from btnStart_Click to CreateThreads and then to repeated tmrScanStatus_Tick calls,
' which end the run and copy the rows into ResultsList for RestoreResults. Option edits are kept
' through SaveOptions or undone through LoadOptions, and context-menu items forward to or mirror
' the main menu.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter in the last octet box starts the scan as if Start were clicked.
    ''' </summary>
    Private Sub txtEndOctet4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEndOctet4.KeyPress
        ' Asc gives 13 for Enter, which matches the Keys.Enter value, so only the Enter key gets
        ' through; other keys type into the box as usual.
        If Asc(e.KeyChar) = Keys.Enter Then
            ' The handler is called directly, with the box as sender, so the same checks run as
            ' for a real click on Start.
            btnStart.Focus()
            btnStart_Click(txtEndOctet4, System.EventArgs.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Sets the title, loads the saved options, checks for updates if that option is on, then fills
    ''' the range boxes with the subnet of the first IPv4 address found on this host.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the form's text and load options/check for updates/auto detect local IP
        Me.Text = "PCFinder " & CurrentVersion(True, Seperator1, ShowDetail, Seperator2, ShowRevision)
        LoadOptions()
        If chkUpdates.Checked Then UpdateCheck()
        Dim strIPAddress As String = "127.0.0.1"
        ' Looks up this machine's own name, so the list holds the local addresses, which may
        ' include IPv6 ones.
        Dim ipList() As System.Net.IPAddress = System.Net.Dns.GetHostEntry(SystemInformation.ComputerName).AddressList
        Dim host(3) As String
        Dim fndlocal As Boolean = False
        Dim intListLoop As Integer
        For intListLoop = 0 To ipList.GetUpperBound(0)
            strIPAddress = ipList(intListLoop).ToString()
            host = Split(strIPAddress, ".", 4)
            If host(0).Length <= 3 Then
                fndlocal = True
                Exit For
            End If
        Next
        If fndlocal = True Then
            If strIPAddress = "127.0.0.1" = False Then
                txtStartOctet1.Text = host(0)
                txtStartOctet2.Text = host(1)
                txtStartOctet3.Text = host(2)
                ' The found subnet is given as a full last-octet sweep, 0 to 255. Only the fourth
                ' end box is set, because the range is built from the start's first three octets.
                txtStartOctet4.Text = "0"
                txtEndOctet4.Text = "255"
            End If
        End If
        ' The form is shown before the focus call because a control on a hidden form can't take
        ' focus.
        Me.Visible = True
        txtStartOctet1.Focus()
    End Sub
    ''' <summary>
    ''' The offsets keep the list and progress bar beside the fixed-width control panel. For a form
    ''' 790 wide, the list is 600 wide and each of the three columns is Floor(579 / 3) = 193.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        grpControls.Height = Me.Height - 105
        lstResults.Width = Me.Width - 190
        lstResults.Height = Me.Height - 105
        For intLoop = 0 To 2
            lstResults.Columns(intLoop).Width = Math.Floor((lstResults.Width - 21) / 3)
        Next
        prgScanProgress.Width = Me.Width - 340
    End Sub
    Private Sub chkResolveNames_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkResolveNames.MouseHover
        lblStatus.Text = "Uncheck to keep PCFinder from looking up hostnames."
    End Sub
    Private Sub chkResolveNames_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkResolveNames.MouseLeave
        lblStatus.Text = "Configure Various Settings"
    End Sub
    Private Sub chkHostDNS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHostDNS.MouseHover
        lblStatus.Text = "Same Method WAN Scan Uses."
    End Sub
    ''' <summary>
    ''' Alternate name lookup only matters when names are resolved, so it is enabled only while
    ''' resolving is on.
    ''' </summary>
    Private Sub chkResolveNames_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkResolveNames.CheckedChanged
        If chkResolveNames.Checked Then
            chkHostDNS.Enabled = True
        Else
            chkHostDNS.Enabled = False
        End If
    End Sub
    Private Sub chkHostDNS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHostDNS.MouseLeave
        lblStatus.Text = "Configure Various Settings"
    End Sub
    ''' <summary>
    ''' A WAN scan always resolves names (btnStart_Click forces ResolveHostNames) and leaves FastMAC
    ''' as it was, so both boxes are locked while it is checked.
    ''' </summary>
    Private Sub chkWANScan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWANScan.CheckedChanged
        If chkWANScan.Checked Then
            chkResolveNames.Enabled = False
            chkFastMAC.Enabled = False
        Else
            chkResolveNames.Enabled = True
            chkFastMAC.Enabled = True
        End If
    End Sub
    Private Sub chkWANScan_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWANScan.MouseHover
        lblStatus.Text = "Alternate Host Names Resolution - Disables MAC Lookup"
    End Sub
    Private Sub chkWANScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWANScan.MouseLeave
        lblStatus.Text = "Configure Various Settings"
    End Sub
    Private Sub chkFastMAC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFastMAC.CheckedChanged
        'Check to see if the options box is checked to disable it
        If chkFastMAC.Checked = False And btnOptions.Text = "Cancel" Then
            If MsgBox("This options disables fast detection of Computer/MAC Addresses. Disabling this option will allow you to scan across LANs. (If your IP Address is 192.168.1.101, but you are also linked to the 192.168.2.X LAN, you could scan the computers on 192.168.2.X LAN", MsgBoxStyle.OkCancel, "Disabling Fast MAC Lookup") = MsgBoxResult.Cancel Then
                chkFastMAC.Checked = True
            End If
        End If
    End Sub
    Private Sub chkFastMAC_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFastMAC.MouseHover
        lblStatus.Text = "Disable for Multiple LAN Scanning"
    End Sub
    Private Sub chkFastMAC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFastMAC.MouseLeave
        lblStatus.Text = "Configure Various Settings"
    End Sub
    ''' <summary>
    ''' The button's caption is its state. "Options" opens the options panel, and "Cancel" leaves it
    ''' the same way the Cancel button does, undoing any edits.
    ''' </summary>
    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        If btnOptions.Text = "Options" Then
            DisableUI(True)
            lblStatus.Width = Me.Width
        ElseIf btnOptions.Text = "Cancel" Then
            btnCancel_Click(btnOptions, System.EventArgs.Empty)
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' lblStatus was widened to the full form width in options mode; here it goes back to half
        ' of the width minus 40 (375 on a 790-wide form).
        SaveOptions()
        lblStatus.Width = (Me.Width - 40) / 2
        EnableUI(True)
        lblStatus.Text = "Options Saved - Ready to Scan!"
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Reloading the saved options throws away whatever was changed in the panel since it
        ' opened.
        LoadOptions()
        lblStatus.Width = (Me.Width - 40) / 2
        EnableUI(True)
        lblStatus.Text = "Ready to Scan!"
    End Sub
    ''' <summary>
    ''' Empty text brings back 75 and returns focus so the box is not left blank. A count above 150
    ''' asks first, and Cancel lowers it to 100. TextChanged has already limited the text to digits
    ''' in the range 1 to 256.
    ''' </summary>
    Private Sub txtThreads_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtThreads.LostFocus
        If Len(txtThreads.Text) = 0 Then
            MsgBox("The Thread Count box was left empty. The default (75) will be restored.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thread Count Undefined")
            txtThreads.Text = "75"
            txtThreads.Focus()
        ElseIf CInt(txtThreads.Text) > 150 Then
            If MsgBox("Setting the thread count to a high value may cause performance issues on low end machines. Press 'Cancel' to reset the thread count to 100." & vbCrLf & vbCrLf & "Would you like to keep the thread count at " & txtThreads.Text & "?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "High Thread Count") = MsgBoxResult.Cancel Then
                txtThreads.Text = "100"
            End If
        End If
    End Sub
    Private Sub txtThreads_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtThreads.MouseHover
        lblStatus.Text = "Increase Thread Count to Improve Speed"
    End Sub
    Private Sub txtThreads_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtThreads.MouseLeave
        lblStatus.Text = "Configure Various Settings"
    End Sub
    ''' <summary>
    ''' Checks each keystroke. A non-digit last character is removed, and a value outside 1 to 256
    ''' clears the box. Each change to Text fires this handler again. For example, "25a" becomes
    ''' "25", and "300" becomes empty.
    ''' </summary>
    Private Sub txtThreads_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtThreads.TextChanged
        If Len(txtThreads.Text) > 0 Then
            If Asc(Microsoft.VisualBasic.Right(txtThreads.Text, 1)) < 48 Or Asc(Microsoft.VisualBasic.Right(txtThreads.Text, 1)) > 57 Then
                txtThreads.Text = Microsoft.VisualBasic.Left(txtThreads.Text, Len(txtThreads.Text) - 1)
            ElseIf CInt(txtThreads.Text) < 1 Or CInt(txtThreads.Text) > 256 Then
                txtThreads.Text = Nothing
            End If
        End If
    End Sub
    Private Sub lblThreads_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThreads.MouseHover
        lblStatus.Text = "Increase Thread Count to Improve Speed"
    End Sub
    Private Sub lblThreads_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThreads.MouseLeave
        lblStatus.Text = "Configure Various Settings"
    End Sub
    ''' <summary>
    ''' Stops the context menu from opening over an empty results list, so its commands always have
    ''' rows to act on.
    ''' </summary>
    Private Sub ctxResults_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxResults.Opening
        If lstResults.Items.Count = 0 Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' The context-menu commands call the main menu's handlers, so each action has one
    ''' implementation.
    ''' </summary>
    Private Sub ctxResultsSA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsSA.Click
        mnuMainESA_Click(ctxResultsSA, System.EventArgs.Empty)
    End Sub
    Private Sub ctxResultsSI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsSI.Click
        mnuMainESI_Click(ctxResultsSI, System.EventArgs.Empty)
    End Sub
    Private Sub ctxResultsSD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsSD.Click
        mnuMainESD_Click(ctxResultsSD, System.EventArgs.Empty)
    End Sub
    Private Sub ctxResultsDS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsDS.Click
        mnuMainEDS_Click(ctxResultsDS, System.EventArgs.Empty)
    End Sub
    Private Sub ctxResultsDN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsDN.Click
        mnuMainEDN_Click(ctxResultsDN, System.EventArgs.Empty)
    End Sub
    Private Sub ctxResultsDA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsDA.Click
        mnuMainEDA_Click(ctxResultsDA, System.EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' The four sort-style items in both menus act as one radio group. Picking an unchecked item
    ''' makes it the only one checked in both menus. ShowDropDown reopens the submenu so more
    ''' choices can be made.
    ''' </summary>
    Private Sub ctxResultsCST_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCST.Click
        If ctxResultsCST.Checked = False Then
            mnuMainECST.Checked = True
            ctxResultsCST.Checked = True
            mnuMainECSC.Checked = False
            ctxResultsCSC.Checked = False
            mnuMainECSS.Checked = False
            ctxResultsCSS.Checked = False
            mnuMainECSA.Checked = False
            ctxResultsCSA.Checked = False
        End If
        ctxResultsC.ShowDropDown()
    End Sub
    Private Sub ctxResultsCSC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCSC.Click
        If ctxResultsCSC.Checked = False Then
            mnuMainECST.Checked = False
            ctxResultsCST.Checked = False
            mnuMainECSC.Checked = True
            ctxResultsCSC.Checked = True
            mnuMainECSS.Checked = False
            ctxResultsCSS.Checked = False
            mnuMainECSA.Checked = False
            ctxResultsCSA.Checked = False
        End If
        ctxResultsC.ShowDropDown()
    End Sub
    Private Sub ctxResultsCSS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCSS.Click
        If ctxResultsCSS.Checked = False Then
            mnuMainECST.Checked = False
            ctxResultsCST.Checked = False
            mnuMainECSC.Checked = False
            ctxResultsCSC.Checked = False
            mnuMainECSS.Checked = True
            ctxResultsCSS.Checked = True
            mnuMainECSA.Checked = False
            ctxResultsCSA.Checked = False
        End If
        ctxResultsC.ShowDropDown()
    End Sub
    Private Sub ctxResultsCSA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCSA.Click
        If ctxResultsCSA.Checked = False Then
            mnuMainECST.Checked = False
            ctxResultsCST.Checked = False
            mnuMainECSC.Checked = False
            ctxResultsCSC.Checked = False
            mnuMainECSS.Checked = False
            ctxResultsCSS.Checked = False
            mnuMainECSA.Checked = True
            ctxResultsCSA.Checked = True
        End If
        ctxResultsC.ShowDropDown()
    End Sub
    Private Sub ctxResultsCC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCC.Click
        mnuMainECC_Click(ctxResultsCC, System.EventArgs.Empty)
    End Sub
    Private Sub ctxResultsCH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCH.Click
        ' Copies the context item's state to its main-menu twin so the two menus stay in step.
        mnuMainECH.Checked = ctxResultsCH.Checked
        ctxResultsC.ShowDropDown()
    End Sub
    Private Sub ctxResultsCI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCI.Click
        mnuMainECI.Checked = ctxResultsCI.Checked
        ctxResultsC.ShowDropDown()
    End Sub
    Private Sub ctxResultsCM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCM.Click
        mnuMainECM.Checked = ctxResultsCM.Checked
        ctxResultsC.ShowDropDown()
    End Sub
    Private Sub ctxResultsCN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxResultsCN.Click
        mnuMainECN.Checked = ctxResultsCN.Checked
        ctxResultsC.ShowDropDown()
    End Sub
    ''' <summary>
    ''' The button both starts and cancels. During a scan it only sets CancelScan, and the timer
    ''' ends the run on its next tick. Starting is blocked while the options panel is open.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If btnStart.Text = "Cancel" Then
            CancelScan = True ' tmrScanStatus will notice this
        ElseIf btnOptions.Text <> "Cancel" Then
            ' Empty octet boxes are checked in order, start before end. The first empty one gets a
            ' message and focus, and the scan does not begin.
            If txtStartOctet1.Text = Nothing Then
                MsgBox("The first octet in the starting range is empty!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Empty Octet")
                txtStartOctet1.Focus()
                Exit Sub
            ElseIf txtStartOctet2.Text = Nothing Then
                MsgBox("The second octet in the starting range is empty!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Empty Octet")
                txtStartOctet2.Focus()
                Exit Sub
            ElseIf txtStartOctet3.Text = Nothing Then
                MsgBox("The third octet in the starting range is empty!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Empty Octet")
                txtStartOctet3.Focus()
                Exit Sub
            ElseIf txtStartOctet4.Text = Nothing Then
                MsgBox("The fourth octet in the starting range is empty!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Empty Octet")
                txtStartOctet4.Focus()
                Exit Sub
            End If
            If txtEndOctet1.Text = Nothing Then
                MsgBox("The first octet in the ending range is empty!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Empty Octet")
                txtEndOctet1.Focus()
                Exit Sub
            ElseIf txtEndOctet2.Text = Nothing Then
                MsgBox("The second octet in the ending range is empty!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Empty Octet")
                txtEndOctet2.Focus()
                Exit Sub
            ElseIf txtEndOctet3.Text = Nothing Then
                MsgBox("The third octet in the ending range is empty!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Empty Octet")
                txtEndOctet3.Focus()
                Exit Sub
            ElseIf txtEndOctet4.Text = Nothing Then
                MsgBox("The fourth octet in the ending range is empty!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Empty Octet")
                txtEndOctet4.Focus()
                Exit Sub
            End If
            ' Only the first three start octets and the fourth octet of each end form the range.
            ' The fourth start octet must not exceed the fourth end octet, or the array sizes go
            ' negative, so the rule of leaving the start box is applied here too.
            txtStartOctet4_LostFocus(txtStartOctet4, System.EventArgs.Empty)
            ' CInt normalizes each octet before the prefix is built, so "010" becomes "10". The
            ' result looks like "192.168.1.", and the host number is added to it later.
            DomainIP = CInt(txtStartOctet1.Text) & "." & CInt(txtStartOctet2.Text) & "." & CInt(txtStartOctet3.Text) & "."
            StartIP = CInt(txtStartOctet4.Text)
            EndIP = CInt(txtEndOctet4.Text)
            DisableUI()
            If btnFind.Text = "Clear Search" Then
                mnuMainEF.Checked = False
                btnFind.Text = "Find in Results"
            End If
            If btnFilter.Text = "Clear Filter" Then
                mnuMainET.Checked = False
                btnFilter.Text = "Filter Results"
            End If
            ' A WAN scan always resolves names and leaves FastMAC unchanged. Alternate lookup is
            ' used only when names are resolved.
            WANScan = chkWANScan.Checked
            If WANScan Then
                ResolveHostNames = True
            Else
                ResolveHostNames = chkResolveNames.Checked
                FastMAC = chkFastMAC.Checked
            End If
            If ResolveHostNames Then
                AlternateHostNames = chkHostDNS.Checked
            Else
                AlternateHostNames = False
            End If
            ' Every per-host array has one slot for each address in the range, both ends included.
            ' For example, StartIP 0 and EndIP 255 give indices 0 to 255 and a progress maximum of
            ' 256.
            lstResults.Items.Clear()
            ReDim ThreadsTaken(EndIP - StartIP)
            ReDim Hosts(EndIP - StartIP, 1)
            ReDim HostsReported(EndIP - StartIP)
            ReDim HostsCompleted(EndIP - StartIP)
            prgScanProgress.Value = 0
            prgScanProgress.Maximum = EndIP - StartIP + 1
            For intLoop = 0 To EndIP - StartIP
                ThreadsTaken(intLoop) = False
                HostsReported(intLoop) = False
                HostsCompleted(intLoop) = False
            Next
            ' ThreadsComplete is reset across all 256 slots whatever the range, because the thread
            ' count can be up to 256.
            For intLoop = 0 To 255
                ThreadsComplete(intLoop) = False
            Next
            ' A small range gets no more threads than hosts. For example, scanning .10 to .19 with
            ' 75 threads uses 10.
            Threads = txtThreads.Text
            If EndIP - StartIP + 1 < Threads Then
                Threads = EndIP - StartIP + 1
            End If
            ' The threads start only after every shared array and Threads has been reset, so they
            ' never read flags from an earlier scan.
            CreateThreads()
            ' Row intLoop stands for host StartIP + intLoop. The timer relies on this match when
            ' it attaches results by index.
            For intLoop = 0 To EndIP - StartIP
                lstResults.Items.Add(DomainIP & (intLoop + StartIP))
            Next
            mnuMainVSIA.Checked = True
            tmrScanStatus.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Polls the shared arrays. Each newly completed host has its two result columns added once,
    ''' with HostsReported preventing repeats, and completed hosts are counted for the progress bar.
    ''' </summary>
    Private Sub tmrScanStatus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrScanStatus.Tick
        Dim intLoop As Integer
        Dim intComplete As Integer
        Dim blnComplete As Boolean = True
        intComplete = 0
        For intLoop = 0 To EndIP - StartIP
            If HostsCompleted(intLoop) = False Then
                blnComplete = False
            Else
                If Not HostsReported(intLoop) Then
                    lstResults.Items(intLoop).SubItems.Add(Hosts(intLoop, 0))
                    lstResults.Items(intLoop).SubItems.Add(Hosts(intLoop, 1))
                    HostsReported(intLoop) = True
                End If
                intComplete += 1
            End If
        Next
        prgScanProgress.Value = intComplete
        ' The percentage is Floor(Value / Maximum * 100) when Minimum is 0, for example 64 of 256
        ' shows "64/256 - 25%". Equal minimum and maximum show 100 and skip the division.
        lblStatus.Text = prgScanProgress.Value & "/" & prgScanProgress.Maximum & " - " & IIf(prgScanProgress.Minimum = prgScanProgress.Maximum, 100, Math.Floor(((prgScanProgress.Value - prgScanProgress.Minimum) / (prgScanProgress.Maximum - prgScanProgress.Minimum)) * 100)) & "%"
        ' Ending the run, whether finished or cancelled, fills in the columns of any rows not yet
        ' reported, so every row has the same number of subitems.
        If CancelScan Or blnComplete Then
            If Not CancelScan Then prgScanProgress.Value = prgScanProgress.Maximum
            For intLoop = 0 To EndIP - StartIP
                If Not HostsReported(intLoop) Then
                    lstResults.Items(intLoop).SubItems.Add(Hosts(intLoop, 0))
                    lstResults.Items(intLoop).SubItems.Add(Hosts(intLoop, 1))
                End If
            Next
            ' These rows are saved to ResultsList as the copy that RestoreResults rebuilds from.
            ' Sorting.IPAddrAsc marks the fresh list as being in scan order.
            ReDim ResultsArray(lstResults.Items.Count - 1)
            lstResults.Items.CopyTo(ResultsArray, 0)
            ResultsList.Clear()
            ResultsList.AddRange(ResultsArray)
            Sort.SortedBy = Sorting.IPAddrAsc
            EnableUI()
            tmrScanStatus.Enabled = False
            ' CancelScan is cleared after the message is chosen, so the next scan starts
            ' uncancelled.
            lblStatus.Text = IIf(CancelScan, "Scan Canceled", "Scan Complete - " & (EndIP - StartIP + 1) & "/" & (EndIP - StartIP + 1))
            CancelScan = False
            prgScanProgress.Value = prgScanProgress.Minimum
        End If
    End Sub
    ''' <summary>
    ''' Joins the selected version parts. With the defaults the result is VersionNumber, a space,
    ''' then VersionDetail. Seperator2 is added only when the details are included, so asking for
    ''' the number and the revision without details puts them together with no separator.
    ''' </summary>
    Public Function CurrentVersion(Optional ByVal ReturnNumber As Boolean = True, Optional ByVal Seperator1 As String = " ", Optional ByVal ReturnDetails As Boolean = True, Optional ByVal Seperator2 As String = " ", Optional ByVal ReturnRevision As Boolean = False) As String
        Dim strCurVer As String = Nothing
        If ReturnNumber = True Then strCurVer = VersionNumber
        If ReturnDetails = True Then
            If ReturnNumber = True Then strCurVer &= Seperator1
            strCurVer &= VersionDetail
        End If
        If ReturnRevision = True Then
            If ReturnDetails = True Then strCurVer &= Seperator2
            strCurVer &= RevisionNumber
        End If
        Return strCurVer
    End Function
    ''' <summary>
    ''' Runs only if the update host answers a ping; otherwise nothing is shown, even when
    ''' SupressNegatives is False. A newer version, or the same version with a higher revision,
    ''' starts tmrUpdate unless that version is the ignored one.
    ''' </summary>
    Private Sub UpdateCheck(Optional ByVal SupressNegatives As Boolean = True, Optional ByVal CheckIgnored As Boolean = False)
        Dim blnUpdateAvail As Boolean
        If My.Computer.Network.Ping("update.example") = True Then
            Try
                UpdateXML.XmlResolver = Nothing
                UpdateXML.Load("http://update.example/pcfinder.xml")
                AppNode = UpdateXML.SelectSingleNode("//application")
                If AppNode.Attributes.Item(0).InnerText = "PCFinder" Then
                    ' The first child of the first element holds the version and the third holds
                    ' the revision. Both are compared as Single numbers.
                    If CSng(AppNode.ChildNodes(0).ChildNodes(0).InnerText) > CSng(VersionNumber) Then
                        blnUpdateAvail = True
                    ElseIf CSng(AppNode.ChildNodes(0).ChildNodes(0).InnerText) = CSng(VersionNumber) And CSng(AppNode.ChildNodes(0).ChildNodes(2).InnerText) > CSng(RevisionNumber) Then
                        blnUpdateAvail = True
                    End If
                    If blnUpdateAvail Then
                        ' CheckIgnored lets a manual check show an update the user chose to
                        ' ignore. Otherwise the ignored version only ticks frmUpdate's ignore box
                        ' and falls through to the "no updates" message.
                        If CheckIgnored Or AppNode.ChildNodes(0).ChildNodes(0).InnerText <> IgnoredUpdate Then
                            tmrUpdate.Enabled = True
                            Exit Sub
                        Else
                            frmUpdate.chkIgnoreUpdate.Checked = True
                        End If
                    End If
                End If
                If SupressNegatives = False Then MsgBox("There are currently no updates for PCFinder available.", MsgBoxStyle.OkOnly, "No Update Available")
            Catch ex As Exception
                If SupressNegatives = False Then MsgBox("PCFinder was unable to contact the update server.", MsgBoxStyle.OkOnly, "Connection Failed")
            End Try
        End If
    End Sub
    Public Function GetListIndexOfIP(ByVal SearchList As List(Of ListViewItem), ByVal IPAddr As String) As Integer
        For intLoop = 0 To SearchList.Count - 1
            If SearchList(intLoop).SubItems(0).Text = IPAddr Then Return intLoop
        Next
        Return -1
    End Function
    ''' <summary>
    ''' With Options True, opens options mode: the options group replaces the list, and btnOptions
    ''' reads "Cancel", which other handlers test. With False, opens scan mode: the menu and Options
    ''' are locked, and btnStart reads "Cancel", which btnStart_Click uses to route a click to
    ''' cancelling.
    ''' </summary>
    Private Sub DisableUI(Optional ByVal Options As Boolean = False)
        txtStartOctet1.Enabled = False
        txtStartOctet2.Enabled = False
        txtStartOctet3.Enabled = False
        txtStartOctet4.Enabled = False
        txtEndOctet1.Enabled = False
        txtEndOctet2.Enabled = False
        txtEndOctet3.Enabled = False
        txtEndOctet4.Enabled = False
        btnFind.Enabled = False
        btnFilter.Enabled = False
        If Options = True Then
            grpOptions.Visible = True
            lstResults.Visible = False
            btnStart.Enabled = False
            lblStatus.Text = "Configure Various Settings"
            btnOptions.Text = "Cancel"
            mnuMainEO.Text = "Options (Cancel)"
        Else
            mnuMain.Enabled = False
            btnOptions.Enabled = False
            btnStart.Text = "Cancel"
        End If
    End Sub
    ''' <summary>
    ''' Reverses DisableUI for the same mode. The scan-mode branch also re-enables each menu item
    ''' that DeleteCheck may have turned off, because a new scan has filled the list again.
    ''' </summary>
    Private Sub EnableUI(Optional ByVal Options As Boolean = False)
        txtStartOctet1.Enabled = True
        txtStartOctet2.Enabled = True
        txtStartOctet3.Enabled = True
        txtStartOctet4.Enabled = True
        txtEndOctet1.Enabled = True
        txtEndOctet2.Enabled = True
        txtEndOctet3.Enabled = True
        txtEndOctet4.Enabled = True
        btnFind.Enabled = True
        btnFilter.Enabled = True
        If Options = True Then
            lstResults.Visible = True
            grpOptions.Visible = False
            btnStart.Enabled = True
            btnOptions.Text = "Options"
            mnuMainEO.Text = "Options"
        Else
            mnuMain.Enabled = True
            mnuMainFE.Enabled = True
            mnuMainES.Enabled = True
            mnuMainED.Enabled = True
            mnuMainEC.Enabled = True
            mnuMainEF.Enabled = True
            mnuMainET.Enabled = True
            mnuMainVS.Enabled = True
            btnOptions.Enabled = True
            btnStart.Text = "Start Scan"
        End If
    End Sub
    ''' <summary>
    ''' True only for text made entirely of digits 0 to 9. Empty text, a sign or a decimal point
    ''' gives False, so "-1" and "1.5" are both rejected.
    ''' </summary>
    Private Function IsInt(ByVal Text As String) As Boolean
        If Text = Nothing Then Return False
        For intLoop = 1 To Len(Text)
            If Asc(Mid(Text, intLoop, 1)) < 48 Or Asc(Mid(Text, intLoop, 1)) > 57 Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Once the list is empty, commands that need rows are disabled. Find and Filter stay enabled
    ''' while a search or filter is active, so their "Clear" action can still be used.
    ''' </summary>
    Public Sub DeleteCheck()
        If lstResults.Items.Count = 0 Then
            mnuMainFE.Enabled = False
            mnuMainES.Enabled = False
            mnuMainED.Enabled = False
            mnuMainEC.Enabled = False
            mnuMainVS.Enabled = False
            If btnFind.Text = "Find in Results" Then
                btnFind.Enabled = False
                mnuMainEF.Enabled = False
            End If
            If btnFilter.Text = "Filter Results" Then
                btnFilter.Enabled = False
                mnuMainET.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the view from the copy saved at the end of the last scan. An empty ResultsList
    ''' gives a zero-length array and an empty list.
    ''' </summary>
    Private Sub RestoreResults()
        lstResults.Items.Clear()
        ReDim ResultsArray(ResultsList.Count - 1)
        ResultsList.CopyTo(ResultsArray)
        lstResults.Items.AddRange(ResultsArray)
    End Sub
End Class
