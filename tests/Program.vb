Imports System.Reflection
Imports System.Threading

''' <summary>
''' The running program for the tests: the MainForm default instance, shown on its own UI thread as
''' the program's start shows it. Every test drives it through its own controls.
''' </summary>
Public Class Program
    Implements IDisposable
    Public Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(Folder, "..\..\..\..\stubs").Replace("\", "/"))
    Public Shared ReadOnly StandIns As String = If(Environment.GetEnvironmentVariable("PELVIREL_STANDINS"), "/tmp/pelvirel-standins")
    Public Shared ReadOnly Home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Public Shared ReadOnly Config As String = Home & "/BraraVex Interactive/Savegame Manager/Config"
    Public Shared Form As PelviRel.MainForm

    ' The one UI thread of the run, with a control of its own to reach it between two windows.
    Private Shared UiThread As Control

    Public Sub New()
        Dim Ready As New ManualResetEvent(False)
        Dim MessageLoop As New Thread(Sub()
                                          UiThread = New Control()
                                          UiThread.CreateControl()
                                          Ready.Set()
                                          Application.Run()
                                      End Sub)
        MessageLoop.SetApartmentState(ApartmentState.STA)
        MessageLoop.IsBackground = True
        MessageLoop.Start()
        Ready.WaitOne()
        Start()
    End Sub

    ''' <summary>Closes the window at the end, as the user does.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        UI(Sub() Form.Close())
    End Sub

    ''' <summary>Starts the program: the default instance is shown on the UI thread.</summary>
    Public Shared Sub Start()
        Dim Shown As New ManualResetEvent(False)
        UiThread.Invoke(Sub()
                            Form = PelviRel.My.MyProject.Forms.MainForm
                            AddHandler Form.Shown, Sub() Shown.Set()
                            Form.Show()
                        End Sub)
        Assert.True(Shown.WaitOne(60000), "the main window did not show")
    End Sub

    ''' <summary>Closes the window as the user does, then starts the program again.</summary>
    Public Shared Sub Restart()
        UI(Sub() Form.Close())
        Start()
    End Sub

    Public Shared Sub UI(ByVal Action As Action)
        Form.Invoke(Action)
    End Sub

    Public Shared Function UI(Of T)(ByVal Func As Func(Of T)) As T
        Return CType(Form.Invoke(Func), T)
    End Function

    ''' <summary>
    ''' Runs Action with the cross-thread checks of Windows Forms on, as under a debugger, once the
    ''' update check is done and the updater has stopped sliding (a worker thread moves it).
    ''' </summary>
    Public Shared Sub CrossThreadChecked(ByVal Action As Action)
        WaitFor(Function() Form.DYNTEXT_OnlineInfo = "Info : Savegame Manager 2.5 is out !" And (Form.GroupBoxUpdater.Location.Y = 420 Or Not Form.ButtonDownloadUpdate.Visible))
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Action()
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
    End Sub

    ''' <summary>Waits until Condition, read on the UI thread, holds.</summary>
    Public Shared Sub WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 20)
        Dim Limit As Date = Date.Now.AddSeconds(Seconds)
        Do Until UI(Condition)
            Assert.True(Date.Now < Limit, "timed out waiting")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog from a timer on the UI thread: Before runs first (a folder
    ''' browser's pick), then the button whose text is Button is clicked. Returns the titles seen.
    ''' </summary>
    Public Shared Function Answer(ByVal Button As String, Optional ByVal Before As Action(Of Form) = Nothing) As List(Of String)
        Dim Seen As New List(Of String)
        UI(Sub()
               Dim Ticker As New System.Windows.Forms.Timer With {.Interval = 100}
               Dim Clicked As Form = Nothing
               AddHandler Ticker.Tick, Sub()
                                           Dim Open = Application.OpenForms.Cast(Of Form).ToList()
                                           If Clicked Is Nothing Then
                                               Clicked = Open.FirstOrDefault(Function(Dialog) Dialog.Modal And Buttons(Dialog).Any(Function(b) b.Text.Replace("&", "") = Button))
                                               If Clicked Is Nothing Then Return
                                               Seen.Add(Clicked.Text)
                                               If Before IsNot Nothing Then Before(Clicked)
                                           ElseIf Not Open.Contains(Clicked) Then
                                               Ticker.Stop()
                                               Return
                                           End If
                                           ' Clicked again on each tick until the dialog has closed.
                                           Buttons(Clicked).First(Function(b) b.Text.Replace("&", "") = Button).PerformClick()
                                       End Sub
               Ticker.Start()
           End Sub)
        Return Seen
    End Function

    Private Shared Function Buttons(ByVal Parent As Control) As IEnumerable(Of Button)
        Return Parent.Controls.OfType(Of Button)().Concat(Parent.Controls.Cast(Of Control).SelectMany(Function(c) Buttons(c)))
    End Function

    ''' <summary>Raises a handler that the user reaches without a button (a picture or a menu item).</summary>
    Public Shared Sub Raise(ByVal Target As Object, ByVal OnEvent As String, Optional ByVal Args As EventArgs = Nothing)
        UI(Sub() Target.GetType().GetMethod(OnEvent, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {If(Args, EventArgs.Empty).GetType()}, Nothing).Invoke(Target, New Object() {If(Args, EventArgs.Empty)}))
    End Sub

    ''' <summary>Clicks a button as the user does: its tab is shown first.</summary>
    Public Shared Sub Click(ByVal Target As Button)
        UI(Sub()
               Dim Page = TryCast(Target.Parent, TabPage)
               If Page IsNot Nothing Then Form.TabControl1.SelectedTab = Page
               Target.PerformClick()
           End Sub)
    End Sub

    ''' <summary>Selects exactly the given items of a list.</summary>
    Public Shared Sub SelectItems(ByVal List As ListBox, ParamArray Items As String())
        UI(Sub()
               List.ClearSelected()
               For Each Item In Items
                   List.SetSelected(List.Items.IndexOf(Item), True)
               Next
           End Sub)
    End Sub

    Public Shared Function Items(ByVal List As Object) As List(Of String)
        Return UI(Function() CType(List.Items, IEnumerable).Cast(Of Object).Select(Function(i) i.ToString()).ToList())
    End Function

    ''' <summary>A field of the running window that the program keeps to itself.</summary>
    Public Shared Function Field(ByVal Name As String) As Object
        Return GetType(PelviRel.MainForm).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>Makes a new storage folder and chooses it as the storage location.</summary>
    Public Shared Function NewStorage(ByVal Name As String) As String
        Dim Storage As String = Path.Combine(Home, Name)
        If Directory.Exists(Storage) Then Directory.Delete(Storage, True)
        Directory.CreateDirectory(Storage)
        UI(Sub() Form.TextBoxStorageLocation.Text = Storage)
        Return Storage
    End Function

    ''' <summary>Sets an option of the Configure panel by clicking its box when it differs.</summary>
    Public Shared Sub SetOption(ByVal Box As PictureBox, ByVal State As String, ByVal Value As Boolean)
        If CBool(GetType(PelviRel.MainForm).GetField(State).GetValue(Form)) <> Value Then Raise(Box, "OnClick")
    End Sub

    ''' <summary>A folder under the test run's home, made afresh, holding one save file.</summary>
    Public Shared Function SaveFolder(ByVal Relative As String, Optional ByVal Content As String = "save") As String
        Dim Full As String = Path.Combine(Home, Relative.Replace("\", "/"))
        If Directory.Exists(Full) Then Directory.Delete(Full, True)
        Directory.CreateDirectory(Full)
        File.WriteAllText(Full & "/slot1.sav", Content)
        Return Full
    End Function
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of Program)
End Class
