Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one long-lived thread, as PCFinder runs on its own UI thread: the program's
''' default form instances belong to the thread that made them. While a body runs, a timer answers
''' the dialogs that the program opens, so that none waits for a user.
''' </summary>
Public Module UI
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private Worker As Thread
    Private WithEvents Answerer As System.Windows.Forms.Timer
    Private ReadOnly Answered As New HashSet(Of Form)

    ''' <summary>The text of each message box shown, in order.</summary>
    Public Messages As New List(Of String)
    ''' <summary>The buttons to click in the coming message boxes; the last button when empty.</summary>
    Public Answers As New Queue(Of String)
    ''' <summary>The file name entered in the next file dialog; Cancel when Nothing.</summary>
    Public SaveAs As String
    ''' <summary>What to do with the next modal form of the program, such as frmFind.</summary>
    Public OnModal As Action(Of Form)

    Public ReadOnly Property Main As PCFinder.frmMain
        Get
            Return PCFinder.My.MyProject.Forms.frmMain
        End Get
    End Property

    Public ReadOnly Property Ini As String
        Get
            Return Path.Combine(Application.StartupPath, "PCFinder.ini")
        End Get
    End Property

    ''' <summary>
    ''' Runs Body on the UI thread with no PCFinder.ini, as on a first start, then disposes the forms.
    ''' </summary>
    Public Sub Run(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEvent(False)
        If Worker Is Nothing Then
            Worker = New Thread(Sub()
                                    For Each Item In Work.GetConsumingEnumerable()
                                        Item()
                                    Next
                                End Sub)
            Worker.IsBackground = True
            Worker.SetApartmentState(ApartmentState.STA)
            Worker.Start()
        End If
        Work.Add(Sub()
                     Messages.Clear()
                     Answers.Clear()
                     SaveAs = Nothing
                     OnModal = Nothing
                     File.Delete(Ini)
                     Answerer = New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                     Try
                         Body()
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         Answerer.Dispose()
                         Reset()
                     End Try
                     Done.Set()
                 End Sub)
        Done.WaitOne()
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Disposes the program's default form instances, so that the next Main starts as the program
    ''' does, and none is left for Mono to finalize after the display is gone.
    ''' </summary>
    Public Sub Reset()
        With PCFinder.My.MyProject.Forms
            .frmMain = Nothing
            .frmFilter = Nothing
            .frmFind = Nothing
            .frmExport = Nothing
            .frmUpdate = Nothing
            .frmAbout = Nothing
        End With
    End Sub

    ''' <summary>Lets the program's timers and threads work until Done, for at most Seconds.</summary>
    Public Sub WaitFor(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Integer = 30)
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do Until Done()
            If Now > Limit Then Throw New TimeoutException("Waited " & Seconds & " s")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Shows the main window as the program starts it; its Load has run on return.</summary>
    Public Function Start() As PCFinder.frmMain
        Main.Show()
        Return Main
    End Function

    ''' <summary>
    ''' Puts rows in the result list as a finished scan leaves them: in lstResults, in the copy that
    ''' the program restores from, and with the menus enabled. Each row is "IP|MAC|Host Name".
    ''' </summary>
    Public Sub Fill(ByVal ParamArray Rows() As String)
        Dim Saved = DirectCast(GetType(PCFinder.frmMain).GetField("ResultsList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main), List(Of ListViewItem))
        For Each Row In Rows
            Dim Item = Main.lstResults.Items.Add(New ListViewItem(Row.Split("|"c)))
            Saved.Add(Item)
        Next
        GetType(PCFinder.frmMain).GetMethod("EnableUI", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {False})
    End Sub

    ''' <summary>The result list's rows, each as "IP|MAC|Host Name".</summary>
    Public Function Rows() As String()
        Return Main.lstResults.Items.Cast(Of ListViewItem)().Select(Function(Item) String.Join("|", Item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(Cell) Cell.Text))).ToArray()
    End Function

    Public Function Selected() As String()
        Return Main.lstResults.SelectedItems.Cast(Of ListViewItem)().Select(Function(Item) Item.Text).ToArray()
    End Function

    Private Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Dim Type = Target.GetType()
        Do Until Type.GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
            Type = Type.BaseType
        Loop
        Return Type.GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Target)
    End Function

    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not Dialog.Visible OrElse Answered.Contains(Dialog) Then Continue For
            Dim Act As Action = Nothing
            Select Case Dialog.GetType().Name
                Case "MessageBoxForm"
                    Messages.Add(Field(Dialog, "msgbox_text"))
                    Dim Buttons = DirectCast(Field(Dialog, "buttons"), Button()).Where(Function(B) B IsNot Nothing).ToArray()
                    Dim Answer = If(Answers.Count > 0, Answers.Dequeue(), Buttons.Last().Text)
                    Act = AddressOf Buttons.First(Function(B) B.Text.Replace("&", "") = Answer).PerformClick
                Case "DialogForm"
                    Dim Owner = Field(Dialog, "owner")
                    If SaveAs Is Nothing Then
                        Act = AddressOf DirectCast(Field(Owner, "cancelButton"), Button).PerformClick
                    Else
                        DirectCast(Field(Owner, "fileNameComboBox"), ComboBox).Text = SaveAs
                        SaveAs = Nothing
                        Act = AddressOf DirectCast(Field(Owner, "openSaveButton"), Button).PerformClick
                    End If
                Case Else
                    If Dialog.Modal AndAlso OnModal IsNot Nothing Then
                        Dim Handle = OnModal
                        OnModal = Nothing
                        Act = Sub() Handle(Dialog)
                    End If
            End Select
            If Act Is Nothing Then Continue For
            ' The answer runs after this tick, and the dialog may be answered again once it is done.
            Answered.Add(Dialog)
            Dialog.BeginInvoke(New Action(Sub()
                                              Act()
                                              Answered.Remove(Dialog)
                                          End Sub))
        Next
    End Sub
End Module
