Imports System.Text.RegularExpressions

''' <summary>
''' Scans of the project's test LAN (stubs/testlan.sh): 10.77.0.2 answers NetBIOS as LANHOST2,
''' 10.77.0.3 has no NetBIOS and is lanhost3 in DNS (the namespace's hosts file), 10.77.0.4 is absent.
''' </summary>
Public Class ScanTests
    Private Const MAC As String = "([0-9A-F]{2}-){5}[0-9A-F]{2}"

    ''' <summary>Starts a scan of 10.77.0.First to 10.77.0.Last from the main window and waits for its end.</summary>
    Private Shared Function Scan(ByVal Options As Action(Of PCFinder.frmMain), Optional ByVal Last As String = "4", Optional ByVal First As String = "2") As String()
        Dim Main = UI.Start()
        Options(Main)
        Main.txtStartOctet4.Text = First
        Main.txtEndOctet4.Text = Last
        Main.btnStart.PerformClick()
        UI.WaitFor(Function() Main.btnStart.Text = "Start Scan")
        Return UI.Rows()
    End Function

    <Fact>
    Public Sub ScanFillsEveryRow()
        UI.Run(Sub()
                   Dim Rows = Scan(Sub(Main) Main.chkHostDNS.Checked = True)
                   Assert.Matches("^10\.77\.0\.2\|" & MAC & "\|LANHOST2$", Rows(0))
                   Assert.DoesNotMatch("00-00-00-00-00-00", Rows(0))
                   Assert.Matches("^10\.77\.0\.3\|" & MAC & "\|lanhost3$", Rows(1))
                   Assert.Equal("10.77.0.4|Not Responding|Not Responding", Rows(2))
                   Assert.Equal("Scan Complete - 3/3", UI.Main.lblStatus.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub BroadcastAddressIsNotResponding()
        ' Mono refuses to ping the LAN's broadcast address: a silent host, not the end of PCFinder.
        UI.Run(Sub()
                   Dim Rows = Scan(Sub(Main) Exit Sub, "255", "253")
                   Assert.Equal("10.77.0.255|Not Responding|Not Responding", Rows(2))
                   Assert.Equal("Scan Complete - 3/3", UI.Main.lblStatus.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartAboveEndIsPutInOrder()
        ' Start Scan raises the end to the start, as leaving the start box does.
        UI.Run(Sub()
                   Assert.Equal({"10.77.0.4|Not Responding|Not Responding"}, Scan(Sub(Main) Exit Sub, "2", "4"))
                   Assert.Equal("4", UI.Main.txtEndOctet4.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsChooseTheSources()
        UI.Run(Sub()
                   ' Fast MAC Lookup off: the MAC from the NetBIOS reply (nmbd sends zeros), none without one.
                   Dim Rows = Scan(Sub(Main) Main.chkFastMAC.Checked = False, "3")
                   Assert.Equal({"10.77.0.2|00-00-00-00-00-00|LANHOST2", "10.77.0.3||Host Name Not Found"}, Rows)
                   ' WAN Scan: no MAC, host names from DNS only.
                   Rows = Scan(Sub(Main) Main.chkWANScan.Checked = True, "3")
                   Assert.Equal({"10.77.0.2||Host Name Not Found", "10.77.0.3||lanhost3"}, Rows)
                   ' Resolve Host Names off: no names at all.
                   Rows = Scan(Sub(Main)
                                   Main.chkWANScan.Checked = False
                                   Main.chkFastMAC.Checked = True
                                   Main.chkResolveNames.Checked = False
                               End Sub, "3")
                   Assert.Matches("^10\.77\.0\.2\|" & MAC & "\|$", Rows(0))
                   Assert.Matches("^10\.77\.0\.3\|" & MAC & "\|$", Rows(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelEndsTheScan()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   Main.txtThreads.Text = "1"
                   Main.txtStartOctet4.Text = "4"
                   Main.txtEndOctet4.Text = "9"
                   Main.btnStart.PerformClick()
                   Assert.Equal("Cancel", Main.btnStart.Text)
                   Main.btnStart.PerformClick()
                   UI.WaitFor(Function() Main.btnStart.Text = "Start Scan")
                   Assert.Equal("Scan Canceled", Main.lblStatus.Text)
                   Assert.Equal(6, UI.Rows().Length)
                   Assert.Contains("10.77.0.9||", UI.Rows())
               End Sub)
    End Sub
End Class
