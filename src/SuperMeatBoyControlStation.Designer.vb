<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SuperMeatBoyControlStation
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SuperMeatBoyControlStation))
        Me.Delete = New System.Windows.Forms.Button()
        Me.Launch = New System.Windows.Forms.Button()
        Me.MeatBoyNotification = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Author = New System.Windows.Forms.TextBox()
        Me.Process1 = New System.Diagnostics.Process()
        Me.SuspendLayout()
        '
        'Delete
        '
        Me.Delete.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Delete.ForeColor = System.Drawing.Color.Red
        Me.Delete.Location = New System.Drawing.Point(12, 103)
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(55, 81)
        Me.Delete.TabIndex = 0
        Me.Delete.Text = "Delete Save"
        Me.Delete.UseVisualStyleBackColor = False
        '
        'Launch
        '
        Me.Launch.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Launch.ForeColor = System.Drawing.Color.Red
        Me.Launch.Location = New System.Drawing.Point(181, 103)
        Me.Launch.Name = "Launch"
        Me.Launch.Size = New System.Drawing.Size(60, 81)
        Me.Launch.TabIndex = 1
        Me.Launch.Text = "Launch SMB"
        Me.Launch.UseVisualStyleBackColor = False
        '
        'MeatBoyNotification
        '
        Me.MeatBoyNotification.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.MeatBoyNotification.BalloonTipText = "A Program in order to make speed-running Super Meat Boy more efficient"
        Me.MeatBoyNotification.BalloonTipTitle = "Created by Sam Example"
        Me.MeatBoyNotification.Icon = CType(resources.GetObject("MeatBoyNotification.Icon"), System.Drawing.Icon)
        Me.MeatBoyNotification.Text = "Super Meat Boy Control Station - by Sam Example"
        Me.MeatBoyNotification.Visible = True
        '
        'Author
        '
        Me.Author.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Author.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Author.Cursor = System.Windows.Forms.Cursors.No
        Me.Author.ForeColor = System.Drawing.Color.Yellow
        Me.Author.Location = New System.Drawing.Point(204, 1)
        Me.Author.Name = "Author"
        Me.Author.Size = New System.Drawing.Size(49, 13)
        Me.Author.TabIndex = 3
        Me.Author.Text = "by Sam Example"
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'SuperMeatBoyControlStation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(253, 214)
        Me.Controls.Add(Me.Author)
        Me.Controls.Add(Me.Launch)
        Me.Controls.Add(Me.Delete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SuperMeatBoyControlStation"
        Me.Text = "Delete and Launch"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Delete As System.Windows.Forms.Button
    Friend WithEvents Launch As System.Windows.Forms.Button
    Friend WithEvents MeatBoyNotification As System.Windows.Forms.NotifyIcon
    Friend WithEvents Author As System.Windows.Forms.TextBox
    Friend WithEvents Process1 As System.Diagnostics.Process

End Class
