<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CORE_MODULES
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
        Me.components = New System.ComponentModel.Container
        Me.Title = New System.Windows.Forms.Label
        Me.Btn_StatsModuleManage = New System.Windows.Forms.Label
        Me.LabelModuleName = New System.Windows.Forms.Label
        Me.Title_StatsModule = New System.Windows.Forms.Label
        Me.LabelModuleManage = New System.Windows.Forms.Label
        Me.LabelModuleVersion = New System.Windows.Forms.Label
        Me.Title_StatsModuleVersion = New System.Windows.Forms.Label
        Me.LabelModuleStatus = New System.Windows.Forms.Label
        Me.Title_StatsModuleStatus = New System.Windows.Forms.Label
        Me.UpdateInfo = New System.Windows.Forms.Timer(Me.components)
        Me.Btn_StatsModuleStartStop = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Label
        Me.Title_ExtraUtilsModule = New System.Windows.Forms.Label
        Me.Title_ExtraUtilsModuleVersion = New System.Windows.Forms.Label
        Me.Title_ExtraUtilsModuleStatus = New System.Windows.Forms.Label
        Me.Btn_ExtraUtilsModuleStartStop = New System.Windows.Forms.Label
        Me.Btn_ExtraUtilsModuleManage = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Title.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Title.Location = New System.Drawing.Point(1, 1)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(601, 20)
        Me.Title.TabIndex = 8
        Me.Title.Text = "Module Manager"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_StatsModuleManage
        '
        Me.Btn_StatsModuleManage.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_StatsModuleManage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_StatsModuleManage.ForeColor = System.Drawing.Color.Black
        Me.Btn_StatsModuleManage.Location = New System.Drawing.Point(399, 43)
        Me.Btn_StatsModuleManage.Name = "Btn_StatsModuleManage"
        Me.Btn_StatsModuleManage.Size = New System.Drawing.Size(101, 20)
        Me.Btn_StatsModuleManage.TabIndex = 13
        Me.Btn_StatsModuleManage.Text = "Install"
        Me.Btn_StatsModuleManage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelModuleName
        '
        Me.LabelModuleName.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LabelModuleName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelModuleName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelModuleName.Location = New System.Drawing.Point(1, 22)
        Me.LabelModuleName.Name = "LabelModuleName"
        Me.LabelModuleName.Size = New System.Drawing.Size(101, 20)
        Me.LabelModuleName.TabIndex = 14
        Me.LabelModuleName.Text = "Module Name"
        Me.LabelModuleName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Title_StatsModule
        '
        Me.Title_StatsModule.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Title_StatsModule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Title_StatsModule.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Title_StatsModule.Location = New System.Drawing.Point(1, 43)
        Me.Title_StatsModule.Name = "Title_StatsModule"
        Me.Title_StatsModule.Size = New System.Drawing.Size(101, 20)
        Me.Title_StatsModule.TabIndex = 15
        Me.Title_StatsModule.Text = "Stats"
        Me.Title_StatsModule.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelModuleManage
        '
        Me.LabelModuleManage.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LabelModuleManage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelModuleManage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelModuleManage.Location = New System.Drawing.Point(307, 22)
        Me.LabelModuleManage.Name = "LabelModuleManage"
        Me.LabelModuleManage.Size = New System.Drawing.Size(295, 20)
        Me.LabelModuleManage.TabIndex = 16
        Me.LabelModuleManage.Text = "Manage"
        Me.LabelModuleManage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelModuleVersion
        '
        Me.LabelModuleVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LabelModuleVersion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelModuleVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelModuleVersion.Location = New System.Drawing.Point(103, 22)
        Me.LabelModuleVersion.Name = "LabelModuleVersion"
        Me.LabelModuleVersion.Size = New System.Drawing.Size(101, 20)
        Me.LabelModuleVersion.TabIndex = 17
        Me.LabelModuleVersion.Text = "Version"
        Me.LabelModuleVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Title_StatsModuleVersion
        '
        Me.Title_StatsModuleVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Title_StatsModuleVersion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Title_StatsModuleVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Title_StatsModuleVersion.Location = New System.Drawing.Point(103, 43)
        Me.Title_StatsModuleVersion.Name = "Title_StatsModuleVersion"
        Me.Title_StatsModuleVersion.Size = New System.Drawing.Size(101, 20)
        Me.Title_StatsModuleVersion.TabIndex = 18
        Me.Title_StatsModuleVersion.Text = "1.0a"
        Me.Title_StatsModuleVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelModuleStatus
        '
        Me.LabelModuleStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LabelModuleStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelModuleStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelModuleStatus.Location = New System.Drawing.Point(205, 22)
        Me.LabelModuleStatus.Name = "LabelModuleStatus"
        Me.LabelModuleStatus.Size = New System.Drawing.Size(101, 20)
        Me.LabelModuleStatus.TabIndex = 19
        Me.LabelModuleStatus.Text = "Status"
        Me.LabelModuleStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Title_StatsModuleStatus
        '
        Me.Title_StatsModuleStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Title_StatsModuleStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Title_StatsModuleStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Title_StatsModuleStatus.Location = New System.Drawing.Point(205, 43)
        Me.Title_StatsModuleStatus.Name = "Title_StatsModuleStatus"
        Me.Title_StatsModuleStatus.Size = New System.Drawing.Size(101, 20)
        Me.Title_StatsModuleStatus.TabIndex = 20
        Me.Title_StatsModuleStatus.Text = "Not Installed"
        Me.Title_StatsModuleStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UpdateInfo
        '
        Me.UpdateInfo.Enabled = True
        Me.UpdateInfo.Interval = 500
        '
        'Btn_StatsModuleStartStop
        '
        Me.Btn_StatsModuleStartStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_StatsModuleStartStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_StatsModuleStartStop.ForeColor = System.Drawing.Color.Black
        Me.Btn_StatsModuleStartStop.Location = New System.Drawing.Point(307, 43)
        Me.Btn_StatsModuleStartStop.Name = "Btn_StatsModuleStartStop"
        Me.Btn_StatsModuleStartStop.Size = New System.Drawing.Size(91, 20)
        Me.Btn_StatsModuleStartStop.TabIndex = 22
        Me.Btn_StatsModuleStartStop.Text = "Start"
        Me.Btn_StatsModuleStartStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.ForeColor = System.Drawing.Color.Red
        Me.BtnClose.Location = New System.Drawing.Point(582, 1)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(20, 20)
        Me.BtnClose.TabIndex = 23
        Me.BtnClose.Text = "❌"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Title_ExtraUtilsModule
        '
        Me.Title_ExtraUtilsModule.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Title_ExtraUtilsModule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Title_ExtraUtilsModule.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Title_ExtraUtilsModule.Location = New System.Drawing.Point(1, 64)
        Me.Title_ExtraUtilsModule.Name = "Title_ExtraUtilsModule"
        Me.Title_ExtraUtilsModule.Size = New System.Drawing.Size(101, 20)
        Me.Title_ExtraUtilsModule.TabIndex = 24
        Me.Title_ExtraUtilsModule.Text = "Extra Utils"
        Me.Title_ExtraUtilsModule.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Title_ExtraUtilsModuleVersion
        '
        Me.Title_ExtraUtilsModuleVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Title_ExtraUtilsModuleVersion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Title_ExtraUtilsModuleVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Title_ExtraUtilsModuleVersion.Location = New System.Drawing.Point(103, 64)
        Me.Title_ExtraUtilsModuleVersion.Name = "Title_ExtraUtilsModuleVersion"
        Me.Title_ExtraUtilsModuleVersion.Size = New System.Drawing.Size(101, 20)
        Me.Title_ExtraUtilsModuleVersion.TabIndex = 25
        Me.Title_ExtraUtilsModuleVersion.Text = "1.0a"
        Me.Title_ExtraUtilsModuleVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Title_ExtraUtilsModuleStatus
        '
        Me.Title_ExtraUtilsModuleStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Title_ExtraUtilsModuleStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Title_ExtraUtilsModuleStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Title_ExtraUtilsModuleStatus.Location = New System.Drawing.Point(205, 64)
        Me.Title_ExtraUtilsModuleStatus.Name = "Title_ExtraUtilsModuleStatus"
        Me.Title_ExtraUtilsModuleStatus.Size = New System.Drawing.Size(101, 20)
        Me.Title_ExtraUtilsModuleStatus.TabIndex = 26
        Me.Title_ExtraUtilsModuleStatus.Text = "Not Installed"
        Me.Title_ExtraUtilsModuleStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_ExtraUtilsModuleStartStop
        '
        Me.Btn_ExtraUtilsModuleStartStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_ExtraUtilsModuleStartStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_ExtraUtilsModuleStartStop.ForeColor = System.Drawing.Color.Black
        Me.Btn_ExtraUtilsModuleStartStop.Location = New System.Drawing.Point(307, 64)
        Me.Btn_ExtraUtilsModuleStartStop.Name = "Btn_ExtraUtilsModuleStartStop"
        Me.Btn_ExtraUtilsModuleStartStop.Size = New System.Drawing.Size(91, 20)
        Me.Btn_ExtraUtilsModuleStartStop.TabIndex = 27
        Me.Btn_ExtraUtilsModuleStartStop.Text = "Start"
        Me.Btn_ExtraUtilsModuleStartStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_ExtraUtilsModuleManage
        '
        Me.Btn_ExtraUtilsModuleManage.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_ExtraUtilsModuleManage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_ExtraUtilsModuleManage.ForeColor = System.Drawing.Color.Black
        Me.Btn_ExtraUtilsModuleManage.Location = New System.Drawing.Point(399, 64)
        Me.Btn_ExtraUtilsModuleManage.Name = "Btn_ExtraUtilsModuleManage"
        Me.Btn_ExtraUtilsModuleManage.Size = New System.Drawing.Size(101, 20)
        Me.Btn_ExtraUtilsModuleManage.TabIndex = 28
        Me.Btn_ExtraUtilsModuleManage.Text = "Install"
        Me.Btn_ExtraUtilsModuleManage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CORE_MODULES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(603, 300)
        Me.Controls.Add(Me.Btn_ExtraUtilsModuleManage)
        Me.Controls.Add(Me.Btn_ExtraUtilsModuleStartStop)
        Me.Controls.Add(Me.Title_ExtraUtilsModuleStatus)
        Me.Controls.Add(Me.Title_ExtraUtilsModuleVersion)
        Me.Controls.Add(Me.Title_ExtraUtilsModule)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Btn_StatsModuleStartStop)
        Me.Controls.Add(Me.Title_StatsModuleStatus)
        Me.Controls.Add(Me.LabelModuleStatus)
        Me.Controls.Add(Me.Title_StatsModuleVersion)
        Me.Controls.Add(Me.LabelModuleVersion)
        Me.Controls.Add(Me.LabelModuleManage)
        Me.Controls.Add(Me.Title_StatsModule)
        Me.Controls.Add(Me.LabelModuleName)
        Me.Controls.Add(Me.Btn_StatsModuleManage)
        Me.Controls.Add(Me.Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CORE_MODULES"
        Me.Text = "Stats"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Btn_StatsModuleManage As System.Windows.Forms.Label
    Friend WithEvents LabelModuleName As System.Windows.Forms.Label
    Friend WithEvents Title_StatsModule As System.Windows.Forms.Label
    Friend WithEvents LabelModuleManage As System.Windows.Forms.Label
    Friend WithEvents LabelModuleVersion As System.Windows.Forms.Label
    Friend WithEvents Title_StatsModuleVersion As System.Windows.Forms.Label
    Friend WithEvents LabelModuleStatus As System.Windows.Forms.Label
    Friend WithEvents Title_StatsModuleStatus As System.Windows.Forms.Label
    Friend WithEvents UpdateInfo As System.Windows.Forms.Timer
    Friend WithEvents Btn_StatsModuleStartStop As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Label
    Friend WithEvents Title_ExtraUtilsModule As System.Windows.Forms.Label
    Friend WithEvents Title_ExtraUtilsModuleVersion As System.Windows.Forms.Label
    Friend WithEvents Title_ExtraUtilsModuleStatus As System.Windows.Forms.Label
    Friend WithEvents Btn_ExtraUtilsModuleStartStop As System.Windows.Forms.Label
    Friend WithEvents Btn_ExtraUtilsModuleManage As System.Windows.Forms.Label
End Class
