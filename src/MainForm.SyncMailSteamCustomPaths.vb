' Copies game save folders named in the XML database at DatabaseLocation, either from one
' configured location to another or into the DropboxSyncFolder and SkyDriveSyncFolder folders. It
' also backs up or restores per-ID folders of the userdata directory under LabelSteamPath against
' the store in TextBoxStorageLocation. Each Game element's first child names a source folder and
' its last child a destination, and a path is Update_Path of a child's first attribute joined to
' its last attribute. Custom folders are kept as "path>name>STATE" strings and can be mailed by
' SMTP along with contact messages. The Steam buttons follow SteamSaveMode, which the source combo
' box sets before an ID is picked.
#Region " Imports "

Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports System.Xml.Linq
Imports System.Net.Mail
Imports System.Threading
Imports Ionic
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports PelviRel.IniFile
Imports System.Data.SqlClient
Imports System.Deployment.Application

#End Region


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " 1° Menu "

#Region " Declarations "

#End Region

#Region " PlaySafe "

    ''' <summary>
    ''' Runs one pass over every Game element of the database. On success it sets the menu icon and
    ''' PlaySafeState to "1". On any exception it switches to the error state and stops
    ''' TimerPlaySafe, so that timer raises no further ticks until something enables it again.
    ''' </summary>
    Public Sub PlaySafe()
        Try
            Dim xmldoc As XDocument = XDocument.Load(DatabaseLocation)
            Dim xmlgames As IEnumerable(Of XElement) = From items In xmldoc.Descendants("Game") Select items
            For Each xmlgame As XElement In xmlgames
                ' FirstNode and LastNode are cast to XElement, so a Game whose first or last child
                ' node is not an element makes the cast throw, and control goes to the Catch
                ' block.
                Dim xmlgamefirst As XElement = xmlgame.FirstNode
                Dim xmlgamelast As XElement = xmlgame.LastNode
                ' In normal mode only games shown in ListBoxGames are handled, and only when their
                ' times differ. In full mode every game with an existing source folder is copied
                ' on every pass, with no time check and no stamping.
                If StateCheckboxFullPlaySafe = False Then
                    ' The attribute lookup by its own name just yields the Game element's second
                    ' attribute. Its value must equal a ListBoxGames item exactly, because
                    ' Contains compares with Equals, so the match is case-sensitive.
                    If ListBoxGames.Items.Contains(xmlgame.Attribute(xmlgame.FirstAttribute.NextAttribute.Name).Value) Then
                        ' A folder path is Update_Path of the element's first attribute joined to
                        ' its last attribute. NewestWriteTime gives the same placeholder time
                        ' for any missing folder, so two missing folders compare equal and nothing
                        ' is copied.
                        Dim date1 As Date = NewestWriteTime(Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value)
                        Dim date2 As Date = NewestWriteTime(Update_Path(xmlgamelast.FirstAttribute.Value) & xmlgamelast.LastAttribute.Value)
                        ' A copy runs only when the two times differ. Stamping both folders with
                        ' Date.Now afterwards makes them equal, so later runs skip the game until
                        ' its save folder or a file in it is written again.
                        If date1 <> date2 Then
                            ' The times may differ because only the destination exists. In that
                            ' case nothing is copied and nothing is stamped, so this check fails
                            ' again on every pass.
                            If Directory.Exists(Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value) Then
                                ' With overwrite set to True, the copy merges into the
                                ' destination: files with the same relative name are replaced, and
                                ' files that exist only in the destination are left in place.
                                My.Computer.FileSystem.CopyDirectory(
                                    Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value,
                                    Update_Path(xmlgamelast.FirstAttribute.Value) & xmlgamelast.LastAttribute.Value,
                                    True)
                                Directory.SetLastWriteTime(Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value, Date.Now)
                                Directory.SetLastWriteTime(Update_Path(xmlgamelast.FirstAttribute.Value) & xmlgamelast.LastAttribute.Value, Date.Now)
                            End If
                        End If
                    End If
                ElseIf StateCheckboxFullPlaySafe = True Then
                    ' Full mode copies the source over the destination even when the destination
                    ' is newer, so changes made only at the destination are overwritten.
                    If Directory.Exists(Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value) Then
                        My.Computer.FileSystem.CopyDirectory(
                            Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value,
                            Update_Path(xmlgamelast.FirstAttribute.Value) & xmlgamelast.LastAttribute.Value,
                            True)
                    End If
                End If
            Next
            PlaySafeToolStripMenuItem.Image = My.Resources.Icon_PlaySafe_1
            PlaySafeState = "1"
        Catch ex As Exception
            ' The recovery calls ExtractDatabase, shows the X icon and sets PlaySafeState to "X".
            ' It then reloads the database and clears the read-only flag on each existing source
            ' folder.
            ExtractDatabase()
            PlaySafeToolStripMenuItem.Image = My.Resources.Icon_PlaySafe_X
            PlaySafeState = "X"
            TimerPlaySafe.Enabled = False
            Console.WriteLine("ERROR : PLAYSAFE" & vbNewLine & ex.Message & vbNewLine & Date.Now() & vbNewLine & "------------------------------")
            Dim xmldoc As XDocument = XDocument.Load(DatabaseLocation)
            Dim xmlgames As IEnumerable(Of XElement) = From items In xmldoc.Descendants("Game") Select items
            For Each xmlgame As XElement In xmlgames
                Dim xmlgamefirst As XElement = xmlgame.FirstNode
                Dim xmlgamelast As XElement = xmlgame.LastNode
                If Directory.Exists(Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value) Then
                    Dim DirInfo As New DirectoryInfo(Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value)
                    ' Only the ReadOnly bit is removed from the folder's attribute flags, and all
                    ' other flags are kept. Files inside the folder are not touched.
                    DirInfo.Attributes = DirInfo.Attributes And Not (IO.FileAttributes.ReadOnly)
                End If
            Next
        End Try
    End Sub

    ''' <summary>
    ''' The newest write time of a folder and of the files under it: a save that a game overwrites
    ''' in place changes its file's time, not the folder's.
    ''' </summary>
    Private Function NewestWriteTime(ByVal folder As String) As Date
        ' The function name serves as the result variable. It starts at the folder's own write
        ' time, and any later file time replaces it. Example: a folder stamped 10:00 holding a
        ' subfolder file written at 10:05 returns 10:05.
        NewestWriteTime = Directory.GetLastWriteTime(folder)
        If Directory.Exists(folder) Then
            ' AllDirectories makes the scan recursive, so a save written deep inside a subfolder
            ' still counts toward the newest time.
            For Each SaveFile As String In Directory.GetFiles(folder, "*", SearchOption.AllDirectories)
                If File.GetLastWriteTime(SaveFile) > NewestWriteTime Then NewestWriteTime = File.GetLastWriteTime(SaveFile)
            Next
        End If
    End Function

#End Region

#Region " DropBox "

    ''' <summary>
    ''' Pushes the source folder of each game listed in ListBoxGames into a "Savegame Manager"
    ''' folder under DropboxSyncFolder, with no time comparison, so every call copies again.
    ''' </summary>
    Public Sub Dropbox()
        ' On Error Resume Next skips a failing statement and carries on with the next one, so a
        ' failed copy for one game does not stop the copies for the rest.
        On Error Resume Next
        Dim xmldoc As XDocument = XDocument.Load(DatabaseLocation)
        Dim xmlgames As IEnumerable(Of XElement) = From items In xmldoc.Descendants("Game") Select items
        For Each xmlgame As XElement In xmlgames
            Dim xmlgamefirst As XElement = xmlgame.FirstNode
            Dim xmlgamelast As XElement = xmlgame.LastNode
            If ListBoxGames.Items.Contains(xmlgame.Attribute(xmlgame.FirstAttribute.NextAttribute.Name).Value) Then
                If Directory.Exists(Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value) Then
                    ' The destination name comes only from the last child's last attribute, with
                    ' no Update_Path. Example: a last attribute of "GameA" goes to
                    ' DropboxSyncFolder\Savegame Manager\GameA.
                    My.Computer.FileSystem.CopyDirectory(
                        Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value,
                        DropboxSyncFolder & "\Savegame Manager\" & xmlgamelast.LastAttribute.Value,
                        True)
                End If
            End If
        Next
    End Sub

#End Region

#Region " Windows Live SkyDrive "

    ''' <summary>
    ''' Does the same as Dropbox, with SkyDriveSyncFolder as the root. Each listed game whose source
    ''' folder exists is merged into "Savegame Manager\" plus the last child's last attribute,
    ''' overwriting files with the same name.
    ''' </summary>
    Public Sub SkyDrive()
        On Error Resume Next
        Dim xmldoc As XDocument = XDocument.Load(DatabaseLocation)
        Dim xmlgames As IEnumerable(Of XElement) = From items In xmldoc.Descendants("Game") Select items
        For Each xmlgame As XElement In xmlgames
            Dim xmlgamefirst As XElement = xmlgame.FirstNode
            Dim xmlgamelast As XElement = xmlgame.LastNode
            If ListBoxGames.Items.Contains(xmlgame.Attribute(xmlgame.FirstAttribute.NextAttribute.Name).Value) Then
                If Directory.Exists(Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value) Then
                    My.Computer.FileSystem.CopyDirectory(
                        Update_Path(xmlgamefirst.FirstAttribute.Value) & xmlgamefirst.LastAttribute.Value,
                        SkyDriveSyncFolder & "\Savegame Manager\" & xmlgamelast.LastAttribute.Value,
                        True)
                End If
            End If
        Next
    End Sub

#End Region

#Region " Send Mail "

    ''' <summary>
    ''' On a send that fails, SendMail enables the button again from inside its Catch block.
    ''' </summary>
    Private Sub ButtonSendMail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSendMail.Click
        ' The mail is sent on a separate thread so the form stays responsive during the SMTP
        ' exchange. The button stays disabled after a send, which blocks a second send.
        Dim SendMailThread As Thread = New Thread(AddressOf SendMail)
        SendMailThread.Start()
        ButtonSendMail.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs on the worker thread started by ButtonSendMail_Click. Only the Invoke calls touch the
    ''' form's controls.
    ''' </summary>
    Public Sub SendMail()
        Try
            Dim MailMsg As New MailMessage()
            MailMsg.From = New MailAddress("contact@sender.example")
            MailMsg.To.Add("support@developer.example")
            ' Example: a ComboBoxContact text of "Bug" gives a subject of "Bug - SGM:" followed by
            ' the product version.
            ' The controls belong to the UI thread, so they are read and written through Invoke.
            MailMsg.Subject = CStr(Invoke(New Func(Of String)(Function() ComboBoxContact.Text))) & " - SGM:" & Application.ProductVersion
            MailMsg.Body = CStr(Invoke(New Func(Of String)(Function() RichTextboxContact.Text)))
            Dim SMTP As New SmtpClient("auth.smtp.1and1.fr")
            ' Port 587 with EnableSsl makes SmtpClient upgrade the plain connection with STARTTLS
            ' before it authenticates.
            SMTP.Port = 587
            SMTP.EnableSsl = True
            SMTP.Credentials = New System.Net.NetworkCredential("support@developer.example", "<SMTP_PASSWORD>")
            SMTP.Send(MailMsg)
            ' The button text changes only after a successful send. A failure is told, and the
            ' button is enabled again for another try.
            Invoke(New MethodInvoker(Sub() ButtonSendMail.Text = DYNTEXT_SendMail))
        Catch ex As Exception
            Console.WriteLine("ERROR : SENDMAIL" & vbNewLine & ex.Message & vbNewLine & Date.Now() & vbNewLine & "------------------------------")
            ' IsHandleCreated guards the Invoke, which cannot marshal to a form whose window
            ' handle is gone, such as one closed while the send was still running.
            If IsHandleCreated Then Invoke(New MethodInvoker(Sub()
                                                             ButtonSendMail.Enabled = True
                                                             MsgBox("ERROR : " & ex.Message)
                                                         End Sub))
        End Try
    End Sub

#End Region

#Region " Steam "

    ''' <summary>
    ''' Each time a source is picked, the action buttons are hidden but enabled. They stay hidden
    ''' until an ID is chosen in ComboBoxSteamID.
    ''' </summary>
    Private Sub ComboBoxSteamFromList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxSteamFromList.SelectedIndexChanged
        ButtonSteamSaveRestore.Visible = False
        ButtonSteamSaveRestore.Enabled = True
        ButtonSteamOpenFolder.Visible = False
        ButtonSteamOpenFolder.Enabled = True
        Try
            If LabelSteamPath.Text <> "STEAM IS NOT DETECTED" Then
                If ComboBoxSteamFromList.SelectedItem = "Steam Cloud" Then
                    ComboBoxSteamID.Items.Clear()
                    ListBoxSteamCloud.Items.Clear()
                    ' Every subfolder name under userdata becomes an ID in ComboBoxSteamID.
                    ' Picking this source means a later action copies from the userdata folder
                    ' into the store.
                    Dim directoryList As String() = Directory.GetDirectories(LabelSteamPath.Text & "\userdata\")
                    For Each dirPath As String In directoryList
                        ComboBoxSteamID.Items.Add(IO.Path.GetFileName(dirPath))
                    Next
                    SteamSaveMode = "SAVE"
                    ButtonSteamSaveRestore.Text = DYNTEXT_SteamSave
                End If
                If ComboBoxSteamFromList.SelectedItem = "SGM Storage" Then
                    ComboBoxSteamID.Items.Clear()
                    ListBoxSteamCloud.Items.Clear()
                    ' TextBoxStorageLocation.Text is the store root. Steam copies are kept under its "\Steam\"
                    ' subfolder, one folder per ID.
                    Dim directoryList As String() = Directory.GetDirectories(TextBoxStorageLocation.Text & "\Steam\")
                    For Each dirPath As String In directoryList
                        ComboBoxSteamID.Items.Add(IO.Path.GetFileName(dirPath))
                    Next
                    ' RESTORE makes SteamSaveRestore copy in the other direction, from the store
                    ' back into userdata.
                    SteamSaveMode = "RESTORE"
                    ButtonSteamSaveRestore.Text = DYNTEXT_SteamRestore
                End If
            End If
        Catch ex As Exception
            ' A missing folder or other failure clears the ID list and hands over to SteamChecker.
            ComboBoxSteamID.Items.Clear()
            SteamChecker()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the subfolders of the chosen ID from whichever source is selected, then shows the
    ''' action buttons. Example: subfolders "config", "A" and "B" show as A and B with a count of 2,
    ''' because "config" is taken out of the list.
    ''' </summary>
    Private Sub ComboBoxSteamID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxSteamID.SelectedIndexChanged
        Try
            If LabelSteamPath.Text <> "Steam is not detected" Then
                If ComboBoxSteamFromList.SelectedItem = "Steam Cloud" Then
                    ListBoxSteamCloud.Items.Clear()
                    ' If SelectedItem is Nothing, ToString throws, and the Catch block clears the
                    ' IDs and calls SteamChecker.
                    Dim directoryList As String() = Directory.GetDirectories(LabelSteamPath.Text & "\userdata\" & ComboBoxSteamID.SelectedItem.ToString)
                    For Each dirPath As String In directoryList
                        ListBoxSteamCloud.Items.Add(IO.Path.GetFileName(dirPath))
                    Next
                    If ListBoxSteamCloud.Items.Contains("config") = True Then
                        ListBoxSteamCloud.Items.Remove("config")
                    End If
                    ButtonSteamSaveRestore.Visible = True
                    ButtonSteamOpenFolder.Visible = True
                End If
                If ComboBoxSteamFromList.SelectedItem = "SGM Storage" Then
                    ListBoxSteamCloud.Items.Clear()
                    Dim directoryList As String() = Directory.GetDirectories(TextBoxStorageLocation.Text & "\Steam\" & ComboBoxSteamID.SelectedItem.ToString)
                    For Each dirPath As String In directoryList
                        ListBoxSteamCloud.Items.Add(IO.Path.GetFileName(dirPath))
                    Next
                    If ListBoxSteamCloud.Items.Contains("config") = True Then
                        ListBoxSteamCloud.Items.Remove("config")
                    End If
                    ButtonSteamSaveRestore.Visible = True
                    ButtonSteamOpenFolder.Visible = True
                End If
            End If
            ' Reflection calls the non-public instance method SteamConverter of a new Loader with
            ' no arguments. If that method is not found, the exception lands in the Catch block
            ' below.
            Dim SteamConverter As New Loader
            SteamConverter.GetType.InvokeMember("SteamConverter", _
                                        BindingFlags.InvokeMethod Or _
                                        BindingFlags.NonPublic Or _
                                        BindingFlags.Instance, _
                                        Nothing, SteamConverter, Nothing)
        Catch ex As Exception
            ComboBoxSteamID.Items.Clear()
            SteamChecker()
        End Try
        ' The count is set after the Try block, so it is updated even when listing fails and the
        ' list box keeps whatever it held.
        LabelListCountSteamCloud.Text = ListBoxSteamCloud.Items.Count
    End Sub

    Private Sub ButtonSteamSaveRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSteamSaveRestore.Click
        ' The "..." suffix and the disabled buttons tell the user a copy is under way. The text is
        ' set back only when a source is picked again.
        ButtonSteamSaveRestore.Text &= "..."
        ButtonSteamSaveRestore.Enabled = False
        ButtonSteamOpenFolder.Enabled = False
        ' Refresh repaints the form now, because the copy below runs on the UI thread and blocks
        ' painting until it ends.
        Me.Refresh()
        Threading.Thread.Sleep(100)
        SteamSaveRestore()
    End Sub

    ''' <summary>
    ''' Copies the chosen ID's whole folder in the direction set by SteamSaveMode, overwriting files
    ''' with the same name. A failure is logged and shown, but the reset steps below still run.
    ''' </summary>
    Public Sub SteamSaveRestore()
        If SteamSaveMode = "SAVE" Then
            Try
                Dim SteamSaveFolder As String = TextBoxStorageLocation.Text & "\Steam\"
                ' The ID is read from ComboBoxSteamID.Text, and the same name is used under the
                ' store's Steam subfolder.
                My.Computer.FileSystem.CopyDirectory(LabelSteamPath.Text & "\userdata\" & ComboBoxSteamID.Text, SteamSaveFolder & ComboBoxSteamID.Text, True)
            Catch ex As Exception
                Console.WriteLine("ERROR : STEAMSAVERESTORE" & vbNewLine & ex.Message & vbNewLine & Date.Now() & vbNewLine & "------------------------------")
                MsgBox("ERROR : " & ex.Message)
            End Try
        End If
        If SteamSaveMode = "RESTORE" Then
            Try
                Dim SteamRestoreFolder As String = TextBoxStorageLocation.Text & "\Steam\"
                My.Computer.FileSystem.CopyDirectory(SteamRestoreFolder & ComboBoxSteamID.Text, LabelSteamPath.Text & "\userdata\" & ComboBoxSteamID.Text, True)
            Catch ex As Exception
                Console.WriteLine("ERROR : STEAMSAVERESTORE" & vbNewLine & ex.Message & vbNewLine & Date.Now() & vbNewLine & "------------------------------")
                MsgBox("ERROR : " & ex.Message)
            End Try
        End If
        ButtonSteamOpenFolder.Visible = False
        ButtonSteamSaveRestore.Visible = False
        ListBoxSteamCloud.Items.Clear()
        ' Clearing the two selections raises their SelectedIndexChanged handlers. Clearing
        ' ComboBoxSteamFromList enables the buttons again while keeping them hidden, since neither
        ' of its branches matches Nothing.
        ComboBoxSteamID.SelectedItem = Nothing
        ComboBoxSteamFromList.SelectedItem = Nothing
    End Sub

    Private Sub ButtonSteamOpenFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSteamOpenFolder.Click
        If SteamSaveMode = "SAVE" Then
            Try
                ' Starting a process on a folder path opens that folder in the shell. A failure is
                ' only written to the console, with no message box.
                Process.Start(LabelSteamPath.Text & "\userdata\" & ComboBoxSteamID.Text)
            Catch ex As Exception
                Console.WriteLine("ERROR : STEAMOPENFOLDER" & vbNewLine & ex.Message & vbNewLine & Date.Now() & vbNewLine & "------------------------------")
            End Try
        End If
        If SteamSaveMode = "RESTORE" Then
            Try
                Process.Start(TextBoxStorageLocation.Text & "\Steam\" & ComboBoxSteamID.Text)
            Catch ex As Exception
                Console.WriteLine("ERROR : STEAMOPENFOLDER" & vbNewLine & ex.Message & vbNewLine & Date.Now() & vbNewLine & "------------------------------")
            End Try
        End If
    End Sub

#End Region

#Region " Custom Paths "

    Private Sub TextBoxCustomPath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxCustomPath.TextChanged
        ' Text that is empty or made of one to four spaces keeps the add button disabled. Longer
        ' runs of spaces are let through.
        If TextBoxCustomPath.Text = "" Or TextBoxCustomPath.Text = " " Or TextBoxCustomPath.Text = "  " Or TextBoxCustomPath.Text = "   " Or TextBoxCustomPath.Text = "    " Then
            ButtonCustomAdd.Enabled = False
        Else
            ' ">" separates the fields of a stored entry, so a name containing it would break the
            ' three-field split done by Enable and Disable. The other characters checked here are
            ' ones Windows does not allow in file names.
            If TextBoxCustomPath.Text.Contains(":") Or TextBoxCustomPath.Text.Contains("|") Or TextBoxCustomPath.Text.Contains("\") Or TextBoxCustomPath.Text.Contains("/") Or TextBoxCustomPath.Text.Contains("<") Or TextBoxCustomPath.Text.Contains(">") Or TextBoxCustomPath.Text.Contains("?") Or TextBoxCustomPath.Text.Contains("*") Then
                ButtonCustomAdd.Enabled = False
            Else
                ButtonCustomAdd.Enabled = True
            End If
        End If
    End Sub
    Private Sub ListBoxCustomPaths_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListBoxCustomPaths.SelectedIndexChanged
        ' This handler only enables the buttons. The Delete, Enable and Disable handlers disable
        ' them again after acting, so another selection change is needed before the next action.
        If Not ListBoxCustomPaths.SelectedItem = Nothing Then
            ButtonCustomRequest.Enabled = True
            ButtonCustomDelete.Enabled = True
            ButtonCustomEnable.Enabled = True
            ButtonCustomDisable.Enabled = True
        End If
    End Sub
    Private Sub ButtonCustomAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCustomAdd.Click
        FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Each entry is stored as "path>name>ENABLED". The folder path is taken from the
            ' dialog, so it cannot contain ">".
            ListBoxCustomPaths.Items.Add(FolderBrowserDialog1.SelectedPath & ">" & TextBoxCustomPath.Text & ">ENABLED")
            TextBoxCustomPath.Text = ""
        End If
        LabelListCountCustomPaths.Text = ListBoxCustomPaths.Items.Count
    End Sub
    Private Sub ButtonCustomDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCustomDelete.Click
        ' Each Remove drops the first selected item. Looping until no item is selected removes a
        ' whole multi-selection one item at a time.
        While ListBoxCustomPaths.SelectedItems.Count > 0
            ListBoxCustomPaths.Items.Remove(ListBoxCustomPaths.SelectedItem)
        End While
        ListBoxCustomPaths.SelectedItem = Nothing
        ButtonCustomRequest.Enabled = False
        ButtonCustomDisable.Enabled = False
        ButtonCustomEnable.Enabled = False
        ButtonCustomDelete.Enabled = False
        LabelListCountCustomPaths.Text = ListBoxCustomPaths.Items.Count
    End Sub
    Private Sub ButtonCustomEnable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCustomEnable.Click
        Dim selection As String = ListBoxCustomPaths.SelectedItem

        ' The split gives the path in the first part, the name in the second part, and the state
        ' in the last part. Example: "D:\Saves>MyGame>DISABLED" becomes "D:\Saves>MyGame>ENABLED".
        Dim modif() As String = selection.Split(">")
        If modif.Last = "DISABLED" Then
            ' Removing the entry and adding it again moves it to the end of the list. An entry
            ' that is already enabled is left where it is.
            ListBoxCustomPaths.Items.Remove(ListBoxCustomPaths.SelectedItem)
            ListBoxCustomPaths.Items.Add(modif.First & ">" & modif(1) & ">ENABLED")
        End If
        ButtonCustomRequest.Enabled = False
        ButtonCustomDisable.Enabled = False
        ButtonCustomEnable.Enabled = False
        ButtonCustomDelete.Enabled = False
    End Sub
    Private Sub ButtonCustomDisable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCustomDisable.Click
        Dim selection As String = ListBoxCustomPaths.SelectedItem

        Dim modif() As String = selection.Split(">")
        If modif.Last = "ENABLED" Then
            ListBoxCustomPaths.Items.Remove(ListBoxCustomPaths.SelectedItem)
            ' Does the reverse of Enable: only an ENABLED entry is rebuilt as DISABLED, and it too
            ' moves to the end of the list.
            ListBoxCustomPaths.Items.Add(modif.First & ">" & modif(1) & ">DISABLED")
        End If
        ButtonCustomRequest.Enabled = False
        ButtonCustomDisable.Enabled = False
        ButtonCustomEnable.Enabled = False
        ButtonCustomDelete.Enabled = False
    End Sub
    Private Sub ButtonCustomRequest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCustomRequest.Click
        ' The original contact text is saved so that the Catch block can put it back after the
        ' paths have been appended below.
        Dim ContactText As String = RichTextboxContact.Text
        Try
            Dim MailMsg As New MailMessage()
            MailMsg.From = New MailAddress("contact@sender.example")
            MailMsg.To.Add("support@developer.example")
            ' The subject ends with the product version and the Windows user name of the account
            ' running the program.
            MailMsg.Subject = "Game request - SGM V" & Application.ProductVersion & " - " & Environment.UserName

            ' Every entry is appended as one line, enabled or not, state suffix included. The mail
            ' body is the contact text followed by these lines.
            For nb = 0 To ListBoxCustomPaths.Items.Count - 1
                RichTextboxContact.AppendText(ListBoxCustomPaths.Items.Item(nb).ToString & Environment.NewLine)
            Next

            MailMsg.Body = RichTextboxContact.Text
            Dim SMTP As New SmtpClient("auth.smtp.1and1.fr")
            SMTP.Port = 587
            SMTP.EnableSsl = True
            SMTP.Credentials = New System.Net.NetworkCredential("support@developer.example", "<SMTP_PASSWORD>")
            ' The send runs on the UI thread, so the form does not respond until the SMTP exchange
            ' finishes or fails.
            SMTP.Send(MailMsg)
            ' The contact box is cleared only after a successful send. After a failure it gets its
            ' text back without the appended paths, so a retry appends them once.
            RichTextboxContact.Text = ""
            ' The request button is disabled after a successful send. A new list selection is
            ' needed before another request can be sent.
            ButtonCustomRequest.Enabled = False
            MsgBox("Game submitted!" & vbNewLine & _
                   "The game request will be verified and added to the Database.", _
                   vbOKOnly + vbInformation)
        Catch ex As Exception
            Console.WriteLine("ERROR : CUSTOMREQUEST" & vbNewLine & ex.Message & vbNewLine & Date.Now() & vbNewLine & "------------------------------")
            RichTextboxContact.Text = ContactText
            MsgBox("ERROR : " & ex.Message)
        End Try
    End Sub

#End Region

#End Region

End Class
