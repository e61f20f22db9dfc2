<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents QuitButton As System.Windows.Forms.Button
	Public WithEvents ShredButton As System.Windows.Forms.Button
	Public WithEvents Picture2 As System.Windows.Forms.Panel
	Public WithEvents pb As System.Windows.Forms.ProgressBar
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Picture2 = New System.Windows.Forms.Panel
        Me.ShredButton = New System.Windows.Forms.Button
        Me.Next2 = New System.Windows.Forms.Button
        Me.filetoshred = New System.Windows.Forms.TextBox
        Me.Back1 = New System.Windows.Forms.Button
        Me.shredmethod = New System.Windows.Forms.ComboBox
        Me.Back2 = New System.Windows.Forms.Button
        Me.dirbutton = New System.Windows.Forms.Button
        Me.Next1 = New System.Windows.Forms.Button
        Me.QuitButton = New System.Windows.Forms.Button
        Me.shredprogressstatus = New System.Windows.Forms.Label
        Me.Back3 = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.pb = New System.Windows.Forms.ProgressBar
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.title = New System.Windows.Forms.Label
        Me.titletext = New System.Windows.Forms.Label
        Me.filetoshredtitle = New System.Windows.Forms.Label
        Me.shredmethodtitle = New System.Windows.Forms.Label
        Me.shredmethoddesc = New System.Windows.Forms.Label
        Me.SummaryBox1 = New System.Windows.Forms.GroupBox
        Me.shredmethodsummary = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.filetoshredsummary = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.NormalTitle = New System.Windows.Forms.Label
        Me.normaltitletext = New System.Windows.Forms.Label
        Me.warning = New System.Windows.Forms.Label
        Me.SummaryBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Picture2.BackgroundImage = CType(resources.GetObject("Picture2.BackgroundImage"), System.Drawing.Image)
        Me.Picture2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture2.Location = New System.Drawing.Point(482, 12)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(102, 45)
        Me.Picture2.TabIndex = 6
        Me.Picture2.TabStop = True
        Me.ToolTip1.SetToolTip(Me.Picture2, "Visit the SelmeRex.com site")
        '
        'ShredButton
        '
        Me.ShredButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ShredButton.BackgroundImage = Global.ShredIT.My.Resources.Resources.buttonimage
        Me.ShredButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShredButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShredButton.Location = New System.Drawing.Point(479, 325)
        Me.ShredButton.Name = "ShredButton"
        Me.ShredButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShredButton.Size = New System.Drawing.Size(87, 25)
        Me.ShredButton.TabIndex = 3
        Me.ShredButton.Text = "ShredIT"
        Me.ToolTip1.SetToolTip(Me.ShredButton, "Confirm request to shred. Shredding will begin immediately.")
        Me.ShredButton.UseVisualStyleBackColor = False
        Me.ShredButton.Visible = False
        '
        'Next2
        '
        Me.Next2.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Next2.BackgroundImage = Global.ShredIT.My.Resources.Resources.buttonimage
        Me.Next2.Location = New System.Drawing.Point(479, 325)
        Me.Next2.Name = "Next2"
        Me.Next2.Size = New System.Drawing.Size(87, 25)
        Me.Next2.TabIndex = 2
        Me.Next2.Text = "Next"
        Me.ToolTip1.SetToolTip(Me.Next2, "Proceed to Confirmation Page")
        Me.Next2.UseVisualStyleBackColor = False
        Me.Next2.Visible = False
        '
        'filetoshred
        '
        Me.filetoshred.Location = New System.Drawing.Point(39, 133)
        Me.filetoshred.Name = "filetoshred"
        Me.filetoshred.Size = New System.Drawing.Size(304, 20)
        Me.filetoshred.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.filetoshred, "File to be shredded")
        Me.filetoshred.Visible = False
        '
        'Back1
        '
        Me.Back1.BackgroundImage = Global.ShredIT.My.Resources.Resources.buttonimage
        Me.Back1.Location = New System.Drawing.Point(386, 325)
        Me.Back1.Name = "Back1"
        Me.Back1.Size = New System.Drawing.Size(87, 25)
        Me.Back1.TabIndex = 7
        Me.Back1.Text = "Back"
        Me.ToolTip1.SetToolTip(Me.Back1, "Return to previous screen")
        Me.Back1.UseVisualStyleBackColor = False
        Me.Back1.Visible = False
        '
        'shredmethod
        '
        Me.shredmethod.FormattingEnabled = True
        Me.shredmethod.Items.AddRange(New Object() {"Single Overwrite", "Double Overwrite", "DoD 5220 22-M", "Extreme Overwrite"})
        Me.shredmethod.Location = New System.Drawing.Point(39, 196)
        Me.shredmethod.Name = "shredmethod"
        Me.shredmethod.Size = New System.Drawing.Size(184, 21)
        Me.shredmethod.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.shredmethod, "Method to use to perform the Shred. Details of the selected shred method are disp" & _
                "layed below.")
        Me.shredmethod.Visible = False
        '
        'Back2
        '
        Me.Back2.BackgroundImage = Global.ShredIT.My.Resources.Resources.buttonimage
        Me.Back2.Location = New System.Drawing.Point(386, 325)
        Me.Back2.Name = "Back2"
        Me.Back2.Size = New System.Drawing.Size(87, 25)
        Me.Back2.TabIndex = 8
        Me.Back2.Text = "Back"
        Me.ToolTip1.SetToolTip(Me.Back2, "Return to previous screen")
        Me.Back2.UseVisualStyleBackColor = False
        Me.Back2.Visible = False
        '
        'dirbutton
        '
        Me.dirbutton.BackgroundImage = CType(resources.GetObject("dirbutton.BackgroundImage"), System.Drawing.Image)
        Me.dirbutton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.dirbutton.Location = New System.Drawing.Point(349, 129)
        Me.dirbutton.Name = "dirbutton"
        Me.dirbutton.Size = New System.Drawing.Size(23, 26)
        Me.dirbutton.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.dirbutton, "Open explorer to find and select file to shred")
        Me.dirbutton.UseVisualStyleBackColor = True
        Me.dirbutton.Visible = False
        '
        'Next1
        '
        Me.Next1.BackgroundImage = Global.ShredIT.My.Resources.Resources.buttonimage
        Me.Next1.Location = New System.Drawing.Point(479, 325)
        Me.Next1.Name = "Next1"
        Me.Next1.Size = New System.Drawing.Size(87, 25)
        Me.Next1.TabIndex = 1
        Me.Next1.Text = "Start >>"
        Me.ToolTip1.SetToolTip(Me.Next1, "Start the ShredIT Wizard")
        Me.Next1.UseVisualStyleBackColor = False
        '
        'QuitButton
        '
        Me.QuitButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.QuitButton.BackgroundImage = Global.ShredIT.My.Resources.Resources.buttonimage
        Me.QuitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.QuitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.QuitButton.Location = New System.Drawing.Point(12, 325)
        Me.QuitButton.Name = "QuitButton"
        Me.QuitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.QuitButton.Size = New System.Drawing.Size(87, 25)
        Me.QuitButton.TabIndex = 20
        Me.QuitButton.Text = "Quit"
        Me.ToolTip1.SetToolTip(Me.QuitButton, "Exit ShredIT")
        Me.QuitButton.UseVisualStyleBackColor = False
        '
        'shredprogressstatus
        '
        Me.shredprogressstatus.AutoSize = True
        Me.shredprogressstatus.BackColor = System.Drawing.Color.White
        Me.shredprogressstatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shredprogressstatus.Location = New System.Drawing.Point(47, 77)
        Me.shredprogressstatus.MaximumSize = New System.Drawing.Size(500, 150)
        Me.shredprogressstatus.MinimumSize = New System.Drawing.Size(500, 150)
        Me.shredprogressstatus.Name = "shredprogressstatus"
        Me.shredprogressstatus.Size = New System.Drawing.Size(500, 150)
        Me.shredprogressstatus.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.shredprogressstatus, "Status of the current Shred")
        Me.shredprogressstatus.Visible = False
        '
        'Back3
        '
        Me.Back3.BackgroundImage = Global.ShredIT.My.Resources.Resources.buttonimage
        Me.Back3.Location = New System.Drawing.Point(256, 323)
        Me.Back3.Name = "Back3"
        Me.Back3.Size = New System.Drawing.Size(87, 25)
        Me.Back3.TabIndex = 10
        Me.Back3.Text = "<< Start Over"
        Me.ToolTip1.SetToolTip(Me.Back3, "Return to the beginning of the ShredIT wizard")
        Me.Back3.UseVisualStyleBackColor = False
        Me.Back3.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(9, 351)
        Me.LinkLabel1.MaximumSize = New System.Drawing.Size(572, 20)
        Me.LinkLabel1.MinimumSize = New System.Drawing.Size(572, 20)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(572, 20)
        Me.LinkLabel1.TabIndex = 31
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Trial Version - Click here to Register"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Visit the ShredIT Registration page at SelmeRex.com")
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(47, 274)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(500, 18)
        Me.pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb.TabIndex = 9
        Me.pb.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.BackColor = System.Drawing.Color.Transparent
        Me.title.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.title.Location = New System.Drawing.Point(27, 69)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(265, 32)
        Me.title.TabIndex = 13
        Me.title.Text = "Welcome to ShredIT"
        '
        'titletext
        '
        Me.titletext.AutoSize = True
        Me.titletext.BackColor = System.Drawing.Color.Transparent
        Me.titletext.Location = New System.Drawing.Point(36, 115)
        Me.titletext.MaximumSize = New System.Drawing.Size(514, 104)
        Me.titletext.MinimumSize = New System.Drawing.Size(414, 104)
        Me.titletext.Name = "titletext"
        Me.titletext.Size = New System.Drawing.Size(511, 104)
        Me.titletext.TabIndex = 14
        Me.titletext.Text = resources.GetString("titletext.Text")
        '
        'filetoshredtitle
        '
        Me.filetoshredtitle.AutoSize = True
        Me.filetoshredtitle.Location = New System.Drawing.Point(39, 118)
        Me.filetoshredtitle.Name = "filetoshredtitle"
        Me.filetoshredtitle.Size = New System.Drawing.Size(69, 13)
        Me.filetoshredtitle.TabIndex = 17
        Me.filetoshredtitle.Text = "File to Shred:"
        Me.filetoshredtitle.Visible = False
        '
        'shredmethodtitle
        '
        Me.shredmethodtitle.AutoSize = True
        Me.shredmethodtitle.BackColor = System.Drawing.Color.Transparent
        Me.shredmethodtitle.Location = New System.Drawing.Point(39, 182)
        Me.shredmethodtitle.Name = "shredmethodtitle"
        Me.shredmethodtitle.Size = New System.Drawing.Size(129, 13)
        Me.shredmethodtitle.TabIndex = 21
        Me.shredmethodtitle.Text = "Shredding Method to use:"
        Me.shredmethodtitle.Visible = False
        '
        'shredmethoddesc
        '
        Me.shredmethoddesc.AutoSize = True
        Me.shredmethoddesc.BackColor = System.Drawing.Color.Transparent
        Me.shredmethoddesc.Location = New System.Drawing.Point(30, 252)
        Me.shredmethoddesc.MaximumSize = New System.Drawing.Size(524, 50)
        Me.shredmethoddesc.MinimumSize = New System.Drawing.Size(524, 50)
        Me.shredmethoddesc.Name = "shredmethoddesc"
        Me.shredmethoddesc.Size = New System.Drawing.Size(524, 50)
        Me.shredmethoddesc.TabIndex = 22
        Me.shredmethoddesc.Text = "Single Overwrite:"
        Me.shredmethoddesc.Visible = False
        '
        'SummaryBox1
        '
        Me.SummaryBox1.BackColor = System.Drawing.Color.Transparent
        Me.SummaryBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SummaryBox1.Controls.Add(Me.shredmethodsummary)
        Me.SummaryBox1.Controls.Add(Me.Label4)
        Me.SummaryBox1.Controls.Add(Me.filetoshredsummary)
        Me.SummaryBox1.Controls.Add(Me.Label1)
        Me.SummaryBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SummaryBox1.Location = New System.Drawing.Point(29, 69)
        Me.SummaryBox1.Name = "SummaryBox1"
        Me.SummaryBox1.Size = New System.Drawing.Size(537, 168)
        Me.SummaryBox1.TabIndex = 23
        Me.SummaryBox1.TabStop = False
        Me.SummaryBox1.Text = "Summary"
        Me.SummaryBox1.Visible = False
        '
        'shredmethodsummary
        '
        Me.shredmethodsummary.AutoSize = True
        Me.shredmethodsummary.Location = New System.Drawing.Point(34, 114)
        Me.shredmethodsummary.Name = "shredmethodsummary"
        Me.shredmethodsummary.Size = New System.Drawing.Size(84, 13)
        Me.shredmethodsummary.TabIndex = 23
        Me.shredmethodsummary.Text = "Single Overwrite"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(18, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Shred Method:"
        '
        'filetoshredsummary
        '
        Me.filetoshredsummary.AutoSize = True
        Me.filetoshredsummary.Location = New System.Drawing.Point(34, 50)
        Me.filetoshredsummary.MaximumSize = New System.Drawing.Size(480, 30)
        Me.filetoshredsummary.MinimumSize = New System.Drawing.Size(480, 30)
        Me.filetoshredsummary.Name = "filetoshredsummary"
        Me.filetoshredsummary.Size = New System.Drawing.Size(480, 30)
        Me.filetoshredsummary.TabIndex = 21
        Me.filetoshredsummary.Text = "C:\Test.txt"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(18, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "File to Shred:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label6.Location = New System.Drawing.Point(12, 349)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(572, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Registered Version"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NormalTitle
        '
        Me.NormalTitle.AutoSize = True
        Me.NormalTitle.BackColor = System.Drawing.Color.Transparent
        Me.NormalTitle.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NormalTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.NormalTitle.Location = New System.Drawing.Point(28, 42)
        Me.NormalTitle.Name = "NormalTitle"
        Me.NormalTitle.Size = New System.Drawing.Size(157, 27)
        Me.NormalTitle.TabIndex = 26
        Me.NormalTitle.Text = "Shred Details"
        Me.NormalTitle.Visible = False
        '
        'normaltitletext
        '
        Me.normaltitletext.AutoSize = True
        Me.normaltitletext.BackColor = System.Drawing.Color.Transparent
        Me.normaltitletext.Location = New System.Drawing.Point(36, 78)
        Me.normaltitletext.MaximumSize = New System.Drawing.Size(514, 54)
        Me.normaltitletext.MinimumSize = New System.Drawing.Size(514, 54)
        Me.normaltitletext.Name = "normaltitletext"
        Me.normaltitletext.Size = New System.Drawing.Size(514, 54)
        Me.normaltitletext.TabIndex = 27
        Me.normaltitletext.Text = "Please select the details of your shred below."
        Me.normaltitletext.Visible = False
        '
        'warning
        '
        Me.warning.AutoSize = True
        Me.warning.BackColor = System.Drawing.Color.Transparent
        Me.warning.ForeColor = System.Drawing.Color.Red
        Me.warning.Location = New System.Drawing.Point(26, 262)
        Me.warning.MaximumSize = New System.Drawing.Size(540, 30)
        Me.warning.MinimumSize = New System.Drawing.Size(540, 30)
        Me.warning.Name = "warning"
        Me.warning.Size = New System.Drawing.Size(540, 30)
        Me.warning.TabIndex = 28
        Me.warning.Text = "Warning: This is the last screen before ShredIT shreds the requested file. Do NOT" & _
            " continue unless you are absolutely confident you wish the named file to be dest" & _
            "royed."
        Me.warning.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(596, 376)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Back3)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.shredprogressstatus)
        Me.Controls.Add(Me.SummaryBox1)
        Me.Controls.Add(Me.warning)
        Me.Controls.Add(Me.normaltitletext)
        Me.Controls.Add(Me.Back2)
        Me.Controls.Add(Me.dirbutton)
        Me.Controls.Add(Me.shredmethodtitle)
        Me.Controls.Add(Me.shredmethod)
        Me.Controls.Add(Me.Back1)
        Me.Controls.Add(Me.filetoshredtitle)
        Me.Controls.Add(Me.filetoshred)
        Me.Controls.Add(Me.Next2)
        Me.Controls.Add(Me.titletext)
        Me.Controls.Add(Me.Next1)
        Me.Controls.Add(Me.QuitButton)
        Me.Controls.Add(Me.ShredButton)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.shredmethoddesc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NormalTitle)
        Me.Controls.Add(Me.title)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(353, 156)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ShredIT - Windows File Shredding"
        Me.SummaryBox1.ResumeLayout(False)
        Me.SummaryBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Next1 As System.Windows.Forms.Button
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents titletext As System.Windows.Forms.Label
    Friend WithEvents Next2 As System.Windows.Forms.Button
    Friend WithEvents filetoshred As System.Windows.Forms.TextBox
    Friend WithEvents filetoshredtitle As System.Windows.Forms.Label
    Friend WithEvents Back1 As System.Windows.Forms.Button
    Friend WithEvents dirbutton As System.Windows.Forms.Button
    Friend WithEvents shredmethod As System.Windows.Forms.ComboBox
    Friend WithEvents shredmethodtitle As System.Windows.Forms.Label
    Friend WithEvents shredmethoddesc As System.Windows.Forms.Label
    Friend WithEvents SummaryBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents shredmethodsummary As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents filetoshredsummary As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Back2 As System.Windows.Forms.Button
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NormalTitle As System.Windows.Forms.Label
    Friend WithEvents normaltitletext As System.Windows.Forms.Label
    Friend WithEvents warning As System.Windows.Forms.Label
    Friend WithEvents shredprogressstatus As System.Windows.Forms.Label
    Friend WithEvents Back3 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
#End Region
End Class
