' Stand-in for PCFinder's installer: it installs nothing. It takes /S (silent) as RunUpdate passes
' it, notes its arguments in Update.log beside itself, as an installer's log would, and ends.
Module Update
    Sub Main(ByVal Args() As String)
        IO.File.AppendAllText(IO.Path.Combine(My.Application.Info.DirectoryPath, "Update.log"), "Update.exe " & Join(Args, " ") & vbLf)
    End Sub
End Module
