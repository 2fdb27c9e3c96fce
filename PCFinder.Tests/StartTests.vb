Public Class StartTests
    ''' <summary>
    ''' PCFinder starts as My.MyApplication starts it, through frmMain's default instance: its
    ''' title, its options written beside the program and the range taken from its own address,
    ''' 10.77.0.1 in the project's namespace.
    ''' </summary>
    <Fact>
    Public Sub MainWindowOpens()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   Assert.True(Main.Visible)
                   Assert.Equal("PCFinder 4.0", Main.Text)
                   Assert.Equal("Version=4.0", File.ReadLines(UI.Ini).First())
                   Assert.Equal({"10", "77", "0", "0"}, {Main.txtStartOctet1.Text, Main.txtStartOctet2.Text, Main.txtStartOctet3.Text, Main.txtStartOctet4.Text})
                   Assert.Equal({"10", "77", "0", "255"}, {Main.txtEndOctet1.Text, Main.txtEndOctet2.Text, Main.txtEndOctet3.Text, Main.txtEndOctet4.Text})
               End Sub)
    End Sub
End Class
