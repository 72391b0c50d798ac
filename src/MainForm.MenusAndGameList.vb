Imports System.IO
Imports System.Threading
Imports Microsoft.Win32
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.XPath


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'SKYDRIVE -------------------------------
    Private Sub SkyDriveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SkyDriveToolStripMenuItem.Click
        ' Turning on needs a process whose name starts with "SkyDrive" (see IsProcessRunning). The
        ' icon shows the state, and TimerSkyDrive, whose tick starts a SkyDrive thread and then
        ' repeats every 5 minutes, runs only while enabled.
        If SkyDriveEnabled = False Then
            If IsProcessRunning("SkyDrive") = True Then
                SkyDriveEnabled = True
                SkyDriveToolStripMenuItem.Image = My.Resources.Icon_SkyDrive_1
                TimerSkyDrive.Enabled = True
                Exit Sub
            Else
                MsgBox("ERROR : Microsoft SkyDrive is not running." + vbCrLf + "Please run SkyDrive or download it from :" + vbCrLf + "https://skydrive.live.com/")
                Exit Sub
            End If
        End If
        ' Reached only when the flag was already True, since both branches above exit.
        If SkyDriveEnabled = True Then
            SkyDriveEnabled = False
            SkyDriveToolStripMenuItem.Image = My.Resources.Icon_SkyDrive_0
            TimerSkyDrive.Enabled = False

            Exit Sub
        End If
    End Sub

    'CONFIGURATION---------------------------------------------------------------------------------------------------------------
    Private Sub ConfigureToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConfigureToolStripMenuItem.Click
        ' Skipped while TimerCloseForm is still narrowing the window, so this click does not start
        ' TimerOpenForm against it.
        If TimerCloseForm.Enabled = True Then Exit Sub
        TimerOpenForm.Enabled = True
        ' Configure and the shared GroupBoxOther use the same place; the handlers below show one
        ' and hide the other.
        GroupBoxConfigure.Visible = True
        GroupBoxOther.Visible = False
        Exit Sub
    End Sub

    'INFORMATION---------------------------------------------------------------------------------------------------------------
    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        If TimerCloseForm.Enabled = True Then Exit Sub
        TimerOpenForm.Enabled = True
        GroupBoxConfigure.Visible = False
        GroupBoxOther.Visible = True
        ' GroupBoxOther takes the Configure box's place and size, so it fills the same area of the
        ' widened window.
        GroupBoxOther.Location = New Point(GroupBoxConfigure.Location.X, GroupBoxConfigure.Location.Y)
        GroupBoxOther.Size = GroupBoxConfigure.Size
        ' The About text sits in its own box and is copied into the shared RichTextBoxOther. The
        ' mail controls are hidden because only the Contact page uses them.
        RichTextBoxOther.Text = RichTextBoxAbout.Text
        RichTextBoxOther.Visible = True
        LabelMailSubject.Visible = False
        ComboBoxContact.Visible = False
        RichTextboxContact.Visible = False
        ButtonSendMail.Visible = False
        Exit Sub
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        If TimerCloseForm.Enabled = True Then Exit Sub
        TimerOpenForm.Enabled = True
        GroupBoxConfigure.Visible = False
        GroupBoxOther.Visible = True
        GroupBoxOther.Location = New Point(GroupBoxConfigure.Location.X, GroupBoxConfigure.Location.Y)
        GroupBoxOther.Size = GroupBoxConfigure.Size
        ' Same steps as About, with the help text.
        RichTextBoxOther.Text = RichTextBoxHelp.Text
        RichTextBoxOther.Visible = True
        LabelMailSubject.Visible = False
        ComboBoxContact.Visible = False
        RichTextboxContact.Visible = False
        ButtonSendMail.Visible = False
        Exit Sub
    End Sub

    Private Sub ContactToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ContactToolStripMenuItem.Click
        If TimerCloseForm.Enabled = True Then Exit Sub
        TimerOpenForm.Enabled = True
        GroupBoxConfigure.Visible = False
        GroupBoxOther.Visible = True
        GroupBoxOther.Location = New Point(GroupBoxConfigure.Location.X, GroupBoxConfigure.Location.Y)
        GroupBoxOther.Size = GroupBoxConfigure.Size
        ' The Contact page hides the shared text box and shows the subject list, the template box
        ' and the send button instead.
        RichTextBoxOther.Visible = False
        LabelMailSubject.Visible = True
        ComboBoxContact.Visible = True
        RichTextboxContact.Visible = True
        ButtonSendMail.Visible = True
        Exit Sub
    End Sub

    Private Sub SupportedGamesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SupportedGamesToolStripMenuItem.Click
        If TimerCloseForm.Enabled = True Then Exit Sub
        TimerOpenForm.Enabled = True
        GroupBoxConfigure.Visible = False
        GroupBoxOther.Visible = True
        GroupBoxOther.Location = New Point(GroupBoxConfigure.Location.X, GroupBoxConfigure.Location.Y)
        GroupBoxOther.Size = GroupBoxConfigure.Size
        ' DownloadDatabase replaces this text when an online database brings its own supported
        ' games file.
        RichTextBoxOther.Text = RichTextBoxSupportedGames.Text
        RichTextBoxOther.Visible = True
        LabelMailSubject.Visible = False
        ComboBoxContact.Visible = False
        RichTextboxContact.Visible = False
        ButtonSendMail.Visible = False
        Exit Sub
    End Sub

    'DONATE---------------------------------------------------------------------------------------------------------------
    Private Sub DonateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        ' Langue holds the code MainForm_Load derives from the installed UI culture. Only "FRA"
        ' gets French and every other language gets English. Both branches open the donation page
        ' in the default browser, differing only in the locale parameter.
        If Langue = "FRA" Then
            MsgBox("Merci pour votre soutient!", 0, "ExampleSoft")
            Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=YOUR_PAYPAL_BUTTON_ID&lc=FR&item_name=ExampleSoft&currency_code=EUR&bn=PP%2dDonationsBF%3abtn_donate_LG%2egif%3aNonHosted")
        Else
            MsgBox("Thank you for your support!", 0, "ExampleSoft")
            Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=YOUR_PAYPAL_BUTTON_ID&lc=GB&item_name=ExampleSoft&currency_code=EUR&bn=PP%2dDonationsBF%3abtn_donate_LG%2egif%3aNonHosted")
        End If
    End Sub

    'SELECT STORAGE FOLDER------------------------------------------------------------------------------------------------------
    Private Sub TextBoxStorageLocation_Click(sender As System.Object, e As System.EventArgs) Handles TextBoxStorageLocation.Click
        ' The dialog opens at the current storage path, and Cancel keeps the text. Update_Path
        ' uses this folder for %STORAGE%, and FTPForm uses it as the parent of \FTP\.
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialog1.SelectedPath = TextBoxStorageLocation.Text
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBoxStorageLocation.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    'DYNAMIC TEXT----------------------------------------------------------------------------------------------------------------
    Private Sub PlaySafeToolStripMenuItem_MouseHover(sender As System.Object, e As System.EventArgs) Handles PlaySafeToolStripMenuItem.MouseHover
        ' The DYNTEXT_ strings come from Language.ini through Loader. Each MouseLeave below puts
        ' back DYNTEXT_OnlineInfo, the label's resting text.
        LabelOnlineInfo.Text = DYNTEXT_ToolStripPlaySafe
        Exit Sub
    End Sub


    Private Sub PlaySafeToolStripMenuItem_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PlaySafeToolStripMenuItem.MouseLeave
        LabelOnlineInfo.Text = DYNTEXT_OnlineInfo
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same hover and leave pattern as PlaySafe, with the FTP text.
    ''' </summary>
    Private Sub FTPToolStripMenuItem_MouseHover(sender As System.Object, e As System.EventArgs) Handles FTPToolStripMenuItem.MouseHover
        LabelOnlineInfo.Text = DYNTEXT_ToolStripFTP
        Exit Sub
    End Sub

    Private Sub FTPToolStripMenuItem_MouseLeave(sender As System.Object, e As System.EventArgs) Handles FTPToolStripMenuItem.MouseLeave
        LabelOnlineInfo.Text = DYNTEXT_OnlineInfo
    End Sub

    Private Sub DropboxToolStripMenuItem_MouseHover(sender As System.Object, e As System.EventArgs) Handles DropboxToolStripMenuItem.MouseHover
        LabelOnlineInfo.Text = DYNTEXT_ToolStripDropbox
        Exit Sub
    End Sub

    Private Sub DropboxToolStripMenuItem_MouseLeave(sender As System.Object, e As System.EventArgs) Handles DropboxToolStripMenuItem.MouseLeave
        LabelOnlineInfo.Text = DYNTEXT_OnlineInfo
        Exit Sub
    End Sub

    Private Sub SkyDriveToolStripMenuItem_MouseHover(sender As System.Object, e As System.EventArgs) Handles SkyDriveToolStripMenuItem.MouseHover
        LabelOnlineInfo.Text = DYNTEXT_ToolStripSkyDrive
        Exit Sub
    End Sub

    Private Sub SkyDriveToolStripMenuItem_MouseLeave(sender As System.Object, e As System.EventArgs) Handles SkyDriveToolStripMenuItem.MouseLeave
        LabelOnlineInfo.Text = DYNTEXT_OnlineInfo
        Exit Sub
    End Sub


    ''' <summary>
    ''' Same pattern, with the Configure text.
    ''' </summary>
    Private Sub ConfigureToolStripMenuItem_MouseHover(sender As System.Object, e As System.EventArgs) Handles ConfigureToolStripMenuItem.MouseHover
        LabelOnlineInfo.Text = DYNTEXT_ToolStripConfig
        Exit Sub
    End Sub

    Private Sub ConfigureToolStripMenuItem_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ConfigureToolStripMenuItem.MouseLeave
        LabelOnlineInfo.Text = DYNTEXT_OnlineInfo
        Exit Sub
    End Sub

    'THEMES--------------------------------------------------------------------------------------------------------------------------
    Private Sub RadioButtonSkinSpring_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonSkinSpring.CheckedChanged
        ' Runs on every CheckedChanged, also when this button is being cleared, as it does not
        ' read Checked. FormClosed saves Skin, and Loader checks the button named
        ' "RadioButtonSkin" & Skin, so each value must match its button's name suffix.
        Skin = "Spring"
        SkinChecker()
        Exit Sub
    End Sub
    Private Sub RadioButtonSkinSummer_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonSkinSummer.CheckedChanged
        Skin = "Summer"
        SkinChecker()
        Exit Sub
    End Sub


    Private Sub RadioButtonSkinAutumn_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonSkinAutumn.CheckedChanged
        Skin = "Autumn"
        SkinChecker()
        Exit Sub
    End Sub


    Private Sub RadioButtonSkinWinter_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonSkinWinter.CheckedChanged
        Skin = "Winter"
        SkinChecker()
        Exit Sub
    End Sub
    'ENABLE / DISABLE ALL CONTROLES--------------------------------------------------------------------------------------------------
    Private Sub DisableChanges()
        ' Locks the lists and buttons that start or change saves while the database is rewritten
        ' or downloaded, and shows the progress pictures. EnableChanges undoes each step.
        ListBoxGames.Enabled = False
        ListBoxStorage.Enabled = False
        ListBoxIgnore.Enabled = False
        ButtonSave.Enabled = False
        ButtonRestore.Enabled = False
        TextBoxStorageLocation.Enabled = False
        TrackBarProgress.Visible = True
        PictureBoxProgressUpper.Visible = True
        PictureBoxProgressbarBack.Visible = True
    End Sub

    Private Sub EnableChanges()
        ' Runs on the calling thread. For ExtractDatabase and DownloadDatabase called from
        ' handlers or MainForm_Load this is the UI thread, so the window does not respond for that
        ' half second.
        Thread.Sleep(500)
        ListBoxGames.Enabled = True
        ListBoxStorage.Enabled = True
        ListBoxIgnore.Enabled = True
        ButtonSave.Enabled = True
        ButtonRestore.Enabled = True
        TextBoxStorageLocation.Enabled = True
        TrackBarProgress.Visible = False
        ' Value is reset before Maximum drops to 1. The Value change raises
        ' TrackBarProgress_ValueChanged, which shrinks the upper picture.
        TrackBarProgress.Value = 0
        TrackBarProgress.Maximum = 1
        PictureBoxProgressbarBack.Visible = False
        PictureBoxProgressUpper.Visible = False
    End Sub

    Private Sub TrackBarProgress_ValueChanged(sender As System.Object, e As System.EventArgs) Handles TrackBarProgress.ValueChanged
        Dim min = TrackBarProgress.Minimum
        Dim max = TrackBarProgress.Maximum
        Dim val = TrackBarProgress.Value
        ' Fraction of the range done. With Minimum 0, Maximum 4 and Value 1 it is 0.25, so over a
        ' 400 px back picture the upper one gets 400 × 0.25 − 8 = 92 px. The 8 px are taken off at
        ' every value.
        Dim per As Decimal = (val - min) / (max - min)
        PictureBoxProgressUpper.Width = Convert.ToInt32(((PictureBoxProgressbarBack.Width * per) - (8)))
    End Sub

    'Contact page-----------------------------------------------------------------------------------------------------------------

    Private Sub ComboBoxContact_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxContact.SelectedIndexChanged

        ' Each known subject replaces the whole text box with its template, dropping anything
        ' typed. A subject not listed here leaves the text as it is.
        If ComboBoxContact.Text = "Apply to join team" Then
            RichTextboxContact.Text = "Your Email : " + vbCrLf + vbCrLf + "Your skills (graphics, coding...) : " + vbCrLf + vbCrLf + "State you desire (Coder, Designer, Graphics, Beta...) : " + vbCrLf + vbCrLf + "Little presentation of yourself : "
        End If
        If ComboBoxContact.Text = "Contact" Then
            RichTextboxContact.Text = "Your Email : " + vbCrLf + vbCrLf + "Your text : "
        End If
        If ComboBoxContact.Text = "Report a bug" Then
            RichTextboxContact.Text = "Your Email : " + vbCrLf + vbCrLf + "Description : "
        End If
        If ComboBoxContact.Text = "Request a feature" Then
            RichTextboxContact.Text = "Your Email : " + vbCrLf + vbCrLf + "The feature you would like to add : "
        End If
        If ComboBoxContact.Text = "Request a game" Then
            RichTextboxContact.Text = "Your Email : " + vbCrLf + vbCrLf + "Game to add : " + vbCrLf + vbCrLf + "Savegame Path (optional) : "
        End If
    End Sub

    'Selection mode change-----------------------------------------------------------------------------------------------------
    Private Sub ComboBoxSelectionMode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxSelectionMode.SelectedIndexChanged
        ' SelectedItem is the item text, compared as a string, and the same mode goes to all four
        ' lists. FormClosed saves this text and Loader selects it again at start. Text matching
        ' none of the three keeps the current modes.
        If ComboBoxSelectionMode.SelectedItem = "One" Then
            ListBoxGames.SelectionMode = SelectionMode.One
            ListBoxStorage.SelectionMode = SelectionMode.One
            ListBoxCustomPaths.SelectionMode = SelectionMode.One
            ListBoxIgnore.SelectionMode = SelectionMode.One
        End If
        If ComboBoxSelectionMode.SelectedItem = "Multi Simple" Then
            ListBoxGames.SelectionMode = SelectionMode.MultiSimple
            ListBoxStorage.SelectionMode = SelectionMode.MultiSimple
            ListBoxCustomPaths.SelectionMode = SelectionMode.MultiSimple
            ListBoxIgnore.SelectionMode = SelectionMode.MultiSimple
        End If
        If ComboBoxSelectionMode.SelectedItem = "Multi Extended" Then
            ListBoxGames.SelectionMode = SelectionMode.MultiExtended
            ListBoxStorage.SelectionMode = SelectionMode.MultiExtended
            ListBoxCustomPaths.SelectionMode = SelectionMode.MultiExtended
            ListBoxIgnore.SelectionMode = SelectionMode.MultiExtended
        End If
    End Sub

    'Database selection (change database)-----------------------------------------------------------------------------------------
    Private Sub ComboBoxDatabaseSelection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxDatabaseSelection.SelectedIndexChanged

        'LOCAL DATABASE EMBARDEED ON .NET PROGRAM
        If ComboBoxDatabaseSelection.SelectedIndex = 0 Then
            ' Index 0 writes the embedded database back to DatabaseLocation without refreshing the
            ' games list. Index -1 (nothing selected) matches no branch. Loader's restore of the
            ' saved index raises this handler when it changes the index.
            Call ExtractDatabase()
        End If

        'FIRST ONLINE DATABASE
        If ComboBoxDatabaseSelection.SelectedIndex = 1 Then
            ' Both URLs must be set before DownloadDatabase, which reads them from these fields.
            DatabaseURL = "http://www.softwares.examplesoft.example/Savegame%20Manager/Database.xml"
            SupportedgamesURL = "http://www.softwares.examplesoft.example/Savegame%20Manager/DatabaseCount.txt"
            LabelOnlineInfo.Text = ("Database powered by www.examplesoft.example")
            ' The credit line stays for 20 seconds, then ResetOnlineTextLater restores the resting
            ' text. Meanwhile the download below runs on the UI thread.
            Call ResetOnlineText()
            Call DownloadDatabase()
        End If

        'SECOND ONLINE DATABASE
        If ComboBoxDatabaseSelection.SelectedIndex = 2 Then
            DatabaseURL = "http://savesdb.example/moderator/files/Database.xml"
            SupportedgamesURL = "http://savesdb.example/moderator/files/DatabaseCount.txt"
            LabelOnlineInfo.Text = ("Database powered by savesdb.example")
            Call ResetOnlineText()
            Call DownloadDatabase()
        End If

    End Sub


    Sub ResetOnlineText() 'START FIRST THREAD
        ' A new thread per call keeps the 20 s Sleep off the UI thread. Two quick database changes
        ' start two threads, and each restores the text after its own 20 s.
        Dim ResetThread As New Thread(AddressOf ResetOnlineTextLater)
        ResetThread.Start()
        Exit Sub
    End Sub
    Sub ResetOnlineTextLater() 'FIRST THREAD SUBPROCES
        Thread.Sleep(20000)
        'On the UI thread, which the label belongs to, unless the window has been closed meanwhile.
        If LabelOnlineInfo.IsHandleCreated Then LabelOnlineInfo.Invoke(New MethodInvoker(Sub() LabelOnlineInfo.Text = DYNTEXT_OnlineInfo))
        Exit Sub
    End Sub

    'SWITCH DROPBOX/FTP/LOCAL STORAGE------------------------------------------------------------------------------------------------
    Private Sub ButtonStorageSwitch_Click(sender As System.Object, e As System.EventArgs) Handles ButtonStorageSwitch.Click
        ' Cycles LOCAL → FTP → DROPBOX → SKYDRIVE → LOCAL. The mode is set before the click so the
        ' Storage list is rebuilt for the new mode. PerformClick raises nothing while that button
        ' cannot be selected, for example when it is hidden or disabled.
        If StorageMode = "LOCAL" Then
            StorageMode = "FTP"
            ButtonStorageGetList.PerformClick()
            ButtonStorageSwitch.Text = DYNTEXT_StorageModeFTP
            Exit Sub
        End If
        If StorageMode = "FTP" Then
            StorageMode = "DROPBOX"
            ButtonStorageGetList.PerformClick()
            ButtonStorageSwitch.Text = DYNTEXT_StorageModeDropbox
            Exit Sub
        End If
        If StorageMode = "DROPBOX" Then
            StorageMode = "SKYDRIVE"
            ButtonStorageGetList.PerformClick()
            ButtonStorageSwitch.Text = DYNTEXT_StorageModeSkyDrive
            Exit Sub
        End If
        If StorageMode = "SKYDRIVE" Then
            StorageMode = "LOCAL"
            ButtonStorageGetList.PerformClick()
            ButtonStorageSwitch.Text = DYNTEXT_StorageModeLocal
            Exit Sub
        End If
        ' Reached only when StorageMode holds none of the four values, since each branch exits.
        LabelListCountGames.Text = CStr(ListBoxGames.Items.Count)
    End Sub
    'Right click on listbox set selection to nothing---------------------------------------------------------------------------------
    Private Sub ListBoxGames_RightClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ListBoxGames.MouseUp
        ' A right click clears the selection instead of selecting the item under the pointer.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ListBoxGames.SelectedItem = Nothing
        End If
    End Sub

    Private Sub ListBoxStorage_RightClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ListBoxStorage.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ListBoxStorage.SelectedItem = Nothing
        End If
    End Sub

    Private Sub ListBoxIgnore_RightClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ListBoxIgnore.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ListBoxIgnore.SelectedItem = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Besides clearing the selection, this disables the four buttons that act on a selected custom
    ''' path.
    ''' </summary>
    Private Sub ListBoxCustomPaths_RightClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ListBoxCustomPaths.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ListBoxCustomPaths.SelectedItem = Nothing
            ButtonCustomDelete.Enabled = False
            ButtonCustomDisable.Enabled = False
            ButtonCustomEnable.Enabled = False
            ButtonCustomRequest.Enabled = False
        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------
    '---FUNCTIONS-
    '--EXTRACT a new database to local on localdata------------------------------------------------------------------------------------------------
    Sub ExtractDatabase()
        ' The controls are locked around the write so Save and Restore cannot start while the file
        ' is replaced.
        DisableChanges()
        Try
            ' The StreamWriter replaces any file at DatabaseLocation with the embedded text plus a
            ' line break. A failure is only written to the console.
            Using outfile As New StreamWriter(DatabaseLocation)
                outfile.WriteLine(My.Resources.Database.ToString())
            End Using
        Catch ex As Exception
            System.Console.WriteLine("ERROR : EXTRACTDATABASE" + vbCrLf + ex.Message + vbCrLf + DateTime.Now + vbCrLf + "------------------------------")
        End Try
        EnableChanges()
    End Sub

    Sub DownloadDatabase()
        DisableChanges()
        Try
            ' Old copies are deleted first. If the database download then fails, no file is left,
            ' so the Get list click below cannot load one and its Catch extracts the embedded
            ' database again.
            If My.Computer.FileSystem.FileExists(DatabaseLocation) Then My.Computer.FileSystem.DeleteFile(DatabaseLocation)
            If My.Computer.FileSystem.FileExists(SupportedGamesOnlineLocation) Then My.Computer.FileSystem.DeleteFile(SupportedGamesOnlineLocation)
            My.Computer.Network.DownloadFile(DatabaseURL, DatabaseLocation)
            ' If only this download fails, the supported games box keeps its old text, because the
            ' file was deleted above.
            My.Computer.Network.DownloadFile(SupportedgamesURL, SupportedGamesOnlineLocation)
        Catch ex As Exception
            System.Console.WriteLine("ERROR : DOWNLOADDATABASE" + vbCrLf + ex.Message + vbCrLf + DateTime.Now + vbCrLf + "------------------------------")
        End Try
        ' Runs whether or not the downloads succeeded, so the list always reflects the file now at
        ' DatabaseLocation.
        ButtonGetList.PerformClick()
        If My.Computer.FileSystem.FileExists(SupportedGamesOnlineLocation) Then
            Dim sr As New StreamReader(SupportedGamesOnlineLocation)
            RichTextBoxSupportedGames.Text = sr.ReadToEnd
            sr.Close()
        End If
        EnableChanges()
    End Sub
    '--------Steam path---------------------------------------------------------------------------------------------------
    Private Sub SteamChecker()
        Try
            ' Runs on SteamcheckerTHREAD, started in MainForm_Load, and writes the label from that
            ' thread because MainForm_Load turns off cross-thread checks. On 64-bit Windows the
            ' key is read from the 32-bit registry view under Wow6432Node. A missing key makes
            ' OpenSubKey return Nothing and the next line throw, and the empty Catch keeps the
            ' label's text, which Update_Path compares with "STEAM IS NOT DETECTED".
            If Environment.Is64BitOperatingSystem = True Then
                Dim regKey64 As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\Valve\Steam", False)
                Dim SteamInstallPath64 As String = (regKey64.GetValue("InstallPath"))
                regKey64.Close()
                LabelSteamPath.Text = SteamInstallPath64
            End If
            If Environment.Is64BitOperatingSystem = False Then
                Dim regKey32 As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Valve\Steam", False)
                Dim SteamInstallPath32 As String = (regKey32.GetValue("InstallPath"))
                regKey32.Close()
                LabelSteamPath.Text = SteamInstallPath32
            End If

        Catch ex As Exception
        End Try
    End Sub
    '------TEST IF A PROCESS IS RUNNING----------------------------------------------
    Function IsProcessRunning(ByVal name As String) As Boolean
        ' Case-sensitive prefix match on ProcessName, which has no ".exe", so any process whose
        ' name begins with the given text counts.
        For Each clsProcess As Process In Process.GetProcesses()
            If clsProcess.ProcessName.StartsWith(name) Then
                Return True
            End If
        Next
        Return False
    End Function

    '--FUNCTIONS updating the paths-----------------------------------------------------------------------------------------------------------
    Private Function Update_Path(ByVal path As String) As String
        'REPLACE %STORAGE% TO LOCAL or FTP or DROPBOX or SKYDRIVE
        If StorageMode = "LOCAL" Then
            ' %STORAGE% follows StorageMode. For example, LOCAL with storage folder "D:\Saves"
            ' turns "%STORAGE%Game" into "D:\Saves\Games\Game". Any other StorageMode leaves the
            ' token in place. Replace is case-sensitive here.
            path = Replace(path, "%STORAGE%", TextBoxStorageLocation.Text + "\Games\")
        Else
            If StorageMode = "FTP" Then
                path = Replace(path, "%STORAGE%", TextBoxStorageLocation.Text + "\FTP\")
            Else
                If StorageMode = "DROPBOX" Then
                    path = Replace(path, "%STORAGE%", DropboxSyncFolder + "\Savegame Manager\")
                Else
                    If StorageMode = "SKYDRIVE" Then
                        path = Replace(path, "%STORAGE%", SkyDriveSyncFolder + "\Savegame Manager\")
                    End If
                End If
            End If
        End If
        'STANDARD FOLDERS
        path = Replace(path, "%LOCALAPPDATA%", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
        ' Tokens are replaced one after another, so a path may mix several. For example,
        ' "%APPDATA%\Studio" becomes the roaming AppData folder followed by "\Studio".
        path = Replace(path, "%APPDATA%", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
        path = Replace(path, "%DOCUMENTS%", Environment.GetFolderPath(Environment.SpecialFolder.Personal))
        path = Replace(path, "%COMMONDOCUMENTS%", Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments))
        path = Replace(path, "%COMMONAPPDATA%", Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
        path = Replace(path, "%USERPROFILE%", Environment.GetFolderPath(Environment.SpecialFolder.UserProfile))
        path = Replace(path, "%SAVEDGAMES%", Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\Saved Games\")
        path = Replace(path, "%PROGRAMFILES%", Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles))
        path = Replace(path, "%ALLUSERSPROFILE%", Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
        path = Replace(path, "%LOCALAPPDATA%Low", Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\")
        ' Every "C:" left in the path, including one produced by a token above, becomes the
        ' SystemDrive variable. For example, "C:\Games" becomes "D:\Games" when SystemDrive is
        ' "D:".
        path = Replace(path, "C:", Environment.GetEnvironmentVariable("SystemDrive"))
        'STEAM GAMES PATHS
        If LabelSteamPath.Text <> "STEAM IS NOT DETECTED" Then
            ' This comes after the drive replacement, so the Steam install path keeps its own
            ' drive. When Steam was not found, %STEAMAPPS% stays, the folder check in
            ' ButtonGetList fails, and such games are not listed.
            path = Replace(path, "%STEAMAPPS%", LabelSteamPath.Text + "\SteamApps\")
        End If
        Return path
    End Function

    'BUTTONS---------------------------------------------------------------------------------------------------------------------------
    Private Sub ButtonGetList_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGetList.Click
        ListBoxGames.Items.Clear()
        'Search games from XMl Database to list upper listbox(main listbox)
        Try
            ' Only games whose save folder exists on this machine are listed, read from the file
            ' at DatabaseLocation.
            Dim doc As XDocument = XDocument.Load(DatabaseLocation)
            Dim games = From game In doc.Descendants("Game")

            For Each Jeux In games
                ' Each Game is read by position. Its first child holds the base path with tokens
                ' (first attribute) and the subfolder (last attribute), and the displayed name is
                ' the Game's second attribute. A first or last child that is not an element, or a
                ' missing attribute, throws into the Catch.
                Dim Path As XElement = Jeux.FirstNode
                Dim Files As XElement = Jeux.LastNode
                ' The resolved base and the subfolder are joined with no separator, so the base
                ' path must end with one.
                If Directory.Exists(Update_Path(Path.FirstAttribute.Value) + Path.LastAttribute.Value) Then
                    ListBoxGames.Items.Add(Jeux.Attribute(Jeux.FirstAttribute.NextAttribute.Name).Value)
                End If
            Next
        Catch ex As Exception
            ' A missing or unreadable file restores the embedded database, so the next Get list
            ' works from it. Games read before the failure stay in the list.
            ExtractDatabase()
            System.Console.WriteLine("ERROR : GETLIST" + vbCrLf + ex.Message + vbCrLf + DateTime.Now + vbCrLf + "------------------------------")
        End Try

        ' The flag comes from the saved preferences through Loader.
        If StateCheckboxHideSteamGames = True Then
            'Remove steam games from listbox
            For c = ListBoxGames.Items.Count - 1 To 0 Step -1
                If InStr(ListBoxGames.Items.Item(c), "(Steam)") > 0 Then
                    ListBoxGames.Items.RemoveAt(c)
                End If
            Next

        End If

        'Remove games listed in Ignore Listbox from main listbox
        Try
            For x = ListBoxGames.Items.Count - 1 To 0 Step -1
                For y = ListBoxIgnore.Items.Count - 1 To 0 Step -1
                    ' This is a substring match, so an ignore entry "Race" also removes "Race 2".
                    ' Exit For stops after the removal so index x is not tested again on the
                    ' shortened list.
                    If InStr(ListBoxGames.Items.Item(x), ListBoxIgnore.Items.Item(y)) > 0 Then
                        ListBoxGames.Items.RemoveAt(x)
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
        End Try

        ButtonGetList.Text = DYNTEXT_Refresh

        If ListBoxGames.Items.Count = 0 Then
            ' The placeholder is added as an item, so the count below reports 1 for an empty
            ' result.
            ListBoxGames.Items.Add(DYNTEXT_ListboxNoItemsFound.ToString())
        End If

        LabelListCountGames.Text = CStr(ListBoxGames.Items.Count)
    End Sub

End Class
