Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one user-interface thread, as the program does, and answers the
''' message boxes and file dialogs they open.
''' </summary>
Public Module TestUI

    Private ReadOnly Ready As New ManualResetEvent(False)
    Private Marshaller As Control
    Private ReadOnly Answers As New Queue(Of Object)
    Private ReadOnly Settled As New HashSet(Of Form)

    ''' <summary>The text of each message box shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>An exception that escaped one of the program's event handlers, such as a paint, during the last Run.</summary>
    Private Unhandled As Exception

    ''' <summary>Runs Action on the user-interface thread and waits for it; its exception, or one that escaped a handler, is rethrown.</summary>
    Public Sub Run(ByVal Action As Action)
        Start()
        Dim Failure As Exception = Nothing
        Marshaller.Invoke(Sub()
                              Unhandled = Nothing
                              Try
                                  Action()
                              Catch ex As Exception
                                  Failure = ex
                              End Try
                              If Failure Is Nothing Then Failure = Unhandled
                          End Sub)
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Queues the answers for the next message boxes (a DialogResult) and file or folder dialogs (a
    ''' path, or Nothing to cancel), in the order they appear.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray Replies() As Object)
        SyncLock Answers
            For Each Reply As Object In Replies
                Answers.Enqueue(Reply)
            Next
        End SyncLock
    End Sub

    ''' <summary>Runs Action with ru-RU as the test thread's culture, which each Run carries to the user-interface thread.</summary>
    Public Sub InRussian(ByVal Action As Action)
        Dim Before As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ru-RU")
        Try
            Action()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Before
        End Try
    End Sub

    ''' <summary>The program's forms, as it reaches them (call it on the user-interface thread: each thread has its own).</summary>
    Friend Function Forms() As Global.SDMS.My.MyProject.MyForms
        Return Global.SDMS.My.MyProject.Forms
    End Function

    ''' <summary>A file of tests/data, copied beside the tests.</summary>
    Public Function DataFile(ByVal Name As String) As String
        Return Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "data", Name)
    End Function

    ''' <summary>A new empty folder for the files a test writes.</summary>
    Public Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "sdms-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>
    ''' Drops the file tree item Item (such as "A,1,1") on the waveform screen at Point of the screen
    ''' form, as a drag from the tree ends: Frm_Waveform_DragDrop takes the item from SelectedNode
    ''' and the viewport from the point, given in screen coordinates as it reckons them.
    ''' </summary>
    Friend Sub DropOnWaveform(ByVal Item As String, ByVal Point As Drawing.Point)
        Dim Screen As Frm_Waveform = Forms().Frm_Waveform
        Dim Origin As Drawing.Point = Forms().Frm_MainContainer.DesktopLocation
        Screen.Set_SelectedNode(Item)
        Dim Drop As New DragEventArgs(New DataObject(Item), 0, Origin.X + Point.X, Origin.Y + 136 + Point.Y, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(Form).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, New Object() {Drop})
    End Sub

    ''' <summary>
    ''' Double-clicks Node of Tree as the mouse does: the second press of the double click, at the
    ''' node, reaches the tree's own mouse handling. With no Node, the press is on the tree's empty
    ''' area at its bottom left.
    ''' </summary>
    Friend Sub DoubleClickNode(ByVal Tree As DevComponents.AdvTree.AdvTree, ByVal Node As DevComponents.AdvTree.Node)
        Dim View As TreeView = CType(Tree.Controls(0), TreeView)
        Dim At As New Drawing.Point(5, View.ClientSize.Height - 5)
        If Node IsNot Nothing Then
            Dim Shown As TreeNode = Find(View.Nodes, Node)
            Shown.EnsureVisible()
            At = New Drawing.Point(Shown.Bounds.X + 5, Shown.Bounds.Y + Shown.Bounds.Height \ 2)
        End If
        Dim Press As New MouseEventArgs(MouseButtons.Left, 2, At.X, At.Y, 0)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(View, New Object() {Press})
    End Sub

    Private Function Find(ByVal Nodes As TreeNodeCollection, ByVal Node As DevComponents.AdvTree.Node) As TreeNode
        For Each Shown As TreeNode In Nodes
            If Shown.Tag Is Node Then Return Shown
            Dim Below As TreeNode = Find(Shown.Nodes, Node)
            If Below IsNot Nothing Then Return Below
        Next
        Return Nothing
    End Function

    ''' <summary>Opens the list of a combo box item as a click on it does, then closes it again.</summary>
    Friend Sub DropDown(ByVal Combo As DevComponents.DotNetBar.ComboBoxItem)
        Dim Box As ComboBox = CType(Combo.HostControl, ComboBox)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Box.DroppedDown = False
    End Sub

    ''' <summary>The main window, shown as the program shows it at start; a new test's messages and answers start empty.</summary>
    Public Function MainWindow() As Frm_MainContainer
        Dim Main As Frm_MainContainer = Nothing
        SyncLock Answers
            Answers.Clear()
        End SyncLock
        Messages.Clear()
        Run(Sub()
                Main = Global.SDMS.My.MyProject.Forms.Frm_MainContainer
                If Not Main.Visible Then Main.Show()
            End Sub)
        Return Main
    End Function

    Private Sub Start()
        SyncLock Answers
            If Marshaller IsNot Nothing Then Return
            Dim UiThread As New Thread(AddressOf UiLoop) With {.IsBackground = True}
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
            Ready.WaitOne()
        End SyncLock
    End Sub

    Private Sub UiLoop()
        Marshaller = New Control
        Marshaller.CreateControl()
        Dim Closer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler Closer.Tick, AddressOf CloseDialogs
        Closer.Start()
        AddHandler Application.ThreadException, Sub(s, e) Unhandled = e.Exception
        Ready.Set()
        Application.Run()
    End Sub

    ''' <summary>
    ''' Answers each open message box, file dialog or dialog of the program with the next queued
    ''' reply; the program's dialog gets the reply typed into its combo, then its accept button clicked.
    ''' </summary>
    Private Sub CloseDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim Kind As String = Dialog.GetType().Name
            Dim Own As Boolean = Dialog.Modal AndAlso Dialog.AcceptButton IsNot Nothing AndAlso Kind <> "MessageBoxForm" AndAlso Kind <> "DialogForm"
            If Kind <> "MessageBoxForm" AndAlso Kind <> "DialogForm" AndAlso Not Own Then Continue For
            If Not Dialog.Visible Then Continue For
            ' A dialog is answered on the tick after the one that first sees it, once it has settled.
            If Not Settled.Remove(Dialog) Then
                Settled.Add(Dialog)
                Continue For
            End If
            Dim Reply As Object = Nothing
            SyncLock Answers
                If Answers.Count > 0 Then Reply = Answers.Dequeue()
            End SyncLock
            If Kind = "MessageBoxForm" Then
                Messages.Add(CStr(Field(Dialog, "msgbox_text")))
                Dialog.DialogResult = If(Reply Is Nothing, DialogResult.OK, CType(Reply, DialogResult))
            ElseIf Own Then
                If Reply Is Nothing Then
                    Dialog.DialogResult = DialogResult.Cancel
                Else
                    Dialog.Controls.OfType(Of ComboBox)().First().Text = CStr(Reply)
                    Dialog.AcceptButton.PerformClick()
                End If
            Else
                Dim Owner As Object = Field(Dialog, "owner")
                If Reply Is Nothing Then
                    Dialog.DialogResult = DialogResult.Cancel
                ElseIf TypeOf Owner Is FileDialog Then
                    ' Clicked after this tick ends, so that a message box the click opens is answered too.
                    CType(Field(Owner, "fileNameComboBox"), ComboBox).Text = CStr(Reply)
                    Marshaller.BeginInvoke(New Action(AddressOf CType(Field(Owner, "openSaveButton"), Button).PerformClick))
                Else
                    SetField(Owner, "selectedPath", CStr(Reply))
                    Dialog.DialogResult = DialogResult.OK
                End If
            End If
        Next
    End Sub

    Private Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Dim Type As Type = Target.GetType()
        Do
            Dim Info As FieldInfo = Type.GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance)
            If Info IsNot Nothing Then Return Info.GetValue(Target)
            Type = Type.BaseType
        Loop
    End Function

    Private Sub SetField(ByVal Target As Object, ByVal Name As String, ByVal Value As Object)
        Target.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Target, Value)
    End Sub

End Module
