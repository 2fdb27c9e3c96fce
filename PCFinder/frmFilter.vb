''' <summary>
''' A dialog that narrows the main form's results list lstResults by two tests: whether an address
''' responded, and whether its host name resolved. btnFilter_Click stores the chosen radio buttons
''' in PrevFilter and then calls Filter. Filter fills FilterList from the selected items or from all
''' items, then removes entries by the text in columns 1 and 2. The handler copies FilterList into
''' FilterArray, so Filter must run first. It then either selects the matching rows in lstResults or
''' replaces the list's contents with them.
''' </summary>
Public Class frmFilter
    Public FilterArray() As ListViewItem
    Public FilterList As New List(Of ListViewItem)
    Public PrevFilter As FilterOptions

    ''' <summary>
    ''' One flag per radio button; Selected False means the whole list is filtered, and each Either
    ''' flag means that test is skipped.
    ''' </summary>
    Public Structure FilterOptions
        Public Selected As Boolean
        Public RespondEither As Boolean
        Public Responding As Boolean
        Public HostEither As Boolean
        Public Resolved As Boolean
    End Structure

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        PrevFilter.Selected = radSelected.Checked
        PrevFilter.RespondEither = radRespondEither.Checked
        PrevFilter.Responding = radResponding.Checked
        PrevFilter.HostEither = radHostEither.Checked
        PrevFilter.Resolved = radResolved.Checked
        Filter(radSelected.Checked, radRespondEither.Checked, radResponding.Checked, radHostEither.Checked, radResolved.Checked, chkSelItems.Checked)
        ' If nothing passes the filter, Count - 1 is -1, so the array is empty and the loops and
        ' AddRange below do nothing.
        ReDim FilterArray(FilterList.Count - 1)
        FilterList.CopyTo(FilterArray)
        Dim i As Integer
        If chkSelItems.Checked Then
            'Just selects items
            ' The search takes whole addresses, so 10.0.0.1 never finds 10.0.0.10.
            For i = 0 To FilterArray.GetUpperBound(0)
                ' Entries not found are skipped; the lookup runs again to get the item to select.
                If frmMain.lstResults.FindItemWithText(FilterArray(i).Text, False, 0, False) IsNot Nothing Then
                    frmMain.lstResults.FindItemWithText(FilterArray(i).Text, False, 0, False).Selected = True
                End If
            Next
            ' Keeps the selected rows highlighted even when the list does not have focus.
            frmMain.lstResults.HideSelection = False
            If frmMain.lstResults.SelectedItems.Count > 0 Then frmMain.lstResults.SelectedItems(0).EnsureVisible()
            frmMain.lstResults.Focus()
        Else
            'Shows filtered results
            frmMain.lstResults.Items.Clear()
            ' FilterArray holds lstResults' own item objects; clearing the list first detaches
            ' them so they can be added back.
            frmMain.lstResults.Items.AddRange(FilterArray)
            ' Clears any selection the items kept from before, for example when only selected
            ' items were filtered.
            For i = 0 To frmMain.lstResults.Items.Count - 1
                frmMain.lstResults.Items(i).Selected = False
            Next
            frmMain.btnFilter.Text = "Clear Filter"
            frmMain.mnuMainET.Checked = True
            frmMain.DeleteCheck()
            If frmMain.btnFind.Text = "Clear Search" Then
                With frmMain
                    ' Runs the saved search again on the new contents, with its saved options.
                    .Find.Find(.lstResults, .PrevFind.FindBy, .PrevFind.Search, .PrevFind.CaseSensitive, True, .PrevFind.SelItems)
                    If .PrevFind.SelItems And .lstResults.SelectedItems.Count > 0 Then .lstResults.SelectedItems(0).EnsureVisible()
                    .lstResults.Focus()
                End With
            End If
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Example: Selected False, RespondEither False, Responding True and HostEither True keeps
    ''' every item except those whose column 1 reads "Not Responding".
    ''' </summary>
    Public Sub Filter(ByVal Selected As Boolean, _
                ByVal RespondEither As Boolean, _
                ByVal Responding As Boolean, _
                ByVal HostEither As Boolean, _
                ByVal Resolved As Boolean, _
                Optional ByVal SelItems As Boolean = False)
        ' Clearing first means each call starts from the current list, not from the previous
        ' result.
        FilterList.Clear()
        If Selected Then
            'Filters just the selected items
            ReDim FilterArray(frmMain.lstResults.SelectedItems.Count - 1)
            frmMain.lstResults.SelectedItems.CopyTo(FilterArray, 0)
            FilterList.AddRange(FilterArray)
        Else
            'Filters all items
            ReDim FilterArray(frmMain.lstResults.Items.Count - 1)
            frmMain.lstResults.Items.CopyTo(FilterArray, 0)
            FilterList.AddRange(FilterArray)
        End If
        If Not RespondEither Then
            'Gets rid of irrelevant items based on responding
            For i As Integer = FilterList.Count - 1 To 0 Step -1
                If Responding Then
                    'Get rid of items that are not responding
                    If FilterList(i).SubItems(1).Text = "Not Responding" Then
                        FilterList.RemoveAt(i)
                    End If
                Else
                    'Get rid of items that aren't not responding
                    If Not FilterList(i).SubItems(1).Text = "Not Responding" Then
                        FilterList.RemoveAt(i)
                    End If
                End If
            Next
        End If
        If Not HostEither Then
            'Gets rid of irrelevant items based on host name
            For i As Integer = FilterList.Count - 1 To 0 Step -1
                If Resolved Then
                    'Get rid of items with no host name
                    If FilterList(i).SubItems(2).Text = "Not Responding" _
                    Or FilterList(i).SubItems(2).Text = "Host Name Not Found" Then
                        FilterList.RemoveAt(i)
                    End If
                Else
                    'Get rid of items with a host name
                    If Not FilterList(i).SubItems(2).Text = "Not Responding" _
                    And Not FilterList(i).SubItems(2).Text = "Host Name Not Found" Then
                        FilterList.RemoveAt(i)
                    End If
                End If
            Next
        End If
    End Sub
End Class
