''' <summary>
''' Exercises the Edit menu and the result list's context menu through the UI helpers. UI.Run runs
''' each body on the program's UI thread, and UI.Start shows the main window. UI.Fill puts
''' "IP|MAC|Host Name" rows into the list and into the copy the program restores from. Menu items
''' are then clicked with PerformClick, and the list is read back with UI.Selected and UI.Rows. Each
''' step starts from the selection and rows left by the step before, so the order of the clicks
''' matters.
''' </summary>
Public Class EditTests
    <Fact>
    Public Sub SelectionMenus()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   UI.Fill("10.0.0.1|AA|one", "10.0.0.2|BB|two", "10.0.0.3|CC|three")
                   Main.mnuMainESA.PerformClick()
                   ' UI.Selected returns each selected item's first column, so Select All yields
                   ' the three IP addresses.
                   Assert.Equal({"10.0.0.1", "10.0.0.2", "10.0.0.3"}, UI.Selected())
                   Main.lstResults.Items(1).Selected = False
                   ' Rows 0 and 2 are still selected, so inverting the selection leaves only row
                   ' 1, 10.0.0.2.
                   Main.mnuMainESI.PerformClick()
                   Assert.Equal({"10.0.0.2"}, UI.Selected())
                   Main.mnuMainESD.PerformClick()
                   Assert.Empty(UI.Selected())
                   ' The context menu items repeat the Edit menu cases from an empty selection:
                   ' all three rows are selected, inverting then empties the selection, and
                   ' Deselect clears one hand-picked row.
                   Main.ctxResultsSA.PerformClick()
                   Assert.Equal(3, UI.Selected().Length)
                   Main.ctxResultsSI.PerformClick()
                   Assert.Empty(UI.Selected())
                   Main.lstResults.Items(0).Selected = True
                   Main.ctxResultsSD.PerformClick()
                   Assert.Empty(UI.Selected())
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletionMenus()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   ' Rows 0 and 2 carry "Not Responding" in both the MAC and the host column,
                   ' which is what Delete Not Responding removes.
                   UI.Fill("10.0.0.1|Not Responding|Not Responding", "10.0.0.2|BB|two", "10.0.0.3|Not Responding|Not Responding", "10.0.0.4|DD|four")
                   Main.lstResults.Items(1).Selected = True
                   Main.mnuMainEDS.PerformClick()
                   Assert.Equal({"10.0.0.1", "10.0.0.3", "10.0.0.4"}, UI.Rows().Select(Function(Row) Row.Split("|"c)(0)))
                   Main.ctxResultsDN.PerformClick()
                   Assert.Equal({"10.0.0.4|DD|four"}, UI.Rows())
                   Assert.True(Main.mnuMainED.Enabled)
                   Main.mnuMainEDA.PerformClick()
                   Assert.Empty(UI.Rows())
                   ' Or over the eight properties is False only if each item and button is
                   ' disabled once the list is empty.
                   Assert.False(Main.mnuMainFE.Enabled Or Main.mnuMainES.Enabled Or Main.mnuMainED.Enabled Or Main.mnuMainEC.Enabled Or Main.mnuMainVS.Enabled Or Main.mnuMainEF.Enabled Or Main.btnFind.Enabled Or Main.btnFilter.Enabled)
                   ' With a search active, Delete All takes the shown rows out of the saved results too.
                   UI.Fill("10.0.0.5|EE|five", "10.0.0.6|FF|six")
                   FindFilterTests.Find("five", "H")
                   Main.mnuMainEDA.PerformClick()
                   Main.btnFind.PerformClick()
                   Assert.Equal({"10.0.0.6|FF|six"}, UI.Rows())
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyTakesTheCheckedColumnsAndSeparator()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   UI.Fill("10.0.0.1|AA|one", "10.0.0.2|BB|two", "10.0.0.3|CC|three")
                   ' With rows 0 and 2 selected, the default copy writes a header line,
                   ' tab-separated columns and CRLF between lines, with none after the last.
                   Main.lstResults.Items(0).Selected = True
                   Main.lstResults.Items(2).Selected = True
                   Main.mnuMainECC.PerformClick()
                   Assert.Equal("IP Address" & vbTab & "MAC Address" & vbTab & "Host Name" & vbCrLf & "10.0.0.1" & vbTab & "AA" & vbTab & "one" & vbCrLf & "10.0.0.3" & vbTab & "CC" & vbTab & "three", Clipboard.GetText())
                   ' Unchecking MAC in one menu unchecks it in the other; so do the separators.
                   Main.mnuMainECM.PerformClick()
                   ' The context menu is shown at point (5, 5) of the list before its items' check
                   ' marks are read.
                   Main.ctxResults.Show(Main.lstResults, New Drawing.Point(5, 5))
                   Assert.False(Main.ctxResultsCM.Checked)
                   ' The separator items act as a group: choosing this one checks it in the main
                   ' menu and unchecks the tab item in both menus.
                   Main.ctxResultsCSA.PerformClick()
                   Assert.True(Main.mnuMainECSA.Checked)
                   Assert.False(Main.mnuMainECST.Checked Or Main.ctxResultsCST.Checked)
                   Main.ctxResultsCH.PerformClick()
                   Assert.False(Main.mnuMainECH.Checked)
                   Main.ctxResultsCC.PerformClick()
                   ' MAC is off and the header is off, so each selected row gives its IP and host
                   ' joined by ", ".
                   Assert.Equal("10.0.0.1, one" & vbCrLf & "10.0.0.3, three", Clipboard.GetText())
                   ' Only MAC, with commas and the header.
                   Main.mnuMainECI.PerformClick()
                   Main.mnuMainECN.PerformClick()
                   Main.mnuMainECM.PerformClick()
                   Main.mnuMainECH.PerformClick()
                   Main.mnuMainECSC.PerformClick()
                   Main.mnuMainECC.PerformClick()
                   Assert.Equal("MAC Address" & vbCrLf & "AA" & vbCrLf & "CC", Clipboard.GetText())
                   ' No row selected and no header: nothing to copy, and the clipboard keeps its text.
                   Main.mnuMainECH.PerformClick()
                   ' With the selection cleared and the header off, the copy has nothing to write.
                   Main.mnuMainESD.PerformClick()
                   Main.mnuMainECC.PerformClick()
                   Assert.Equal("MAC Address" & vbCrLf & "AA" & vbCrLf & "CC", Clipboard.GetText())
               End Sub)
    End Sub
End Class
