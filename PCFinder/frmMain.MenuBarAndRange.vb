Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Menu Bar"

    ''' <summary>
    ''' Sets the title and format code on the shared export dialog before opening it modally.
    ''' </summary>
    Private Sub mnuMainFET_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainFET.Click
        frmExport.Text = "Text (Tabs) - Export Settings"
        frmExport.ExportTo = "txt"
        frmExport.ShowDialog()
    End Sub

    Private Sub mnuMainFEE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainFEE.Click
        frmExport.Text = "Excel (CSV) - Export Settings"
        frmExport.ExportTo = "csv"
        frmExport.ShowDialog()
    End Sub

    Private Sub mnuMainFEW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainFEW.Click
        frmExport.Text = "Web Page (HTML) - Export Settings"
        frmExport.ExportTo = "html"
        frmExport.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the process at once; FormClosing and similar events are not raised.
    ''' </summary>
    Private Sub mnuMainFX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainFX.Click
        End
    End Sub

    Private Sub mnuMainESA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainESA.Click
        ' Ignores the command while the parent menu is disabled.
        If mnuMainESA.OwnerItem.Enabled = False Then Exit Sub
        For a As Integer = 0 To lstResults.Items.Count - 1
            lstResults.Items(a).Selected = True
        Next
    End Sub

    Private Sub mnuMainESI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainESI.Click
        For a As Integer = 0 To lstResults.Items.Count - 1
            ' Flips the selection of every row.
            lstResults.Items(a).Selected = IIf(lstResults.Items(a).Selected = True, False, True)
        Next
    End Sub

    Private Sub mnuMainESD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainESD.Click
        For a As Integer = 0 To lstResults.Items.Count - 1
            lstResults.Items(a).Selected = False
        Next
    End Sub

    Private Sub mnuMainEDS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainEDS.Click
        ' Walks the selection backwards so that removing an item does not shift the ones still to
        ' visit. The IP is read from the item before Remove, and the matching entry is taken out
        ' of ResultsList so both lists stay in step.
        For a As Integer = lstResults.SelectedItems.Count - 1 To 0 Step -1
            ResultsList.RemoveAt(GetListIndexOfIP(ResultsList, lstResults.SelectedItems.Item(a).SubItems(0).Text))
            lstResults.SelectedItems.Item(a).Remove()
        Next
        DeleteCheck()
    End Sub

    Private Sub mnuMainEDN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainEDN.Click
        ' Same backward walk, over all items. A row counts as not responding only when its second
        ' column holds exactly "Not Responding".
        For a As Integer = lstResults.Items.Count - 1 To 0 Step -1
            If lstResults.Items(a).SubItems(1).Text = "Not Responding" Then
                ResultsList.RemoveAt(GetListIndexOfIP(ResultsList, lstResults.Items(a).SubItems(0).Text))
                lstResults.Items(a).Remove()
            End If
        Next
        DeleteCheck()
    End Sub

    Private Sub mnuMainEDA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainEDA.Click
        ' Every shown row leaves ResultsList too; rows hidden by a search or filter stay there.
        For a As Integer = lstResults.Items.Count - 1 To 0 Step -1
            ResultsList.RemoveAt(GetListIndexOfIP(ResultsList, lstResults.Items(a).SubItems(0).Text))
        Next
        lstResults.Items.Clear()
        DeleteCheck()
    End Sub

    Private Sub mnuMainECST_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECST.Click
        ' Keeps exactly one separator checked, in the main menu and the context menu alike.
        If mnuMainECST.Checked = False Then
            mnuMainECST.Checked = True
            ctxResultsCST.Checked = True
            mnuMainECSC.Checked = False
            ctxResultsCSC.Checked = False
            mnuMainECSS.Checked = False
            ctxResultsCSS.Checked = False
            mnuMainECSA.Checked = False
            ctxResultsCSA.Checked = False
        End If
        ' Reopens the copy submenu so several options can be set without navigating back to it.
        mnuMainEC.ShowDropDown()
    End Sub
    Private Sub mnuMainECSC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECSC.Click
        If mnuMainECSC.Checked = False Then
            mnuMainECST.Checked = False
            ctxResultsCST.Checked = False
            mnuMainECSC.Checked = True
            ctxResultsCSC.Checked = True
            mnuMainECSS.Checked = False
            ctxResultsCSS.Checked = False
            mnuMainECSA.Checked = False
            ctxResultsCSA.Checked = False
        End If
        mnuMainEC.ShowDropDown()
    End Sub
    Private Sub mnuMainECSS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECSS.Click
        If mnuMainECSS.Checked = False Then
            mnuMainECST.Checked = False
            ctxResultsCST.Checked = False
            mnuMainECSC.Checked = False
            ctxResultsCSC.Checked = False
            mnuMainECSS.Checked = True
            ctxResultsCSS.Checked = True
            mnuMainECSA.Checked = False
            ctxResultsCSA.Checked = False
        End If
        mnuMainEC.ShowDropDown()
    End Sub
    Private Sub mnuMainECSA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECSA.Click
        If mnuMainECSA.Checked = False Then
            mnuMainECST.Checked = False
            ctxResultsCST.Checked = False
            mnuMainECSC.Checked = False
            ctxResultsCSC.Checked = False
            mnuMainECSS.Checked = False
            ctxResultsCSS.Checked = False
            mnuMainECSA.Checked = True
            ctxResultsCSA.Checked = True
        End If
        mnuMainEC.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Copies the selected rows to the clipboard, using only the checked columns and the checked
    ''' separator. Columns are indexed 0 for IP, 1 for MAC and 2 for host name. Each row walks them
    ''' from NC1 to NumCol - 1 in steps of Factor.
    ''' </summary>
    Private Sub mnuMainECC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECC.Click
        Dim NC1 As Integer, Factor As Integer
        Dim Text As String = Nothing
        Dim NumCol As Integer = 0

        If mnuMainECI.Checked = True Then NumCol += 1
        If mnuMainECM.Checked = True Then NumCol += 1
        If mnuMainECN.Checked = True Then NumCol += 1

        ' NumCol is reset to one past the last wanted column, so NC2 = NumCol - 1 marks the end of
        ' a line. For example, IP and host give NC1 = 0, NumCol = 3 and Factor = 2, which visits
        ' columns 0 and 2. MAC alone gives NC1 = 1 and NumCol = 2, which visits column 1 only.
        Select Case NumCol
            Case 3
                NC1 = 0
                Factor = 1
            Case 2
                If mnuMainECI.Checked And mnuMainECM.Checked Then
                    NC1 = 0
                    Factor = 1
                ElseIf mnuMainECI.Checked And mnuMainECN.Checked Then
                    NC1 = 0
                    NumCol = 3
                    Factor = 2
                ElseIf mnuMainECM.Checked And mnuMainECN.Checked Then
                    NC1 = 1
                    NumCol = 3
                    Factor = 1
                End If
            Case 1
                Factor = 1
                If mnuMainECI.Checked = True Then
                    NC1 = 0
                ElseIf mnuMainECM.Checked = True Then
                    NC1 = 1
                    NumCol = 2
                ElseIf mnuMainECN.Checked = True Then
                    NC1 = 2
                    NumCol = 3
                End If
            ' With no column checked, nothing is copied and the clipboard keeps its old contents.
            Case Else
                Exit Sub
        End Select

        Dim Separator As String
        If mnuMainECST.Checked = True Then
            Separator = vbTab
        ElseIf mnuMainECSC.Checked = True Then
            Separator = ","
        ElseIf mnuMainECSS.Checked = True Then
            Separator = " "
        ElseIf mnuMainECSA.Checked = True Then
            Separator = ", "
        Else
            Exit Sub
        End If

        If mnuMainECH.Checked = True Then
            ' Only indexes 0 to 2 are filled; they match the sub-item order of lstResults.
            Dim HeaderTitle(3) As String
            HeaderTitle(0) = "IP Address"
            HeaderTitle(1) = "MAC Address"
            HeaderTitle(2) = "Host Name"
            Dim NC2 As Integer
            ' The header line always ends with a newline, so it sits on its own line above the
            ' first row.
            For NC2 = NC1 To NumCol - 1 Step Factor
                If NC2 = (NumCol - 1) Then
                    Text = Text & HeaderTitle(NC2) & vbNewLine
                Else
                    Text = Text & HeaderTitle(NC2) & Separator
                End If
            Next
        End If

        For NrS As Integer = 0 To lstResults.SelectedItems.Count - 1
            Dim NC2 As Integer
            For NC2 = NC1 To NumCol - 1 Step Factor
                If NC2 = (NumCol - 1) Then
                    Text = Text & lstResults.SelectedItems.Item(NrS).SubItems.Item(NC2).Text
                Else
                    Text = Text & lstResults.SelectedItems.Item(NrS).SubItems.Item(NC2).Text & Separator
                End If
            Next
            ' Rows are joined by newlines, with none after the last row.
            If NrS <> (lstResults.SelectedItems.Count - 1) Then Text = Text & vbNewLine
        Next

        ' No row selected and no header, or only empty cells: nothing is copied, and the clipboard
        ' keeps its old contents.
        If Text = "" Then Exit Sub
        Clipboard.Clear()
        Clipboard.SetText(Text)
    End Sub
    Private Sub mnuMainECH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECH.Click
        ' Copies the main menu's check state into the context menu so both show the same choice.
        ctxResultsCH.Checked = mnuMainECH.Checked
        mnuMainEC.ShowDropDown()
    End Sub
    Private Sub mnuMainECI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECI.Click
        ctxResultsCI.Checked = mnuMainECI.Checked
        mnuMainEC.ShowDropDown()
    End Sub
    Private Sub mnuMainECM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECM.Click
        ctxResultsCM.Checked = mnuMainECM.Checked
        mnuMainEC.ShowDropDown()

    End Sub
    Private Sub mnuMainECN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainECN.Click
        ctxResultsCN.Checked = mnuMainECN.Checked
        mnuMainEC.ShowDropDown()
    End Sub

    Private Sub mnuMainEF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainEF.Click
        ' Reuses the button handlers so the menu and the button act the same.
        btnFind_Click(mnuMainEF, System.EventArgs.Empty)
    End Sub

    Private Sub mnuMainET_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainET.Click
        btnFilter_Click(mnuMainET, EventArgs.Empty)
    End Sub

    Private Sub mnuMainEO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainEO.Click
        btnOptions_Click(mnuMainEO, EventArgs.Empty)
    End Sub

    Private Sub mnuMainVSIA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainVSIA.Click
        ' Each sort item has a paired item that passes the negated mode.
        Sort.Sort(lstResults, Sorting.IPAddrAsc)
        mnuMainVSIA.Checked = True
    End Sub

    Private Sub mnuMainVSID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainVSID.Click
        Sort.Sort(lstResults, Sorting.IPAddrDes)
        mnuMainVSID.Checked = True
    End Sub

    Private Sub mnuMainVSMA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainVSMA.Click
        Sort.Sort(lstResults, Sorting.MACAddrAsc)
        mnuMainVSMA.Checked = True
    End Sub

    Private Sub mnuMainVSMD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainVSMD.Click
        Sort.Sort(lstResults, Sorting.MACAddrDes)
        mnuMainVSMD.Checked = True
    End Sub

    Private Sub mnuMainVSNA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainVSNA.Click
        Sort.Sort(lstResults, Sorting.HostNameAsc)
        mnuMainVSNA.Checked = True
    End Sub

    Private Sub mnuMainVSND_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainVSND.Click
        Sort.Sort(lstResults, Sorting.HostNameDes)
        mnuMainVSND.Checked = True
    End Sub

    Private Sub mnuMainHU_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainHU.Click
        UpdateCheck(False, True)
    End Sub

    Private Sub mnuMainHA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainHA.Click
        frmAbout.ShowDialog()
    End Sub

#End Region

#Region "Start/end IPs Text Boxes Importing"

    ''' <summary>
    ''' The first octet accepts only 1 to 223; 0 and values above 223 clear the box. Three digits
    ''' move focus on. A trailing dot is stripped and also moves focus on, while a lone dot clears
    ''' the box.
    ''' </summary>
    Private Sub txtStartOctet1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet1.TextChanged
        If IsInt(txtStartOctet1.Text) Then
            If CInt(txtStartOctet1.Text) > 223 Or CInt(txtStartOctet1.Text) < 1 Then
                txtStartOctet1.Text = Nothing
            ElseIf Len(txtStartOctet1.Text) = 3 Then
                txtEndOctet1.Text = txtStartOctet1.Text
                txtStartOctet2.Focus()
                ' Leaves early because the end octet was already copied above.
                Exit Sub
            End If
        ElseIf Microsoft.VisualBasic.Right(txtStartOctet1.Text, 1) = "." Then
            If Len(txtStartOctet1.Text) = 1 Then
                txtStartOctet1.Text = Nothing
            Else
                txtStartOctet1.Text = Microsoft.VisualBasic.Left(txtStartOctet1.Text, Len(txtStartOctet1.Text) - 1)
                txtStartOctet2.Focus()
            End If
        Else
            ' "" and not Nothing: Mono raises TextChanged for Nothing even on an empty box, which
            ' would call this handler without end. The other octet boxes do the same.
            txtStartOctet1.Text = ""
        End If
        ' The start and end boxes for octets 1 to 3 copy into each other. So both addresses always
        ' share the first three octets, and only the fourth octet sets the range.
        txtEndOctet1.Text = txtStartOctet1.Text
    End Sub

    ''' <summary>
    ''' Same rules as the first octet, except that 0 to 255 is allowed.
    ''' </summary>
    Private Sub txtStartOctet2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet2.TextChanged
        If IsInt(txtStartOctet2.Text) Then
            If CInt(txtStartOctet2.Text) > 255 Then
                txtStartOctet2.Text = Nothing
            ElseIf Len(txtStartOctet2.Text) = 3 Then
                txtEndOctet2.Text = txtStartOctet2.Text
                txtStartOctet3.Focus()
                Exit Sub
            End If
        ElseIf Microsoft.VisualBasic.Right(txtStartOctet2.Text, 1) = "." Then
            If Len(txtStartOctet2.Text) = 1 Then
                txtStartOctet2.Text = Nothing
            Else
                txtStartOctet2.Text = Microsoft.VisualBasic.Left(txtStartOctet2.Text, Len(txtStartOctet2.Text) - 1)
                txtStartOctet3.Focus()
            End If
        Else
            txtStartOctet2.Text = ""
        End If
        txtEndOctet2.Text = txtStartOctet2.Text
    End Sub

    Private Sub txtStartOctet3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet3.TextChanged
        If IsInt(txtStartOctet3.Text) Then
            If CInt(txtStartOctet3.Text) > 255 Then
                txtStartOctet3.Text = Nothing
            ElseIf Len(txtStartOctet3.Text) = 3 Then
                txtEndOctet3.Text = txtStartOctet3.Text
                txtStartOctet4.Focus()
                Exit Sub
            End If
        ElseIf Microsoft.VisualBasic.Right(txtStartOctet3.Text, 1) = "." Then
            If Len(txtStartOctet3.Text) = 1 Then
                txtStartOctet3.Text = Nothing
            Else
                txtStartOctet3.Text = Microsoft.VisualBasic.Left(txtStartOctet3.Text, Len(txtStartOctet3.Text) - 1)
                txtStartOctet4.Focus()
            End If
        Else
            txtStartOctet3.Text = ""
        End If
        txtEndOctet3.Text = txtStartOctet3.Text
    End Sub

    ''' <summary>
    ''' The last octet has no mirroring and no auto-advance. Anything over three characters is
    ''' cleared, so "0255" is rejected even though its value is 255.
    ''' </summary>
    Private Sub txtStartOctet4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet4.TextChanged
        If IsInt(txtStartOctet4.Text) Then
            If CInt(txtStartOctet4.Text) > 255 Then
                txtStartOctet4.Text = Nothing
            ElseIf Len(txtStartOctet4.Text) > 3 Then
                txtStartOctet4.Text = Nothing
            End If
        Else
            txtStartOctet4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole octet so typing replaces it.
    ''' </summary>
    Private Sub txtStartOctet1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet1.GotFocus
        txtStartOctet1.SelectAll()
    End Sub

    Private Sub txtStartOctet2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet2.GotFocus
        txtStartOctet2.SelectAll()
    End Sub

    Private Sub txtStartOctet3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet3.GotFocus
        txtStartOctet3.SelectAll()
    End Sub

    Private Sub txtStartOctet4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet4.GotFocus
        txtStartOctet4.SelectAll()
    End Sub

    ''' <summary>
    ''' Keeps the start octet no higher than the end octet by raising the end. For example, start
    ''' 200 and end 50 make the end 200. An empty or non-numeric end takes the start value.
    ''' </summary>
    Private Sub txtStartOctet4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartOctet4.LostFocus
        If IsInt(txtEndOctet4.Text) = True Then
            If IsInt(txtStartOctet4.Text) = True Then
                If CInt(txtStartOctet4.Text) > CInt(txtEndOctet4.Text) Then txtEndOctet4.Text = txtStartOctet4.Text
            End If
        Else
            txtEndOctet4.Text = txtStartOctet4.Text
        End If
    End Sub

    Private Sub txtStartOctet1_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    txtStartOctet1.KeyPress
        ' Enter arrives as character 13, which equals Keys.Enter. Focus moves to btnStart before
        ' the scan is started, so the box's LostFocus handler runs first and the fourth octets are
        ' put in order before scanning.
        If Asc(e.KeyChar) = Keys.Enter Then
            btnStart.Focus()
            btnStart_Click(txtStartOctet1, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub txtStartOctet2_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    txtStartOctet2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            btnStart.Focus()
            btnStart_Click(txtStartOctet2, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub txtStartOctet3_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    txtStartOctet3.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            btnStart.Focus()
            btnStart_Click(txtStartOctet3, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub txtStartOctet4_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    txtStartOctet4.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            btnStart.Focus()
            btnStart_Click(txtStartOctet4, System.EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Same as txtStartOctet1_TextChanged, with the roles of the start and end boxes swapped.
    ''' </summary>
    Private Sub txtEndOctet1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet1.TextChanged
        If IsInt(txtEndOctet1.Text) Then
            If CInt(txtEndOctet1.Text) > 223 Or CInt(txtEndOctet1.Text) < 1 Then
                txtEndOctet1.Text = Nothing
            ElseIf Len(txtEndOctet1.Text) = 3 Then
                txtStartOctet1.Text = txtEndOctet1.Text
                txtEndOctet2.Focus()
                Exit Sub
            End If
        ElseIf Microsoft.VisualBasic.Right(txtEndOctet1.Text, 1) = "." Then
            If Len(txtEndOctet1.Text) = 1 Then
                txtEndOctet1.Text = Nothing
            Else
                txtEndOctet1.Text = Microsoft.VisualBasic.Left(txtEndOctet1.Text, Len(txtEndOctet1.Text) - 1)
                txtEndOctet2.Focus()
            End If
        Else
            txtEndOctet1.Text = ""
        End If
        txtStartOctet1.Text = txtEndOctet1.Text
    End Sub

    Private Sub txtEndOctet2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet2.TextChanged
        If IsInt(txtEndOctet2.Text) Then
            If CInt(txtEndOctet2.Text) > 255 Then
                txtEndOctet2.Text = Nothing
            ElseIf Len(txtEndOctet2.Text) = 3 Then
                txtStartOctet2.Text = txtEndOctet2.Text
                txtEndOctet3.Focus()
                Exit Sub
            End If
        ElseIf Microsoft.VisualBasic.Right(txtEndOctet2.Text, 1) = "." Then
            If Len(txtEndOctet2.Text) = 1 Then
                txtEndOctet2.Text = Nothing
            Else
                txtEndOctet2.Text = Microsoft.VisualBasic.Left(txtEndOctet2.Text, Len(txtEndOctet2.Text) - 1)
                txtEndOctet3.Focus()
            End If
        Else
            txtEndOctet2.Text = ""
        End If
        txtStartOctet2.Text = txtEndOctet2.Text
    End Sub

    Private Sub txtEndOctet3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet3.TextChanged
        If IsInt(txtEndOctet3.Text) Then
            If CInt(txtEndOctet3.Text) > 255 Then
                txtEndOctet3.Text = Nothing
            ElseIf Len(txtEndOctet3.Text) = 3 Then
                txtStartOctet3.Text = txtEndOctet3.Text
                txtEndOctet4.Focus()
                Exit Sub
            End If
        ElseIf Microsoft.VisualBasic.Right(txtEndOctet3.Text, 1) = "." Then
            If Len(txtEndOctet3.Text) = 1 Then
                txtEndOctet3.Text = Nothing
            Else
                txtEndOctet3.Text = Microsoft.VisualBasic.Left(txtEndOctet3.Text, Len(txtEndOctet3.Text) - 1)
                txtEndOctet4.Focus()
            End If
        Else
            txtEndOctet3.Text = ""
        End If
        txtStartOctet3.Text = txtEndOctet3.Text
    End Sub

    Private Sub txtEndOctet4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet4.TextChanged
        If IsInt(txtEndOctet4.Text) Then
            If CInt(txtEndOctet4.Text) > 255 Then
                txtEndOctet4.Text = Nothing
            ElseIf Len(txtEndOctet4.Text) > 3 Then
                txtEndOctet4.Text = Nothing
            End If
        Else
            txtEndOctet4.Text = ""
        End If
    End Sub

    Private Sub txtEndOctet1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet1.GotFocus
        txtEndOctet1.SelectAll()
    End Sub

    Private Sub txtEndOctet2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet2.GotFocus
        txtEndOctet2.SelectAll()
    End Sub

    Private Sub txtEndOctet3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet3.GotFocus
        txtEndOctet3.SelectAll()
    End Sub

    Private Sub txtEndOctet4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet4.GotFocus
        txtEndOctet4.SelectAll()
    End Sub

    ''' <summary>
    ''' This reverses the start box rule. A start above the end is lowered to the end value, and a
    ''' non-numeric start takes the end value.
    ''' </summary>
    Private Sub txtEndOctet4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndOctet4.LostFocus
        If IsInt(txtStartOctet4.Text) = True Then
            If IsInt(txtEndOctet4.Text) = True Then
                If CInt(txtStartOctet4.Text) > CInt(txtEndOctet4.Text) Then txtStartOctet4.Text = txtEndOctet4.Text
            End If
        Else
            txtStartOctet4.Text = txtEndOctet4.Text
        End If
    End Sub

    Private Sub txtEndOctet1_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    txtEndOctet1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            btnStart.Focus()
            btnStart_Click(txtEndOctet1, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub txtEndOctet2_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    txtEndOctet2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            btnStart.Focus()
            btnStart_Click(txtEndOctet2, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub txtEndOctet3_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    txtEndOctet3.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            btnStart.Focus()
            btnStart_Click(txtEndOctet3, System.EventArgs.Empty)
        End If
    End Sub

#End Region

End Class
