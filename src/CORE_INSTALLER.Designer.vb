<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CORE_INSTALLER
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents Loadbar As System.Windows.Forms.PictureBox
    Friend WithEvents LoadbarBG As System.Windows.Forms.PictureBox
    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Friend WithEvents LoadSec As System.Windows.Forms.Timer
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.Loadbar = New System.Windows.Forms.PictureBox()
        Me.LoadbarBG = New System.Windows.Forms.PictureBox()
        Me.LoadSec = New System.Windows.Forms.Timer(Me.components)
        Me.BtnExit = New System.Windows.Forms.PictureBox()
        Me.LabelAppInfo = New System.Windows.Forms.Label()
        Me.FadeTick = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Loadbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LoadbarBG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelStatus
        '
        Me.LabelStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelStatus.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LabelStatus.Location = New System.Drawing.Point(1, 31)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(420, 19)
        Me.LabelStatus.TabIndex = 0
        Me.LabelStatus.Text = "Status..."
        Me.LabelStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Loadbar
        '
        Me.Loadbar.BackgroundImage = My.Resources.Resources.sublime
        Me.Loadbar.Location = New System.Drawing.Point(1, 1)
        Me.Loadbar.Name = "Loadbar"
        Me.Loadbar.Size = New System.Drawing.Size(210, 29)
        Me.Loadbar.TabIndex = 2
        Me.Loadbar.TabStop = False
        '
        'LoadbarBG
        '
        Me.LoadbarBG.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LoadbarBG.BackgroundImage = My.Resources.Resources.sublime_bg
        Me.LoadbarBG.Location = New System.Drawing.Point(1, 1)
        Me.LoadbarBG.Name = "LoadbarBG"
        Me.LoadbarBG.Size = New System.Drawing.Size(420, 29)
        Me.LoadbarBG.TabIndex = 3
        Me.LoadbarBG.TabStop = False
        '
        'LoadSec
        '
        Me.LoadSec.Enabled = True
        Me.LoadSec.Interval = 2000
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Firebrick
        Me.BtnExit.Location = New System.Drawing.Point(395, 2)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(25, 25)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.TabStop = False
        '
        'LabelAppInfo
        '
        Me.LabelAppInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAppInfo.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LabelAppInfo.Location = New System.Drawing.Point(2, 2)
        Me.LabelAppInfo.Name = "LabelAppInfo"
        Me.LabelAppInfo.Size = New System.Drawing.Size(391, 25)
        Me.LabelAppInfo.TabIndex = 5
        Me.LabelAppInfo.Text = "LabelAppInfo"
        Me.LabelAppInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FadeTick
        '
        Me.FadeTick.Interval = 200
        '
        'CORE_INSTALLER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(422, 51)
        Me.Controls.Add(Me.LabelAppInfo)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Loadbar)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.LoadbarBG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CORE_INSTALLER"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CORE_INSTALLER"
        Me.TopMost = True
        CType(Me.Loadbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoadbarBG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnExit As System.Windows.Forms.PictureBox
    Friend WithEvents LabelAppInfo As System.Windows.Forms.Label
    Friend WithEvents FadeTick As System.Windows.Forms.Timer
End Class
