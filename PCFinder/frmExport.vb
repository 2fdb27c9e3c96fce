Public Class frmExport
    ''' <summary>
    ''' The format code set by frmMain's Export Results menu items: "txt", "csv" or "html".
    ''' </summary>
    Public ExportTo As String

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for a file of the chosen format, then writes a header line and one line per row with
    ''' the three columns: tab-separated, comma-separated or as one HTML table.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Select Case ExportTo
            Case "txt"
                dlgExport.Filter = "Text File (Tabs) (*.txt)|*.txt"
            Case "csv"
                dlgExport.Filter = "Excel File (CSV) (*.csv)|*.csv"
            Case "html"
                dlgExport.Filter = "Web Page (HTML) (*.html)|*.html"
        End Select
        dlgExport.DefaultExt = ExportTo
        If dlgExport.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim FileWriter As New IO.StreamWriter(dlgExport.FileName)
        If ExportTo = "html" Then FileWriter.WriteLine("<html><body><table border=""1"">")
        WriteRow(FileWriter, "th", New String() {"IP Address", "MAC Address", "Host Name"})
        For Each Item As ListViewItem In IIf(radSelected.Checked, frmMain.lstResults.SelectedItems, frmMain.lstResults.Items)
            WriteRow(FileWriter, "td", New String() {Item.SubItems(0).Text, Item.SubItems(1).Text, Item.SubItems(2).Text})
        Next
        If ExportTo = "html" Then FileWriter.WriteLine("</table></body></html>")
        FileWriter.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes one line of cells; Tag is the HTML cell tag, "th" for the header and "td" for rows.
    ''' </summary>
    Private Sub WriteRow(ByVal FileWriter As IO.StreamWriter, ByVal Tag As String, ByVal Cells() As String)
        Select Case ExportTo
            Case "txt"
                FileWriter.WriteLine(Join(Cells, vbTab))
            Case "csv"
                FileWriter.WriteLine(Join(Cells, ","))
            Case "html"
                For i As Integer = 0 To Cells.GetUpperBound(0)
                    Cells(i) = Net.WebUtility.HtmlEncode(Cells(i))
                Next
                FileWriter.WriteLine("<tr><" & Tag & ">" & Join(Cells, "</" & Tag & "><" & Tag & ">") & "</" & Tag & "></tr>")
        End Select
    End Sub
End Class
