' Stand-in for host programs that PelviRel talks to and this machine lacks. It acts by the name it
' is started under (stubs/start copies it under each name):
'  Dropbox  - the Dropbox client: makes its sync folder, records it on line 2 of
'             %APPDATA%\Dropbox\host.db (Base64), then runs until it is stopped.
'  SkyDrive - the SkyDrive client: makes its sync folder, records it as UserFolder under
'             HKCU\Software\Microsoft\SkyDrive in Mono's registry, then runs until it is stopped.
'  Steam    - a Steam install in the folder given: one Steam ID with two app folders and config,
'             the manifest of one app, and InstallPath under HKLM\Software\(Wow6432Node\)Valve\Steam.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports Microsoft.Win32

Module HostPrograms

    Sub Main(ByVal Args As String())
        Dim Home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Select Case Path.GetFileNameWithoutExtension(Environment.GetCommandLineArgs()(0))
            Case "Dropbox"
                Dim Sync As String = Path.Combine(Home, "Dropbox")
                Dim HostFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Dropbox")
                Directory.CreateDirectory(Sync)
                Directory.CreateDirectory(HostFolder)
                File.WriteAllLines(Path.Combine(HostFolder, "host.db"), {"0", Convert.ToBase64String(Encoding.ASCII.GetBytes(Sync))})
                Thread.Sleep(Timeout.Infinite)
            Case "SkyDrive"
                Dim Sync As String = Path.Combine(Home, "SkyDrive")
                Directory.CreateDirectory(Sync)
                Using Key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\SkyDrive")
                    Key.SetValue("UserFolder", Sync)
                    Key.Flush()
                End Using
                Thread.Sleep(Timeout.Infinite)
            Case "Steam"
                Dim Steam As String = Path.GetFullPath(Args(0))
                For Each Folder As String In {"userdata/12345678/440/remote", "userdata/12345678/730/remote", "userdata/12345678/config", "SteamApps"}
                    Directory.CreateDirectory(Path.Combine(Steam, Folder))
                Next
                File.WriteAllText(Path.Combine(Steam, "userdata/12345678/440/remote/cloud.sav"), "440")
                File.WriteAllText(Path.Combine(Steam, "SteamApps/appmanifest_440.acf"), """AppState""" & vbLf & "{" & vbLf & vbTab & """appid""" & vbTab & vbTab & """440""" & vbLf & vbTab & """name""" & vbTab & vbTab & """Fortress Example""" & vbLf & "}" & vbLf)
                Dim Key As String = If(Environment.Is64BitOperatingSystem, "Software\Wow6432Node\Valve\Steam", "Software\Valve\Steam")
                Registry.LocalMachine.CreateSubKey(Key).SetValue("InstallPath", Steam)
        End Select
    End Sub

End Module
