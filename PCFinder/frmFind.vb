''' <summary>
''' Takes a search term, the fields to search and a case option, then runs frmMain.Find.Find over
''' frmMain.lstResults. It also saves these options on frmMain.PrevFind. Afterwards it either
''' scrolls to the first selected match or puts the main form into a cleared-search state.
''' </summary>
Public Class frmFind

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim intFindBy As Integer = 0

        ' Visual Basic treats Nothing as an empty string here, so a blank box stops the search.
        If txtSearch.Text = Nothing Then
            MsgBox("Please enter a term to search for.")
            Exit Sub
        End If

        ' Each checked box adds its frmMain.Finding value into one combined intFindBy.
        If chkIPAddr.Checked Then intFindBy += frmMain.Finding.IPAddr
        If chkMACAddr.Checked Then intFindBy += frmMain.Finding.MACAddr
        If chkHostName.Checked Then intFindBy += frmMain.Finding.HostName

        If intFindBy = 0 Then MsgBox("Please check the fields that you wish to search.") : Exit Sub

        With frmMain
            .PrevFind.Search = txtSearch.Text
            .PrevFind.FindBy = intFindBy
            .PrevFind.CaseSensitive = radYes.Checked
            .PrevFind.SelItems = chkSelItems.Checked
        End With
        frmMain.Find.Find(frmMain.lstResults, intFindBy, txtSearch.Text, radYes.Checked, True, chkSelItems.Checked)
        ' In selection mode, scroll to the first selected match; otherwise relabel the main Find
        ' button.
        If chkSelItems.Checked = True Then
            If frmMain.lstResults.SelectedItems.Count > 0 Then
                frmMain.lstResults.SelectedItems(0).EnsureVisible()
            End If
        Else
            frmMain.btnFind.Text = "Clear Search"
            frmMain.mnuMainEF.Checked = True
        End If
        frmMain.lstResults.Focus()
        Me.Close()
    End Sub
End Class
