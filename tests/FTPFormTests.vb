<Collection("Program")>
Public Class FTPFormTests

    ''' <summary>The FTP menu item's form, filled in for the FTP stand-in.</summary>
    Private Shared Function OpenFTPForm(ByVal Password As String) As PelviRel.FTPForm
        Program.UI(Sub() Program.Form.FTPToolStripMenuItem.PerformClick())
        ' Single fails if the menu click opened no FTP form or more than one.
        Dim FTP = Program.UI(Function() Application.OpenForms.OfType(Of PelviRel.FTPForm).Single())
        Program.UI(Sub()
                       FTP.TextBoxServer.Text = "ftp://127.0.0.1:2121/"
                       FTP.TextBoxUser.Text = "sgm"
                       FTP.TextBoxPassword.Text = Password
                   End Sub)
        Return FTP
    End Function

    <Fact>
    Public Sub UploadThenDownload_RoundTripsTheFTPStorageFolder_AndAWrongPasswordIsTold()
        Dim Storage As String = Program.NewStorage("Storage ftp")
        Dim Served As String = Program.StandIns & "/ftp/SGMStorage.zip"
        Program.SaveFolder(Storage & "/FTP/Example Quest", "ftp save")
        ' The served zip is deleted first, so its presence after Upload shows that this upload
        ' wrote it.
        If File.Exists(Served) Then File.Delete(Served)
        Dim FTP = OpenFTPForm("sgm")
        Try
            Dim Told = Program.Answer("OK")
            Program.UI(Sub() FTP.ButtonUpload.PerformClick())
            Assert.Single(Told)
            Assert.True(File.Exists(Served))

            Directory.Delete(Storage & "/FTP", True)
            Told = Program.Answer("OK")
            Program.UI(Sub() FTP.ButtonDownload.PerformClick())
            Assert.Single(Told)
            Assert.Equal("ftp save", File.ReadAllText(Storage & "/FTP/Example Quest/slot1.sav"))

            Directory.Delete(Storage & "/FTP", True)
            Program.UI(Sub() FTP.TextBoxPassword.Text = "wrong")
            Dim Output As New StringWriter
            Dim Before = Console.Out
            ' Console output goes to Output so the error line can be checked; the earlier writer
            ' is put back in Finally even if the click throws.
            Console.SetOut(Output)
            Try
                Told = Program.Answer("OK")
                Program.UI(Sub() FTP.ButtonDownload.PerformClick())
            Finally
                Console.SetOut(Before)
            End Try
            Assert.Single(Told)
            Assert.StartsWith("ERROR : FTPDOWNLOAD", Output.ToString())
            ' The failed download must not recreate the FTP folder deleted just before it.
            Assert.False(Directory.Exists(Storage & "/FTP"))
        Finally
            Program.UI(Sub() FTP.Close())
        End Try
    End Sub

End Class
