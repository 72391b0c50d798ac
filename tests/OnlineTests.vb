Imports System.Xml.Linq

<Collection("Program")>
Public Class OnlineTests

    Private Shared Function Form() As PelviRel.MainForm
        Return Program.Form
    End Function

    <Fact>
    Public Sub UpdateCheck_ShowsANewVersion_AndNotTheProgramsOwn()
        ' Writing 2.4, the version the program's mail subject carries, makes the online version
        ' equal the program's own, so no update should be offered.
        Dim Version As String = Path.Combine(Program.Stubs, "web/Savegame Manager/SGMfileversion.txt")
        File.WriteAllText(Version, "2.4")
        Try
            Program.Restart()
            ' Field reads the private field by reflection, and once it is set the check has run;
            ' the half-second sleep gives the updater time to move before its position is read.
            Program.WaitFor(Function() Program.Field("UpdateVersionName") IsNot Nothing)
            Threading.Thread.Sleep(500)
            Assert.Equal("Update", Form.GroupBoxUpdater.Text)
            ' 498 is where the box is expected to stay with no update; an offered update is
            ' expected at 420, and a finished download at 500.
            Assert.Equal(498, Form.GroupBoxUpdater.Location.Y)
        Finally
            ' Puts 2.5 back in Finally so later tests always see a new version on offer.
            File.WriteAllText(Version, "2.5")
        End Try
        Program.Restart()
        Program.WaitFor(Function() Form.GroupBoxUpdater.Location.Y = 420)
        Assert.Equal("New version (2.5)", Form.GroupBoxUpdater.Text)
        Program.WaitFor(Function() Form.LabelOnlineInfo.Text = "Info : Savegame Manager 2.5 is out !")
        Assert.Equal(Form.LabelOnlineInfo.Text, Form.DYNTEXT_OnlineInfo)
    End Sub

    <Fact>
    Public Sub Download_PutsTheRenamedUpdateBesideTheProgram_WithADesktopShortcut()
        ' Waits until the update is offered, which a test that runs first may not yet have seen.
        Program.WaitFor(Function() Form.GroupBoxUpdater.Location.Y = 420)
        Dim Renamed As String = Path.Combine(Program.Folder, "Savegame Manager 2.5.exe")
        Dim Shortcut As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "Savegame Manager.lnk")
        If File.Exists(Renamed) Then File.Delete(Renamed)
        ' A failed download (the server lacks the file) is told, installs nothing and can be tried again.
        Dim Update As String = Path.Combine(Program.Stubs, "web/Savegame Manager/SGMnewver.exe")
        ' Renaming the update aside leaves the server without the file; it is moved back in
        ' Finally even if the wait fails.
        File.Move(Update, Update & ".away")
        Try
            Dim Told = Program.Answer("OK")
            Program.UI(Sub() Form.ButtonDownloadUpdate.PerformClick())
            Program.WaitFor(Function() Told.Count = 1)
        Finally
            File.Move(Update & ".away", Update)
        End Try
        Assert.False(File.Exists(Renamed))
        Assert.False(File.Exists(Shortcut))
        Assert.True(Form.ButtonDownloadUpdate.Visible)
        Program.UI(Sub() Form.ButtonDownloadUpdate.PerformClick())
        Program.WaitFor(Function() Form.GroupBoxUpdater.Location.Y = 500)
        ' The download must match the server's file and be stored under the new name, with no
        ' SGMnewver.exe left behind.
        Assert.Equal(File.ReadAllText(Path.Combine(Program.Stubs, "web/Savegame Manager/SGMnewver.exe")), File.ReadAllText(Renamed))
        Assert.False(File.Exists(Path.Combine(Program.Folder, "SGMnewver.exe")))
        Assert.Equal("Savegame Manager 2.5.exe Downloaded!", Form.Text)
        ' The shortcut target joins the folder and the file name with a backslash after trimming
        ' the folder's trailing slash: "/x/bin/" gives "TargetPath=/x/bin\Savegame Manager
        ' 2.5.exe".
        Assert.Contains("TargetPath=" & Program.Folder.TrimEnd("/"c) & "\Savegame Manager 2.5.exe", File.ReadAllText(Shortcut))
    End Sub

    <Fact>
    Public Sub DatabaseSelection_DownloadsEachOnlineDatabase_AndLocalExtractsTheEmbeddedOne()
        Program.SaveFolder("Harbor Tycoon/Saves")
        Program.SaveFolder(".config/FrostRunner")
        Program.UI(Sub() Form.ListBoxIgnore.Items.Clear())
        Program.UI(Sub() Form.TabControl1.SelectedTab = Form.TabPageGames)
        ' Each tuple holds a database index, a game it must list, a game it must not list and its
        ' count line; index 1 lists Harbor Tycoon and index 2 lists Frost Runner, each counting 6.
        For Each Database In {(1, "Harbor Tycoon", "Frost Runner", "(SGM database): 6"), (2, "Frost Runner", "Harbor Tycoon", "(savesdb.example database): 6")}
            Program.UI(Sub() Form.ComboBoxDatabaseSelection.SelectedIndex = Database.Item1)
            Assert.Contains(Database.Item2, Program.Items(Form.ListBoxGames))
            Assert.DoesNotContain(Database.Item3, Program.Items(Form.ListBoxGames))
            Assert.Contains(Database.Item4, Form.RichTextBoxSupportedGames.Text)
        Next
        Program.UI(Sub() Form.ComboBoxDatabaseSelection.SelectedIndex = 0)
        ' Index 0 is the local database, whose extracted file at DatabaseLocation must hold 5 Game
        ' elements.
        Assert.Equal(5, XDocument.Load(CStr(Program.Field("DatabaseLocation"))).Descendants("Game").Count())
        ' Twenty seconds on, the online info is shown again, set on the UI thread.
        Program.CrossThreadChecked(Sub()
                                       ' A 25-second limit leaves room beyond the twenty seconds,
                                       ' and the extra second keeps the cross-thread check on in
                                       ' case a write comes late.
                                       Program.WaitFor(Function() Form.LabelOnlineInfo.Text = Form.DYNTEXT_OnlineInfo, 25)
                                       Threading.Thread.Sleep(1000)
                                   End Sub)
    End Sub

End Class
