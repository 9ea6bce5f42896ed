<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CORE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CORE))
        Me.BtnClose = New System.Windows.Forms.Label()
        Me.BtnSettings = New System.Windows.Forms.Label()
        Me.BtnModules = New System.Windows.Forms.Label()
        Me.BtnToTray = New System.Windows.Forms.Label()
        Me.PelmetroTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BtnDownloads = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.LoadSec = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Location = New System.Drawing.Point(1279, 1)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(31, 31)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "❌"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnSettings
        '
        Me.BtnSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSettings.Location = New System.Drawing.Point(1, 1)
        Me.BtnSettings.Name = "BtnSettings"
        Me.BtnSettings.Size = New System.Drawing.Size(101, 31)
        Me.BtnSettings.TabIndex = 4
        Me.BtnSettings.Text = "Settings"
        Me.BtnSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnModules
        '
        Me.BtnModules.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnModules.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnModules.Location = New System.Drawing.Point(102, 1)
        Me.BtnModules.Name = "BtnModules"
        Me.BtnModules.Size = New System.Drawing.Size(101, 31)
        Me.BtnModules.TabIndex = 5
        Me.BtnModules.Text = "Modules"
        Me.BtnModules.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnToTray
        '
        Me.BtnToTray.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnToTray.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnToTray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnToTray.Location = New System.Drawing.Point(1248, 1)
        Me.BtnToTray.Name = "BtnToTray"
        Me.BtnToTray.Size = New System.Drawing.Size(31, 31)
        Me.BtnToTray.TabIndex = 6
        Me.BtnToTray.Text = "▼"
        Me.BtnToTray.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PelmetroTray
        '
        Me.PelmetroTray.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.PelmetroTray.Icon = CType(resources.GetObject("PelmetroTray.Icon"), System.Drawing.Icon)
        Me.PelmetroTray.Text = "Pelmetro"
        '
        'BtnDownloads
        '
        Me.BtnDownloads.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnDownloads.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDownloads.Location = New System.Drawing.Point(203, 1)
        Me.BtnDownloads.Name = "BtnDownloads"
        Me.BtnDownloads.Size = New System.Drawing.Size(101, 31)
        Me.BtnDownloads.TabIndex = 7
        Me.BtnDownloads.Text = "Downloads"
        Me.BtnDownloads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.BackColor = System.Drawing.Color.Silver
        Me.RichTextBox1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.RichTextBox1.Location = New System.Drawing.Point(949, 6)
        Me.RichTextBox1.Multiline = False
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(293, 21)
        Me.RichTextBox1.TabIndex = 10
        Me.RichTextBox1.Text = "Type /help to start or enter your /cmd"
        '
        'LoadSec
        '
        Me.LoadSec.Enabled = True
        Me.LoadSec.Interval = 1000
        '
        'CORE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1311, 32)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.BtnDownloads)
        Me.Controls.Add(Me.BtnToTray)
        Me.Controls.Add(Me.BtnModules)
        Me.Controls.Add(Me.BtnSettings)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "CORE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CORE"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnClose As System.Windows.Forms.Label
    Friend WithEvents BtnSettings As System.Windows.Forms.Label
    Friend WithEvents BtnModules As System.Windows.Forms.Label
    Friend WithEvents BtnToTray As System.Windows.Forms.Label
    Friend WithEvents PelmetroTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents BtnDownloads As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents LoadSec As System.Windows.Forms.Timer
End Class
