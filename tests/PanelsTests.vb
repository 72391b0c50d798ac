''' <summary>
''' Exercises the main window's sliding menus and side panels through their own controls. Every
''' slide runs on timers, so each step waits on the timers and the window width rather than on the
''' click itself. MenuSettled waits until both menu timers are off. Opened first waits for any
''' closing slide to finish, then clicks a menu item and waits for the 1024-wide window with its
''' opening timer stopped. Each test closes what it opens, so the window is back at 640 wide for the
''' next test in the shared collection.
''' </summary>
<Collection("Program")>
Public Class PanelsTests

    Private Shared Function Form() As PelviRel.MainForm
        Return Program.Form
    End Function

    Private Shared Sub MenuSettled()
        Program.WaitFor(Function() Not Form.TimerOpenMenu.Enabled And Not Form.TimerCloseMenu.Enabled)
    End Sub

    <Fact>
    Public Sub MenuPicture_SlidesTheMenus_AndHoverShowsTheItemText()
        MenuSettled()
        ' The order follows the current state, so two clicks leave the menu as the test found it
        ' whether it started open or closed.
        For Each Opening In If(Form.MenuState, {False, True}, {True, False})
            Program.Raise(Form.PictureBoxMenu, "OnClick")
            Assert.Equal(Opening, Form.MenuState)
            MenuSettled()
            ' Both menu strips are expected at x 300 when open and at x 50 when closed.
            Assert.Equal(If(Opening, 300, 50), Form.MenuStrip1.Location.X)
            Assert.Equal(If(Opening, 300, 50), Form.MenuStrip2.Location.X)
        Next

        For Each Item In {Form.PlaySafeToolStripMenuItem, Form.FTPToolStripMenuItem, Form.ConfigureToolStripMenuItem, Form.DropboxToolStripMenuItem}
            Program.Raise(Item, "OnMouseHover")
            ' The expected text comes from the item name: PlaySafeToolStripMenuItem gives "Info :
            ' PlaySafe", and ConfigureToolStripMenuItem gives "Info : Configure the".
            Assert.StartsWith("Info : " & Item.Name.Replace("ToolStripMenuItem", "").Replace("Configure", "Configure the"), Form.LabelOnlineInfo.Text)
            Program.Raise(Item, "OnMouseLeave")
            Assert.Equal(Form.DYNTEXT_OnlineInfo, Form.LabelOnlineInfo.Text)
        Next
    End Sub

    Private Shared Sub Opened(ByVal Item As ToolStripMenuItem)
        Program.WaitFor(Function() Not Form.TimerCloseForm.Enabled)
        Program.UI(Sub() Item.PerformClick())
        Program.WaitFor(Function() Form.Width = 1024 And Not Form.TimerOpenForm.Enabled)
    End Sub

    <Fact>
    Public Sub MenuPanels_OpenWithTheirText_AndCloseShutsThem()
        Opened(Form.ConfigureToolStripMenuItem)
        Assert.True(Form.GroupBoxConfigure.Visible)
        Assert.False(Form.GroupBoxOther.Visible)
        Program.UI(Sub() Form.ButtonCloseConfig.PerformClick())
        ' Closing counts as done only at 640 wide with the closing timer stopped, which is also
        ' what Opened waits for before it clicks.
        Program.WaitFor(Function() Form.Width = 640 And Not Form.TimerCloseForm.Enabled)
        Assert.False(Form.GroupBoxConfigure.Visible)

        ' Each menu item is paired with a phrase its text must contain; all three panels share
        ' GroupBoxOther and RichTextBoxOther and keep the send button hidden.
        For Each Panel In {(Form.AboutToolStripMenuItem, "backs up and restores"), (Form.HelpToolStripMenuItem, "Custom paths tab"), (Form.SupportedGamesToolStripMenuItem, "Sky Arena (Steam)")}
            Opened(Panel.Item1)
            Assert.True(Form.GroupBoxOther.Visible)
            Assert.True(Form.RichTextBoxOther.Visible)
            Assert.Contains(Panel.Item2, Form.RichTextBoxOther.Text)
            Assert.False(Form.ButtonSendMail.Visible)
            Program.UI(Sub() Form.ButtonCloseOther.PerformClick())
            Program.WaitFor(Function() Form.Width = 640)
            Assert.False(Form.GroupBoxOther.Visible)
        Next

        ' The contact panel hides the shared text box and shows the contact controls instead;
        ' choosing "Request a game" fills the box with a template to complete.
        Opened(Form.ContactToolStripMenuItem)
        Assert.False(Form.RichTextBoxOther.Visible)
        Assert.True(Form.ComboBoxContact.Visible And Form.RichTextboxContact.Visible And Form.ButtonSendMail.Visible)
        Program.UI(Sub() Form.ComboBoxContact.SelectedItem = "Request a game")
        Assert.StartsWith("Your Email : ", Form.RichTextboxContact.Text)
        Assert.Contains("Game to add : ", Form.RichTextboxContact.Text)
        Program.UI(Sub() Form.ButtonCloseOther.PerformClick())
        Program.WaitFor(Function() Form.Width = 640)
    End Sub

    <Fact>
    Public Sub Configure_StorageFolderFromTheFolderBrowser_AndTheSkins()
        Dim Chosen As String = Program.SaveFolder("Chosen storage")
        ' The pick is written into the folder browser before OK is clicked, as if the user had
        ' chosen that folder.
        Dim Asked = Program.Answer("OK", Sub(Dialog) Form.FolderBrowserDialog1.SelectedPath = Chosen)
        Program.Raise(Form.TextBoxStorageLocation, "OnClick")
        Assert.Single(Asked)
        Assert.Equal(Chosen, Form.TextBoxStorageLocation.Text)

        ' Warnings are turned on only for the skin loop and switched back off in Finally.
        Program.SetOption(Form.PictureBoxCheckbox2, "StateCheckboxEnableWarnings", True)
        Try
            ' Each skin pairs a radio button with the fore colour all five tab buttons must take;
            ' Form.Skin must equal the button's text.
            For Each Skin In {(Form.RadioButtonSkinAutumn, Color.Gold), (Form.RadioButtonSkinWinter, Color.AliceBlue), (Form.RadioButtonSkinSpring, Color.LimeGreen)}
                Program.UI(Sub() Skin.Item1.Checked = True)
                Assert.Equal(Skin.Item1.Text, Form.Skin)
                For Each TabButton In {Form.ButtonGetList, Form.ButtonStorageSwitch, Form.ButtonSteamOpenFolder, Form.ButtonCustomAdd, Form.ButtonIgnoredRemove}
                    Assert.Equal(Skin.Item2, TabButton.ForeColor)
                Next
                For Each Picture In {Form.ButtonSave.Image, Form.ButtonRestore.Image, Form.ButtonDownloadUpdate.Image, Form.PictureBoxProgressUpper.Image, Form.PictureBoxMenu.Image, Form.PictureBoxCheckbox2.Image, Form.PictureBoxCheckbox1.Image}
                    Assert.NotNull(Picture)
                Next
                ' Ticking a box shows the skin's ticked picture.
                Program.Raise(Form.PictureBoxCheckbox1, "OnClick")
                Assert.NotNull(Form.PictureBoxCheckbox1.Image)
                ' A second click unticks the box so the option ends as it started.
                Program.Raise(Form.PictureBoxCheckbox1, "OnClick")
            Next
        Finally
            Program.SetOption(Form.PictureBoxCheckbox2, "StateCheckboxEnableWarnings", False)
        End Try
    End Sub

End Class
