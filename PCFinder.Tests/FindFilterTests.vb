''' <summary>
''' Tests Find in Results and Filter Results on rows put in with UI.Fill. Find and Filter store a
''' UI.OnModal handler that fills the dialog and presses its button, then click the main-window
''' button that opens it. While a search or filter is active, that same button clears it instead, so
''' the tests clear before the next call. A search and a filter can be active together, and clearing
''' one re-applies the other. IPs reads back the first column of each shown row.
''' </summary>
Public Class FindFilterTests
    ''' <summary>Find in Results through frmFind, as a user fills it in.</summary>
    Friend Shared Sub Find(ByVal Search As String, ByVal Fields As String, Optional ByVal CaseSensitive As Boolean = False, Optional ByVal JustSelect As Boolean = False)
        UI.OnModal = Sub(Dialog)
                         Dim Form = DirectCast(Dialog, PCFinder.frmFind)
                         Form.txtSearch.Text = Search
                         ' Fields is matched by letter, so "IMH" checks all three columns and "H"
                         ' checks only the host name.
                         Form.chkIPAddr.Checked = Fields.Contains("I")
                         Form.chkMACAddr.Checked = Fields.Contains("M")
                         Form.chkHostName.Checked = Fields.Contains("H")
                         Form.radYes.Checked = CaseSensitive
                         Form.radNo.Checked = Not CaseSensitive
                         Form.chkSelItems.Checked = JustSelect
                         Form.btnFind.PerformClick()
                     End Sub
        UI.Main.btnFind.PerformClick()
    End Sub

    ''' <summary>Filter Results through frmFilter; each choice names the radio button to check.</summary>
    Private Shared Sub Filter(ByVal Include As String, ByVal Responding As String, ByVal HostName As String, Optional ByVal JustSelect As Boolean = False)
        UI.OnModal = Sub(Dialog)
                         Dim Form = DirectCast(Dialog, PCFinder.frmFilter)
                         For Each Name In {Include, Responding, HostName}
                             ' Find with True searches nested containers too, reaching radio
                             ' buttons inside group boxes; Single throws unless exactly one
                             ' control has the name.
                             DirectCast(Form.Controls.Find(Name, True).Single(), RadioButton).Checked = True
                         Next
                         Form.chkSelItems.Checked = JustSelect
                         Form.btnFilter.PerformClick()
                     End Sub
        UI.Main.btnFilter.PerformClick()
    End Sub

    Private Shared Function IPs() As String()
        Return UI.Rows().Select(Function(Row) Row.Split("|"c)(0)).ToArray()
    End Function

    <Fact>
    Public Sub FindRemovesOrSelectsAndClearRestores()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   UI.Fill("10.0.0.1|AA-01|One", "10.0.0.2|BB-02|two", "10.0.0.3|CC-03|Three")
                   ' "*o*" without case sensitivity matches "One" and "two" but not "Three".
                   Find("*o*", "H")
                   Assert.Equal({"10.0.0.1", "10.0.0.2"}, IPs())
                   Assert.Equal("Clear Search", Main.btnFind.Text)
                   Assert.True(Main.mnuMainEF.Checked)
                   ' mnuMainEF is checked while a search is active, and clicking it clears the
                   ' search.
                   Main.mnuMainEF.PerformClick()
                   Assert.Equal(3, IPs().Length)
                   Assert.Equal("Find in Results", Main.btnFind.Text)
                   ' Case-sensitive "*O*" matches only "One".
                   Find("*O*", "H", CaseSensitive:=True)
                   Assert.Equal({"10.0.0.1"}, IPs())
                   Main.btnFind.PerformClick()
                   ' Several fields, just selecting: IP or MAC address matching.
                   Find("*3", "IM", JustSelect:=True)
                   Assert.Equal(3, IPs().Length)
                   Assert.Equal({"10.0.0.3"}, UI.Selected())
                   ' "?" takes one character, so "?B*" matches only BB-02.
                   Find("?B*", "IMH", JustSelect:=True)
                   Assert.Equal({"10.0.0.2"}, UI.Selected())
                   Assert.Equal("Find in Results", Main.btnFind.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FilterRemovesOrSelectsAndClearRestores()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   UI.Fill("10.0.0.1|Not Responding|Not Responding", "10.0.0.2|BB|Host Name Not Found", "10.0.0.3|CC|named")
                   Filter("radAll", "radResponding", "radHostEither")
                   Assert.Equal({"10.0.0.2", "10.0.0.3"}, IPs())
                   Assert.Equal("Clear Filter", Main.btnFilter.Text)
                   Main.mnuMainET.PerformClick()
                   Assert.Equal(3, IPs().Length)
                   ' Resolved keeps only a real name: "Host Name Not Found" and "Not Responding"
                   ' both count as unresolved.
                   Filter("radAll", "radRespondEither", "radResolved")
                   Assert.Equal({"10.0.0.3"}, IPs())
                   Main.btnFilter.PerformClick()
                   Filter("radAll", "radNotResponding", "radNotResolved")
                   Assert.Equal({"10.0.0.1"}, IPs())
                   Main.btnFilter.PerformClick()
                   Main.lstResults.Items(0).Selected = True
                   Main.lstResults.Items(2).Selected = True
                   Filter("radSelected", "radRespondEither", "radHostEither")
                   Assert.Equal({"10.0.0.1", "10.0.0.3"}, IPs())
                   Main.btnFilter.PerformClick()
                   ' Just selecting keeps all three rows and selects the two without a resolved
                   ' name.
                   Filter("radAll", "radRespondEither", "radNotResolved", JustSelect:=True)
                   Assert.Equal(3, IPs().Length)
                   Assert.Equal({"10.0.0.1", "10.0.0.2"}, UI.Selected())
                   ' Clearing a filter applies an active search again.
                   Main.mnuMainESD.PerformClick()
                   ' "n*" matches "Not Responding" and "named" but not "Host Name Not Found".
                   Find("n*", "H")
                   Assert.Equal({"10.0.0.1", "10.0.0.3"}, IPs())
                   ' The filter runs on the searched rows, so Responding leaves 10.0.0.3.
                   Filter("radAll", "radResponding", "radHostEither")
                   Assert.Equal({"10.0.0.3"}, IPs())
                   Main.btnFilter.PerformClick()
                   Assert.Equal({"10.0.0.1", "10.0.0.3"}, IPs())
                   ' Just selecting takes whole addresses: 10.0.0.1 is not 10.0.0.10, sorted above it.
                   Main.btnFind.PerformClick()
                   UI.Fill("10.0.0.10|DD|named")
                   Main.mnuMainVSID.PerformClick()
                   Filter("radAll", "radNotResponding", "radHostEither", JustSelect:=True)
                   Assert.Equal({"10.0.0.1"}, UI.Selected())
               End Sub)
    End Sub
End Class
