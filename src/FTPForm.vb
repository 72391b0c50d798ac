Imports System.IO
Imports System.Net
Imports Ionic.Zip

''' <summary>
''' Moves the FTP storage folder (storage folder \FTP\, where Save and Restore work in the FTP
''' storage mode) to and from an FTP server folder, packed in one zip archive.
''' </summary>
Public Class FTPForm

    ''' <summary>
    ''' Fixed file name on the server. Upload overwrites it and download reads it, so one server
    ''' folder holds one archive.
    ''' </summary>
    Const ArchiveName As String = "SGMStorage.zip"

    Private Sub ButtonUpload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonUpload.Click
        If Not Ready() Then Exit Sub
        Try
            ' The whole archive is built in memory before the upload starts, so a zipping error
            ' leaves the server untouched.
            Dim Archive As New MemoryStream()
            Using Zip As New ZipFile()
                ' The contents of the \FTP\ storage folder are added, which the download below
                ' extracts back into the same folder.
                Zip.AddDirectory(MainForm.TextBoxStorageLocation.Text & "\FTP\")
                Zip.Save(Archive)
            End Using
            ' Client() builds a new WebClient with the entered credentials on each call, and
            ' ArchiveUri() adds the archive name to the server text.
            Client().UploadData(ArchiveUri(), Archive.ToArray())
            MsgBox("Upload done.", vbOKOnly + vbInformation, "FTP")
        Catch ex As Exception
            Failed("FTPUPLOAD", ex)
        End Try
    End Sub

    Private Sub ButtonDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDownload.Click
        If Not Ready() Then Exit Sub
        Try
            Dim Archive As Byte() = Client().DownloadData(ArchiveUri())
            Using Zip As ZipFile = ZipFile.Read(New MemoryStream(Archive))
                ' Same-named files are replaced without asking. Files in \FTP\ that are not in the
                ' archive stay.
                Zip.ExtractAll(MainForm.TextBoxStorageLocation.Text & "\FTP\", ExtractExistingFileAction.OverwriteSilently)
            End Using
            MsgBox("Download done.", vbOKOnly + vbInformation, "FTP")
        Catch ex As Exception
            Failed("FTPDOWNLOAD", ex)
        End Try
    End Sub

    ''' <summary>
    ''' False, after telling the user, when a field is empty or the storage folder is missing.
    ''' </summary>
    Private Function Ready() As Boolean
        ' Only empty fields are refused; text of spaces passes.
        If TextBoxServer.Text = "" Or TextBoxUser.Text = "" Or TextBoxPassword.Text = "" Then
            MsgBox("ERROR : Please fill in the server, the user name and the password.")
            Return False
        End If
        If Not Directory.Exists(MainForm.TextBoxStorageLocation.Text) Then
            MsgBox("ERROR : The storage folder """ & MainForm.TextBoxStorageLocation.Text & """ does not exist." & vbNewLine & "Please choose it in Configure.")
            Return False
        End If
        Return True
    End Function

    Private Function Client() As WebClient
        Return New WebClient With {.Credentials = New NetworkCredential(TextBoxUser.Text, TextBoxPassword.Text)}
    End Function

    Private Function ArchiveUri() As Uri
        ' A trailing slash is trimmed first, so a server folder given with or without one gives
        ' the same address.
        Return New Uri(TextBoxServer.Text.TrimEnd("/"c) & "/" & ArchiveName)
    End Function

    ''' <summary>
    ''' Action only labels the console entry; the user sees the exception message.
    ''' </summary>
    Private Sub Failed(ByVal Action As String, ByVal ex As Exception)
        Console.WriteLine("ERROR : " & Action & vbNewLine & ex.Message & vbNewLine & Date.Now & vbNewLine & "------------------------------")
        MsgBox("ERROR : " & ex.Message)
    End Sub

End Class
