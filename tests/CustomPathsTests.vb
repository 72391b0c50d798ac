''' <summary>
''' Drives the custom-path controls of the main form through the shared Program helpers. The typed
''' name decides whether Add is enabled, and Add lists the folder picked in the folder dialog as
''' "folder&gt;name&gt;ENABLED". Disable and Enable rewrite only the last field, a right click
''' clears the selection, and Delete removes the entry. Each step acts on the list the step before
''' left behind, so the steps must run in this order, and the list is emptied first so the counts
''' start at zero.
''' </summary>
<Collection("Program")>
Public Class CustomPathsTests

    Private Shared Function Form() As PelviRel.MainForm
        Return Program.Form
    End Function

    <Fact>
    Public Sub CustomPaths_AddNeedsAValidName_EnableDisableDelete_RightClickClears()
        Program.UI(Sub() Form.ListBoxCustomPaths.Items.Clear())
        ' Blank and whitespace-only names, and names holding any of : | \ / < > ? *, must leave
        ' Add disabled; the name is the assertion message, so a failure shows which one.
        For Each Name In {"", "   ", "a:b", "a|b", "a\b", "a/b", "a<b", "a>b", "a?b", "a*b"}
            Program.UI(Sub() Form.TextBoxCustomPath.Text = Name)
            Assert.False(Form.ButtonCustomAdd.Enabled, Name)
        Next
        Program.UI(Sub() Form.TextBoxCustomPath.Text = "My Game")
        Assert.True(Form.ButtonCustomAdd.Enabled)

        Dim Folder As String = Program.SaveFolder("Custom/Added")
        ' The "OK" answer carries a callback that sets SelectedPath, so Add takes Folder; Asked
        ' collects the dialogs shown, and Add must show exactly one.
        Dim Asked = Program.Answer("OK", Sub(Dialog) Form.FolderBrowserDialog1.SelectedPath = Folder)
        Program.Click(Form.ButtonCustomAdd)
        Assert.Single(Asked)
        ' For the name "My Game", the entry reads "<Folder>>My Game>ENABLED", the count label
        ' becomes "1" and the name box is emptied for the next entry.
        Assert.Equal({Folder & ">My Game>ENABLED"}, Program.Items(Form.ListBoxCustomPaths))
        Assert.Equal("1", Form.LabelListCountCustomPaths.Text)
        Assert.Equal("", Form.TextBoxCustomPath.Text)

        Program.SelectItems(Form.ListBoxCustomPaths, Folder & ">My Game>ENABLED")
        Program.Click(Form.ButtonCustomDisable)
        Assert.Equal({Folder & ">My Game>DISABLED"}, Program.Items(Form.ListBoxCustomPaths))
        ' After Disable, Disable itself is off for the changed entry.
        Assert.False(Form.ButtonCustomDisable.Enabled)
        Program.SelectItems(Form.ListBoxCustomPaths, Folder & ">My Game>DISABLED")
        Program.Click(Form.ButtonCustomEnable)
        Assert.Equal({Folder & ">My Game>ENABLED"}, Program.Items(Form.ListBoxCustomPaths))

        Program.SelectItems(Form.ListBoxCustomPaths, Folder & ">My Game>ENABLED")
        Assert.True(Form.ButtonCustomDelete.Enabled)
        ' Releasing the right button over the list clears its selection, and Delete is disabled
        ' with it.
        Program.Raise(Form.ListBoxCustomPaths, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.Null(Form.ListBoxCustomPaths.SelectedItem)
        Assert.False(Form.ButtonCustomDelete.Enabled)

        Program.SelectItems(Form.ListBoxCustomPaths, Folder & ">My Game>ENABLED")
        Program.Click(Form.ButtonCustomDelete)
        Assert.Empty(Program.Items(Form.ListBoxCustomPaths))
        Assert.Equal("0", Form.LabelListCountCustomPaths.Text)
    End Sub

End Class
