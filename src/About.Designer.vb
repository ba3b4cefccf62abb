<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lnkGameRanger = New System.Windows.Forms.LinkLabel()
        Me.lnkObmevioG = New System.Windows.Forms.LinkLabel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.btnUninstall = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtVersion = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabAbout = New System.Windows.Forms.TabPage()
        Me.tabLicense = New System.Windows.Forms.TabPage()
        Me.tabUninstall = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout
        Me.tabAbout.SuspendLayout
        Me.tabLicense.SuspendLayout
        Me.tabUninstall.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(3, 3)
        Me.TextBox3.Multiline = true
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = true
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(250, 148)
        Me.TextBox3.TabIndex = 3
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        '
        'lnkGameRanger
        '
        Me.lnkGameRanger.AutoSize = true
        Me.lnkGameRanger.Location = New System.Drawing.Point(80, 260)
        Me.lnkGameRanger.Name = "lnkGameRanger"
        Me.lnkGameRanger.Size = New System.Drawing.Size(93, 13)
        Me.lnkGameRanger.TabIndex = 2
        Me.lnkGameRanger.TabStop = true
        Me.lnkGameRanger.Text = "GameRanger.com"
        '
        'lnkObmevioG
        '
        Me.lnkObmevioG.AutoSize = true
        Me.lnkObmevioG.Location = New System.Drawing.Point(13, 260)
        Me.lnkObmevioG.Name = "lnkObmevioG"
        Me.lnkObmevioG.Size = New System.Drawing.Size(65, 13)
        Me.lnkObmevioG.TabIndex = 1
        Me.lnkObmevioG.TabStop = true
        Me.lnkObmevioG.Text = "author.example"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(3, 3)
        Me.TextBox4.Multiline = true
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = true
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox4.Size = New System.Drawing.Size(250, 148)
        Me.TextBox4.TabIndex = 0
        Me.TextBox4.Text = resources.GetString("TextBox4.Text")
        '
        'btnUninstall
        '
        Me.btnUninstall.Image = CType(resources.GetObject("btnUninstall.Image"),System.Drawing.Image)
        Me.btnUninstall.Location = New System.Drawing.Point(17, 126)
        Me.btnUninstall.Name = "btnUninstall"
        Me.btnUninstall.Size = New System.Drawing.Size(224, 25)
        Me.btnUninstall.TabIndex = 1
        Me.btnUninstall.Text = "I understand, go ahead and uninstall."
        Me.btnUninstall.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUninstall.UseVisualStyleBackColor = true
        '
        'btnClose
        '
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"),System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(179, 254)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 25)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = true
        '
        'txtVersion
        '
        Me.txtVersion.AutoSize = true
        Me.txtVersion.Location = New System.Drawing.Point(60, 41)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(82, 13)
        Me.txtVersion.TabIndex = 3
        Me.txtVersion.Text = "Version X.X.X.X"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.tabAbout)
        Me.TabControl1.Controls.Add(Me.tabLicense)
        Me.TabControl1.Controls.Add(Me.tabUninstall)
        Me.TabControl1.Location = New System.Drawing.Point(12, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(264, 183)
        Me.TabControl1.TabIndex = 4
        '
        'tabAbout
        '
        Me.tabAbout.Controls.Add(Me.TextBox3)
        Me.tabAbout.Location = New System.Drawing.Point(4, 25)
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAbout.Size = New System.Drawing.Size(256, 154)
        Me.tabAbout.TabIndex = 0
        Me.tabAbout.Text = "About"
        Me.tabAbout.UseVisualStyleBackColor = true
        '
        'tabLicense
        '
        Me.tabLicense.Controls.Add(Me.TextBox4)
        Me.tabLicense.Location = New System.Drawing.Point(4, 25)
        Me.tabLicense.Name = "tabLicense"
        Me.tabLicense.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLicense.Size = New System.Drawing.Size(256, 154)
        Me.tabLicense.TabIndex = 1
        Me.tabLicense.Text = "License"
        Me.tabLicense.UseVisualStyleBackColor = true
        '
        'tabUninstall
        '
        Me.tabUninstall.Controls.Add(Me.TextBox1)
        Me.tabUninstall.Controls.Add(Me.btnUninstall)
        Me.tabUninstall.Location = New System.Drawing.Point(4, 25)
        Me.tabUninstall.Name = "tabUninstall"
        Me.tabUninstall.Size = New System.Drawing.Size(256, 154)
        Me.tabUninstall.TabIndex = 2
        Me.tabUninstall.Text = "Uninstall"
        Me.tabUninstall.UseVisualStyleBackColor = true
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Multiline = true
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = true
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(250, 117)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.acctswitcher
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(42, 42)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = false
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(60, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 26)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "The GameRanger Account Switcher" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & "by Jordan Sample"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(288, 290)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lnkGameRanger)
        Me.Controls.Add(Me.lnkObmevioG)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "About"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About The GameRanger Account Switcher"
        Me.TabControl1.ResumeLayout(false)
        Me.tabAbout.ResumeLayout(false)
        Me.tabAbout.PerformLayout
        Me.tabLicense.ResumeLayout(false)
        Me.tabLicense.PerformLayout
        Me.tabUninstall.ResumeLayout(false)
        Me.tabUninstall.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lnkGameRanger As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkObmevioG As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents btnUninstall As System.Windows.Forms.Button
    Friend WithEvents txtVersion As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabAbout As System.Windows.Forms.TabPage
    Friend WithEvents tabLicense As System.Windows.Forms.TabPage
    Friend WithEvents tabUninstall As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
