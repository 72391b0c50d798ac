Imports System.Reflection
Imports System.Xml.Linq

''' <summary>
''' The tests share Program.Form and the config folder, so the xUnit collection "Program" stops them
''' from running in parallel with other tests in that collection.
''' </summary>
<Collection("Program")>
Public Class StartTests

    ''' <summary>
    ''' Creates a new Loader inside Program.UI and calls its non-public instance method Loader_Load
    ''' by reflection with no arguments, so a test can run the load step again.
    ''' </summary>
    Private Shared Sub LoaderLoad()
        Program.UI(Sub()
                       Dim Loader As New PelviRel.Loader
                       Loader.GetType.InvokeMember("Loader_Load", BindingFlags.InvokeMethod Or BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, Loader, Nothing)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Start_RunsLoaderAndExtractsTheEmbeddedDatabase()
        ' DatabaseLocation is a private field of the running form, so it is read by reflection;
        ' the file at that path must hold exactly five Game elements.
        Dim Location As String = GetType(PelviRel.MainForm).GetField("DatabaseLocation", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Program.Form)
        Assert.Equal("\Database.xml", Location)
        Assert.Equal(5, XDocument.Load(Location).Descendants("Game").Count())
        Assert.True(Directory.Exists(Program.Config))
        Assert.Equal("Refresh", Program.Form.DYNTEXT_Refresh)
        Assert.True(Program.UI(Function() Program.Form.Visible))
    End Sub

    <Fact>
    Public Sub LoaderLoad_CreatesTheConfigFolderAndReadsTheLanguageOfLangue()
        ' Deleting the config folder recursively makes the next load step create it again.
        Directory.Delete(Program.Config, True)
        Program.Form.Langue = "FRA"
        LoaderLoad()
        Assert.True(Directory.Exists(Program.Config))
        Assert.Equal("Actualiser", Program.Form.DYNTEXT_Refresh)
        Assert.Equal("Aucun élément trouvé", Program.Form.DYNTEXT_ListboxNoItemsFound)
        ' Switching back to "ENG" and loading again leaves the English texts in place for the
        ' tests that run after this one.
        Program.Form.Langue = "ENG"
        LoaderLoad()
        Assert.Equal("Refresh", Program.Form.DYNTEXT_Refresh)
    End Sub

    <Fact>
    Public Sub Close_SavesWhatTheNextStartBringsBack_AndDeletesTheDatabase()
        ' The storage folder holds one game folder, which the restarted form is expected to list
        ' on its own.
        Dim Storage As String = Program.SaveFolder("Restart storage")
        Program.SaveFolder(Storage & "/Games/Example Quest")
        Program.UI(Sub()
                       With Program.Form
                           .Location = New Point(40, 30)
                           .TextBoxStorageLocation.Text = Storage
                           .RadioButtonSkinWinter.Checked = True
                           .ListBoxCustomPaths.Items.Add("/tmp>Kept>ENABLED")
                           .ListBoxIgnore.Items.Add("Kept title")
                       End With
                   End Sub)
        ' Clicking this checkbox is expected to set StateCheckboxHideSteamGames, which is checked
        ' after the restart.
        Program.Raise(Program.Form.PictureBoxCheckbox3, "OnClick")
        Program.SetOption(Program.Form.PictureBoxCheckbox1, "StateCheckboxAutoGetlist", True)
        ' The path is read before closing, because Program.Start then replaces Program.Form.
        Dim Database As String = Program.Field("DatabaseLocation")
        Program.UI(Sub() Program.Form.Close())
        Assert.False(File.Exists(Database))
        Program.Start()
        Try
            With Program.Form
                Assert.Equal(New Point(40, 30), Program.UI(Function() .Location))
                Assert.Equal(Storage, .TextBoxStorageLocation.Text)
                Assert.Equal("Winter", .Skin)
                Assert.True(.RadioButtonSkinWinter.Checked)
                Assert.True(.StateCheckboxHideSteamGames)
                Assert.Contains("/tmp>Kept>ENABLED", .ListBoxCustomPaths.Items.Cast(Of String))
                ' Each count label must show the size of its restored list, not only the added
                ' entry.
                Assert.Equal(CStr(.ListBoxCustomPaths.Items.Count), .LabelListCountCustomPaths.Text)
                Assert.Contains("Kept title", .ListBoxIgnore.Items.Cast(Of String))
                Assert.Equal(CStr(.ListBoxIgnore.Items.Count), .LabelListCountIgnored.Text)
                Assert.Equal("Refresh", .DYNTEXT_Refresh)
                ' "Get lists on startup" listed the storage; "Open menu on start" opened the menu.
                Assert.Equal({"Example Quest"}, Program.Items(.ListBoxStorage))
                Assert.True(.MenuState)
            End With
        Finally
            ' Restoring the Spring skin, removing the added entries, clicking checkbox 3 a second
            ' time and turning the auto option off undo this test's setup, so later starts see the
            ' default settings.
            Program.UI(Sub()
                           Program.Form.RadioButtonSkinSpring.Checked = True
                           Program.Form.ListBoxCustomPaths.Items.Remove("/tmp>Kept>ENABLED")
                           Program.Form.ListBoxIgnore.Items.Remove("Kept title")
                       End Sub)
            Program.Raise(Program.Form.PictureBoxCheckbox3, "OnClick")
            Program.SetOption(Program.Form.PictureBoxCheckbox1, "StateCheckboxAutoGetlist", False)
        End Try
        ' A database that cannot be deleted, twice over, does not stop the close.
        File.Delete(Program.Field("DatabaseLocation"))
        Program.Restart()
    End Sub

End Class
