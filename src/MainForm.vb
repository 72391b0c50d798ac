' Declares the state and controls of a Windows Forms window as one part of a partial class:
' private and public fields with their starting values, six thread slots, fields for translated
' text, and the designer's WithEvents controls. When the form is constructed, the field
' initializers run first and then InitializeComponent, which must build the controls before any of
' them is used. Dispose releases the designer's component container and then always hands over to
' the base Form, even if that release throws.
Imports System.Threading
Imports System.IO.Compression
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Net.Mail
Imports Ionic.Zip

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level makes a field Private, so MailActivate and the storage fields below are
    ''' visible only inside MainForm (across all its partial parts), while the Public fields can be
    ''' read and changed by other classes.
    ''' </summary>
    Dim MailActivate As Boolean = True

    ''' <summary>
    ''' Storage starts in "LOCAL" mode, with both sync services switched off and no folders or URLs
    ''' set.
    ''' </summary>
    Dim StorageMode As String = "LOCAL"
    Dim DropboxEnabled As Boolean = False
    Dim DropboxSyncFolder As String = ""
    Dim SkyDriveEnabled As Boolean = False
    Dim SkyDriveSyncFolder As String = ""
    Dim DatabaseURL As String = ""
    Dim SupportedgamesURL As String = ""

    ''' <summary>
    ''' DatabaseSelection starts as "LOCAL", the same value that StorageMode starts with.
    ''' </summary>
    Public MenuState As Boolean = False
    Public DatabaseSelection As String = "LOCAL"

    ''' <summary>
    ''' Of the six checkbox states, only EnableWarnings and OpenMenu start as True; the other four
    ''' start as False.
    ''' </summary>
    Public StateCheckboxAutoGetlist As Boolean = False
    Public StateCheckboxEnableWarnings As Boolean = True
    Public StateCheckboxHideSteamGames As Boolean = False
    Public StateCheckboxFullPlaySafe As Boolean = False
    Public StateCheckboxStartWindows As Boolean = False
    Public StateCheckboxOpenMenu As Boolean = True
    ''' <summary>
    ''' SteamSaveMode is private, unlike the Public checkbox states above, so other classes cannot
    ''' read or set it.
    ''' </summary>
    Dim SteamSaveMode As String = "NOTHING"

    Public Langue As String = ""
    Public Skin As String = "Spring"

    Dim UpdateVersionName As String = Nothing 'Updater
    ''' <summary>
    ''' PlaySafeState is held as the string "0", not as a number.
    ''' </summary>
    Dim PlaySafeState As String = "0" 'Play_Safe
    ''' <summary>
    ''' None of the DYNTEXT_ fields has an initializer, so each holds Nothing until code assigns it.
    ''' </summary>
    Public DYNTEXT_ListboxNoItemsFound As String 'Contains translated text -> "ListboxNoItemsFound"
    Public DYNTEXT_OnlineInfo As String 'Contains translated text -> "OnlineInfo"
    Public DYNTEXT_Refresh As String 'Contains translated text -> "Refresh"
    Public DYNTEXT_SendMail As String 'Contains translated text -> "SendMail"
    Public DYNTEXT_SteamRestore As String 'Contains translated text -> "SteamRestore"
    Public DYNTEXT_SteamSave As String 'Contains translated text -> "SteamSave"
    Public DYNTEXT_StorageModeLocal As String 'Contains translated text -> "StorageModeLocal"
    Public DYNTEXT_StorageModeFTP As String 'Contains translated text -> "StorageModeFTP"
    Public DYNTEXT_StorageModeDropbox As String 'Contains translated text -> "StorageModeDropbox"
    Public DYNTEXT_StorageModeSkyDrive As String 'Contains translated text -> "StorageModeSkyDrive"
    Public DYNTEXT_ToolStripFTP As String 'Contains translated text -> "ToolStripFTP"
    Public DYNTEXT_ToolStripConfig As String 'Contains translated text -> "ToolStripConfigure"
    Public DYNTEXT_ToolStripDropbox As String 'Contains translated text -> "ToolStripDropbox"
    Public DYNTEXT_ToolStripSkyDrive As String 'Contains translated text -> "ToolStripSkyDrive"
    Public DYNTEXT_ToolStripPlaySafe As String 'Contains translated text -> "ToolStripPlaySafe"

    ''' <summary>
    ''' Both paths are built once, when the form is constructed, from the user's Cookies special
    ''' folder, so the two files sit side by side in the same folder.
    ''' </summary>
    Dim DatabaseLocation As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Cookies) & "\" & "Database.xml"
    Dim SupportedGamesOnlineLocation As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Cookies) & "\" & "Supported.txt"

    ''' <summary>
    ''' Each thread reference starts as Nothing and must be created and started before use; any work
    ''' these threads do on controls must be marshalled to the UI thread, because Windows Forms
    ''' controls belong to the thread that created them.
    ''' </summary>
    Private UpdaterdownloadTHREAD As Thread
    Private UpdatecheckerTHREAD As Thread
    Private SteamcheckerTHREAD As Thread
    Private SendmailTHREAD As Thread
    Private PlaySafeTHREAD As Thread
    Private DropboxTHREAD As Thread

    ''' <summary>
    ''' The field initializers above have already run when this body starts, so InitializeComponent
    ''' can rely on them; the WithEvents controls stay Nothing until it returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose runs even if disposing the component container
        ' throws, so the form's own resources are still released.
        Try
            ' disposing is False when Dispose is called from the finalizer, and then managed
            ' objects such as components are left alone; components is also skipped while it is
            ' Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means any method declared with Handles on one of these fields is wired to the
    ''' control assigned to the field, and is unwired when the field is reassigned.
    ''' </summary>
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonRestore As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageGames As System.Windows.Forms.TabPage
    Friend WithEvents PictureBoxMenu As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FTPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlaySafeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPageStorage As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSteamCloud As System.Windows.Forms.TabPage
    Friend WithEvents TabPageCustompaths As System.Windows.Forms.TabPage
    Friend WithEvents TabPageIgnoredgames As System.Windows.Forms.TabPage
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportedGamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These are System.Windows.Forms timers, so their Tick events run on the UI thread and may
    ''' update controls directly, unlike work done on the Thread fields above.
    ''' </summary>
    Friend WithEvents TimerOpenMenu As System.Windows.Forms.Timer
    Friend WithEvents TimerCloseMenu As System.Windows.Forms.Timer
    Friend WithEvents ListBoxGames As System.Windows.Forms.ListBox
    Friend WithEvents ButtonGetList As System.Windows.Forms.Button
    Friend WithEvents ButtonLocalRemove As System.Windows.Forms.Button
    Friend WithEvents ButtonIgnore As System.Windows.Forms.Button
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
    Friend WithEvents GroupBoxUpdater As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonDownloadUpdate As System.Windows.Forms.Button
    Friend WithEvents ProgressBarDownload As System.Windows.Forms.ProgressBar
    Friend WithEvents TimerCloseUpdater As System.Windows.Forms.Timer
    Friend WithEvents LabelOnlineInfo As System.Windows.Forms.Label
    Friend WithEvents ButtonStorageIgnore As System.Windows.Forms.Button
    Friend WithEvents ButtonStorageRemove As System.Windows.Forms.Button
    Friend WithEvents ButtonStorageGetList As System.Windows.Forms.Button
    Friend WithEvents ListBoxStorage As System.Windows.Forms.ListBox
    Friend WithEvents TimerOpenForm As System.Windows.Forms.Timer
    Friend WithEvents TimerCloseForm As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxConfigure As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonCloseConfig As System.Windows.Forms.Button
    Friend WithEvents TextBoxStorageLocation As System.Windows.Forms.TextBox
    Friend WithEvents LabelStorageLocation As System.Windows.Forms.Label
    ''' <summary>
    ''' FolderBrowserDialog1 is a single reusable dialog instance; ShowDialog blocks the UI thread
    ''' until the user closes it.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBoxOther As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonStorageSwitch As System.Windows.Forms.Button
    Friend WithEvents LabelStorageMode As System.Windows.Forms.Label
    Friend WithEvents DropboxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonSteamOpenFolder As System.Windows.Forms.Button
    Friend WithEvents LabelListCountGames As System.Windows.Forms.Label
    Friend WithEvents LabelListCountStorage As System.Windows.Forms.Label
    Friend WithEvents LabelListCountSteamCloud As System.Windows.Forms.Label
    Friend WithEvents LabelListCountCustomPaths As System.Windows.Forms.Label
    Friend WithEvents LabelListCountIgnored As System.Windows.Forms.Label
    Friend WithEvents TimerDropbox As System.Windows.Forms.Timer
    Friend WithEvents PictureBoxCheckbox6 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelStartWithWindows As System.Windows.Forms.Label
    Friend WithEvents PictureBoxCheckbox7 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelOpenMenuOnStart As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDatabaseSelection As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDatabaseSelection As System.Windows.Forms.Label
    Friend WithEvents TimerSkyDrive As System.Windows.Forms.Timer
    Friend WithEvents SkyDriveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonGamesOpenFolder As System.Windows.Forms.Button
    Friend WithEvents ButtonStorageOpenFolder As System.Windows.Forms.Button

End Class
