''' <summary>
''' Exercises the Games and Storage tabs of the main form through the shared Program helpers. It
''' covers listing games whose save folders exist, moving titles between the games, storage and
''' ignore lists, Save and Restore with custom paths, warnings, the storage mode switch and PlaySafe
''' backups. Each test starts with TwoGamesOnly, and most point storage at a new folder through
''' NewStorage, so results do not depend on the test run before. Tests that change shared state,
''' such as custom paths, warnings, storage mode or the database file, put it back in Finally.
''' </summary>
<Collection("Program")>
Public Class GamesTests

    Private Shared Function Form() As PelviRel.MainForm
        Return Program.Form
    End Function

    ''' <summary>Get list on the Games tab with only Example Quest's and Sky Arena's save folders there.</summary>
    Private Shared Function GetList() As List(Of String)
        ' Clicking the button lists afresh each time, so callers always see the current folders
        ' and options.
        Program.Click(Form.ButtonGetList)
        Return Program.Items(Form.ListBoxGames)
    End Function

    ''' <summary>
    ''' Sky Arena's folder is made under the Steam path shown on the form, which is why it is listed
    ''' as "Sky Arena (Steam)". Three other games' folders are deleted in case an earlier test made
    ''' them. The ignore list is cleared, Steam games are shown, and warnings are off, so Save and
    ''' Remove act without asking.
    ''' </summary>
    Private Shared Sub TwoGamesOnly()
        Program.SaveFolder("My Games/Example Quest")
        Program.SaveFolder(Form.LabelSteamPath.Text & "/SteamApps/common/Sky Arena/save")
        For Each Missing In {".config/PixelRacer", ".local/share/StarColony", "Saved Games/Dungeon Deep"}
            If Directory.Exists(Path.Combine(Program.Home, Missing)) Then Directory.Delete(Path.Combine(Program.Home, Missing), True)
        Next
        Program.UI(Sub() Form.ListBoxIgnore.Items.Clear())
        Program.SetOption(Form.PictureBoxCheckbox3, "StateCheckboxHideSteamGames", False)
        Program.SetOption(Form.PictureBoxCheckbox2, "StateCheckboxEnableWarnings", False)
    End Sub

    <Fact>
    Public Sub GetList_ListsGamesWhoseSaveFolderExists_LessSteamAndIgnoredTitles()
        TwoGamesOnly()
        ' Only these two titles come back, in this order, and after the first listing the Get list
        ' button reads Refresh.
        Assert.Equal({"Example Quest", "Sky Arena (Steam)"}, GetList())
        Assert.Equal("2", Form.LabelListCountGames.Text)
        Assert.Equal("Refresh", Form.ButtonGetList.Text)

        ' Hiding Steam games drops the "(Steam)" entry; the option is turned back off before the
        ' ignore checks.
        Program.SetOption(Form.PictureBoxCheckbox3, "StateCheckboxHideSteamGames", True)
        Assert.Equal({"Example Quest"}, GetList())
        Program.SetOption(Form.PictureBoxCheckbox3, "StateCheckboxHideSteamGames", False)

        ' The ignore entry "Sky Arena" also hides the listed "Sky Arena (Steam)". Ignoring both
        ' titles leaves only the placeholder "No items found", which the count label counts as 1.
        Program.UI(Sub() Form.ListBoxIgnore.Items.Add("Sky Arena"))
        Assert.Equal({"Example Quest"}, GetList())
        Program.UI(Sub() Form.ListBoxIgnore.Items.Add("Example Quest"))
        Assert.Equal({"No items found"}, GetList())
        Assert.Equal("1", Form.LabelListCountGames.Text)
        Program.UI(Sub() Form.ListBoxIgnore.Items.Clear())

        ' A save under the all-users profile is looked for in the shared folder.
        Dim Database As String = Program.Field("DatabaseLocation")
        ' The database file is read whole and rewritten with one more game, whose save path is
        ' %ALLUSERSPROFILE%. The Finally writes the original text back, so later tests see only
        ' the first entries.
        Dim Embedded As String = File.ReadAllText(Database)
        ' The save folder is made under CommonApplicationData; the added entry reaches it only if
        ' %ALLUSERSPROFILE% expands to that folder.
        Dim SharedSave As String = Program.SaveFolder(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/Shared Game")
        Try
            File.WriteAllText(Database, Embedded.Replace("</Database>", "<Game id=""9"" name=""Shared Game""><Save path=""%ALLUSERSPROFILE%"" folder=""\Shared Game"" /><Storage path=""%STORAGE%"" folder=""Shared Game"" /></Game></Database>"))
            Assert.Contains("Shared Game", GetList())
        Finally
            File.WriteAllText(Database, Embedded)
            Directory.Delete(SharedSave, True)
        End Try
    End Sub

    <Fact>
    Public Sub RemoveAndIgnore_MoveTitlesBetweenTheListsWithTheirCounts()
        TwoGamesOnly()
        GetList()
        Program.SelectItems(Form.ListBoxGames, "Example Quest")
        ' Remove drops the title from the games list only; it does not go to the ignore list.
        Program.Click(Form.ButtonRemove)
        Assert.Equal({"Sky Arena (Steam)"}, Program.Items(Form.ListBoxGames))
        Assert.Equal("1", Form.LabelListCountGames.Text)

        Program.SelectItems(Form.ListBoxGames, "Sky Arena (Steam)")
        ' Ignore moves the title with its full listed name, "(Steam)" included, and both count
        ' labels follow.
        Program.Click(Form.ButtonIgnore)
        Assert.Empty(Program.Items(Form.ListBoxGames))
        Assert.Equal({"Sky Arena (Steam)"}, Program.Items(Form.ListBoxIgnore))
        Assert.Equal("0", Form.LabelListCountGames.Text)
        Assert.Equal("1", Form.LabelListCountIgnored.Text)

        Program.SelectItems(Form.ListBoxIgnore, "Sky Arena (Steam)")
        Program.Click(Form.ButtonIgnoredRemove)
        Assert.Empty(Program.Items(Form.ListBoxIgnore))
        Assert.Equal("0", Form.LabelListCountIgnored.Text)
    End Sub

    <Fact>
    Public Sub SaveStorageListRestore_CopyTheSelectedGameAndEnabledCustomPaths()
        TwoGamesOnly()
        Dim Storage As String = Program.NewStorage("Storage save")
        ' Three custom paths: an enabled one holding a save "custom", a disabled one, and an
        ' enabled one whose folder does not exist. Save must copy only the first.
        Dim Enabled As String = Program.SaveFolder("Custom/Enabled", "custom")
        Dim Disabled As String = Program.SaveFolder("Custom/Disabled")
        Program.UI(Sub()
                       Form.ListBoxCustomPaths.Items.Add(Enabled & ">Mine>ENABLED")
                       Form.ListBoxCustomPaths.Items.Add(Disabled & ">Off>DISABLED")
                       Form.ListBoxCustomPaths.Items.Add(Program.Home & "/Custom/Missing>Gone>ENABLED")
                   End Sub)
        Try
            GetList()
            Program.SelectItems(Form.ListBoxGames, "Example Quest")
            ' Save copies the selected game to Games/<title> in storage and each enabled custom
            ' path to Games/-Custom Paths/<name>. Sky Arena is not selected and Off is disabled,
            ' so neither folder is made, and Save is enabled again afterwards.
            Program.Click(Form.ButtonSave)
            Assert.Equal("save", File.ReadAllText(Storage & "/Games/Example Quest/slot1.sav"))
            Assert.False(Directory.Exists(Storage & "/Games/Sky Arena (Steam)"))
            Assert.Equal("custom", File.ReadAllText(Storage & "/Games/-Custom Paths/Mine/slot1.sav"))
            Assert.False(Directory.Exists(Storage & "/Games/-Custom Paths/Off"))
            Assert.True(Form.ButtonSave.Enabled)

            ' The Storage tab lists what was saved; Remove and Ignore work there as on the Games tab.
            Program.Click(Form.ButtonStorageGetList)
            Assert.Equal({"Example Quest"}, Program.Items(Form.ListBoxStorage))
            Assert.Equal("1", Form.LabelListCountStorage.Text)
            Program.SelectItems(Form.ListBoxStorage, "Example Quest")
            ' Ignoring from the storage list moves the title to the ignore list and empties the
            ' storage list. The ignore list is then cleared so the next listing shows the title
            ' again.
            Program.Click(Form.ButtonStorageIgnore)
            Assert.Equal({"Example Quest"}, Program.Items(Form.ListBoxIgnore))
            Assert.Equal("0", Form.LabelListCountStorage.Text)
            Program.UI(Sub() Form.ListBoxIgnore.Items.Clear())
            Program.Click(Form.ButtonStorageGetList)
            Program.SelectItems(Form.ListBoxStorage, "Example Quest")
            ' Remove on the storage tab drops the title from the listing only; the Restore below
            ' still finds the stored copy.
            Program.Click(Form.ButtonStorageRemove)
            Assert.Equal("0", Form.LabelListCountStorage.Text)

            ' Restore copies the stored save back over a changed one, and the enabled custom path.
            File.WriteAllText(Program.Home & "/My Games/Example Quest/slot1.sav", "changed")
            ' Both live saves are changed, so the checks after Restore can only pass if the stored
            ' copies were written back.
            File.WriteAllText(Enabled & "/slot1.sav", "changed")
            Program.Click(Form.ButtonStorageGetList)
            Program.SelectItems(Form.ListBoxStorage, "Example Quest")
            Program.Click(Form.ButtonRestore)
            Assert.Equal("save", File.ReadAllText(Program.Home & "/My Games/Example Quest/slot1.sav"))
            Assert.Equal("custom", File.ReadAllText(Enabled & "/slot1.sav"))
            Assert.True(Form.ButtonRestore.Enabled)

            ' A custom path added since the last save has nothing stored: the controls come back.
            Program.UI(Sub() Form.ListBoxCustomPaths.Items.Add(Program.SaveFolder("Custom/New") & ">New>ENABLED"))
            Program.Click(Form.ButtonStorageGetList)
            Program.SelectItems(Form.ListBoxStorage, "Example Quest")
            Program.Click(Form.ButtonRestore)
            Assert.True(Form.ButtonRestore.Enabled)
        Finally
            ' Custom paths are cleared in Finally because other tests read the same list.
            Program.UI(Sub() Form.ListBoxCustomPaths.Items.Clear())
        End Try
    End Sub

    <Fact>
    Public Sub SaveAndLocalRemove_WithWarningsOn_AskFirst()
        TwoGamesOnly()
        Dim Storage As String = Program.NewStorage("Storage warned")
        Program.SetOption(Form.PictureBoxCheckbox2, "StateCheckboxEnableWarnings", True)
        Try
            GetList()
            Program.SelectItems(Form.ListBoxGames, "Example Quest")
            ' Answering No to the storage warning cancels Save: no Games folder appears in the new
            ' storage, and Save is enabled again.
            Dim Asked = Program.Answer("No")
            Program.Click(Form.ButtonSave)
            Assert.Equal({"WARNING : STORAGE"}, Asked)
            Assert.False(Directory.Exists(Storage & "/Games"))
            Assert.True(Form.ButtonSave.Enabled)

            Program.SelectItems(Form.ListBoxGames, "Example Quest")
            ' Answering Yes to the local remove warning deletes the game's save folder from disk
            ' and drops the title from the games list.
            Asked = Program.Answer("Yes")
            Program.Click(Form.ButtonLocalRemove)
            Assert.Equal({"WARNING : LOCAL REMOVE"}, Asked)
            Assert.False(Directory.Exists(Program.Home & "/My Games/Example Quest"))
            Assert.Equal({"Sky Arena (Steam)"}, Program.Items(Form.ListBoxGames))
        Finally
            Program.SetOption(Form.PictureBoxCheckbox2, "StateCheckboxEnableWarnings", False)
        End Try
    End Sub

    <Fact>
    Public Sub StorageSwitch_CyclesTheStorageModesAndRelists()
        TwoGamesOnly()
        Dim Storage As String = Program.NewStorage("Storage modes")
        Program.SaveFolder(Storage & "/FTP/Example Quest")
        Dim Modes As New List(Of String)
        Try
            ' Each click moves to the next mode in the cycle. StorageMode holds the mode in
            ' capitals and the button text names it. Only the FTP step checks the listing, because
            ' only Storage/FTP holds a game folder.
            For Each Expected In {"FTP storage", "Dropbox storage", "SkyDrive storage", "Local storage"}
                Program.Click(Form.ButtonStorageSwitch)
                Modes.Add(Program.Field("StorageMode"))
                Assert.Equal(Expected, Form.ButtonStorageSwitch.Text)
                If Expected = "FTP storage" Then Assert.Equal({"Example Quest"}, Program.Items(Form.ListBoxStorage))
            Next
        Finally
            ' Clicks go on until the mode is LOCAL again, so a test that fails partway does not
            ' leave later tests in another mode.
            Do Until CStr(Program.Field("StorageMode")) = "LOCAL"
                Program.Click(Form.ButtonStorageSwitch)
            Loop
        End Try
        Assert.Equal({"FTP", "DROPBOX", "SKYDRIVE", "LOCAL"}, Modes)
        ' Back in local mode, the new storage has no saved games, so the list shows only the
        ' placeholder.
        Assert.Equal({"No items found"}, Program.Items(Form.ListBoxStorage))
    End Sub

    <Fact>
    Public Sub PlaySafe_BacksUpListedGamesWhoseSaveChanged_AndShowsFailure()
        TwoGamesOnly()
        Dim Storage As String = Program.NewStorage("Storage playsafe")
        GetList()
        ' A 100 ms interval makes the timer fire soon. PlaySafeState is "IDLE" right after the
        ' menu click, and WaitFor polls until it reads "1", by which time the save is in storage.
        Program.UI(Sub() Form.TimerPlaySafe.Interval = 100)
        Program.UI(Sub() Form.PlaySafeToolStripMenuItem.PerformClick())
        Assert.Equal("IDLE", Program.Field("PlaySafeState"))
        Program.WaitFor(Function() CStr(Program.Field("PlaySafeState")) = "1")
        Assert.Equal("save", File.ReadAllText(Storage & "/Games/Example Quest/slot1.sav"))

        ' A save overwritten in place leaves its folder's time as it was: it is backed up all the same.
        Program.UI(Sub()
                       ' The stored file gets today's midnight time, and the live file is written
                       ' afterwards, so it is newer. Both folders are then given the same time, so
                       ' folder times alone show no change.
                       File.SetLastWriteTime(Storage & "/Games/Example Quest/slot1.sav", Date.Today)
                       File.WriteAllText(Program.Home & "/My Games/Example Quest/slot1.sav", "overwritten")
                       For Each Folder In {Program.Home & "/My Games/Example Quest", Storage & "/Games/Example Quest"}
                           Directory.SetLastWriteTime(Folder, Date.Today)
                       Next
                       Form.TimerPlaySafe.Interval = 100
                   End Sub)
        Program.WaitFor(Function() File.ReadAllText(Storage & "/Games/Example Quest/slot1.sav") = "overwritten")

        ' A storage place that cannot be written: the run fails and PlaySafe stops.
        Program.UI(Sub() Form.TextBoxStorageLocation.Text = Storage & "/Games/Example Quest/slot1.sav")
        Program.UI(Sub() Form.TimerPlaySafe.Interval = 100)
        Program.WaitFor(Function() CStr(Program.Field("PlaySafeState")) = "X")
        ' After the failure, state is "X" and the timer is disabled, so no further runs start.
        Assert.False(Form.TimerPlaySafe.Enabled)
        ' A further click on the menu item while the state is "X" leaves the state at "0".
        Program.UI(Sub() Form.PlaySafeToolStripMenuItem.PerformClick())
        Assert.Equal("0", Program.Field("PlaySafeState"))
    End Sub

    <Fact>
    Public Sub SelectionModeAndRightClick_ReachTheLists()
        TwoGamesOnly()
        ' The combo box choice is applied to every list checked here: games, ignore and storage.
        Program.UI(Sub() Form.ComboBoxSelectionMode.SelectedItem = "One")
        Assert.Equal(SelectionMode.One, Form.ListBoxGames.SelectionMode)
        Assert.Equal(SelectionMode.One, Form.ListBoxIgnore.SelectionMode)
        Program.UI(Sub() Form.ComboBoxSelectionMode.SelectedItem = "Multi Extended")
        Assert.Equal(SelectionMode.MultiExtended, Form.ListBoxStorage.SelectionMode)

        GetList()
        Program.SelectItems(Form.ListBoxGames, "Example Quest")
        ' As on the custom-paths list, releasing the right button clears the games list's
        ' selection, so nothing stays selected.
        Program.Raise(Form.ListBoxGames, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.Empty(Program.UI(Function() Form.ListBoxGames.SelectedItems.Cast(Of Object).ToList()))
    End Sub

End Class
