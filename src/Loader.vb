Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Brings back at start what MainForm_FormClosed saved, and names Steam's app folders. Both
''' methods are called by name through reflection and work on the MainForm default instance.
''' </summary>
Public Class Loader

    Private ConfigFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BraraVex Interactive\Savegame Manager\Config"

    Private Sub Loader_Load()
        ' FormClosed writes its three files into this folder but does not create it.
        If Not Directory.Exists(ConfigFolder) Then Directory.CreateDirectory(ConfigFolder)

        ' The twelve lines in the order FormClosed writes them. A short file leaves the defaults.
        If File.Exists(ConfigFolder & "\SGMPrefs.ini") Then
            Dim Prefs As String() = File.ReadAllLines(ConfigFolder & "\SGMPrefs.ini")
            If Prefs.Length >= 12 Then
                ' Manual, so that the saved place is not centred over again when the window shows.
                MainForm.StartPosition = FormStartPosition.Manual
                MainForm.Location = New Point(CInt(Prefs(0)), CInt(Prefs(1)))
                MainForm.TextBoxStorageLocation.Text = Prefs(2)
                MainForm.ComboBoxSelectionMode.SelectedItem = Prefs(3)
                MainForm.StateCheckboxAutoGetlist = CBool(Prefs(5))
                MainForm.StateCheckboxEnableWarnings = CBool(Prefs(6))
                MainForm.StateCheckboxHideSteamGames = CBool(Prefs(7))
                MainForm.StateCheckboxFullPlaySafe = CBool(Prefs(8))
                MainForm.StateCheckboxStartWindows = CBool(Prefs(10))
                MainForm.StateCheckboxOpenMenu = CBool(Prefs(11))
                ' The radio button's handler sets Skin and calls SkinChecker.
                CType(MainForm.GroupBoxConfigure.Controls("RadioButtonSkin" & Prefs(4)), RadioButton).Checked = True
                If CInt(Prefs(9)) <> -1 Then MainForm.ComboBoxDatabaseSelection.SelectedIndex = CInt(Prefs(9))
            End If
        End If

        ' One item a line.
        If File.Exists(ConfigFolder & "\CustomPaths.ini") Then MainForm.ListBoxCustomPaths.Items.AddRange(File.ReadAllLines(ConfigFolder & "\CustomPaths.ini"))
        If File.Exists(ConfigFolder & "\IgnoreList.ini") Then MainForm.ListBoxIgnore.Items.AddRange(File.ReadAllLines(ConfigFolder & "\IgnoreList.ini"))
        MainForm.LabelListCountCustomPaths.Text = MainForm.ListBoxCustomPaths.Items.Count
        MainForm.LabelListCountIgnored.Text = MainForm.ListBoxIgnore.Items.Count

        ' The translated texts of the language in Langue.
        Dim Language As New IniFile(Application.StartupPath & "\Language.ini")
        With MainForm
            .DYNTEXT_ListboxNoItemsFound = Language.ReadValue(.Langue, "ListboxNoItemsFound")
            ' UpdateChecker may have set the server's text already.
            If .DYNTEXT_OnlineInfo Is Nothing Then .DYNTEXT_OnlineInfo = Language.ReadValue(.Langue, "OnlineInfo")
            .DYNTEXT_Refresh = Language.ReadValue(.Langue, "Refresh")
            .DYNTEXT_SendMail = Language.ReadValue(.Langue, "SendMail")
            .DYNTEXT_SteamRestore = Language.ReadValue(.Langue, "SteamRestore")
            .DYNTEXT_SteamSave = Language.ReadValue(.Langue, "SteamSave")
            .DYNTEXT_StorageModeLocal = Language.ReadValue(.Langue, "StorageModeLocal")
            .DYNTEXT_StorageModeFTP = Language.ReadValue(.Langue, "StorageModeFTP")
            .DYNTEXT_StorageModeDropbox = Language.ReadValue(.Langue, "StorageModeDropbox")
            .DYNTEXT_StorageModeSkyDrive = Language.ReadValue(.Langue, "StorageModeSkyDrive")
            .DYNTEXT_ToolStripFTP = Language.ReadValue(.Langue, "ToolStripFTP")
            .DYNTEXT_ToolStripConfig = Language.ReadValue(.Langue, "ToolStripConfigure")
            .DYNTEXT_ToolStripDropbox = Language.ReadValue(.Langue, "ToolStripDropbox")
            .DYNTEXT_ToolStripSkyDrive = Language.ReadValue(.Langue, "ToolStripSkyDrive")
            .DYNTEXT_ToolStripPlaySafe = Language.ReadValue(.Langue, "ToolStripPlaySafe")
        End With

        ' "Get lists on startup": the two Get list handlers, called by name as PerformClick does
        ' nothing while the window, or the Storage tab, is not shown yet.
        If MainForm.StateCheckboxAutoGetlist = True Then
            For Each Handler As String In {"ButtonGetList_Click", "ButtonStorageGetList_Click"}
                GetType(MainForm).InvokeMember(Handler, Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, MainForm, {Nothing, EventArgs.Empty})
            Next
        End If
        ' "Open menu on start", as PictureBoxMenu_Click opens it; SkinChecker sets the pictures.
        If MainForm.StateCheckboxOpenMenu = True Then
            MainForm.TimerOpenMenu.Enabled = True
            MainForm.MenuState = True
        End If
        MainForm.SkinChecker()
    End Sub

    ''' <summary>
    ''' Shows each app ID of the Steam Cloud list with its game's name, from the "name" value of
    ''' Steam's manifest SteamApps\appmanifest_ID.acf. An ID without a manifest stays as it is.
    ''' </summary>
    Private Sub SteamConverter()
        Dim Apps As ListBox.ObjectCollection = MainForm.ListBoxSteamCloud.Items
        For i As Integer = 0 To Apps.Count - 1
            Dim Manifest As String = MainForm.LabelSteamPath.Text & "\SteamApps\appmanifest_" & Apps(i).ToString & ".acf"
            If File.Exists(Manifest) Then
                Dim Name As Match = Regex.Match(File.ReadAllText(Manifest), """name""\s+""([^""]*)""")
                If Name.Success Then Apps(i) = Apps(i).ToString & " - " & Name.Groups(1).Value
            End If
        Next
    End Sub

End Class
