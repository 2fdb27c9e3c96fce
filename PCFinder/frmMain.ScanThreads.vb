Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " frmMain Variables "

    ''' <summary>
    ''' Scan state shared by btnStart_Click, tmrScanStatus_Tick and the worker threads. Slot n of
    ''' each per-host array is address DomainIP & (StartIP + n); Hosts(n, 0) holds its MAC address
    ''' and Hosts(n, 1) its host name. ThreadsComplete has one entry per worker, up to 256.
    ''' </summary>
    Private CancelScan As Boolean
    Private DomainIP As String, StartIP As Integer, EndIP As Integer
    Private ThreadsTaken() As Boolean, HostsReported() As Boolean, HostsCompleted() As Boolean
    Private Hosts(,) As String
    Private ThreadsComplete(255) As Boolean, Threads As Integer
    Private WANScan As Boolean, ResolveHostNames As Boolean, FastMAC As Boolean, AlternateHostNames As Boolean

#End Region

    ''' <summary>
    ''' Starts Threads workers, numbered 0 to Threads - 1 by their ThreadsComplete entry.
    ''' </summary>
    Private Sub CreateThreads()
        For intLoop As Integer = 0 To Threads - 1
            Dim thdScan As New Threading.Thread(AddressOf ScanThread)
            thdScan.IsBackground = True
            thdScan.Start(intLoop)
        Next
    End Sub

    ''' <summary>
    ''' Takes the next address whose ThreadsTaken slot is still False, looks it up and marks it
    ''' completed, until no address is left or the scan is cancelled. The arrays are held from the
    ''' start, so a worker still busy after a cancel never writes into the next scan's arrays.
    ''' </summary>
    Private Sub ScanThread(ByVal ThreadIndex As Object)
        Dim blnTaken() As Boolean = ThreadsTaken, strHosts(,) As String = Hosts, blnCompleted() As Boolean = HostsCompleted
        Dim strDomainIP As String = DomainIP, intStartIP As Integer = StartIP
        Dim intSlot As Integer
        Do Until CancelScan
            intSlot = -1
            SyncLock blnTaken
                For intLoop As Integer = 0 To blnTaken.GetUpperBound(0)
                    If blnTaken(intLoop) = False Then
                        blnTaken(intLoop) = True
                        intSlot = intLoop
                        Exit For
                    End If
                Next
            End SyncLock
            If intSlot = -1 Then Exit Do
            ScanHost(strDomainIP & (intStartIP + intSlot), strHosts(intSlot, 0), strHosts(intSlot, 1))
            blnCompleted(intSlot) = True
        Loop
        ThreadsComplete(ThreadIndex) = True
    End Sub

    ''' <summary>
    ''' Fills in one host as the Options panel describes: a host that does not answer a ping (or
    ''' one that Mono refuses to ping, such as a broadcast address) is
    ''' "Not Responding" in both columns. A WAN scan looks up no MAC address and takes host names
    ''' from DNS only. Otherwise the MAC comes from the ARP table (Fast MAC Lookup) or the NetBIOS
    ''' reply, and the host name from the NetBIOS reply, then DNS when AlternateHostNames is on.
    ''' </summary>
    Private Sub ScanHost(ByVal IPAddr As String, ByRef MACAddr As String, ByRef HostName As String)
        Dim blnReply As Boolean = False
        Try
            blnReply = My.Computer.Network.Ping(IPAddr, 1000)
        Catch ex As Exception
        End Try
        If blnReply = False Then
            MACAddr = "Not Responding"
            HostName = "Not Responding"
            Exit Sub
        End If
        If WANScan Then
            HostName = DNSHostName(IPAddr)
        Else
            Dim strNetBIOSName As String = Nothing, strNetBIOSMAC As String = Nothing
            If ResolveHostNames Or FastMAC = False Then NodeStatus(IPAddr, strNetBIOSName, strNetBIOSMAC)
            MACAddr = If(FastMAC, ARPMAC(IPAddr), strNetBIOSMAC)
            If ResolveHostNames Then
                HostName = strNetBIOSName
                If HostName = Nothing And AlternateHostNames Then HostName = DNSHostName(IPAddr)
            End If
        End If
        If ResolveHostNames And HostName = Nothing Then HostName = "Host Name Not Found"
    End Sub

    ''' <summary>
    ''' Reads the host's complete entry (flags 0x2) from the system's ARP table, which the ping has
    ''' just filled. Returns Nothing when there is none, as for hosts beyond the LAN.
    ''' </summary>
    Private Function ARPMAC(ByVal IPAddr As String) As String
        For Each strLine As String In IO.File.ReadAllLines("/proc/net/arp")
            Dim strFields() As String = strLine.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If strFields(0) = IPAddr And strFields(2) = "0x2" Then Return UCase(Replace(strFields(3), ":", "-"))
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Sends a NetBIOS node-status query to UDP port 137 and reads the first unique name and the
    ''' MAC address from the reply. Both stay Nothing when the host does not answer within 1 s.
    ''' </summary>
    Private Sub NodeStatus(ByVal IPAddr As String, ByRef HostName As String, ByRef MACAddr As String)
        ' Header with one question, then the name "*" in NetBIOS encoding ("CK" and 30 "A"s), type
        ' NBSTAT (0x21) and class IN (1).
        Dim bytQuery(49) As Byte
        bytQuery(1) = 1
        bytQuery(5) = 1
        bytQuery(12) = &H20
        bytQuery(13) = Asc("C")
        bytQuery(14) = Asc("K")
        For intLoop As Integer = 15 To 44
            bytQuery(intLoop) = Asc("A")
        Next
        bytQuery(47) = &H21
        bytQuery(49) = 1
        Dim udpQuery As New Net.Sockets.UdpClient
        Try
            udpQuery.Client.ReceiveTimeout = 1000
            udpQuery.Connect(IPAddr, 137)
            udpQuery.Send(bytQuery, bytQuery.Length)
            Dim bytReply() As Byte = udpQuery.Receive(Nothing)
            ' The reply repeats the 34-byte name after the 12-byte header; type, class, TTL and
            ' length take 10 more, so the name count is at 56. Each name is 15 characters, a
            ' suffix and two flag bytes whose top bit marks a group name; the MAC follows them.
            Dim intNames As Integer = bytReply(56)
            For intLoop As Integer = 0 To intNames - 1
                If HostName = Nothing And (bytReply(57 + intLoop * 18 + 16) And &H80) = 0 Then
                    HostName = Trim(System.Text.Encoding.ASCII.GetString(bytReply, 57 + intLoop * 18, 15))
                End If
            Next
            MACAddr = BitConverter.ToString(bytReply, 57 + intNames * 18, 6)
        Catch ex As Exception
        Finally
            udpQuery.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The DNS reverse lookup, the method a WAN scan uses. Returns Nothing when it fails.
    ''' </summary>
    Private Function DNSHostName(ByVal IPAddr As String) As String
        Try
            DNSHostName = Net.Dns.GetHostEntry(Net.IPAddress.Parse(IPAddr)).HostName
            If DNSHostName = IPAddr Then DNSHostName = Nothing
        Catch ex As Exception
            DNSHostName = Nothing
        End Try
    End Function

End Class
