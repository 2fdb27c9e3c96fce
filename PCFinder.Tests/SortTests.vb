Public Class SortTests
    ''' <summary>Each of the six View > Sort items orders the rows by its column and direction.</summary>
    <Fact>
    Public Sub EachSortOrdersItsColumn()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   UI.Fill("10.0.0.3|CC|alpha", "10.0.0.10|AA|delta", "10.0.0.1|DD|charlie", "10.0.0.2|BB|bravo")
                   For Each Sort In {New With {.Menu = Main.mnuMainVSMD, .Column = 1, .Descending = True},
                                     New With {.Menu = Main.mnuMainVSNA, .Column = 2, .Descending = False},
                                     New With {.Menu = Main.mnuMainVSND, .Column = 2, .Descending = True},
                                     New With {.Menu = Main.mnuMainVSID, .Column = 0, .Descending = True},
                                     New With {.Menu = Main.mnuMainVSMA, .Column = 1, .Descending = False},
                                     New With {.Menu = Main.mnuMainVSIA, .Column = 0, .Descending = False}}
                       Sort.Menu.PerformClick()
                       Dim Keys = UI.Rows().Select(Function(Row) Row.Split("|"c)(Sort.Column)).ToArray()
                       Dim Order = If(Sort.Column = 0, Keys.OrderBy(Function(IP) CInt(IP.Split("."c)(3))), Keys.OrderBy(Function(Key) Key, StringComparer.Ordinal)).ToArray()
                       Assert.Equal(If(Sort.Descending, Order.Reverse(), Order), Keys)
                       Assert.True(Sort.Menu.Checked)
                   Next
                   ' Two rows sort too.
                   Main.mnuMainEDA.PerformClick()
                   UI.Fill("10.0.0.1||b", "10.0.0.2||a")
                   Main.mnuMainVSNA.PerformClick()
                   Assert.Equal({"10.0.0.2||a", "10.0.0.1||b"}, UI.Rows())
               End Sub)
    End Sub

    ''' <summary>A scan leaves its rows in scan order, so an ascending sort after it still sorts.</summary>
    <Fact>
    Public Sub AscendingSortAfterAScanThatFollowedADescendingOne()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   UI.Fill("10.0.0.1||", "10.0.0.2||")
                   Main.mnuMainVSID.PerformClick()
                   Main.chkResolveNames.Checked = False
                   Main.txtStartOctet4.Text = "1"
                   Main.txtEndOctet4.Text = "3"
                   Main.btnStart.PerformClick()
                   UI.WaitFor(Function() Main.btnStart.Text = "Start Scan")
                   Main.mnuMainVSIA.PerformClick()
                   Assert.Equal({"10.77.0.1", "10.77.0.2", "10.77.0.3"}, UI.Rows().Select(Function(Row) Row.Split("|"c)(0)))
               End Sub)
    End Sub

    ''' <summary>
    ''' The credit keeps its link look, and a click on it, and on no other status text, asks to open
    ''' the author's page. Debian's Mono 6.8 finds xdg-open for a URL but then fails to start it, so
    ''' Process.Start throws here: that is the sign that the click reached it.
    ''' </summary>
    <Fact>
    Public Sub CreditOpensTheAuthorsPage()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   Assert.True(Main.lblStatus.IsLink)
                   Assert.ThrowsAny(Of ComponentModel.Win32Exception)(Sub() Main.lblStatus.PerformClick())
                   Main.lblStatus.Text = "Ready to Scan!"
                   Assert.False(Main.lblStatus.IsLink)
                   Main.lblStatus.PerformClick()
               End Sub)
    End Sub
End Class
