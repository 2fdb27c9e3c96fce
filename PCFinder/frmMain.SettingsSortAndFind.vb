' Persists the main form's settings to an INI-style file in the startup folder, sorts and searches
' the result ListView, and handles result-list, filter, status-label and update-timer events.
' LoadOptions reads the file into the checkboxes and thread box, then always calls SaveOptions,
' which rewrites the file from the controls. Sort and Find keep their mode in signed or bit-flag
' integers. The column-click, find and filter handlers use button captions as state, and re-apply
' one view when the other is cleared. The two timers each fire once, then disable themselves.
Imports System.IO
Imports System.Xml

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub LoadOptions() 'Loads options
        Dim SavedLine As String = Nothing

        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\PCFinder.ini") = True Then
            ' Legacy file number 1 is used for reading. Every early exit closes it before
            ' SaveOptions reopens the same path for writing.
            FileOpen(1, Application.StartupPath & "\PCFinder.ini", OpenMode.Input)
            ' An empty file is treated like a missing one: it is overwritten with the current
            ' control values.
            If EOF(1) Then FileClose(1) : SaveOptions() : Return
            Input(1, SavedLine)

            ' The first line must be "version=..."; any other first key discards the whole file
            ' and rewrites it from the current controls.
            If LCase(Strings.Left(SavedLine, InStr(SavedLine, "=") - 1)) <> "version" Then
                FileClose(1)
                SaveOptions()
                Return
            Else
                ' A file from a different VersionNumber is also discarded rather than partially
                ' applied.
                If Mid(SavedLine, InStr(SavedLine, "=") + 1) <> VersionNumber Then
                    FileClose(1)
                    SaveOptions()
                    Return
                End If
            End If

            Do Until EOF(1)
                Input(1, SavedLine)

                ' The key is the text before the first "=", lowercased, so "FastMAC=1" selects
                ' "fastmac". Keys not listed here are skipped.
                Select Case LCase(Strings.Left(SavedLine, InStr(SavedLine, "=") - 1))
                    Case "resolvenames" 'Resolve Host Names
                        ' Boolean settings look only at the last character of the line. Here,
                        ' anything other than "0" counts as enabled.
                        If Strings.Right(SavedLine, 1) = "0" Then
                            chkResolveNames.Checked = False
                        Else
                            chkResolveNames.Checked = True
                        End If
                    Case "alternatehostnames" 'Use Alternate Host Name Retrieval
                        If Strings.Right(SavedLine, 1) = "0" Then
                            chkHostDNS.Checked = False
                        Else
                            chkHostDNS.Checked = True
                        End If
                    Case "fastmac" 'Fast MAC Lookup
                        If Strings.Right(SavedLine, 1) = "0" Then
                            ' A disabled Fast MAC is only kept if the user answers Yes; No turns
                            ' it back on before it is resaved.
                            If MsgBox("You currently have Fast MAC Lookup DISABLED. If you are scanning your Local Network (LAN) then you can increase scan speed by enabling this option." & vbCrLf & vbCrLf & "Would you like to leave Fast MAC Lookup disabled?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Fast MAC Lookup is DISABLED") = MsgBoxResult.Yes Then
                                chkFastMAC.Checked = False
                            Else
                                chkFastMAC.Checked = True
                            End If
                        Else
                            chkFastMAC.Checked = True
                        End If
                    Case "wanscan" 'WAN Scan
                        ' Unlike the other switches, WAN Scan is on only when the last character
                        ' is "1", and the user must confirm with Yes to keep it on.
                        If Strings.Right(SavedLine, 1) = "1" Then
                            If MsgBox("You currently have WAN Scan ENABLED. If you are scanning your Local Network (LAN) then you will not be able to resolve the host names of the machines on your network." & vbCrLf & vbCrLf & "Would you like to leave WAN Scan enabled?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "WAN Scan is ENABLED") = MsgBoxResult.Yes Then
                                chkWANScan.Checked = True
                            Else
                                chkWANScan.Checked = False
                            End If
                        Else
                            chkWANScan.Checked = False
                        End If
                    Case "threads" 'Threads
                        ' The value is accepted only in the range 1 to 256 inclusive. For example,
                        ' "Threads=300" leaves txtThreads unchanged.
                        If CInt(Mid(SavedLine, InStr(SavedLine, "=") + 1)) > 0 And CInt(Mid(SavedLine, InStrRev(SavedLine, "=") + 1)) <= 256 Then
                            txtThreads.Text = Mid(SavedLine, InStrRev(SavedLine, "=") + 1)
                        End If
                    Case "checkupdates" 'Check for Updates
                        If Strings.Right(SavedLine, 1) = "1" Then
                            chkUpdates.Checked = True
                        Else
                            chkUpdates.Checked = False
                        End If
                    Case "ignoredupdate" 'Ignored Update
                        ' Stores the version the user chose to skip. tmrUpdate_Tick compares it
                        ' against the available update.
                        IgnoredUpdate = Mid(SavedLine, InStrRev(SavedLine, "=") + 1)
                End Select
            Loop

            'Close file
            FileClose(1)
        End If

        ' Runs whether or not the file existed, so a missing file is created and a loaded one is
        ' rewritten in the canonical key order.
        SaveOptions() 'Resave options
    End Sub
    Public Sub SaveOptions() 'Saves options
        ' The file is rewritten from scratch on every save.
        Dim FileWriter As New StreamWriter(Application.StartupPath & "\PCFinder.ini")

        'Save settings
        FileWriter.WriteLine("Version=" & VersionNumber)
        ' Booleans are written as "1"/"0", which matches how LoadOptions reads the last character
        ' back.
        FileWriter.WriteLine("ResolveNames=" & IIf(chkResolveNames.Checked = True, "1", "0"))
        FileWriter.WriteLine("AlternateHostNames=" & IIf(chkHostDNS.Checked = True, "1", "0"))
        FileWriter.WriteLine("FastMAC=" & IIf(chkFastMAC.Checked = True, "1", "0"))
        FileWriter.WriteLine("WANScan=" & IIf(chkWANScan.Checked = True, "1", "0"))
        FileWriter.WriteLine("Threads=" & txtThreads.Text)
        FileWriter.WriteLine("CheckUpdates=" & IIf(chkUpdates.Checked = True, "1", "0"))

        'Check if user chose to ignore update
        If frmUpdate.chkIgnoreUpdate.Checked = True Then FileWriter.WriteLine("IgnoredUpdate=" & AppNode.ChildNodes(0).ChildNodes(0).InnerText)

        FileWriter.Close()
    End Sub

    ''' <summary>
    ''' Sort mode is one signed integer: the absolute value picks the column (1 IP, 2 MAC, 3 host
    ''' name) and the sign picks the direction.
    ''' </summary>
    Public Structure Sorting 'Holds sorting functions and information
        Public SortedBy As Integer 'Holds the way results are sorted
        Public Sorted As Boolean 'Determines if results are currently sorted

        'Holds constants that specify sorting modes
        Public Const IPAddrAsc As Integer = 1
        Public Const IPAddrDes As Integer = -1
        Public Const MACAddrAsc As Integer = 2
        Public Const MACAddrDes As Integer = -2
        Public Const HostNameAsc As Integer = 3
        Public Const HostNameDes As Integer = -3
        ''' <summary>
        ''' Uses the frmMain default instance to clear all six View &gt; Sort menu checks before a
        ''' new sort is applied.
        ''' </summary>
        Public Sub UncheckSortMenus() 'If any sort menu item is Checked, it will be unchecked
            With frmMain
                .mnuMainVSIA.Checked = False
                .mnuMainVSID.Checked = False
                .mnuMainVSMA.Checked = False
                .mnuMainVSMD.Checked = False
                .mnuMainVSNA.Checked = False
                .mnuMainVSND.Checked = False
            End With
        End Sub
        ''' <summary>
        ''' IP addresses are ordered by the last octet as a number, so "x.x.x.9" comes before
        ''' "x.x.x.10", which a text comparison would reverse.
        ''' </summary>
        Public Function LastOctet(ByVal IPAddr As String) As Integer 'Returns sortable last octet of IP address
            Return CInt(Mid(IPAddr, InStrRev(IPAddr, ".") + 1))
        End Function
        Public Sub Sort(ByRef lstResults As ListView, ByVal SortBy As Integer) 'Sorts results
            'Declare variables
            Dim TmpItem As ListViewItem
            Dim i, LastChanged, LastSwapIndex, Incerment As Integer
            Dim InitialSort As Boolean

            'Uncheck current sort menu item (if any)
            UncheckSortMenus()

            ' When the request is the exact opposite of the current mode (for example, SortedBy =
            ' 2 and SortBy = -2), the list is already ordered on that column. It is only reversed.
            If SortBy <> SortedBy * -1 Then 'The user wants to sort in a new way
                'Shell Sort
                Incerment = lstResults.Items.Count \ 2
                Do Until Incerment <= 0
                    ' Highest index whose partner i + gap is still inside the list.
                    LastSwapIndex = lstResults.Items.Count - 1 - Incerment
                    Do
                        LastChanged = 0
                        For i = 0 To LastSwapIndex
                            If SortBy = IPAddrAsc Or SortBy = IPAddrDes Then
                                'Sort by IP Address
                                If LastOctet(lstResults.Items(i).SubItems(0).Text) > LastOctet(lstResults.Items(i + Incerment).SubItems(0).Text) Then 'Time to swap
                                    'Swap items
                                    TmpItem = lstResults.Items(i)
                                    ' The item from i + gap is cloned before being placed at i,
                                    ' since the same ListViewItem instance cannot occupy two
                                    ' slots. The original item at i then moves into slot i + gap.
                                    lstResults.Items(i) = CType(lstResults.Items(i + Incerment).Clone, ListViewItem)
                                    lstResults.Items(i + Incerment) = TmpItem

                                    LastChanged = i
                                End If
                            Else
                                'Sort by MAC address or host name
                                If lstResults.Items(i).SubItems(Math.Abs(SortBy) - 1).Text > lstResults.Items(i + Incerment).SubItems(Math.Abs(SortBy) - 1).Text Then 'Time to swap
                                    'Swap items
                                    TmpItem = lstResults.Items(i)
                                    lstResults.Items(i) = CType(lstResults.Items(i + Incerment).Clone, ListViewItem)
                                    lstResults.Items(i + Incerment) = TmpItem

                                    LastChanged = i
                                End If
                            End If
                        Next
                        ' The next pass at this gap stops at the last swap position minus the gap.
                        ' The pass repeats until one records no swap beyond index 0.
                        LastSwapIndex = LastChanged - Incerment
                    Loop Until LastChanged = 0
                    Incerment \= 2
                Loop
            Else
                ' Marks that no sort was done, so the block below reverses the existing order.
                InitialSort = True
            End If

            'Reverse results if necesary
            If Math.Sign(SortBy) = -1 Or InitialSort = True Then
                ' Builds the reversed order: (i - (n - 1)) * -1 equals n - 1 - i. With 4 items,
                ' slot 0 takes item 3.
                Dim TmpItems(lstResults.Items.Count - 1) As ListViewItem
                For i = 0 To lstResults.Items.Count - 1
                    TmpItems(i) = lstResults.Items((i - (lstResults.Items.Count - 1)) * -1)
                Next
                ' Clearing first detaches the items so AddRange can insert the same instances
                ' again.
                lstResults.Items.Clear()
                lstResults.Items.AddRange(TmpItems)
            End If
            SortedBy = SortBy 'Save current sort mode
        End Sub
    End Structure
    ''' <summary>
    ''' Search fields are bit flags (4 IP, 8 MAC, 16 host name) and can be added together. Values 0,
    ''' 1 and 2 are direct subitem indices, used by the recursive calls.
    ''' </summary>
    Public Structure Finding
        Public FindBy As Integer 'Holds what to find by
        Public Found As Boolean 'Determines if any results were found

        'Constants
        Public Const IPAddr As Integer = 4
        Public Const MACAddr As Integer = 8
        Public Const HostName As Integer = 16
        Public Sub Find(ByRef lstResults As ListView, ByVal FindBy As Integer, ByVal Search As String, Optional ByVal CaseSensitive As Boolean = False, Optional ByVal Deselect As Boolean = True, Optional ByVal SelItems As Boolean = False) 'Finds
            Dim i As Integer
            ' Recursive calls pass Deselect = False, so matches from several columns add up as an
            ' OR instead of replacing each other.
            If Deselect = True Then
                For i = 0 To lstResults.Items.Count - 1
                    lstResults.Items(i).Selected = False
                Next
            End If

            Select Case FindBy
                Case 0, 1, 2
                    'Find by a specific field
                    For i = 0 To lstResults.Items.Count - 1
                        If CaseSensitive = True Then
                            ' Uses the VB Like operator, so the search may contain wildcards such
                            ' as * and ?. Without them, the whole field must match.
                            If lstResults.Items(i).SubItems(FindBy).Text Like Search Then lstResults.Items(i).Selected = True
                        Else
                            ' Case-insensitive matching lowercases both the field and the pattern
                            ' before the Like test.
                            If LCase(lstResults.Items(i).SubItems(FindBy).Text) Like LCase(Search) Then lstResults.Items(i).Selected = True
                        End If
                    Next
                    ' Index-level calls return before the removal step. It then runs once in the
                    ' flag-level call, after every column has been marked.
                    Return
                Case 12, 20, 28
                    'IP Address AND MAC Address / Host Name / MAC Address AND Host Name
                    Find(lstResults, 0, Search, CaseSensitive, False, SelItems)
                    ' Subtracting the IP flag leaves the rest: 12 becomes 8 (MAC), 20 becomes 16
                    ' (host name), and 28 becomes 24, which then splits into MAC and host name.
                    Find(lstResults, FindBy - 4, Search, CaseSensitive, False, SelItems)
                    Return
                Case 24
                    'MAC Address AND Host Name
                    Find(lstResults, 1, Search, CaseSensitive, False, SelItems)
                    ' 24 - 8 leaves 16, which searches the host name column.
                    Find(lstResults, FindBy - 8, Search, CaseSensitive, False, SelItems)
                    Return
                Case IPAddr, MACAddr, HostName
                    'IP Address / MAC Address / Host Name
                    Find(lstResults, IIf(FindBy = HostName, 2, FindBy / 4 - 1), Search, CaseSensitive, False, SelItems)
            End Select
            'Deselect results if necesary
            If SelItems = False Then
                ' When matches are not just to be highlighted, unselected items are removed. The
                ' loop runs backward so removals don't shift indices still to be visited.
                For i = lstResults.Items.Count - 1 To 0 Step -1
                    If lstResults.Items(i).Selected = False Then lstResults.Items(i).Remove()
                Next
                For i = 0 To lstResults.Items.Count - 1
                    lstResults.Items(i).Selected = False
                Next
            Else
                ' Keeps the highlighted matches visible even when the list loses focus.
                lstResults.HideSelection = False
            End If
        End Sub

        ''' <summary>
        ''' Its fields mirror Find's parameters, so a search can be repeated later with the same
        ''' settings.
        ''' </summary>
        Public Structure FindOptions 'Structure holds find settings
            Public Search As String 'Search string
            Public FindBy As Integer 'FindBy
            Public CaseSensitive, SelItems As Boolean 'Settings
        End Structure
    End Structure

#Region "Result List, Status and Update Events"
    Private Sub lstResults_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstResults.ColumnClick
        ' Column sorting is allowed only with at least two items and when no scan is running,
        ' which the Start button's caption indicates.
        If lstResults.Items.Count > 1 And btnStart.Text = "Start Scan" Then
            Select Case e.Column
                Case 0 'IP Address
                    ' Clicking a column already sorted ascending switches it to descending; any
                    ' other state sorts it ascending. This goes through the same handlers as the
                    ' menu items.
                    If Sort.SortedBy = Sorting.IPAddrAsc Then
                        mnuMainVSID_Click(lstResults, EventArgs.Empty)
                    Else
                        mnuMainVSIA_Click(lstResults, EventArgs.Empty)
                    End If
                Case 1 'MAC Address
                    If Sort.SortedBy = Sorting.MACAddrAsc Then
                        mnuMainVSMD_Click(lstResults, EventArgs.Empty)
                    Else
                        mnuMainVSMA_Click(lstResults, EventArgs.Empty)
                    End If
                Case 2 'Host Name
                    If Sort.SortedBy = Sorting.HostNameAsc Then
                        mnuMainVSND_Click(lstResults, EventArgs.Empty)
                    Else
                        mnuMainVSNA_Click(lstResults, EventArgs.Empty)
                    End If
            End Select
        End If
    End Sub
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' The caption records whether a search is active. Any other caption means this click
        ' clears the current search.
        If btnFind.Text = "Find in Results" Then
            frmFind.ShowDialog()
        Else
            'Restore results
            RestoreResults()

            'Restore user interface
            mnuMainEF.Checked = False
            btnFind.Text = "Find in Results"
            ' If a filter is also active, it is applied again to the restored list using the
            ' settings saved in frmFilter.PrevFilter.
            If btnFilter.Text = "Clear Filter" Then
                'Filter is active, filter again
                With frmFilter
                    frmFilter.Filter(.PrevFilter.Selected, .PrevFilter.RespondEither, .PrevFilter.Responding, .PrevFilter.HostEither, .PrevFilter.Resolved, False)
                End With
            End If
        End If
    End Sub
    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        ' As with Find, the caption tells whether this click opens the filter dialog or clears the
        ' active filter.
        If btnFilter.Text = "Filter Results" Then
            frmFilter.ShowDialog()
        Else
            'Restore results
            RestoreResults()

            'Restore user interface
            mnuMainET.Checked = False
            btnFilter.Text = "Filter Results"
            If btnFind.Text = "Clear Search" Then
                'Search exists, find again
                With PrevFind
                    ' Re-runs the saved search on the restored list. The omitted Deselect argument
                    ' defaults to True, so earlier selections are cleared first.
                    Find.Find(lstResults, .FindBy, .Search, .CaseSensitive, , .SelItems)
                End With
                ' In highlight mode, scrolls to the first match so it is on screen.
                If PrevFind.SelItems = True And lstResults.SelectedItems.Count > 0 Then lstResults.SelectedItems(0).EnsureVisible()
                lstResults.Focus()
            End If

            EnableUI(False)
            DeleteCheck()
        End If
    End Sub
    Private Sub lblStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStatus.Click
        ' The status label acts as a link only while it shows the credit text.
        If lblStatus.Text = "Created by Sample Author - http://www.author.example/" Then Process.Start("http://www.author.example/")
    End Sub
    Private Sub lblStatus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStatus.TextChanged
        ' Any other status text turns off link styling, so hover messages don't look clickable.
        If lblStatus.Text <> "Created by Sample Author - http://www.author.example/" And lblStatus.IsLink = True Then
            lblStatus.IsLink = False
        End If
    End Sub
    Private Sub tmrUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdate.Tick
        'Deactivate timer
        tmrUpdate.Enabled = False

        ' Compares the first child of AppNode's first child with the version stored from
        ' "IgnoredUpdate=" in the settings file. A match gets a softer prompt.
        If AppNode.ChildNodes(0).ChildNodes(0).InnerText = IgnoredUpdate Then
            If MsgBox("The only update available is one that you chose to ignore previously. Would you like to view more details?", MsgBoxStyle.YesNo, "Update Available") = MsgBoxResult.Yes Then
                ' Accepting shows the update form and hides the main form.
                frmUpdate.Visible = True
                Visible = False
            End If
        Else
            If MsgBox("An update for PCFinder is available! Would you like to view more details?", MsgBoxStyle.YesNo, "Update Available") = MsgBoxResult.Yes Then
                frmUpdate.Visible = True
                Visible = False
            End If
        End If
    End Sub
    Private Sub chkUpdates_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUpdates.MouseHover
        ' Hover help shown in the status label. MouseLeave restores the settings-page text.
        lblStatus.Text = "Check for Updates when PCFinder is Started"
    End Sub
    Private Sub chkUpdates_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpdates.MouseLeave
        lblStatus.Text = "Configure Various Settings"
    End Sub
    Private Sub tmrUpdated_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdated.Tick
        'Deactivate timer
        tmrUpdated.Enabled = False

        ' RunningUpdate.exe in the startup folder is used as a marker for a finished update. It is
        ' deleted after the message, so the message appears only once.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\RunningUpdate.exe") Then
            MsgBox("The update was installed successfully!")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\RunningUpdate.exe")
        End If
    End Sub
#End Region
End Class
