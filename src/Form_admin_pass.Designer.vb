<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_admin_pass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_admin_pass))
        Me.Label_admin = New System.Windows.Forms.Label()
        Me.TextBox_pass = New System.Windows.Forms.TextBox()
        Me.Label_user = New System.Windows.Forms.Label()
        Me.ComboBox_SelectUser = New System.Windows.Forms.ComboBox()
        Me.Button_ok = New System.Windows.Forms.Button()
        Me.Button_Canc = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_admin
        '
        Me.Label_admin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label_admin.AutoSize = True
        Me.Label_admin.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label_admin, 2)
        Me.Label_admin.Location = New System.Drawing.Point(104, 22)
        Me.Label_admin.Name = "Label_admin"
        Me.Label_admin.Size = New System.Drawing.Size(180, 17)
        Me.Label_admin.TabIndex = 0
        Me.Label_admin.Text = "Type in admin password:"
        '
        'TextBox_pass
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.TextBox_pass, 2)
        Me.TextBox_pass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_pass.Location = New System.Drawing.Point(5, 48)
        Me.TextBox_pass.Margin = New System.Windows.Forms.Padding(5)
        Me.TextBox_pass.Name = "TextBox_pass"
        Me.TextBox_pass.Size = New System.Drawing.Size(366, 22)
        Me.TextBox_pass.TabIndex = 1
        '
        'Label_user
        '
        Me.Label_user.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label_user.AutoSize = True
        Me.Label_user.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label_user, 2)
        Me.Label_user.Location = New System.Drawing.Point(106, 83)
        Me.Label_user.Name = "Label_user"
        Me.Label_user.Size = New System.Drawing.Size(176, 17)
        Me.Label_user.TabIndex = 2
        Me.Label_user.Text = "Select user to run this task:"
        '
        'ComboBox_SelectUser
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ComboBox_SelectUser, 2)
        Me.ComboBox_SelectUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBox_SelectUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SelectUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ComboBox_SelectUser.FormattingEnabled = True
        Me.ComboBox_SelectUser.Location = New System.Drawing.Point(5, 108)
        Me.ComboBox_SelectUser.Margin = New System.Windows.Forms.Padding(5)
        Me.ComboBox_SelectUser.Name = "ComboBox_SelectUser"
        Me.ComboBox_SelectUser.Size = New System.Drawing.Size(366, 25)
        Me.ComboBox_SelectUser.TabIndex = 3
        '
        'Button_ok
        '
        Me.Button_ok.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_ok.Image = My.Resources.Resources.OK16
        Me.Button_ok.Location = New System.Drawing.Point(296, 164)
        Me.Button_ok.Name = "Button_ok"
        Me.Button_ok.Size = New System.Drawing.Size(85, 24)
        Me.Button_ok.TabIndex = 4
        Me.Button_ok.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.Button_ok, "Click to accept admin password")
        Me.Button_ok.UseVisualStyleBackColor = True
        '
        'Button_Canc
        '
        Me.Button_Canc.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_Canc.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Canc.Image = My.Resources.Resources.Delete16
        Me.Button_Canc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Canc.Location = New System.Drawing.Point(35, 164)
        Me.Button_Canc.Name = "Button_Canc"
        Me.Button_Canc.Size = New System.Drawing.Size(85, 24)
        Me.Button_Canc.TabIndex = 5
        Me.Button_Canc.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.Button_Canc, "Click to cancel adding new task")
        Me.Button_Canc.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button_ok, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_Canc, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_admin, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_user, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox_pass, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBox_SelectUser, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(376, 199)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'Form_admin_pass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(376, 199)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_admin_pass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admin required"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Label_admin As System.Windows.Forms.Label
    Public WithEvents TextBox_pass As System.Windows.Forms.TextBox
    Public WithEvents Label_user As System.Windows.Forms.Label
    Public WithEvents ComboBox_SelectUser As System.Windows.Forms.ComboBox
    Public WithEvents Button_ok As System.Windows.Forms.Button
    Public WithEvents Button_Canc As System.Windows.Forms.Button
    Private WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
