''' <summary>
''' Shows the update described by the XML node taken from frmMain and, on confirmation, downloads it
''' to Update.exe beside the program while a progress bar runs. The Cancel button and the download
''' loop share the Downloading and CancelDownload flags. Application.DoEvents inside the loop lets a
''' Cancel click run and set CancelDownload, which the loop checks after each chunk. After a full
''' download, RunUpdate.exe is renamed to RunningUpdate.exe, started, and the program ends; on any
''' close, frmMain is shown again.
''' </summary>
Public Class frmUpdate
    Dim AppNode As Xml.XmlNode
    Public Downloading As Boolean = False
    Public CancelDownload As Boolean = False

    'When Form is closing
    Private Sub frmUpdate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Options are saved only when the ignore box is ticked, but the main form is made visible
        ' on every close.
        If chkIgnoreUpdate.Checked Then
            'Save options
            frmMain.SaveOptions()
        End If
        'Show program main form
        frmMain.Visible = True
    End Sub

    'Loading
    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Copy xml doc for use in other subroutines
        AppNode = frmMain.AppNode

        'Label information
        lblInstalled.Text = "Installed Version: " & frmMain.CurrentVersion(True, frmMain.Seperator1, True, frmMain.Seperator2, frmMain.UpdateShowRevision)
        ' Text of the first child, then for the second and third children their first attribute's
        ' text followed by their own text, joined with nothing between.
        lblNewVersion.Text = "New Version: " & AppNode.ChildNodes(0).ChildNodes(0).InnerText & AppNode.ChildNodes(0).ChildNodes(1).Attributes(0).InnerText & AppNode.ChildNodes(0).ChildNodes(1).InnerText & AppNode.ChildNodes(0).ChildNodes(2).Attributes(0).InnerText & AppNode.ChildNodes(0).ChildNodes(2).InnerText
        'New Features
        lstFeatures.Items.Clear()
        Dim nodeChild As Xml.XmlNode
        ' For Each over an XmlNode walks its child nodes, so each child of the first list becomes
        ' one entry.
        For Each nodeChild In AppNode.ChildNodes(1).ChildNodes(0)
            lstFeatures.Items.Add(nodeChild.InnerText)
        Next
        'New Bugfixes
        lstBugs.Items.Clear()
        For Each nodeChild In AppNode.ChildNodes(1).ChildNodes(1)
            lstBugs.Items.Add(nodeChild.InnerText)
        Next
        ' The size value is followed by a space and then the text of that node's first attribute.
        lblSize.Text = "Download Size: " & AppNode.ChildNodes(2).ChildNodes(0).InnerText & " " & AppNode.ChildNodes(2).ChildNodes(0).Attributes(0).InnerText
        ' The same node path supplies the URL requested in btnDownload_Click.
        lblLocation.Text = "Download Location: " & AppNode.ChildNodes(2).ChildNodes(1).ChildNodes(0).ChildNodes(0).InnerText
    End Sub

    'Canceled
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' While downloading, Cancel only raises the flag; the loop stops after its current chunk,
        ' once DoEvents has let this click run.
        If Downloading Then
            'Cancel the download
            CancelDownload = True
            prgUpdate.Visible = False
        Else
            'Close form
            Me.Close()
        End If
    End Sub

    'Downloiad update
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        'Confirmation
        If MsgBox("Are you sure you want to download and run the update?", MsgBoxStyle.YesNo, "Download Update?") = MsgBoxResult.Yes Then
            'Variables
            Dim binWriter As Object = New System.IO.FileStream(Application.StartupPath & "\Update.exe", IO.FileMode.Create, IO.FileAccess.Write)
            ' Starts as Nothing so the Finally block can tell whether a response was ever
            ' received.
            Dim resp As Net.WebResponse = Nothing
            ' A request or read that fails leaves Downloading False, so the update is not run and
            ' the error below is shown. A length that the server does not send reads as -1, which
            ' leaves the bar empty.
            Try
                Dim req As Object = Net.WebRequest.Create(AppNode.ChildNodes(2).ChildNodes(1).ChildNodes(0).ChildNodes(0).InnerText)
                resp = req.GetResponse()
                ' Declares 257 bytes (indices 0 to 256), but each read asks for at most 256.
                Dim Buffer(256) As Byte
                Dim BytesRead As Integer
                Dim Total As Integer
                'Show progress bar
                prgUpdate.Minimum = 0
                prgUpdate.Value = 0
                prgUpdate.Maximum = Math.Max(resp.ContentLength, 0)
                prgUpdate.Visible = True
                ' Set only once the response has arrived, so a failure before this point also
                ' leaves it False.
                Downloading = True
                CancelDownload = False
                btnCancel.Focus()
                Application.DoEvents()
                Dim sr As IO.Stream = resp.GetResponseStream()
                Do
                    BytesRead = sr.Read(Buffer, 0, 256)
                    binWriter.Write(Buffer, 0, BytesRead)
                    Total += BytesRead
                    'Progress
                    If resp.ContentLength < Total Then
                        prgUpdate.Value = prgUpdate.Maximum
                    Else
                        prgUpdate.Value = Total
                    End If
                    btnCancel.Focus()
                    Application.DoEvents()
                Loop While (BytesRead <> 0) And (CancelDownload = False)
                sr.Close()
            Catch ex As Exception
                Downloading = False
            Finally
                If resp IsNot Nothing Then resp.Close()
                ' Closed on every path, so a failed or cancelled download still leaves a partial
                ' Update.exe.
                binWriter.Close()
            End Try
            'Run Update program
            If Downloading And Not CancelDownload Then
                My.Computer.FileSystem.RenameFile(Application.StartupPath & "\RunUpdate.exe", "RunningUpdate.exe")
                Shell(Application.StartupPath & "\RunningUpdate.exe")
                End
            ElseIf CancelDownload Then
                ' A cancel resets both flags and returns without the error box; the bar was
                ' already hidden by btnCancel_Click.
                CancelDownload = False
                Downloading = False
                Exit Sub
            End If
            ' Reached only when the download failed without a cancel.
            MsgBox("There was an error while downloading the update.", MsgBoxStyle.OkOnly, "Download Error")
            Downloading = False
            prgUpdate.Visible = False
        End If
    End Sub
End Class
