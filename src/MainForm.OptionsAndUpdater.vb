Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Timers
Imports Ionic.Zip
Imports System.Security.Permissions
Imports System.Net

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Hover handler shared by the five custom-path buttons. For each of the four known skins it
    ''' makes the hovered button bold and gives it that skin's highlight colour. The new font is
    ''' always built from ButtonCustomAdd's font, whichever button raised the event, so all five
    ''' share its family and size. A Skin value other than the four names leaves the button
    ''' unchanged.
    ''' </summary>
    Private Sub ButtonsCustomPaths_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCustomAdd.MouseHover, ButtonCustomDisable.MouseHover, ButtonCustomEnable.MouseHover, ButtonCustomDelete.MouseHover, ButtonCustomRequest.MouseHover
        If Skin = "Spring" Then
            CType(sender, Button).Font = New Font(ButtonCustomAdd.Font, FontStyle.Bold)
            CType(sender, Button).ForeColor = Color.YellowGreen
        End If
        If Skin = "Summer" Then
            CType(sender, Button).Font = New Font(ButtonCustomAdd.Font, FontStyle.Bold)
            CType(sender, Button).ForeColor = Color.Aquamarine
        End If
        If Skin = "Autumn" Then
            CType(sender, Button).Font = New Font(ButtonCustomAdd.Font, FontStyle.Bold)
            CType(sender, Button).ForeColor = Color.Chocolate
        End If
        If Skin = "Winter" Then
            CType(sender, Button).Font = New Font(ButtonCustomAdd.Font, FontStyle.Bold)
            CType(sender, Button).ForeColor = Color.PaleTurquoise
        End If
    End Sub
    ''' <summary>
    ''' Undoes the hover styling for the same five buttons: regular weight from ButtonCustomAdd's
    ''' font, plus the skin's resting colour (Spring LimeGreen, Summer Turquoise, Autumn Gold,
    ''' Winter AliceBlue). These resting colours pair with the hover colours above, so changing a
    ''' skin's palette means editing both handlers.
    ''' </summary>
    Private Sub ButtonsCustomPaths_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCustomAdd.MouseLeave, ButtonCustomDisable.MouseLeave, ButtonCustomEnable.MouseLeave, ButtonCustomDelete.MouseLeave, ButtonCustomRequest.MouseLeave
        If Skin = "Spring" Then
            CType(sender, Button).Font = New Font(ButtonCustomAdd.Font, FontStyle.Regular)
            CType(sender, Button).ForeColor = Color.LimeGreen
        End If
        If Skin = "Summer" Then
            CType(sender, Button).Font = New Font(ButtonCustomAdd.Font, FontStyle.Regular)
            CType(sender, Button).ForeColor = Color.Turquoise
        End If
        If Skin = "Autumn" Then
            CType(sender, Button).Font = New Font(ButtonCustomAdd.Font, FontStyle.Regular)
            CType(sender, Button).ForeColor = Color.Gold
        End If
        If Skin = "Winter" Then
            CType(sender, Button).Font = New Font(ButtonCustomAdd.Font, FontStyle.Regular)
            CType(sender, Button).ForeColor = Color.AliceBlue
        End If
    End Sub
    ''' <summary>
    ''' Same hover styling as the custom-path buttons, applied to the six Steam, ignored, games and
    ''' storage buttons. ButtonIgnoredRemove's font is the template for all of them.
    ''' </summary>
    Private Sub ButtonsOtherButtons_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSteamSaveRestore.MouseHover, ButtonSteamOpenFolder.MouseHover, ButtonIgnoredRemove.MouseHover, ButtonGamesOpenFolder.MouseHover, ButtonStorageOpenFolder.MouseHover, ButtonStorageSwitch.MouseHover
        If Skin = "Spring" Then
            CType(sender, Button).Font = New Font(ButtonIgnoredRemove.Font, FontStyle.Bold)
            CType(sender, Button).ForeColor = Color.YellowGreen
        End If
        If Skin = "Summer" Then
            CType(sender, Button).Font = New Font(ButtonIgnoredRemove.Font, FontStyle.Bold)
            CType(sender, Button).ForeColor = Color.Aquamarine
        End If
        If Skin = "Autumn" Then
            CType(sender, Button).Font = New Font(ButtonIgnoredRemove.Font, FontStyle.Bold)
            CType(sender, Button).ForeColor = Color.Chocolate
        End If
        If Skin = "Winter" Then
            CType(sender, Button).Font = New Font(ButtonIgnoredRemove.Font, FontStyle.Bold)
            CType(sender, Button).ForeColor = Color.PaleTurquoise
        End If
    End Sub
    ''' <summary>
    ''' Puts the six buttons back to regular weight and the skin's resting colour, mirroring the
    ''' hover handler above colour for colour.
    ''' </summary>
    Private Sub ButtonsOtherButtons_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSteamSaveRestore.MouseLeave, ButtonSteamOpenFolder.MouseLeave, ButtonIgnoredRemove.MouseLeave, ButtonGamesOpenFolder.MouseLeave, ButtonStorageOpenFolder.MouseLeave, ButtonStorageSwitch.MouseLeave
        If Skin = "Spring" Then
            CType(sender, Button).Font = New Font(ButtonIgnoredRemove.Font, FontStyle.Regular)
            CType(sender, Button).ForeColor = Color.LimeGreen
        End If
        If Skin = "Summer" Then
            CType(sender, Button).Font = New Font(ButtonIgnoredRemove.Font, FontStyle.Regular)
            CType(sender, Button).ForeColor = Color.Turquoise
        End If
        If Skin = "Autumn" Then
            CType(sender, Button).Font = New Font(ButtonIgnoredRemove.Font, FontStyle.Regular)
            CType(sender, Button).ForeColor = Color.Gold
        End If
        If Skin = "Winter" Then
            CType(sender, Button).Font = New Font(ButtonIgnoredRemove.Font, FontStyle.Regular)
            CType(sender, Button).ForeColor = Color.AliceBlue
        End If
    End Sub
    ''' <summary>
    ''' Picture box used as a checkbox. A click flips StateCheckboxAutoGetlist and swaps the image
    ''' to match. The unchecked image is the same checkbox_0 for every skin, while the checked image
    ''' is chosen per skin (Spring uses the unprefixed checkbox_1). Only the flag and the picture
    ''' change here; acting on the flag happens elsewhere.
    ''' </summary>
    Private Sub PictureboxCheckbox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxCheckbox1.Click
        If StateCheckboxAutoGetlist = True Then
            StateCheckboxAutoGetlist = False
            PictureBoxCheckbox1.Image = My.Resources.checkbox_0
        Else
            StateCheckboxAutoGetlist = True
            If Skin = "Spring" Then
                PictureBoxCheckbox1.Image = My.Resources.checkbox_1
            End If
            If Skin = "Summer" Then
                PictureBoxCheckbox1.Image = My.Resources.SUMMER_checkbox_1
            End If
            If Skin = "Autumn" Then
                PictureBoxCheckbox1.Image = My.Resources.AUTUMN_checkbox_1
            End If
            If Skin = "Winter" Then
                PictureBoxCheckbox1.Image = My.Resources.WINTER_checkbox_1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same toggle pattern for StateCheckboxEnableWarnings: False shows checkbox_0, True shows the
    ''' current skin's checked image.
    ''' </summary>
    Private Sub PictureboxCheckbox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxCheckbox2.Click
        If StateCheckboxEnableWarnings = True Then
            StateCheckboxEnableWarnings = False
            PictureBoxCheckbox2.Image = My.Resources.checkbox_0
        Else
            StateCheckboxEnableWarnings = True
            If Skin = "Spring" Then
                PictureBoxCheckbox2.Image = My.Resources.checkbox_1
            End If
            If Skin = "Summer" Then
                PictureBoxCheckbox2.Image = My.Resources.SUMMER_checkbox_1
            End If
            If Skin = "Autumn" Then
                PictureBoxCheckbox2.Image = My.Resources.AUTUMN_checkbox_1
            End If
            If Skin = "Winter" Then
                PictureBoxCheckbox2.Image = My.Resources.WINTER_checkbox_1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same toggle pattern for StateCheckboxHideSteamGames.
    ''' </summary>
    Private Sub PictureboxCheckbox3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxCheckbox3.Click
        If StateCheckboxHideSteamGames = True Then
            StateCheckboxHideSteamGames = False
            PictureBoxCheckbox3.Image = My.Resources.checkbox_0
        Else
            StateCheckboxHideSteamGames = True
            If Skin = "Spring" Then
                PictureBoxCheckbox3.Image = My.Resources.checkbox_1
            End If
            If Skin = "Summer" Then
                PictureBoxCheckbox3.Image = My.Resources.SUMMER_checkbox_1
            End If
            If Skin = "Autumn" Then
                PictureBoxCheckbox3.Image = My.Resources.AUTUMN_checkbox_1
            End If
            If Skin = "Winter" Then
                PictureBoxCheckbox3.Image = My.Resources.WINTER_checkbox_1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same toggle pattern for StateCheckboxFullPlaySafe.
    ''' </summary>
    Private Sub PictureboxCheckbox4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxCheckbox4.Click
        If StateCheckboxFullPlaySafe = True Then
            StateCheckboxFullPlaySafe = False
            PictureBoxCheckbox4.Image = My.Resources.checkbox_0
        Else
            StateCheckboxFullPlaySafe = True
            If Skin = "Spring" Then
                PictureBoxCheckbox4.Image = My.Resources.checkbox_1
            End If
            If Skin = "Summer" Then
                PictureBoxCheckbox4.Image = My.Resources.SUMMER_checkbox_1
            End If
            If Skin = "Autumn" Then
                PictureBoxCheckbox4.Image = My.Resources.AUTUMN_checkbox_1
            End If
            If Skin = "Winter" Then
                PictureBoxCheckbox4.Image = My.Resources.WINTER_checkbox_1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other checkboxes, this toggle also writes the choice at once to the current
    ''' user's Run key, under the value name Savegame_Manager.
    ''' </summary>
    Private Sub PictureBoxCheckbox6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxCheckbox6.Click
        If StateCheckboxStartWindows = True Then
            StateCheckboxStartWindows = False
            PictureBoxCheckbox6.Image = My.Resources.checkbox_0
            ' The key is opened writable (second argument True) because DeleteValue needs write
            ' access. DeleteValue with a single argument throws if the value is absent, so this
            ' branch expects the flag and the registry to agree.
            Dim KeyValue As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            KeyValue.DeleteValue("Savegame_Manager")
            KeyValue.Close()
        Else
            StateCheckboxStartWindows = True
            ' The value stored is the full path of the running executable, so the entry points to
            ' wherever the program was launched from at the time of the click.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "Savegame_Manager", Application.ExecutablePath)
            If Skin = "Spring" Then
                PictureBoxCheckbox6.Image = My.Resources.checkbox_1
            End If
            If Skin = "Summer" Then
                PictureBoxCheckbox6.Image = My.Resources.SUMMER_checkbox_1
            End If
            If Skin = "Autumn" Then
                PictureBoxCheckbox6.Image = My.Resources.AUTUMN_checkbox_1
            End If
            If Skin = "Winter" Then
                PictureBoxCheckbox6.Image = My.Resources.WINTER_checkbox_1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same toggle pattern for StateCheckboxOpenMenu.
    ''' </summary>
    Private Sub PictureboxCheckbox7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxCheckbox7.Click
        If StateCheckboxOpenMenu = True Then
            StateCheckboxOpenMenu = False
            PictureBoxCheckbox7.Image = My.Resources.checkbox_0
        Else
            StateCheckboxOpenMenu = True
            If Skin = "Spring" Then
                PictureBoxCheckbox7.Image = My.Resources.checkbox_1
            End If
            If Skin = "Summer" Then
                PictureBoxCheckbox7.Image = My.Resources.SUMMER_checkbox_1
            End If
            If Skin = "Autumn" Then
                PictureBoxCheckbox7.Image = My.Resources.AUTUMN_checkbox_1
            End If
            If Skin = "Winter" Then
                PictureBoxCheckbox7.Image = My.Resources.WINTER_checkbox_1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens or closes the menu by starting one of two animation timers. Both branches require that
    ''' neither timer is running, so clicks made during an animation are ignored. The two If blocks
    ''' are not exclusive, but their order keeps one click from doing both: the opening block sets
    ''' MenuState to True and also enables TimerOpenMenu.
    ''' </summary>
    Private Sub PictureBoxMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBoxMenu.Click
        If MenuState = False And TimerCloseMenu.Enabled = False And TimerOpenMenu.Enabled = False Then
            TimerOpenMenu.Enabled = True
            MenuState = True
            If Skin = "Spring" Then
                PictureBoxMenu.Image = My.Resources.MainPicture_1
            End If
            If Skin = "Summer" Then
                PictureBoxMenu.Image = My.Resources.SUMMER_MainPicture_1
            End If
            If Skin = "Autumn" Then
                PictureBoxMenu.Image = My.Resources.AUTUMN_MainPicture_1
            End If
            If Skin = "Winter" Then
                PictureBoxMenu.Image = My.Resources.WINTER_MainPicture_1
            End If
        End If
        ' Worked case: with the menu closed and both timers idle, the block above sets MenuState =
        ' True and TimerOpenMenu.Enabled = True. This condition then fails on the enabled timer,
        ' so it runs only when the menu was already open at the click.
        If MenuState = True And TimerCloseMenu.Enabled = False And TimerOpenMenu.Enabled = False Then
            TimerCloseMenu.Enabled = True
            MenuState = False
            If Skin = "Spring" Then
                PictureBoxMenu.Image = My.Resources.MainPicture_0
            End If
            If Skin = "Summer" Then
                PictureBoxMenu.Image = My.Resources.SUMMER_MainPicture_0
            End If
            If Skin = "Autumn" Then
                PictureBoxMenu.Image = My.Resources.AUTUMN_MainPicture_0
            End If
            If Skin = "Winter" Then
                PictureBoxMenu.Image = My.Resources.AUTUMN_MainPicture_0
            End If
        End If
    End Sub
#Region " Update Checker "
    Public Sub UpdateChecker() 'Check version and verify updates.
        ' Everything sits in one Try, so any failed download logs to the console and leaves the
        ' labels as they were. IsAvailable only shows that some network connection exists. The
        ' three files are fetched in order: version, file name, online info.
        Try
            If My.Computer.Network.IsAvailable = True Then
                Dim wClient As New WebClient
                Dim LatestVersion As String = System.Text.Encoding.ASCII.GetString(wClient.DownloadData("https://downloads.example/Savegame%20Manager/SGMfileversion.txt"))
                'VERSION UPDATE
                If Not Application.ProductVersion = LatestVersion Then
                    GroupBoxUpdater.Text = "New version (" + LatestVersion + ")"
                    ' Due time 0 and period 1 ms: UpdateAvailable is called at once and then
                    ' repeatedly on thread-pool threads, with Nothing as its state.
                    Dim UpdaterTimer As New Threading.Timer(AddressOf UpdateAvailable, Nothing, 0, 1)
                End If
                ' This runs whether or not the version differed, so every successful check sets
                ' UpdateVersionName. That name is later used for the rename and as the shortcut's
                ' target.
                Dim LatestFileName As String = System.Text.Encoding.ASCII.GetString(wClient.DownloadData("https://downloads.example/Savegame%20Manager/SGMversion.txt"))
                UpdateVersionName = IO.Path.GetFileName(LatestFileName) 'A file name only: the update stays beside the program.
                ' The online info text is also refreshed and shown on every successful check.
                DYNTEXT_OnlineInfo = System.Text.Encoding.ASCII.GetString(wClient.DownloadData("https://downloads.example/Savegame%20Manager/OnlineInfo.txt"))
                LabelOnlineInfo.Text = DYNTEXT_OnlineInfo
            End If
        Catch ex As Exception
            Console.WriteLine("ERROR : UPDATECHECKER" + vbNewLine + ex.Message + vbNewLine + Date.Now + vbNewLine + "------------------------------")
        End Try
    End Sub
    Sub UpdateAvailable(ByVal state As Object) 'TimerCallback of UpdateChecker: one step up a call, until Download is clicked.
        ' The visibility of ButtonDownloadUpdate is the only stop condition. The failed-download
        ' path makes the button visible again, and the ticks then resume calling TimerUpdaterOpen.
        If ButtonDownloadUpdate.Visible Then TimerUpdaterOpen()
    End Sub
    ''' <summary>
    ''' The button is hidden first, so it can't start a second download while one is running. Hiding
    ''' it also makes UpdateAvailable stop calling TimerUpdaterOpen.
    ''' </summary>
    Private Sub ButtonDownloadUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDownloadUpdate.Click
        ButtonDownloadUpdate.Visible = False
        ProgressBarDownload.Visible = True
        ' Both the temporary download name and the final name are cleared first. The completion
        ' handler renames the temporary file to UpdateVersionName, and RenameFile throws if a file
        ' with that name already exists.
        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\SGMnewver.exe") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\SGMnewver.exe")
        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\" + UpdateVersionName) Then My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\" + UpdateVersionName)
        Dim client As New WebClient()
        AddHandler client.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler client.DownloadFileCompleted, AddressOf client_DownloadCompleted
        ' DownloadFileAsync returns immediately; progress and completion arrive later through the
        ' two handlers attached above.
        client.DownloadFileAsync(New System.Uri("https://downloads.example/Savegame%20Manager/SGMnewver.exe"), Application.StartupPath + "\SGMnewver.exe")
    End Sub
    ''' <summary>
    ''' Shows download progress in the form's title, in megabytes. Each amount is bytes / 1024 /
    ''' 1024, formatted to two decimals; Decimal keeps that scale through CStr. For example,
    ''' 3,670,016 of 10,485,760 bytes gives "3.50MB out of 10.00MB".
    ''' </summary>
    Private Sub client_ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        ' Any conversion failure is logged and the title stays as it was. This handler does not
        ' change the progress bar's value.
        Try
            Dim ProgressPercentage As Decimal = CDec(CStr(e.BytesReceived / e.TotalBytesToReceive * 100))
            Dim ProgressBytesDownloaded As Decimal = CDec(Format((e.BytesReceived / 1024 / 1024), "###,###,##0.00"))
            Dim ProgressBytesTotal As Decimal = CDec(Format((e.TotalBytesToReceive / 1024 / 1024), "###,###,##0.00"))
            Me.Text = "Downloaded: " + CStr(ProgressBytesDownloaded) + "MB out of " + CStr(ProgressBytesTotal) + "MB"
        Catch ex As Exception
            Console.WriteLine("ERROR : DOWNLOADCLIENT_PROGRESSCHANGED" + vbNewLine + ex.Message + vbNewLine + Date.Now + vbNewLine + "------------------------------")
        End Try
    End Sub
    Private Sub client_DownloadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If e.Error IsNot Nothing Then 'Nothing is installed from a failed download, and Download can be clicked again.
            Console.WriteLine("ERROR : DOWNLOADCLIENT_COMPLETED" + vbNewLine + e.Error.Message + vbNewLine + Date.Now + vbNewLine + "------------------------------")
            ProgressBarDownload.Visible = False
            ButtonDownloadUpdate.Visible = True
            MsgBox("ERROR : " & e.Error.Message)
            Exit Sub
        End If
        ' On success, the temporary file is renamed inside the startup folder. RenameFile takes a
        ' bare name as its new name, which is why UpdateChecker keeps only the file-name part of
        ' UpdateVersionName.
        My.Computer.FileSystem.RenameFile(Application.StartupPath + "\SGMnewver.exe", UpdateVersionName)
        ' This must come after the rename, because the shortcut's target is the renamed file.
        CreateShortcut()
        Me.Text = UpdateVersionName + " Downloaded!"
        ' The download button stays hidden on this path, so UpdateAvailable keeps skipping
        ' TimerUpdaterOpen once the update is in place.
        TimerCloseUpdater.Enabled = True
        ProgressBarDownload.Visible = False
    End Sub
    ''' <summary>
    ''' Creates the desktop shortcut through the WScript.Shell COM object with late binding, so
    ''' CreateShortcut, TargetPath and the other members are resolved only at run time. WScript's
    ''' CreateShortcut opens an existing link of the same name if one is present, and Save writes
    ''' over it. The target is the renamed update file, and the working directory is the startup
    ''' folder.
    ''' </summary>
    Sub CreateShortcut()
        Dim shell As Object
        shell = CreateObject("WScript.Shell")
        Dim DesktopFolder As String
        DesktopFolder = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim sc As Object
        sc = shell.CreateShortcut(DesktopFolder & "\Savegame Manager.lnk")
        sc.TargetPath = shell.ExpandEnvironmentStrings(Application.StartupPath + "\" + UpdateVersionName)
        sc.WorkingDirectory = shell.ExpandEnvironmentStrings(Application.StartupPath)
        sc.WindowStyle = 4
        sc.Save()
    End Sub
#End Region
#Region " Close/Open Buttons "
    ''' <summary>
    ''' Acts only when the form is at its full 1024 width and not still opening, so repeated clicks
    ''' start the close animation once. Both group boxes are hidden, so neither panel stays visible
    ''' while TimerCloseForm runs.
    ''' </summary>
    Private Sub ButtonCloseConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCloseConfig.Click
        If Me.Width = 1024 And TimerOpenForm.Enabled = False Then
            TimerCloseForm.Enabled = True
            GroupBoxConfigure.Visible = False
            GroupBoxOther.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same logic as ButtonCloseConfig_Click; the two buttons share this close behaviour, so a
    ''' change to one belongs in both.
    ''' </summary>
    Private Sub ButtonCloseOther_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCloseOther.Click
        If Me.Width = 1024 And TimerOpenForm.Enabled = False Then
            TimerCloseForm.Enabled = True
            GroupBoxConfigure.Visible = False
            GroupBoxOther.Visible = False
        End If
    End Sub
#End Region
#Region " On Menu Clicks "
#Region " Tray Menu "
    ''' <summary>
    ''' Uses the default FTPForm instance, so repeated clicks show the same form rather than
    ''' creating new ones.
    ''' </summary>
    Private Sub FTPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FTPToolStripMenuItem.Click
        FTPForm.Show()
    End Sub
#End Region
    ''' <summary>
    ''' PlaySafeState is a string with the values "0", "IDLE", "X" and "1". A click at "0" arms the
    ''' feature by moving to IDLE and starting TimerPlaySafe. A click at "X" or "1" switches it off.
    ''' A click at "IDLE" matches neither block and does nothing. The second If sees the value just
    ''' set, but "IDLE" never matches it, so one click can't both arm and disarm.
    ''' </summary>
    Private Sub PlaySafeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PlaySafeToolStripMenuItem.Click
        If PlaySafeState = "0" Then
            PlaySafeState = "IDLE"
            PlaySafeToolStripMenuItem.Image = My.Resources.Icon_PlaySafe_Idle
            TimerPlaySafe.Enabled = True
        End If
        If PlaySafeState = "X" Or PlaySafeState = "1" Then
            PlaySafeState = "0"
            PlaySafeToolStripMenuItem.Image = My.Resources.Icon_PlaySafe_0
            ' Resetting the interval to 30000 ms while switching off means the next start always
            ' runs at 30 seconds, whatever interval the timer had last.
            TimerPlaySafe.Interval = 30000
            TimerPlaySafe.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Turning this on requires IsProcessRunning("Dropbox") to return True; otherwise only a
    ''' message box appears and no state changes. Turning it off needs no check and simply stops
    ''' TimerDropbox and resets the icon.
    ''' </summary>
    Private Sub DropboxToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DropboxToolStripMenuItem.Click
        If DropboxEnabled = False Then
            If IsProcessRunning("Dropbox") = True Then
                DropboxEnabled = True
                DropboxToolStripMenuItem.Image = My.Resources.Icon_Dropbox_1
                TimerDropbox.Enabled = True
            Else
                MsgBox("ERROR : Dropbox is not running." + vbNewLine + "Please run Dropbox or download it from :" + vbNewLine + "https://www.dropbox.com")
            End If
        ElseIf DropboxEnabled = True Then
            DropboxEnabled = False
            DropboxToolStripMenuItem.Image = My.Resources.Icon_Dropbox_0
            TimerDropbox.Enabled = False
        End If
    End Sub
#End Region
End Class
