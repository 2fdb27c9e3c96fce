''' <summary>
''' Drives the File &gt; Export items end to end and reads back the written file. Export stores a
''' fresh temporary path in UI.SaveAs, which answers the file dialog. It also stores a handler in
''' UI.OnModal that picks all or selected rows on frmExport and clicks Export. Both are set before
''' the menu click, because UI's timer answers the dialogs while that click runs. Export then reads
''' the file's lines and deletes the file.
''' </summary>
Public Class ExportTests
    Private Shared Function Export(ByVal Menu As ToolStripMenuItem, ByVal Extension As String, Optional ByVal SelectedOnly As Boolean = False) As String()
        ' The "N" GUID format is 32 hex digits without hyphens, so each call gets its own file
        ' name.
        Dim Target = Path.Combine(Path.GetTempPath(), "pcfinder-export-" & Guid.NewGuid().ToString("N") & "." & Extension)
        UI.SaveAs = Target
        UI.OnModal = Sub(Dialog)
                         Dim Settings = DirectCast(Dialog, PCFinder.frmExport)
                         Settings.radSelected.Checked = SelectedOnly
                         Settings.radAll.Checked = Not SelectedOnly
                         Settings.btnExport.PerformClick()
                     End Sub
        Menu.PerformClick()
        ' The file is read only after PerformClick returns, so the export has to be written within
        ' the click.
        Export = File.ReadAllLines(Target)
        File.Delete(Target)
    End Function

    <Fact>
    Public Sub ExportWritesEachFormat()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   UI.Fill("10.77.0.2|5E-B6-47-06-58-A9|LANHOST2", "10.77.0.4|Not Responding|Not Responding")
                   ' The text format is a header line, then one tab-separated line per row, with
                   ' "Not Responding" written as it appears in the list.
                   Assert.Equal({"IP Address" & vbTab & "MAC Address" & vbTab & "Host Name",
                                 "10.77.0.2" & vbTab & "5E-B6-47-06-58-A9" & vbTab & "LANHOST2",
                                 "10.77.0.4" & vbTab & "Not Responding" & vbTab & "Not Responding"}, Export(Main.mnuMainFET, "txt"))
                   ' CSV fields are written without quotes.
                   Assert.Equal({"IP Address,MAC Address,Host Name", "10.77.0.2,5E-B6-47-06-58-A9,LANHOST2", "10.77.0.4,Not Responding,Not Responding"}, Export(Main.mnuMainFEE, "csv"))
                   Assert.Equal({"<html><body><table border=""1"">",
                                 "<tr><th>IP Address</th><th>MAC Address</th><th>Host Name</th></tr>",
                                 "<tr><td>10.77.0.2</td><td>5E-B6-47-06-58-A9</td><td>LANHOST2</td></tr>",
                                 "<tr><td>10.77.0.4</td><td>Not Responding</td><td>Not Responding</td></tr>",
                                 "</table></body></html>"}, Export(Main.mnuMainFEW, "html"))
                   ' The caption of the reused frmExport default instance names the format of the
                   ' last export.
                   Assert.Equal("Web Page (HTML) - Export Settings", PCFinder.My.MyProject.Forms.frmExport.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectedResultsExportsOnlyTheSelection()
        UI.Run(Sub()
                   Dim Main = UI.Start()
                   UI.Fill("10.77.0.1||a", "10.77.0.2||b", "10.77.0.3||c")
                   Main.lstResults.Items(1).Selected = True
                   Assert.Equal({"IP Address,MAC Address,Host Name", "10.77.0.2,,b"}, Export(Main.mnuMainFEE, "csv", True))
               End Sub)
    End Sub
End Class
