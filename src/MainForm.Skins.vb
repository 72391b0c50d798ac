Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the current Skin: the pictures come from the skin's resources (Spring has no
    ''' prefix) and the buttons of the five tabs take the skin's colour.
    ''' </summary>
    Public Sub SkinChecker()
        ' Any Skin value not matched below keeps this empty prefix and LimeGreen, so its images
        ' load under their base names.
        Dim Prefix As String = ""
        Dim ButtonColor As Color = Color.LimeGreen
        Select Case Skin
            Case "Summer"
                Prefix = "SUMMER_"
                ButtonColor = Color.Turquoise
            Case "Autumn"
                Prefix = "AUTUMN_"
                ButtonColor = Color.Gold
            Case "Winter"
                Prefix = "WINTER_"
                ButtonColor = Color.AliceBlue
        End Select
        ' Resource names are the prefix followed by the base name, e.g. Skin "Autumn" gives
        ' "AUTUMN_ButtonSave_0".
        ButtonSave.Image = SkinImage(Prefix & "ButtonSave_0")
        ButtonRestore.Image = SkinImage(Prefix & "ButtonRestore_0")
        ButtonDownloadUpdate.Image = SkinImage(Prefix & "DownloadButton")
        PictureBoxProgressUpper.Image = SkinImage(Prefix & "ProgressBar_Up")
        If MenuState = True Then
            PictureBoxMenu.Image = SkinImage(Prefix & "MainPicture_1")
        Else
            ' There is no WINTER_MainPicture_0; Winter shows Autumn's, as PictureBoxMenu_Click does.
            PictureBoxMenu.Image = SkinImage(Replace(Prefix, "WINTER_", "AUTUMN_") & "MainPicture_0")
        End If
        ' Checkboxes and States are paired by index, so a box and its state must sit at the same
        ' position in both arrays.
        Dim Checkboxes As PictureBox() = {PictureBoxCheckbox1, PictureBoxCheckbox2, PictureBoxCheckbox3, PictureBoxCheckbox4, PictureBoxCheckbox6, PictureBoxCheckbox7}
        Dim States As Boolean() = {StateCheckboxAutoGetlist, StateCheckboxEnableWarnings, StateCheckboxHideSteamGames, StateCheckboxFullPlaySafe, StateCheckboxStartWindows, StateCheckboxOpenMenu}
        For i As Integer = 0 To Checkboxes.Length - 1
            If States(i) = True Then
                Checkboxes(i).Image = SkinImage(Prefix & "checkbox_1")
            Else
                ' Unchecked boxes use the same unprefixed image under every skin; only checked
                ' boxes take the prefix.
                Checkboxes(i).Image = My.Resources.checkbox_0
            End If
        Next
        For Each Page As TabPage In TabControl1.TabPages
            ' OfType yields only buttons that are direct children of a page, so buttons inside
            ' panels or group boxes keep their colour.
            For Each PageButton As Button In Page.Controls.OfType(Of Button)()
                PageButton.ForeColor = ButtonColor
            Next
        Next
    End Sub

    Private Function SkinImage(ByVal Name As String) As Bitmap
        ' GetObject returns Nothing for an unknown name, so a missing skin resource leaves the
        ' control without an image instead of throwing.
        Return CType(My.Resources.ResourceManager.GetObject(Name, My.Resources.Culture), Bitmap)
    End Function

End Class
