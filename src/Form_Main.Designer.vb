<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.ListView_Main = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip_ListView = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_Enable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Disable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Run = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Del = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Import = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBox_Sort = New System.Windows.Forms.ComboBox()
        Me.ImageList_ListView = New System.Windows.Forms.ImageList(Me.components)
        Me.Label_View = New System.Windows.Forms.Label()
        Me.Label_Sort = New System.Windows.Forms.Label()
        Me.CheckBox_Groups = New System.Windows.Forms.CheckBox()
        Me.CheckBox_MS = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Signatures = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Languages = New System.Windows.Forms.CheckBox()
        Me.CheckBox_VT = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar_Progress = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BackgroundWorker_VT = New System.ComponentModel.BackgroundWorker()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_APIKey = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Upd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBox_View = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_Scan = New System.Windows.Forms.Button()
        Me.ToolTip_Main = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip_ListView.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView_Main
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.ListView_Main, 5)
        Me.ListView_Main.ContextMenuStrip = Me.ContextMenuStrip_ListView
        Me.ListView_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Main.GridLines = True
        Me.ListView_Main.LabelWrap = False
        Me.ListView_Main.Location = New System.Drawing.Point(3, 3)
        Me.ListView_Main.Name = "ListView_Main"
        Me.ListView_Main.ShowItemToolTips = True
        Me.ListView_Main.Size = New System.Drawing.Size(876, 467)
        Me.ListView_Main.TabIndex = 0
        Me.ListView_Main.UseCompatibleStateImageBehavior = False
        Me.ListView_Main.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip_ListView
        '
        Me.ContextMenuStrip_ListView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Enable, Me.ToolStripMenuItem_Disable, Me.ToolStripSeparator3, Me.ToolStripMenuItem_Edit, Me.ToolStripMenuItem_Run, Me.ToolStripSeparator1, Me.ToolStripMenuItem_Add, Me.ToolStripMenuItem_Del, Me.ToolStripSeparator2, Me.ToolStripMenuItem_Import, Me.ToolStripMenuItem_Export})
        Me.ContextMenuStrip_ListView.Name = "ContextMenuStrip_ListView"
        Me.ContextMenuStrip_ListView.Size = New System.Drawing.Size(282, 214)
        '
        'ToolStripMenuItem_Enable
        '
        Me.ToolStripMenuItem_Enable.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ToolStripMenuItem_Enable.Image = My.Resources.Resources.Task16
        Me.ToolStripMenuItem_Enable.Name = "ToolStripMenuItem_Enable"
        Me.ToolStripMenuItem_Enable.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Enable.Size = New System.Drawing.Size(281, 24)
        Me.ToolStripMenuItem_Enable.Text = "&Enable selected tasks"
        '
        'ToolStripMenuItem_Disable
        '
        Me.ToolStripMenuItem_Disable.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ToolStripMenuItem_Disable.Image = My.Resources.Resources.Task161
        Me.ToolStripMenuItem_Disable.Name = "ToolStripMenuItem_Disable"
        Me.ToolStripMenuItem_Disable.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Disable.Size = New System.Drawing.Size(281, 24)
        Me.ToolStripMenuItem_Disable.Text = "&Disable selected tasks"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(278, 6)
        '
        'ToolStripMenuItem_Edit
        '
        Me.ToolStripMenuItem_Edit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ToolStripMenuItem_Edit.Image = My.Resources.Resources.Edit16
        Me.ToolStripMenuItem_Edit.Name = "ToolStripMenuItem_Edit"
        Me.ToolStripMenuItem_Edit.Size = New System.Drawing.Size(281, 24)
        Me.ToolStripMenuItem_Edit.Text = "Edit selected tasks"
        '
        'ToolStripMenuItem_Run
        '
        Me.ToolStripMenuItem_Run.Image = My.Resources.Resources.StatusFlagGreen16
        Me.ToolStripMenuItem_Run.Name = "ToolStripMenuItem_Run"
        Me.ToolStripMenuItem_Run.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Run.Size = New System.Drawing.Size(281, 24)
        Me.ToolStripMenuItem_Run.Text = "&Run selected tasks now"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(278, 6)
        '
        'ToolStripMenuItem_Add
        '
        Me.ToolStripMenuItem_Add.Image = My.Resources.Resources.Add16
        Me.ToolStripMenuItem_Add.Name = "ToolStripMenuItem_Add"
        Me.ToolStripMenuItem_Add.Size = New System.Drawing.Size(281, 24)
        Me.ToolStripMenuItem_Add.Text = "Add new task"
        '
        'ToolStripMenuItem_Del
        '
        Me.ToolStripMenuItem_Del.Image = My.Resources.Resources.Delete16
        Me.ToolStripMenuItem_Del.Name = "ToolStripMenuItem_Del"
        Me.ToolStripMenuItem_Del.Size = New System.Drawing.Size(281, 24)
        Me.ToolStripMenuItem_Del.Text = "Delete selected tasks"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(278, 6)
        '
        'ToolStripMenuItem_Import
        '
        Me.ToolStripMenuItem_Import.Image = My.Resources.Resources.Move_Down__Arrow__Yellow16
        Me.ToolStripMenuItem_Import.Name = "ToolStripMenuItem_Import"
        Me.ToolStripMenuItem_Import.Size = New System.Drawing.Size(281, 24)
        Me.ToolStripMenuItem_Import.Text = "Import Task from XML"
        '
        'ToolStripMenuItem_Export
        '
        Me.ToolStripMenuItem_Export.Image = My.Resources.Resources.Move_Up__Arrow__Orange16
        Me.ToolStripMenuItem_Export.Name = "ToolStripMenuItem_Export"
        Me.ToolStripMenuItem_Export.Size = New System.Drawing.Size(281, 24)
        Me.ToolStripMenuItem_Export.Text = "Export selected tasks"
        '
        'ComboBox_Sort
        '
        Me.ComboBox_Sort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox_Sort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Sort.FormattingEnabled = True
        Me.ComboBox_Sort.Items.AddRange(New Object() {"No Sorting", "Ascending", "Descending"})
        Me.ComboBox_Sort.Location = New System.Drawing.Point(357, 477)
        Me.ComboBox_Sort.Name = "ComboBox_Sort"
        Me.ComboBox_Sort.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox_Sort.TabIndex = 2
        '
        'ImageList_ListView
        '
        Me.ImageList_ListView.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList_ListView.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_ListView.TransparentColor = System.Drawing.Color.Black
        '
        'Label_View
        '
        Me.Label_View.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label_View.AutoSize = True
        Me.Label_View.Location = New System.Drawing.Point(22, 481)
        Me.Label_View.Name = "Label_View"
        Me.Label_View.Size = New System.Drawing.Size(41, 17)
        Me.Label_View.TabIndex = 5
        Me.Label_View.Text = "View:"
        '
        'Label_Sort
        '
        Me.Label_Sort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label_Sort.AutoSize = True
        Me.Label_Sort.Location = New System.Drawing.Point(274, 481)
        Me.Label_Sort.Name = "Label_Sort"
        Me.Label_Sort.Size = New System.Drawing.Size(38, 17)
        Me.Label_Sort.TabIndex = 6
        Me.Label_Sort.Text = "Sort:"
        '
        'CheckBox_Groups
        '
        Me.CheckBox_Groups.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBox_Groups.AutoCheck = False
        Me.CheckBox_Groups.AutoSize = True
        Me.CheckBox_Groups.Location = New System.Drawing.Point(639, 479)
        Me.CheckBox_Groups.Name = "CheckBox_Groups"
        Me.CheckBox_Groups.Size = New System.Drawing.Size(107, 21)
        Me.CheckBox_Groups.TabIndex = 3
        Me.CheckBox_Groups.Text = "Group tasks"
        Me.ToolTip_Main.SetToolTip(Me.CheckBox_Groups, "Groups found tasks per folder")
        Me.CheckBox_Groups.UseVisualStyleBackColor = True
        '
        'CheckBox_MS
        '
        Me.CheckBox_MS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_MS.AutoSize = True
        Me.CheckBox_MS.Location = New System.Drawing.Point(3, 40)
        Me.CheckBox_MS.Name = "CheckBox_MS"
        Me.CheckBox_MS.Size = New System.Drawing.Size(173, 21)
        Me.CheckBox_MS.TabIndex = 4
        Me.CheckBox_MS.Text = "Ignore Microsoft Tasks"
        Me.ToolTip_Main.SetToolTip(Me.CheckBox_MS, "If checked, all Microsoft tasks are ignored." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Required to be checked in order to" & _
        " perform a VT scan.")
        Me.CheckBox_MS.UseVisualStyleBackColor = True
        '
        'CheckBox_Signatures
        '
        Me.CheckBox_Signatures.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Signatures.AutoSize = True
        Me.CheckBox_Signatures.BackColor = System.Drawing.Color.GreenYellow
        Me.CheckBox_Signatures.Location = New System.Drawing.Point(3, 8)
        Me.CheckBox_Signatures.Name = "CheckBox_Signatures"
        Me.CheckBox_Signatures.Size = New System.Drawing.Size(197, 21)
        Me.CheckBox_Signatures.TabIndex = 7
        Me.CheckBox_Signatures.Text = "Check for Valid Signatures"
        Me.ToolTip_Main.SetToolTip(Me.CheckBox_Signatures, "If enabled, all tasks' corresponding files are" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "checked for valid digital signatures." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fil" & _
        "es with valid signatures from this option are excluded from VT scan.")
        Me.CheckBox_Signatures.UseVisualStyleBackColor = False
        '
        'CheckBox_Languages
        '
        Me.CheckBox_Languages.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Languages.AutoSize = True
        Me.CheckBox_Languages.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.CheckBox_Languages.Location = New System.Drawing.Point(365, 8)
        Me.CheckBox_Languages.Name = "CheckBox_Languages"
        Me.CheckBox_Languages.Size = New System.Drawing.Size(205, 21)
        Me.CheckBox_Languages.TabIndex = 8
        Me.CheckBox_Languages.Text = "Check for Valid Languages"
        Me.ToolTip_Main.SetToolTip(Me.CheckBox_Languages, resources.GetString("CheckBox_Languages.ToolTip"))
        Me.CheckBox_Languages.UseVisualStyleBackColor = True
        '
        'CheckBox_VT
        '
        Me.CheckBox_VT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_VT.AutoSize = True
        Me.CheckBox_VT.Enabled = False
        Me.CheckBox_VT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.CheckBox_VT.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox_VT.Location = New System.Drawing.Point(365, 40)
        Me.CheckBox_VT.Name = "CheckBox_VT"
        Me.CheckBox_VT.Size = New System.Drawing.Size(287, 21)
        Me.CheckBox_VT.TabIndex = 9
        Me.CheckBox_VT.Text = "Check Suspicious with VirusTotal (BETA)"
        Me.ToolTip_Main.SetToolTip(Me.CheckBox_VT, resources.GetString("CheckBox_VT.ToolTip"))
        Me.CheckBox_VT.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(731, 85)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scan Options (results are color-coded as below) - Read tooltips for intructions"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox_Signatures, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox_Languages, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox_VT, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox_MS, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 18)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(725, 64)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar_Progress, Me.ToolStripStatusLabel_Status})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 639)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(882, 25)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar_Progress
        '
        Me.ToolStripProgressBar_Progress.Name = "ToolStripProgressBar_Progress"
        Me.ToolStripProgressBar_Progress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripProgressBar_Progress.Size = New System.Drawing.Size(400, 19)
        Me.ToolStripProgressBar_Progress.Visible = False
        '
        'ToolStripStatusLabel_Status
        '
        Me.ToolStripStatusLabel_Status.Image = My.Resources.Resources.OK16
        Me.ToolStripStatusLabel_Status.Name = "ToolStripStatusLabel_Status"
        Me.ToolStripStatusLabel_Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel_Status.Size = New System.Drawing.Size(66, 20)
        Me.ToolStripStatusLabel_Status.Text = "Ready"
        Me.ToolStripStatusLabel_Status.ToolTipText = "Made by Dortelio Nordera"
        '
        'BackgroundWorker_VT
        '
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_File, Me.ToolStripMenuItem_Tools, Me.ToolStripMenuItem_Help})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(882, 28)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem_File
        '
        Me.ToolStripMenuItem_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Exit})
        Me.ToolStripMenuItem_File.Name = "ToolStripMenuItem_File"
        Me.ToolStripMenuItem_File.Size = New System.Drawing.Size(44, 24)
        Me.ToolStripMenuItem_File.Text = "File"
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(152, 24)
        Me.ToolStripMenuItem_Exit.Text = "&Exit"
        '
        'ToolStripMenuItem_Tools
        '
        Me.ToolStripMenuItem_Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_APIKey})
        Me.ToolStripMenuItem_Tools.Name = "ToolStripMenuItem_Tools"
        Me.ToolStripMenuItem_Tools.Size = New System.Drawing.Size(57, 24)
        Me.ToolStripMenuItem_Tools.Text = "Tools"
        '
        'ToolStripMenuItem_APIKey
        '
        Me.ToolStripMenuItem_APIKey.Image = My.Resources.Resources.Edit__Pencil_16
        Me.ToolStripMenuItem_APIKey.Name = "ToolStripMenuItem_APIKey"
        Me.ToolStripMenuItem_APIKey.Size = New System.Drawing.Size(228, 24)
        Me.ToolStripMenuItem_APIKey.Text = "Edit VirusTotal API Key"
        Me.ToolStripMenuItem_APIKey.ToolTipText = "You need a valid VirusTotal API Key in order to perform" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a VT scan." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "For more info on how to get an API key, visit www.virustotal.com"
        '
        'ToolStripMenuItem_Help
        '
        Me.ToolStripMenuItem_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Upd, Me.ToolStripMenuItem_About})
        Me.ToolStripMenuItem_Help.Name = "ToolStripMenuItem_Help"
        Me.ToolStripMenuItem_Help.Size = New System.Drawing.Size(53, 24)
        Me.ToolStripMenuItem_Help.Text = "Help"
        '
        'ToolStripMenuItem_Upd
        '
        Me.ToolStripMenuItem_Upd.Image = My.Resources.Resources.Connected16
        Me.ToolStripMenuItem_Upd.Name = "ToolStripMenuItem_Upd"
        Me.ToolStripMenuItem_Upd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Upd.Size = New System.Drawing.Size(251, 24)
        Me.ToolStripMenuItem_Upd.Text = "Check for &Updates"
        Me.ToolStripMenuItem_Upd.ToolTipText = "Performs an instant check for newer program versions"
        '
        'ToolStripMenuItem_About
        '
        Me.ToolStripMenuItem_About.Image = My.Resources.Resources.Information16
        Me.ToolStripMenuItem_About.Name = "ToolStripMenuItem_About"
        Me.ToolStripMenuItem_About.Size = New System.Drawing.Size(251, 24)
        Me.ToolStripMenuItem_About.Text = "About..."
        Me.ToolStripMenuItem_About.ToolTipText = "Displays program version and copyright information"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 171.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 379.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label_View, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ListView_Main, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ComboBox_View, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ComboBox_Sort, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label_Sort, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBox_Groups, 4, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 93.67589!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.324111!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(882, 506)
        Me.TableLayoutPanel2.TabIndex = 15
        '
        'ComboBox_View
        '
        Me.ComboBox_View.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox_View.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_View.FormattingEnabled = True
        Me.ComboBox_View.Items.AddRange(New Object() {"List", "Tile", "Details"})
        Me.ComboBox_View.Location = New System.Drawing.Point(109, 477)
        Me.ComboBox_View.Name = "ComboBox_View"
        Me.ComboBox_View.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox_View.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 28)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel3)
        Me.SplitContainer1.Size = New System.Drawing.Size(882, 611)
        Me.SplitContainer1.SplitterDistance = 506
        Me.SplitContainer1.TabIndex = 16
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 83.58914!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.41086!))
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button_Scan, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(882, 101)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Button_Scan
        '
        Me.Button_Scan.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_Scan.Image = My.Resources.Resources.StatusFlagBlueRun32
        Me.Button_Scan.Location = New System.Drawing.Point(749, 13)
        Me.Button_Scan.Name = "Button_Scan"
        Me.Button_Scan.Size = New System.Drawing.Size(121, 75)
        Me.Button_Scan.TabIndex = 5
        Me.Button_Scan.Text = "Scan now"
        Me.Button_Scan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip_Main.SetToolTip(Me.Button_Scan, "Click to scan for tasks")
        Me.Button_Scan.UseVisualStyleBackColor = True
        '
        'ToolTip_Main
        '
        Me.ToolTip_Main.AutoPopDelay = 10000
        Me.ToolTip_Main.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ToolTip_Main.InitialDelay = 500
        Me.ToolTip_Main.ReshowDelay = 100
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(882, 664)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form_Main"
        Me.Text = "TaskDoctor"
        Me.ContextMenuStrip_ListView.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView_Main As System.Windows.Forms.ListView
    Friend WithEvents ComboBox_Sort As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Scan As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip_ListView As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Import As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Run As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Enable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Disable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList_ListView As System.Windows.Forms.ImageList
    Friend WithEvents Label_View As System.Windows.Forms.Label
    Friend WithEvents Label_Sort As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Groups As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_MS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Signatures As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Languages As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_VT As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar_Progress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel_Status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BackgroundWorker_VT As System.ComponentModel.BackgroundWorker
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Tools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Upd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ComboBox_View As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStripMenuItem_APIKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip_Main As System.Windows.Forms.ToolTip
End Class
