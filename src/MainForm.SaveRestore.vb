' Handlers for this form that build the storage list, move entries between the games, storage and
' ignore lists, open folders, and copy or delete game folders. Each database-driven operation
' loads the XML at DatabaseLocation and walks every Game element. It matches the Game's second
' attribute against the selected list items, then builds two folder paths from the Game's first
' and last child elements: the first attribute is passed through Update_Path and the last
' attribute is appended directly. Save copies the first-child folder to the last-child folder,
' Restore copies the other way, and LocalRemove recycles the first-child folder. The button
' handlers disable changes, reset TrackBarProgress and may ask for confirmation; the workers
' re-enable changes once the progress Value reaches Maximum.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Linq
Imports System.IO
Imports System.IO.Directory
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic.CompareMethod

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Options

    'Game list

#Region "GUI - Button"

    Private Sub ButtonStorageGetList_Click(sender As Object, e As EventArgs) Handles ButtonStorageGetList.Click
        ' Clearing first makes each click rebuild the list from the database rather than append to
        ' the previous result.
        ListBoxStorage.Items.Clear()

        Try
            Dim XMLDatabase As XDocument
            XMLDatabase = XDocument.Load(DatabaseLocation)
            Dim XQueryGameTitle As IEnumerable(Of XElement) = From GameInfo In XMLDatabase.Descendants("Game") Select GameInfo

            ' Only games whose storage folder (last child) exists are listed. The text added is
            ' the Game's second attribute, the same value the other handlers compare selected
            ' items against, so list entries must stay identical to it.
            For Each Game As System.Xml.Linq.XElement In XQueryGameTitle
                Dim XquerySave = CType(Game.FirstNode, System.Xml.Linq.XElement)
                Dim XqueryStorage = CType(Game.LastNode, System.Xml.Linq.XElement)
                If IO.Directory.Exists(Update_Path(XqueryStorage.FirstAttribute.Value) & XqueryStorage.LastAttribute.Value) = True Then
                    ListBoxStorage.Items.Add(Game.Attribute(Game.FirstAttribute.NextAttribute.Name).Value)
                End If
            Next
        Catch ex As Exception
            ' Any failure while reading or walking the database calls ExtractDatabase and logs to
            ' the console. Entries added before the failure stay in the list and still go through
            ' the filters below.
            ExtractDatabase()
            Console.WriteLine("ERROR : GETSTORAGELIST" & vbCrLf & ex.Message & vbCrLf & Date.Now & vbCrLf & "------------------------------")
        End Try

        'Remove Steam Game from list
        If StateCheckboxHideSteamGames = True Then
            ' The loop walks backwards so RemoveAt does not shift items that are still to be
            ' visited. InStr > 0 matches the marker anywhere in the text, for example "Foo
            ' (Steam)".
            For i = ListBoxStorage.Items.Count - 1 To 0 Step -1
                If InStr(ListBoxStorage.Items(i), "(Steam)") > 0 Then
                    ListBoxStorage.Items.RemoveAt(i)
                End If
            Next
        End If

        'Remove Ignored Game from list
        Try
            ' This is a substring test, so an ignored entry "Foo" also removes "Foo Deluxe". Exit
            ' For stops comparing an index that has just been removed, since that slot now holds
            ' the next item or is past the end. Any error here is swallowed and the list is left
            ' as it stands.
            For l = ListBoxStorage.Items.Count - 1 To 0 Step -1
                For m As Integer = ListBoxIgnore.Items.Count - 1 To 0 Step -1
                    If InStr(ListBoxStorage.Items(l), ListBoxIgnore.Items(m)) > 0 Then
                        ListBoxStorage.Items.RemoveAt(l)
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception

        End Try

        ButtonStorageGetList.Text = DYNTEXT_Refresh
        ' The placeholder is added after filtering, so the count label shows 1 when nothing was
        ' found.
        If ListBoxStorage.Items.Count = 0 Then ListBoxStorage.Items.Add(DYNTEXT_ListboxNoItemsFound.ToString)
        LabelListCountStorage.Text = ListBoxStorage.Items.Count
    End Sub

    Private Sub ButtonRemove_Click(sender As Object, e As EventArgs) Handles ButtonRemove.Click
        ' Each removal also drops the item from SelectedItems, so the loop runs until the
        ' selection is empty and removes every selected item.
        While (ListBoxGames.SelectedItems.Count > 0)
            ListBoxGames.Items.Remove(ListBoxGames.SelectedItem)
        End While
        LabelListCountGames.Text = ListBoxGames.Items.Count
    End Sub

    Private Sub ButtonStorageRemove_Click(sender As Object, e As EventArgs) Handles ButtonStorageRemove.Click
        While (ListBoxStorage.SelectedItems.Count > 0)
            ListBoxStorage.Items.Remove(ListBoxStorage.SelectedItem)
        End While
        LabelListCountStorage.Text = ListBoxStorage.Items.Count
    End Sub

    Private Sub ButtonIgnore_Click(sender As Object, e As EventArgs) Handles ButtonIgnore.Click
        ' In VB the bound is the upper index, so the array has exactly Count slots, and zero
        ' selections gives an empty array. The copy is taken before any removal because removing
        ' items shrinks SelectedItems.
        Dim Array(ListBoxGames.SelectedItems.Count - 1) As Object
        ListBoxGames.SelectedItems.CopyTo(Array, 0)
        ListBoxIgnore.Items.AddRange(Array)
        While (ListBoxGames.SelectedItems.Count > 0)
            ListBoxGames.Items.Remove(ListBoxGames.SelectedItem)
        End While
        LabelListCountGames.Text = ListBoxGames.Items.Count
        LabelListCountIgnored.Text = ListBoxIgnore.Items.Count
    End Sub

    ''' <summary>
    ''' Same flow as ButtonIgnore_Click, but the source is the storage list.
    ''' </summary>
    Private Sub ButtonStorageIgnore_Click(sender As Object, e As EventArgs) Handles ButtonStorageIgnore.Click
        Dim Array(ListBoxStorage.SelectedItems.Count - 1) As Object
        ListBoxStorage.SelectedItems.CopyTo(Array, 0)
        ListBoxIgnore.Items.AddRange(Array)
        While (ListBoxStorage.SelectedItems.Count > 0)
            ListBoxStorage.Items.Remove(ListBoxStorage.SelectedItem)
        End While
        LabelListCountStorage.Text = ListBoxStorage.Items.Count
        LabelListCountIgnored.Text = ListBoxIgnore.Items.Count
    End Sub

    Private Sub ButtonIgnoredRemove_Click(sender As Object, e As EventArgs) Handles ButtonIgnoredRemove.Click
        ' Entries removed here stop filtering the storage list the next time ButtonStorageGetList
        ' is clicked.
        While (ListBoxIgnore.SelectedItems.Count > 0)
            ListBoxIgnore.Items.Remove(ListBoxIgnore.SelectedItem)
        End While
        LabelListCountIgnored.Text = ListBoxIgnore.Items.Count
    End Sub

    Private Sub ButtonGamesOpenFolder_Click(sender As Object, e As EventArgs) Handles ButtonGamesOpenFolder.Click

        Dim XMLDatabase As XDocument
        XMLDatabase = XDocument.Load(DatabaseLocation)
        Dim XQueryGameTitle As IEnumerable(Of XElement) = From GameInfo In XMLDatabase.Descendants("Game") Select GameInfo

        For Each Game As XElement In XQueryGameTitle
            Dim XquerySave = CType(Game.FirstNode, XElement)
            Dim XqueryStorage = CType(Game.LastNode, XElement)
            ' Contains compares the attribute string with the list items, so only exact names
            ' match. Process.Start hands the folder path to the shell, once for each selected game
            ' whose save folder exists.
            If ListBoxGames.SelectedItems.Contains(Game.Attribute(Game.FirstAttribute.NextAttribute.Name).Value) Then
                If IO.Directory.Exists(Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value) = True Then
                    Process.Start(Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value)
                End If
            End If
        Next


    End Sub

    Private Sub ButtonStorageOpenFolder_Click(sender As Object, e As EventArgs) Handles ButtonStorageOpenFolder.Click

        Dim XMLDatabase As XDocument
        XMLDatabase = XDocument.Load(DatabaseLocation)
        Dim XQueryGameTitle As IEnumerable(Of XElement) = From GameInfo In XMLDatabase.Descendants("Game") Select GameInfo

        For Each Game As XElement In XQueryGameTitle
            Dim XquerySave = CType(Game.FirstNode, XElement)
            Dim XqueryStorage = CType(Game.LastNode, XElement)
            ' Mirror of ButtonGamesOpenFolder_Click: it opens the storage folder (last child) for
            ' games selected in the storage list.
            If ListBoxStorage.SelectedItems.Contains(Game.Attribute(Game.FirstAttribute.NextAttribute.Name).Value) Then
                If IO.Directory.Exists(Update_Path(XqueryStorage.FirstAttribute.Value) & XqueryStorage.LastAttribute.Value) = True Then
                    Process.Start(Update_Path(XqueryStorage.FirstAttribute.Value) & XqueryStorage.LastAttribute.Value)
                End If
            End If
        Next

    End Sub

#End Region

#Region "GUI - Button Advanced"

    Private Sub ButtonLocalRemove_Click(sender As Object, e As EventArgs) Handles ButtonLocalRemove.Click

        ' Controls are disabled before the prompt, and declining calls EnableChanges again.
        ' Maximum equals the number of selected games, which lets LocalRemove's completion check
        ' pass after the last deletion.
        DisableChanges()
        TrackBarProgress.Value = 0
        TrackBarProgress.Maximum = ListBoxGames.SelectedItems.Count
        If StateCheckboxEnableWarnings = True Then
            If MsgBox("WARNING : " & ListBoxGames.SelectedItems.Count & " games will be removed from your hard-drive. Continue ?", MsgBoxStyle.YesNo, "WARNING : LOCAL REMOVE") = MsgBoxResult.Yes Then
                LocalRemove()
            Else
                EnableChanges()
            End If
        End If
        ' With warnings off, the removal runs straight away without a prompt.
        If StateCheckboxEnableWarnings = False Then LocalRemove()

    End Sub


    Private Sub LocalRemove()
        Try
            Dim XMLDatabase As XDocument
            XMLDatabase = XDocument.Load(DatabaseLocation)
            Dim XQueryGameTitle As IEnumerable(Of XElement) = From GameInfo In XMLDatabase.Descendants("Game") Select GameInfo

            For Each Game As XElement In XQueryGameTitle
                Dim XquerySave = CType(Game.FirstNode, XElement)
                Dim XqueryStorage = CType(Game.LastNode, XElement)
                If ListBoxGames.SelectedItems.Contains(Game.Attribute(Game.FirstAttribute.NextAttribute.Name).Value) Then
                    ' There is no Exists check here. DeleteDirectory sends the save folder to the
                    ' Recycle Bin and shows a dialog only on errors; an exception jumps to the
                    ' catch below.
                    My.Computer.FileSystem.DeleteDirectory(Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    TrackBarProgress.Value += 1
                End If
            Next
        Catch ex As Exception
            ExtractDatabase()
            Console.WriteLine("ERROR : LOCALREMOVE" & vbCrLf & ex.Message & vbCrLf & Date.Now & vbCrLf & "------------------------------")
        End Try
        ' Example: with 3 games selected, Maximum is 3. After three deletions Value is 3, so
        ' changes are re-enabled and ButtonGetList is clicked to rebuild the games list.
        If TrackBarProgress.Value = TrackBarProgress.Maximum Then
            EnableChanges()
            ButtonGetList.PerformClick()
        End If
        LabelListCountGames.Text = ListBoxGames.Items.Count
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        DisableChanges()
        TrackBarProgress.Value = 0
        ' Maximum covers only the selected games here; Save raises it for each custom path it
        ' copies.
        TrackBarProgress.Maximum = ListBoxGames.SelectedItems.Count
        If StateCheckboxEnableWarnings = True Then
            ' The count in the message includes every custom path entry, whether enabled or not.
            If MsgBox("WARNING : " & (ListBoxGames.SelectedItems.Count + ListBoxCustomPaths.Items.Count) & " games will be saved (Counting " & ListBoxCustomPaths.Items.Count & " Custom paths)" & vbCrLf & "Continue ?", MsgBoxStyle.YesNo, "WARNING : STORAGE") = MsgBoxResult.Yes Then
                Save()
            Else
                EnableChanges()
            End If
        End If
        If StateCheckboxEnableWarnings = False Then Save()
    End Sub

    Private Sub Save()
        Try

            'Backup games
            Dim XMLDatabase As XDocument
            XMLDatabase = XDocument.Load(DatabaseLocation)
            Dim XQueryGameTitle As IEnumerable(Of XElement) = From GameInfo In XMLDatabase.Descendants("Game") Select GameInfo

            For Each Game As XElement In XQueryGameTitle
                Dim XquerySave = CType(Game.FirstNode, XElement)
                Dim XqueryStorage = CType(Game.LastNode, XElement)
                If ListBoxGames.SelectedItems.Contains(Game.Attribute(Game.FirstAttribute.NextAttribute.Name).Value) Then
                    If IO.Directory.Exists(Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value) = True Then
                        ' Copies the save folder into the storage folder. Overwrite True replaces
                        ' existing files of the same name. Value advances only for games whose
                        ' save folder exists.
                        My.Computer.FileSystem.CopyDirectory(Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value, Update_Path(XqueryStorage.FirstAttribute.Value) & XqueryStorage.LastAttribute.Value, True)
                        TrackBarProgress.Value += 1
                        ' Refresh repaints the form so the progress bar moves visibly while the
                        ' copy runs on the UI thread.
                        Me.Refresh()
                    End If
                End If
            Next
        Catch ex As Exception
            ' After logging, the database is reloaded. For each selected game whose save folder
            ' exists, ReadOnly is cleared on that directory itself. And Not ReadOnly leaves the
            ' other attribute bits as they were.
            ExtractDatabase()
            EnableChanges()
            Console.WriteLine("ERROR : SAVE" & vbCrLf & ex.Message & vbCrLf & Date.Now & vbCrLf & "------------------------------")

            Dim XMLDatabaseEnd As XDocument
            XMLDatabaseEnd = XDocument.Load(DatabaseLocation)
            Dim XQueryGameTitleEnd As IEnumerable(Of XElement) = From GameInfo In XMLDatabaseEnd.Descendants("Game") Select GameInfo

            For Each Game As XElement In XQueryGameTitleEnd
                Dim XquerySave = CType(Game.FirstNode, XElement)
                Dim XqueryStorage = CType(Game.LastNode, XElement)
                If ListBoxGames.SelectedItems.Contains(Game.Attribute(Game.FirstAttribute.NextAttribute.Name).Value) Then
                    If IO.Directory.Exists(Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value) = True Then
                        Dim myDirinfo As New IO.DirectoryInfo(Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value)
                        myDirinfo.Attributes = myDirinfo.Attributes And Not IO.FileAttributes.ReadOnly
                    End If
                End If
            Next

        End Try
        'Backup custom Paths
        Try
            For Each CustomPath As String In ListBoxCustomPaths.Items
                ' Custom path entries have the form source>name>...>ENABLED. The first part is the
                ' local folder and the second is the folder name under TextBoxStorageLocation.Text &
                ' "\Games\-Custom Paths\". Only entries whose last part is exactly ENABLED are
                ' copied. For example, "C:\Saves\Foo>Foo>ENABLED" copies C:\Saves\Foo to
                ' ...\Games\-Custom Paths\Foo.
                Dim CustomPathParts As String() = CustomPath.Split(">")
                If CustomPathParts.Last = "ENABLED" Then
                    ' Maximum grows only for enabled entries whose local folder exists, so the
                    ' completion check after the loop counts games and copied custom paths together.
                    If System.IO.Directory.Exists(CustomPathParts.First) Then
                        TrackBarProgress.Maximum += 1
                        ' The destination is built from TextBoxStorageLocation.Text rather than
                        ' from the database or Update_Path. Part 1 names the subfolder.
                        My.Computer.FileSystem.CopyDirectory(CustomPathParts.First, TextBoxStorageLocation.Text & "\Games\-Custom Paths\" & CustomPathParts(1), True)
                        TrackBarProgress.Value += 1
                    End If
                End If
            Next
        Catch ex As Exception
            ' A failure on one custom path skips the remaining entries. It is logged separately
            ' from the game errors above.
            EnableChanges()
            Console.WriteLine("Error Custom Path : " & ex.Message)
        End Try
        ' If a copy failed, EnableChanges has already run in a catch above.
        If TrackBarProgress.Value = TrackBarProgress.Maximum Then
            EnableChanges()
        End If
    End Sub

    Private Sub ButtonRestore_Click(sender As Object, e As EventArgs) Handles ButtonRestore.Click

        DisableChanges()
        TrackBarProgress.Value = 0
        ' Maximum equals the storage selections; Restore adds one for each custom path it
        ' restores.
        TrackBarProgress.Maximum = ListBoxStorage.SelectedItems.Count
        If StateCheckboxEnableWarnings = True Then
            ' As in Save, the message counts every custom path entry, whether enabled or not.
            If MsgBox("WARNING : " & (ListBoxStorage.SelectedItems.Count + ListBoxCustomPaths.Items.Count) & " games will be restored (Counting " & ListBoxCustomPaths.Items.Count & " Custom paths)" & vbCrLf & "Continue ?", MsgBoxStyle.YesNo, "WARNING : RESTORE") = MsgBoxResult.Yes Then
                Restore()
            Else
                EnableChanges()
            End If

        End If
        If StateCheckboxEnableWarnings = False Then Restore()

    End Sub

    Private Sub Restore()

        Try

            Dim XMLDatabaseStart As XDocument
            XMLDatabaseStart = XDocument.Load(DatabaseLocation)
            Dim XQueryGameTitleStart As IEnumerable(Of XElement) = From GameInfo In XMLDatabaseStart.Descendants("Game") Select GameInfo

            For Each Game As XElement In XQueryGameTitleStart
                Dim XquerySave = CType(Game.FirstNode, XElement)
                Dim XqueryStorage = CType(Game.LastNode, XElement)
                If ListBoxStorage.SelectedItems.Contains(Game.Attribute(Game.FirstAttribute.NextAttribute.Name).Value) Then
                    If IO.Directory.Exists(Update_Path(XqueryStorage.FirstAttribute.Value) & XqueryStorage.LastAttribute.Value) = True Then
                        ' The reverse of Save: the storage folder is copied over the save folder,
                        ' overwriting files of the same name. Only games whose storage folder
                        ' exists are copied and counted.
                        My.Computer.FileSystem.CopyDirectory(Update_Path(XqueryStorage.FirstAttribute.Value) & XqueryStorage.LastAttribute.Value, Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value, True)
                        TrackBarProgress.Value += 1
                        Me.Refresh()
                    End If
                End If
            Next
        Catch ex As Exception
            ' The recovery loop clears ReadOnly on the save folder, which is the destination here.
            ' It does this for selected games whose storage folder exists.
            ExtractDatabase()
            EnableChanges()

            Console.WriteLine("ERROR : RESTORE" & vbCrLf & ex.Message & vbCrLf & Date.Now & vbCrLf & "------------------------------")

            Dim XMLDatabaseEnd As XDocument
            XMLDatabaseEnd = XDocument.Load(DatabaseLocation)
            Dim XQueryGameTitleEnd As IEnumerable(Of XElement) = From GameInfo In XMLDatabaseEnd.Descendants("Game") Select GameInfo

            For Each Game As XElement In XQueryGameTitleEnd
                Dim XquerySave = CType(Game.FirstNode, XElement)
                Dim XqueryStorage = CType(Game.LastNode, XElement)
                If ListBoxStorage.SelectedItems.Contains(Game.Attribute(Game.FirstAttribute.NextAttribute.Name).Value) Then
                    If IO.Directory.Exists(Update_Path(XqueryStorage.FirstAttribute.Value) & XqueryStorage.LastAttribute.Value) = True Then
                        Dim myDirinfo As New IO.DirectoryInfo(Update_Path(XquerySave.FirstAttribute.Value) & XquerySave.LastAttribute.Value)
                        myDirinfo.Attributes = myDirinfo.Attributes And Not IO.FileAttributes.ReadOnly
                    End If
                End If
            Next

        End Try

        Try

            For Each CustomPath As String In ListBoxCustomPaths.Items
                Dim CustomPathParts As String() = CustomPath.Split(">")
                If CustomPathParts.Last = "ENABLED" Then
                    ' The existence check is on the local folder, which is the destination here,
                    ' so entries whose local folder is gone are skipped. The storage subfolder
                    ' under TextBoxStorageLocation.Text is not checked first; if CopyDirectory
                    ' throws, the catch below handles it.
                    If System.IO.Directory.Exists(CustomPathParts.First) Then
                        TrackBarProgress.Maximum += 1
                        My.Computer.FileSystem.CopyDirectory(TextBoxStorageLocation.Text & "\Games\-Custom Paths\" & CustomPathParts(1), CustomPathParts.First, True)
                        TrackBarProgress.Value += 1
                    End If
                End If
            Next
        Catch ex As Exception
            EnableChanges()
            Console.WriteLine("Error Custom Path : " & ex.Message)
        End Try

        ' Example: 2 storage selections restored plus 1 enabled custom path. Maximum goes from 2
        ' to 3 and Value reaches 3, so changes are re-enabled.
        If TrackBarProgress.Value = TrackBarProgress.Maximum Then
            EnableChanges()
        End If

    End Sub

#End Region

End Class
