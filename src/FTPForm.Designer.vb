<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTPForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelServer = New System.Windows.Forms.Label()
        Me.TextBoxServer = New System.Windows.Forms.TextBox()
        Me.LabelUser = New System.Windows.Forms.Label()
        Me.TextBoxUser = New System.Windows.Forms.TextBox()
        Me.LabelPassword = New System.Windows.Forms.Label()
        Me.TextBoxPassword = New System.Windows.Forms.TextBox()
        Me.ButtonUpload = New System.Windows.Forms.Button()
        Me.ButtonDownload = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelServer
        '
        Me.LabelServer.AutoSize = True
        Me.LabelServer.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelServer.Location = New System.Drawing.Point(12, 15)
        Me.LabelServer.Name = "LabelServer"
        Me.LabelServer.Size = New System.Drawing.Size(100, 13)
        Me.LabelServer.TabIndex = 0
        Me.LabelServer.Text = "Server (ftp://host/folder) :"
        '
        'TextBoxServer
        '
        Me.TextBoxServer.Location = New System.Drawing.Point(12, 33)
        Me.TextBoxServer.Name = "TextBoxServer"
        Me.TextBoxServer.Size = New System.Drawing.Size(330, 20)
        Me.TextBoxServer.TabIndex = 1
        '
        'LabelUser
        '
        Me.LabelUser.AutoSize = True
        Me.LabelUser.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelUser.Location = New System.Drawing.Point(12, 63)
        Me.LabelUser.Name = "LabelUser"
        Me.LabelUser.Size = New System.Drawing.Size(64, 13)
        Me.LabelUser.TabIndex = 2
        Me.LabelUser.Text = "User name :"
        '
        'TextBoxUser
        '
        Me.TextBoxUser.Location = New System.Drawing.Point(12, 81)
        Me.TextBoxUser.Name = "TextBoxUser"
        Me.TextBoxUser.Size = New System.Drawing.Size(160, 20)
        Me.TextBoxUser.TabIndex = 3
        '
        'LabelPassword
        '
        Me.LabelPassword.AutoSize = True
        Me.LabelPassword.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelPassword.Location = New System.Drawing.Point(182, 63)
        Me.LabelPassword.Name = "LabelPassword"
        Me.LabelPassword.Size = New System.Drawing.Size(59, 13)
        Me.LabelPassword.TabIndex = 4
        Me.LabelPassword.Text = "Password :"
        '
        'TextBoxPassword
        '
        Me.TextBoxPassword.Location = New System.Drawing.Point(182, 81)
        Me.TextBoxPassword.Name = "TextBoxPassword"
        Me.TextBoxPassword.Size = New System.Drawing.Size(160, 20)
        Me.TextBoxPassword.TabIndex = 5
        Me.TextBoxPassword.UseSystemPasswordChar = True
        '
        'ButtonUpload
        '
        Me.ButtonUpload.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonUpload.Location = New System.Drawing.Point(12, 115)
        Me.ButtonUpload.Name = "ButtonUpload"
        Me.ButtonUpload.Size = New System.Drawing.Size(160, 36)
        Me.ButtonUpload.TabIndex = 6
        Me.ButtonUpload.Text = "Upload"
        Me.ButtonUpload.UseVisualStyleBackColor = True
        '
        'ButtonDownload
        '
        Me.ButtonDownload.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonDownload.Location = New System.Drawing.Point(182, 115)
        Me.ButtonDownload.Name = "ButtonDownload"
        Me.ButtonDownload.Size = New System.Drawing.Size(160, 36)
        Me.ButtonDownload.TabIndex = 7
        Me.ButtonDownload.Text = "Download"
        Me.ButtonDownload.UseVisualStyleBackColor = True
        '
        'FTPForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(354, 163)
        Me.Controls.Add(Me.LabelServer)
        Me.Controls.Add(Me.TextBoxServer)
        Me.Controls.Add(Me.LabelUser)
        Me.Controls.Add(Me.TextBoxUser)
        Me.Controls.Add(Me.LabelPassword)
        Me.Controls.Add(Me.TextBoxPassword)
        Me.Controls.Add(Me.ButtonUpload)
        Me.Controls.Add(Me.ButtonDownload)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FTPForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FTP storage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelServer As System.Windows.Forms.Label
    Friend WithEvents TextBoxServer As System.Windows.Forms.TextBox
    Friend WithEvents LabelUser As System.Windows.Forms.Label
    Friend WithEvents TextBoxUser As System.Windows.Forms.TextBox
    Friend WithEvents LabelPassword As System.Windows.Forms.Label
    Friend WithEvents TextBoxPassword As System.Windows.Forms.TextBox
    Friend WithEvents ButtonUpload As System.Windows.Forms.Button
    Friend WithEvents ButtonDownload As System.Windows.Forms.Button
End Class
