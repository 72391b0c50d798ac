''' <summary>
''' Drives the contact panel's mail sending against a local mail server that drops each message as a
''' numbered .eml file in the mail folder. A send is checked by MailCount rising by one and by
''' reading file Count + 1, so the files must be numbered from 1 with no gaps. The first test kills
''' the server by the pid in mail.pid to reach the failure path, then starts it again with the
''' stubs' start script before sending for real. The second test fills the custom path list and
''' checks that every entry reaches the mail, not only the selected one.
''' </summary>
<Collection("Program")>
Public Class MailTests

    Private Shared ReadOnly Mails As String = Program.StandIns & "/mail"

    Private Shared Function Form() As PelviRel.MainForm
        Return Program.Form
    End Function

    Private Shared Function MailCount() As Integer
        ' Returns zero while the folder does not exist yet, so the first mail of a run is expected
        ' as 1.eml.
        Return If(Directory.Exists(Mails), Directory.GetFiles(Mails, "*.eml").Length, 0)
    End Function

    <Fact>
    Public Sub ContactSend_MailsTheText_AndWithTheServerStoppedTellsItAndAllowsAnotherTry()
        Program.WaitFor(Function() Not Form.TimerCloseForm.Enabled)
        Program.UI(Sub() Form.ContactToolStripMenuItem.PerformClick())
        ' The panel slides open on a timer, so it counts as open only once the window is 1024 wide
        ' and the opening timer has stopped.
        Program.WaitFor(Function() Form.Width = 1024 And Not Form.TimerOpenForm.Enabled)
        Program.UI(Sub()
                       Form.ComboBoxContact.SelectedItem = "Report a bug"
                       ' Setting the text to "Send" here lets the later assertion show that a
                       ' failed send puts the button back as it was, still enabled.
                       Form.ButtonSendMail.Text = "Send"
                   End Sub)
        Dim Server = Process.GetProcessById(CInt(File.ReadAllText(Program.StandIns & "/mail.pid")))
        Server.Kill()
        Server.WaitForExit()
        Dim Output As New StringWriter
        Dim Before = Console.Out
        ' The failure is looked for on the console, so Console.Out is swapped for a StringWriter
        ' and put back in Finally even if a wait times out.
        Console.SetOut(Output)
        Dim Told = Program.Answer("OK")
        Try
            Program.UI(Sub() Form.ButtonSendMail.PerformClick())
            Program.WaitFor(Function() Output.ToString().Contains("ERROR : SENDMAIL"))
            Program.WaitFor(Function() Told.Count = 1)
        Finally
            Console.SetOut(Before)
            ' The server is started again in Finally so that later sends in the collection still
            ' have one.
            Process.Start(New ProcessStartInfo("bash", """" & Program.Stubs & "/start"" mail") With {.UseShellExecute = False}).WaitForExit()
        End Try
        Assert.Equal("Send", Form.ButtonSendMail.Text)
        Assert.True(Form.ButtonSendMail.Enabled)

        ' The send thread reaches the window's controls on their own thread.
        Dim Count As Integer = MailCount()
        Program.CrossThreadChecked(Sub()
                                       Program.UI(Sub() Form.ButtonSendMail.PerformClick())
                                       Program.WaitFor(Function() Form.ButtonSendMail.Text = "Mail sent!")
                                   End Sub)
        Assert.Equal(Count + 1, MailCount())
        Dim Mail As String = File.ReadAllText(Mails & "/" & (Count + 1) & ".eml")
        Assert.Contains("Subject: Report a bug - SGM:2.4" & vbCrLf, Mail)
        ' Every non-empty line of the contact box must appear right after a line feed in the mail,
        ' that is, at the start of a mail line.
        For Each Line In Form.RichTextboxContact.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Contains(vbLf & Line, Mail)
        Next
        Program.UI(Sub() Form.ButtonCloseOther.PerformClick())
        Program.WaitFor(Function() Form.Width = 640)
    End Sub

    <Fact>
    Public Sub Request_MailsEveryCustomPath_AndEmptiesTheContactBox()
        Program.UI(Sub()
                       Form.ListBoxCustomPaths.Items.Clear()
                       Form.ListBoxCustomPaths.Items.Add("/tmp/a>One>ENABLED")
                       Form.ListBoxCustomPaths.Items.Add("/tmp/b>Two>DISABLED")
                       Form.RichTextboxContact.Text = "Your Email : me@example.org" & vbLf
                   End Sub)
        Try
            ' Only the first path is selected, yet both paths are expected in the mail.
            Program.SelectItems(Form.ListBoxCustomPaths, "/tmp/a>One>ENABLED")
            Dim Count As Integer = MailCount()
            Dim Told = Program.Answer("OK")
            Program.Click(Form.ButtonCustomRequest)
            Assert.Single(Told)
            Assert.Equal(Count + 1, MailCount())
            Dim Mail As String = File.ReadAllText(Mails & "/" & (Count + 1) & ".eml")
            Assert.Contains("Subject: Game request - SGM V2.4 - ", Mail)
            Assert.Contains("me@example.org", Mail)
            Assert.Contains("/tmp/a>One>ENABLED", Mail)
            Assert.Contains("/tmp/b>Two>DISABLED", Mail)
            Assert.Equal("", Form.RichTextboxContact.Text)
        Finally
            ' The list is cleared in Finally so the two made-up paths never reach later tests.
            Program.UI(Sub() Form.ListBoxCustomPaths.Items.Clear())
        End Try
    End Sub

End Class
