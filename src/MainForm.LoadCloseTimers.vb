' Sets up the main window when it loads, saves its state when it closes, and drives its slide and
' resize animations and periodic background jobs from timer ticks. Load extracts the database,
' starts two worker threads, maps the system UI culture to a three-letter language code, reads the
' Dropbox and SkyDrive sync folders, then runs the Loader's load routine. Close writes
' preferences, custom paths and the ignore list to fixed files under My Documents, then deletes
' the database file. Each animation timer moves a control by a fixed step per tick and turns
' itself off only on an exact match with its target.
Imports System.Threading
Imports System.Text
Imports Microsoft.Win32
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Turns off the cross-thread check, so the worker threads started below can set control
        ' properties without raising InvalidOperationException.
        Control.CheckForIllegalCrossThreadCalls = False


        ExtractDatabase()

        'Start threads
        SteamcheckerTHREAD = New Thread(AddressOf SteamChecker)
        SteamcheckerTHREAD.Start()

        UpdatecheckerTHREAD = New Thread(AddressOf UpdateChecker)
        UpdatecheckerTHREAD.Start()

        ComboBoxSelectionMode.SelectedItem = "Multi Extended"
        ' SelectedIndex is set last, so the first item ends up selected whatever the SelectedItem
        ' assignment matched.
        ComboBoxSelectionMode.SelectedIndex = 0

        Langue = My.Computer.Info.InstalledUICulture.ToString
        ' Only the listed culture names are mapped. For example, "fr-CA" gives "FRA", while any
        ' other name, such as "pt-BR", falls through to "ENG".
        If Langue = "de-DE" Or Langue = "de-AT" Then
            Langue = "DEU"
        ElseIf Langue = "en-US" Or Langue = "en-GB" Or Langue = "en-EN" Or Langue = "en-AU" Or Langue = "en-CA" Then
            Langue = "ENG"
        ElseIf Langue = "es-ES" Or Langue = "es-MX" Or Langue = "es-CR" Or Langue = "es-DO" Or Langue = "es-CO" Or Langue = "es-AR" Then
            Langue = "ESP"
        ElseIf Langue = "fr-FR" Or Langue = "fr-CA" Or Langue = "fr-BE" Or Langue = "fr-CH" Then
            Langue = "FRA"
        ElseIf Langue = "it-IT" Then
            Langue = "ITA"
        ElseIf Langue = "tr-TR" Then
            Langue = "TÜR"
        Else
            Langue = "ENG"
        End If


        'Dropbox Paths................................
        If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Dropbox\host.db") Then
            ' Only the first two lines are read. The second line is treated as Base64, and its
            ' bytes are decoded as ASCII to give the sync folder path.
            Dim sr As StreamReader = New StreamReader(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Dropbox\host.db")
            Dim Line As String
            Dim Lineb64 As String
            Try
                Line = sr.ReadLine()
                Lineb64 = sr.ReadLine()

            Finally
                If Not sr Is Nothing Then
                    sr.Dispose()
                End If
            End Try
            Dim Ascii As New ASCIIEncoding
            DropboxSyncFolder = Ascii.GetString(Convert.FromBase64String(Lineb64))
        End If

        'SkyDrive Paths................................
        Try

            ' If the key or value is absent, the failure is swallowed by the Catch below, and
            ' SkyDriveSyncFolder keeps whatever value it already had.
            Dim SkyDrivekey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\SkyDrive", False)
            Dim UserFolder As String = CStr(SkyDrivekey.GetValue("UserFolder"))
            SkyDrivekey.Close()
            SkyDriveSyncFolder = UserFolder

        Catch ex As Exception
        End Try

        Dim LoadFormPrefs As New Loader
        ' Reflection is used because Loader_Load is a non-public instance method. It is invoked on
        ' a fresh Loader with no arguments.
        LoadFormPrefs.GetType.InvokeMember("Loader_Load", Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, LoadFormPrefs, Nothing)

    End Sub

    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed

        Try

            Dim UserPrefsFile As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BraraVex Interactive\Savegame Manager\Config\SGMPrefs.ini"
            Dim CustomPathsFile As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BraraVex Interactive\Savegame Manager\Config\CustomPaths.ini"
            Dim IgnorePath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BraraVex Interactive\Savegame Manager\Config\IgnoreList.ini"

            ' Each file is overwritten, not appended. Preferences are one value per line, and the
            ' line position is the format, so any reader of this file must expect these twelve
            ' values in exactly this order.
            Using outpath As StreamWriter = New StreamWriter(UserPrefsFile, False)
                outpath.WriteLine(Me.Location.X.ToString)
                outpath.WriteLine(Me.Location.Y.ToString)
                outpath.WriteLine(Me.TextBoxStorageLocation.Text)
                outpath.WriteLine(Me.ComboBoxSelectionMode.SelectedItem.ToString)
                outpath.WriteLine(Me.Skin.ToString)
                outpath.WriteLine(Me.StateCheckboxAutoGetlist.ToString)
                outpath.WriteLine(Me.StateCheckboxEnableWarnings.ToString)
                outpath.WriteLine(Me.StateCheckboxHideSteamGames.ToString)
                outpath.WriteLine(Me.StateCheckboxFullPlaySafe.ToString)
                ' The database selection is stored as its index, not its text.
                outpath.WriteLine(Me.ComboBoxDatabaseSelection.SelectedIndex)
                outpath.WriteLine(Me.StateCheckboxStartWindows.ToString)
                outpath.WriteLine(Me.StateCheckboxOpenMenu.ToString)
            End Using

            Using CustomsPathPrefs As StreamWriter = New StreamWriter(CustomPathsFile, False)

                ' Items are written one per line in list order. An empty list leaves an empty
                ' file.
                For i As Integer = 0 To Me.ListBoxCustomPaths.Items.Count - 1
                    CustomsPathPrefs.WriteLine(Me.ListBoxCustomPaths.Items(i))
                Next

            End Using

            Using IgnoredPrefs As StreamWriter = New StreamWriter(IgnorePath, False)

                For i As Integer = 0 To Me.ListBoxIgnore.Items.Count - 1
                    IgnoredPrefs.WriteLine(Me.ListBoxIgnore.Items(i))
                Next

            End Using

        Catch ex As Exception
            ' A failure in any write skips the remaining files. It is only logged to the console,
            ' so closing still continues to the database deletion.
            Console.WriteLine("ERROR : FORMCLOSED" & vbNewLine & ex.Message & vbNewLine & Date.Now & vbNewLine & "------------------------------")


        End Try

        ' Removes the file at DatabaseLocation when the window closes.
        Try

            ' A second attempt follows after 500 ms; its failure is only written to the console.
            My.Computer.FileSystem.DeleteFile(DatabaseLocation)

        Catch ex As Exception
            Console.WriteLine("ERROR : DATABASE" & vbNewLine & ex.Message & vbNewLine & Date.Now & vbNewLine & "------------------------------")
            Thread.Sleep(500)
            Try
                My.Computer.FileSystem.DeleteFile(DatabaseLocation)
            Catch ex2 As Exception
                Console.WriteLine("ERROR : DATABASE" & vbNewLine & ex2.Message & vbNewLine & Date.Now & vbNewLine & "------------------------------")
            End Try
        End Try
    End Sub

#Region "Timers"

    Private Sub TimerOpenMenu_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOpenMenu.Tick

        ' Each tick moves both strips 5 pixels right and pins their Y positions at 5 and 55.
        ' Starting from X = 50, X reaches 300 after 50 ticks.
        If MenuStrip1.Location.X <> 300 Then
            MenuStrip1.Location = New Drawing.Point(MenuStrip1.Location.X + 5, 5)
            MenuStrip2.Location = New Drawing.Point(MenuStrip2.Location.X + 5, 55)

        End If

        ' The timer stops only on X exactly 300, so the start X must differ from 300 by a multiple
        ' of 5.
        If MenuStrip1.Location.X = 300 Then
            TimerOpenMenu.Enabled = False
        End If

    End Sub

    Private Sub TimerCloseMenu_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCloseMenu.Tick

        ' This keeps the current Y values, unlike the opening animation. From 300, X returns to 50
        ' in 50 ticks.
        If MenuStrip1.Location.X <> 50 Then
            MenuStrip1.Location = New Drawing.Point(MenuStrip1.Location.X - 5, MenuStrip1.Location.Y)
            MenuStrip2.Location = New Drawing.Point(MenuStrip2.Location.X - 5, MenuStrip2.Location.Y)
        End If

        If MenuStrip1.Location.X = 50 Then
            TimerCloseMenu.Enabled = False
        End If
    End Sub

    Private Sub TimerOpenForm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOpenForm.Tick

        ' The form grows 12 pixels per tick. From 640, it reaches 1024 after 32 ticks, because 384
        ' / 12 = 32.
        If Me.Width <> 1024 Then
            Me.Width = Me.Width + 12

        End If

        If Me.Width = 1024 Then
            TimerOpenForm.Enabled = False
        End If

    End Sub

    Private Sub TimerCloseForm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCloseForm.Tick

        ' The form shrinks 12 pixels per tick, and stops only on a width of exactly 640.
        If Me.Width <> 640 Then
            Me.Width = Me.Width - 12

        End If

        If Me.Width = 640 Then
            TimerCloseForm.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This routine is not a timer handler and never disables anything. Each call lifts the group
    ''' box 2 pixels until Y is 420, so the caller must invoke it repeatedly.
    ''' </summary>
    Sub TimerUpdaterOpen()
        If GroupBoxUpdater.Location.Y <> 420 Then
            GroupBoxUpdater.Location = New Drawing.Point(GroupBoxUpdater.Location.X, GroupBoxUpdater.Location.Y - 2)

        End If
    End Sub

    Private Sub TimerCloseUpdater_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCloseUpdater.Tick
        ' The group box moves down 1 pixel per tick. From 420, it reaches 500 after 80 ticks.
        If GroupBoxUpdater.Location.Y <> 500 Then
            GroupBoxUpdater.Location = New Drawing.Point(GroupBoxUpdater.Location.X, GroupBoxUpdater.Location.Y + 1)

        End If
        If GroupBoxUpdater.Location.Y = 500 Then
            TimerCloseUpdater.Enabled = False
        End If
    End Sub

    Private Sub TimerPlaySafe_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPlaySafe.Tick

        ' Each tick starts a new thread. The first tick uses the designer interval, and later
        ' ticks come every 300000 ms, which is five minutes.
        Dim PlayThread As New Thread(AddressOf PlaySafe)
        PlayThread.Start()
        TimerPlaySafe.Interval = 300000

    End Sub

    Private Sub TimerDropbox_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDropbox.Tick

        ' This follows the same pattern as the PlaySafe timer: a fresh thread per tick, then a
        ' five-minute interval.
        Dim DropboxThread As New Thread(AddressOf Dropbox)
        DropboxThread.Start()
        TimerDropbox.Interval = 300000

    End Sub

    Private Sub TimerSkyDrive_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSkyDrive.Tick

        ' A new SkyDrive thread is started on each tick, and the interval is then set to five
        ' minutes.
        Dim SkyDriveThread As New Thread(AddressOf SkyDrive)
        SkyDriveThread.Start()
        TimerSkyDrive.Interval = 300000

    End Sub

#End Region

End Class
