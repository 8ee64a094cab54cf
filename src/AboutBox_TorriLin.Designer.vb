<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox_TorriLin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutBox_TorriLin))
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Label_Title = New System.Windows.Forms.Label()
        Me.Label_version = New System.Windows.Forms.Label()
        Me.Label_Author = New System.Windows.Forms.Label()
        Me.LinkLabel_Site = New System.Windows.Forms.LinkLabel()
        Me.Label_c = New System.Windows.Forms.Label()
        Me.RichTextBox_Descr = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_Info = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PictureBox_Logo = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.LabelCompanyName = New System.Windows.Forms.Label()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LabelMobile = New System.Windows.Forms.Label()
        Me.BN_Facebook = New System.Windows.Forms.Button()
        Me.BN_Twitter = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_OK.Location = New System.Drawing.Point(493, 139)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(95, 28)
        Me.Button_OK.TabIndex = 0
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Label_Title
        '
        Me.Label_Title.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_Title.AutoSize = True
        Me.Label_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label_Title.Location = New System.Drawing.Point(192, 8)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(186, 29)
        Me.Label_Title.TabIndex = 1
        Me.Label_Title.Text = "Application Title"
        '
        'Label_version
        '
        Me.Label_version.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label_version.AutoSize = True
        Me.Label_version.Location = New System.Drawing.Point(192, 64)
        Me.Label_version.Name = "Label_version"
        Me.Label_version.Size = New System.Drawing.Size(112, 17)
        Me.Label_version.TabIndex = 2
        Me.Label_version.Text = "Version: X.X.X.X"
        '
        'Label_Author
        '
        Me.Label_Author.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label_Author.AutoSize = True
        Me.Label_Author.Location = New System.Drawing.Point(192, 94)
        Me.Label_Author.Name = "Label_Author"
        Me.Label_Author.Size = New System.Drawing.Size(121, 17)
        Me.Label_Author.TabIndex = 3
        Me.Label_Author.Text = "Created by: xxxxxx"
        '
        'LinkLabel_Site
        '
        Me.LinkLabel_Site.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LinkLabel_Site.AutoSize = True
        Me.LinkLabel_Site.Location = New System.Drawing.Point(192, 155)
        Me.LinkLabel_Site.Name = "LinkLabel_Site"
        Me.LinkLabel_Site.Size = New System.Drawing.Size(110, 17)
        Me.LinkLabel_Site.TabIndex = 4
        Me.LinkLabel_Site.TabStop = True
        Me.LinkLabel_Site.Text = "Visit our website"
        '
        'Label_c
        '
        Me.Label_c.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label_c.AutoSize = True
        Me.Label_c.Location = New System.Drawing.Point(192, 124)
        Me.Label_c.Name = "Label_c"
        Me.Label_c.Size = New System.Drawing.Size(166, 17)
        Me.Label_c.TabIndex = 5
        Me.Label_c.Text = "Copyright (c) 201X xxxxxx"
        '
        'RichTextBox_Descr
        '
        Me.RichTextBox_Descr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.RichTextBox_Descr.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.SetColumnSpan(Me.RichTextBox_Descr, 2)
        Me.RichTextBox_Descr.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBox_Descr.Name = "RichTextBox_Descr"
        Me.RichTextBox_Descr.ReadOnly = True
        Me.RichTextBox_Descr.Size = New System.Drawing.Size(585, 124)
        Me.RichTextBox_Descr.TabIndex = 7
        Me.RichTextBox_Descr.Text = ""
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.1489!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.8511!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Title, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_version, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Logo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Author, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LinkLabel_Site, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_c, 1, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 63.7931!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 36.2069!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(591, 179)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 81.55669!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.44332!))
        Me.TableLayoutPanel2.Controls.Add(Me.RichTextBox_Descr, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Button_Info, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Button_OK, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 74.24242!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.75758!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(591, 176)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'Button_Info
        '
        Me.Button_Info.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_Info.Location = New System.Drawing.Point(384, 139)
        Me.Button_Info.Name = "Button_Info"
        Me.Button_Info.Size = New System.Drawing.Size(95, 28)
        Me.Button_Info.TabIndex = 10
        Me.Button_Info.Text = "Info..."
        Me.Button_Info.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(591, 359)
        Me.SplitContainer1.SplitterDistance = 179
        Me.SplitContainer1.TabIndex = 10
        '
        'PictureBox_Logo
        '
        Me.PictureBox_Logo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox_Logo.Location = New System.Drawing.Point(10, 3)
        Me.PictureBox_Logo.Name = "PictureBox_Logo"
        Me.TableLayoutPanel1.SetRowSpan(Me.PictureBox_Logo, 6)
        Me.PictureBox_Logo.Size = New System.Drawing.Size(169, 169)
        Me.PictureBox_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Logo.TabIndex = 6
        Me.PictureBox_Logo.TabStop = False
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.ColumnCount = 2
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.0!))
        Me.TableLayoutPanel.Controls.Add(Me.LogoPictureBox, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.LabelProductName, 1, 0)
        Me.TableLayoutPanel.Controls.Add(Me.LabelVersion, 1, 1)
        Me.TableLayoutPanel.Controls.Add(Me.LabelCopyright, 1, 2)
        Me.TableLayoutPanel.Controls.Add(Me.LabelCompanyName, 1, 3)
        Me.TableLayoutPanel.Controls.Add(Me.TextBoxDescription, 1, 4)
        Me.TableLayoutPanel.Controls.Add(Me.OKButton, 1, 6)
        Me.TableLayoutPanel.Controls.Add(Me.LinkLabel1, 1, 5)
        Me.TableLayoutPanel.Controls.Add(Me.LabelMobile, 1, 7)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel.Location = New System.Drawing.Point(9, 9)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 8
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(466, 265)
        Me.TableLayoutPanel.TabIndex = 0
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(3, 3)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.TableLayoutPanel.SetRowSpan(Me.LogoPictureBox, 6)
        Me.LogoPictureBox.Size = New System.Drawing.Size(148, 179)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 12
        Me.LogoPictureBox.TabStop = False
        '
        'LabelProductName
        '
        Me.LabelProductName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelProductName.Location = New System.Drawing.Point(157, 0)
        Me.LabelProductName.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LabelProductName.MaximumSize = New System.Drawing.Size(0, 17)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(306, 17)
        Me.LabelProductName.TabIndex = 19
        Me.LabelProductName.Text = "Product Name"
        Me.LabelProductName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelVersion
        '
        Me.LabelVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelVersion.Location = New System.Drawing.Point(157, 26)
        Me.LabelVersion.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LabelVersion.MaximumSize = New System.Drawing.Size(0, 17)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(306, 17)
        Me.LabelVersion.TabIndex = 0
        Me.LabelVersion.Text = "Version"
        Me.LabelVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCopyright
        '
        Me.LabelCopyright.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCopyright.Location = New System.Drawing.Point(157, 52)
        Me.LabelCopyright.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LabelCopyright.MaximumSize = New System.Drawing.Size(0, 17)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(306, 17)
        Me.LabelCopyright.TabIndex = 21
        Me.LabelCopyright.Text = "Copyright"
        Me.LabelCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCompanyName.Location = New System.Drawing.Point(157, 78)
        Me.LabelCompanyName.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LabelCompanyName.MaximumSize = New System.Drawing.Size(0, 17)
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.Size = New System.Drawing.Size(306, 17)
        Me.LabelCompanyName.TabIndex = 22
        Me.LabelCompanyName.Text = "Company Name"
        Me.LabelCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDescription.Location = New System.Drawing.Point(157, 111)
        Me.TextBoxDescription.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TextBoxDescription.Multiline = True
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.ReadOnly = True
        Me.TextBoxDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxDescription.Size = New System.Drawing.Size(306, 84)
        Me.TextBoxDescription.TabIndex = 23
        Me.TextBoxDescription.TabStop = False
        Me.TextBoxDescription.Text = "Description"
        '
        'OKButton
        '
        Me.OKButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Location = New System.Drawing.Point(388, 243)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 19)
        Me.OKButton.TabIndex = 24
        Me.OKButton.Text = "&OK"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Silver
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 16)
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.HotTrack
        Me.LinkLabel1.Location = New System.Drawing.Point(157, 208)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(306, 17)
        Me.LinkLabel1.TabIndex = 28
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Program's home page: http://task-doctor.TorriLin.example"
        '
        'LabelMobile
        '
        Me.LabelMobile.AutoSize = True
        Me.LabelMobile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelMobile.Location = New System.Drawing.Point(157, 228)
        Me.LabelMobile.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LabelMobile.Name = "LabelMobile"
        Me.LabelMobile.Size = New System.Drawing.Size(306, 13)
        Me.LabelMobile.TabIndex = 29
        Me.LabelMobile.Text = "Mobile version search: Scanner VirusTotal TaskEditor"
        '
        'BN_Facebook
        '
        Me.BN_Facebook.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BN_Facebook.Image = My.Resources.Resources.fb32
        Me.BN_Facebook.Location = New System.Drawing.Point(168, 647)
        Me.BN_Facebook.Name = "BN_Facebook"
        Me.BN_Facebook.Size = New System.Drawing.Size(50, 50)
        Me.BN_Facebook.TabIndex = 1
        Me.BN_Facebook.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BN_Facebook.UseVisualStyleBackColor = True
        '
        'BN_Twitter
        '
        Me.BN_Twitter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BN_Twitter.Image = My.Resources.Resources.t32
        Me.BN_Twitter.Location = New System.Drawing.Point(224, 647)
        Me.BN_Twitter.Name = "BN_Twitter"
        Me.BN_Twitter.Size = New System.Drawing.Size(50, 50)
        Me.BN_Twitter.TabIndex = 2
        Me.BN_Twitter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BN_Twitter.UseVisualStyleBackColor = True
        '
        'AboutBox_TorriLin
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(591, 707)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.BN_Twitter)
        Me.Controls.Add(Me.BN_Facebook)
        Me.Controls.Add(Me.TableLayoutPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox_TorriLin"
        Me.Padding = New System.Windows.Forms.Padding(9, 9, 9, 66)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About TaskDoctor"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents Label_version As System.Windows.Forms.Label
    Friend WithEvents Label_Author As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_Site As System.Windows.Forms.LinkLabel
    Friend WithEvents Label_c As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RichTextBox_Descr As System.Windows.Forms.RichTextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_Info As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer

    Private WithEvents TableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Private WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents LabelProductName As System.Windows.Forms.Label
    Private WithEvents LabelVersion As System.Windows.Forms.Label
    Private WithEvents LabelCopyright As System.Windows.Forms.Label
    Private WithEvents LabelCompanyName As System.Windows.Forms.Label
    Private WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Private WithEvents OKButton As System.Windows.Forms.Button
    Private WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Private WithEvents LabelMobile As System.Windows.Forms.Label
    Private WithEvents BN_Facebook As System.Windows.Forms.Button
    Private WithEvents BN_Twitter As System.Windows.Forms.Button

End Class
