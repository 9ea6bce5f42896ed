<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AUTH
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
        Me.Title = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Label()
        Me.BtnToggleLog = New System.Windows.Forms.Label()
        Me.EventLog = New System.Windows.Forms.TextBox()
        Me.UID = New System.Windows.Forms.TextBox()
        Me.LabelUID = New System.Windows.Forms.Label()
        Me.LabelUPW = New System.Windows.Forms.Label()
        Me.UPW = New System.Windows.Forms.TextBox()
        Me.BtnSkipAuth = New System.Windows.Forms.Label()
        Me.RememberUID = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Title.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Title.Location = New System.Drawing.Point(1, 1)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(277, 20)
        Me.Title.TabIndex = 0
        Me.Title.Text = "Authentication"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status
        '
        Me.Status.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Status.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Status.Location = New System.Drawing.Point(1, 179)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(277, 20)
        Me.Status.TabIndex = 1
        Me.Status.Text = "Status"
        Me.Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Location = New System.Drawing.Point(279, 1)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(20, 20)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "❌"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnToggleLog
        '
        Me.BtnToggleLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnToggleLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnToggleLog.Location = New System.Drawing.Point(279, 179)
        Me.BtnToggleLog.Name = "BtnToggleLog"
        Me.BtnToggleLog.Size = New System.Drawing.Size(20, 20)
        Me.BtnToggleLog.TabIndex = 3
        Me.BtnToggleLog.Text = "▼"
        Me.BtnToggleLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EventLog
        '
        Me.EventLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.EventLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EventLog.ForeColor = System.Drawing.Color.Teal
        Me.EventLog.Location = New System.Drawing.Point(1, 200)
        Me.EventLog.Multiline = True
        Me.EventLog.Name = "EventLog"
        Me.EventLog.ReadOnly = True
        Me.EventLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EventLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.EventLog.Size = New System.Drawing.Size(298, 99)
        Me.EventLog.TabIndex = 4
        '
        'UID
        '
        Me.UID.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.UID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UID.ForeColor = System.Drawing.Color.Teal
        Me.UID.Location = New System.Drawing.Point(77, 56)
        Me.UID.Name = "UID"
        Me.UID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.UID.Size = New System.Drawing.Size(150, 20)
        Me.UID.TabIndex = 5
        Me.UID.Text = "Guest"
        Me.UID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelUID
        '
        Me.LabelUID.BackColor = System.Drawing.Color.Black
        Me.LabelUID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelUID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelUID.Location = New System.Drawing.Point(77, 34)
        Me.LabelUID.Name = "LabelUID"
        Me.LabelUID.Size = New System.Drawing.Size(150, 20)
        Me.LabelUID.TabIndex = 6
        Me.LabelUID.Text = "User ID"
        Me.LabelUID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelUPW
        '
        Me.LabelUPW.BackColor = System.Drawing.Color.Black
        Me.LabelUPW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelUPW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelUPW.Location = New System.Drawing.Point(77, 101)
        Me.LabelUPW.Name = "LabelUPW"
        Me.LabelUPW.Size = New System.Drawing.Size(150, 20)
        Me.LabelUPW.TabIndex = 8
        Me.LabelUPW.Text = "Password"
        Me.LabelUPW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UPW
        '
        Me.UPW.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.UPW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UPW.Enabled = False
        Me.UPW.ForeColor = System.Drawing.Color.Teal
        Me.UPW.Location = New System.Drawing.Point(77, 123)
        Me.UPW.Name = "UPW"
        Me.UPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9899)
        Me.UPW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPW.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.UPW.Size = New System.Drawing.Size(150, 20)
        Me.UPW.TabIndex = 7
        Me.UPW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSkipAuth
        '
        Me.BtnSkipAuth.BackColor = System.Drawing.Color.Black
        Me.BtnSkipAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSkipAuth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnSkipAuth.Location = New System.Drawing.Point(77, 145)
        Me.BtnSkipAuth.Name = "BtnSkipAuth"
        Me.BtnSkipAuth.Size = New System.Drawing.Size(150, 20)
        Me.BtnSkipAuth.TabIndex = 9
        Me.BtnSkipAuth.Text = "Skip"
        Me.BtnSkipAuth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RememberUID
        '
        Me.RememberUID.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.RememberUID.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RememberUID.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.RememberUID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RememberUID.Location = New System.Drawing.Point(77, 76)
        Me.RememberUID.Margin = New System.Windows.Forms.Padding(0)
        Me.RememberUID.Name = "RememberUID"
        Me.RememberUID.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.RememberUID.Size = New System.Drawing.Size(150, 20)
        Me.RememberUID.TabIndex = 10
        Me.RememberUID.Text = "Remember my ID"
        Me.RememberUID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RememberUID.UseCompatibleTextRendering = True
        Me.RememberUID.UseVisualStyleBackColor = True
        '
        'AUTH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(300, 300)
        Me.Controls.Add(Me.RememberUID)
        Me.Controls.Add(Me.BtnSkipAuth)
        Me.Controls.Add(Me.LabelUPW)
        Me.Controls.Add(Me.UPW)
        Me.Controls.Add(Me.LabelUID)
        Me.Controls.Add(Me.UID)
        Me.Controls.Add(Me.EventLog)
        Me.Controls.Add(Me.BtnToggleLog)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "AUTH"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auth"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Label
    Friend WithEvents BtnToggleLog As System.Windows.Forms.Label
    Friend WithEvents EventLog As System.Windows.Forms.TextBox
    Friend WithEvents UID As System.Windows.Forms.TextBox
    Friend WithEvents LabelUID As System.Windows.Forms.Label
    Friend WithEvents LabelUPW As System.Windows.Forms.Label
    Friend WithEvents UPW As System.Windows.Forms.TextBox
    Friend WithEvents BtnSkipAuth As System.Windows.Forms.Label
    Friend WithEvents RememberUID As System.Windows.Forms.CheckBox
End Class
