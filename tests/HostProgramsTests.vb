Imports Microsoft.Win32

''' <summary>
''' The Program collection shares one running window among its test classes, so anything a test
''' changes, such as the storage location, is still there for the next test unless it is set back.
''' </summary>
<Collection("Program")>
Public Class HostProgramsTests

    ''' <summary>
    ''' Read on each call rather than cached, because Restart assigns a new window to Program.Form.
    ''' </summary>
    Private Shared Function Form() As PelviRel.MainForm
        Return Program.Form
    End Function

    <Fact>
    Public Sub SteamCloud_ListsTheIdAndItsNamedApps_SavesAndRestores()
        Dim Steam As String = Program.StandIns & "/Steam"
        Assert.Equal(Steam, Form.LabelSteamPath.Text)
        Dim Storage As String = Program.NewStorage("Storage steam")
        Program.UI(Sub()
                       Form.TabControl1.SelectedTab = Form.TabPageSteamCloud
                       Form.ComboBoxSteamFromList.SelectedItem = "Steam Cloud"
                   End Sub)
        Assert.Equal({"12345678"}, Program.Items(Form.ComboBoxSteamID))
        Program.UI(Sub() Form.ComboBoxSteamID.SelectedIndex = 0)
        ' Sorted before comparing so that the order the list shows does not matter; app 440 shows
        ' a name and 730 shows only its id.
        Assert.Equal({"440 - Fortress Example", "730"}, Program.Items(Form.ListBoxSteamCloud).OrderBy(Function(i) i))
        Assert.Equal("2", Form.LabelListCountSteamCloud.Text)
        Assert.Equal("Save", Form.ButtonSteamSaveRestore.Text)

        ' The save copies the app's remote files to Storage/Steam/<id>/<app>/remote, and the list
        ' is expected to be empty afterwards.
        Program.Click(Form.ButtonSteamSaveRestore)
        Assert.Equal("440", File.ReadAllText(Storage & "/Steam/12345678/440/remote/cloud.sav"))
        Assert.Empty(Program.Items(Form.ListBoxSteamCloud))

        ' Overwriting the live file means the restore can only pass if it copies the stored "440"
        ' back over "changed".
        File.WriteAllText(Steam & "/userdata/12345678/440/remote/cloud.sav", "changed")
        Program.UI(Sub() Form.ComboBoxSteamFromList.SelectedItem = "SGM Storage")
        Assert.Equal({"12345678"}, Program.Items(Form.ComboBoxSteamID))
        Program.UI(Sub() Form.ComboBoxSteamID.SelectedIndex = 0)
        Assert.Equal("Restore", Form.ButtonSteamSaveRestore.Text)
        Program.Click(Form.ButtonSteamSaveRestore)
        Assert.Equal("440", File.ReadAllText(Steam & "/userdata/12345678/440/remote/cloud.sav"))

        ' A save that cannot be written (the storage is a file) is told.
        Program.UI(Sub()
                       Form.TextBoxStorageLocation.Text = Storage & "/Steam/12345678/440/remote/cloud.sav"
                       Form.ComboBoxSteamFromList.SelectedItem = "Steam Cloud"
                       Form.ComboBoxSteamID.SelectedIndex = 0
                   End Sub)
        ' Answer must be set up before the click, because its timer on the UI thread is what
        ' clicks OK on the message the save shows.
        Dim Told = Program.Answer("OK")
        Program.Click(Form.ButtonSteamSaveRestore)
        Program.WaitFor(Function() Told.Count = 1)
        ' Sets the storage back to the folder so later tests do not write to a file path.
        Program.UI(Sub() Form.TextBoxStorageLocation.Text = Storage)
    End Sub

    <Fact>
    Public Sub StartWithWindows_WritesTheRunValue_AndRemovesIt()
        ' SetOption clicks the box only when the state field differs, so the test works whichever
        ' way the option started.
        Program.SetOption(Form.PictureBoxCheckbox6, "StateCheckboxStartWindows", True)
        Dim Run As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        Assert.Equal(Application.ExecutablePath, Run.GetValue("Savegame_Manager"))
        Program.SetOption(Form.PictureBoxCheckbox6, "StateCheckboxStartWindows", False)
        ' Turning the option off must delete the value, not blank it, so GetValue returns Nothing.
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("Savegame_Manager"))
    End Sub

    <Fact>
    Public Sub DropboxAndSkyDrive_RefuseWithoutTheirClient_ElseCopyTheListedGamesOnTheirTimer()
        ' With no client running, each menu item must show exactly one message and leave its timer
        ' off.
        For Each Toggle In {(Form.DropboxToolStripMenuItem, Form.TimerDropbox), (Form.SkyDriveToolStripMenuItem, Form.TimerSkyDrive)}
            Dim Told = Program.Answer("OK")
            Program.Raise(Toggle.Item1, "OnClick")
            Assert.Single(Told)
            Assert.False(Toggle.Item2.Enabled)
        Next

        Dim Clients As New List(Of Process)
        For Each Client In {"Dropbox", "SkyDrive"}
            ' Each client runs from the StandIns folder with its own .exe path as its argument,
            ' and the wait below takes the files they write as the sign that both are up.
            Clients.Add(Process.Start(New ProcessStartInfo(Program.StandIns & "/" & Client, """" & Program.StandIns & "/" & Client & ".exe""") With {.UseShellExecute = False}))
        Next
        Try
            Program.WaitFor(Function() File.Exists(Program.Home & "/.config/Dropbox/host.db") And File.Exists(Program.Home & "/.mono/registry/CurrentUser/software/microsoft/skydrive/values.xml"))
            Program.Restart()
            Program.SaveFolder("My Games/Example Quest")
            Program.UI(Sub() Form.ListBoxIgnore.Items.Clear())
            Program.Click(Form.ButtonGetList)
            For Each Toggle In {(Form.DropboxToolStripMenuItem, Form.TimerDropbox, "Dropbox"), (Form.SkyDriveToolStripMenuItem, Form.TimerSkyDrive, "SkyDrive")}
                ' A 100 ms interval lets a timer copy happen within WaitFor's 20 seconds; the
                ' second click turns the timer off again so it does not run on in later tests.
                Program.UI(Sub() Toggle.Item2.Interval = 100)
                Program.UI(Sub() Toggle.Item1.PerformClick())
                Assert.True(Toggle.Item2.Enabled)
                Program.WaitFor(Function() File.Exists(Program.Home & "/" & Toggle.Item3 & "/Savegame Manager/Example Quest/slot1.sav"))
                Program.UI(Sub() Toggle.Item1.PerformClick())
                Assert.False(Toggle.Item2.Enabled)
            Next
        Finally
            ' Kills both clients even when a wait has timed out.
            Clients.ForEach(Sub(Client) Client.Kill())
        End Try
    End Sub

End Class
