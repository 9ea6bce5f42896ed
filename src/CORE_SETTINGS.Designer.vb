<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CORE_SETTINGS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CORE_SETTINGS))
        Me.Title = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.AutoUpdate = New System.Windows.Forms.CheckBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Btn_Color_BG = New System.Windows.Forms.Label()
        Me.CPre_BG = New System.Windows.Forms.Label()
        Me.Btn_Color_TBG = New System.Windows.Forms.Label()
        Me.CPre_TBG = New System.Windows.Forms.Label()
        Me.Btn_Color_BBGh = New System.Windows.Forms.Label()
        Me.CPre_BBG = New System.Windows.Forms.Label()
        Me.Btn_Color_BT = New System.Windows.Forms.Label()
        Me.Btn_Color_BBG = New System.Windows.Forms.Label()
        Me.Btn_Color_T = New System.Windows.Forms.Label()
        Me.Btn_Color_BTh = New System.Windows.Forms.Label()
        Me.CPre_BBGh = New System.Windows.Forms.Label()
        Me.CPre_T = New System.Windows.Forms.Label()
        Me.CPre_BT = New System.Windows.Forms.Label()
        Me.CPre_BTh = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChkAlwaysTop = New System.Windows.Forms.CheckBox()
        Me.BtnClose = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ChkGamingMode = New System.Windows.Forms.CheckBox()
        Me.Btn_SaveTheme = New System.Windows.Forms.Label()
        Me.ThemeName = New System.Windows.Forms.TextBox()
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
        Me.Title.TabIndex = 7
        Me.Title.Text = "General Settings"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(1, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(601, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Theme && Colors"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(1, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Language"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ComboBox1.DisplayMember = "English (US)"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"English (US)", "Estonian (EE)", "Russian (RU)"})
        Me.ComboBox1.Location = New System.Drawing.Point(1, 43)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(151, 21)
        Me.ComboBox1.TabIndex = 10
        '
        'AutoUpdate
        '
        Me.AutoUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.AutoUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AutoUpdate.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.AutoUpdate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AutoUpdate.Location = New System.Drawing.Point(1, 65)
        Me.AutoUpdate.Margin = New System.Windows.Forms.Padding(0)
        Me.AutoUpdate.Name = "AutoUpdate"
        Me.AutoUpdate.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.AutoUpdate.Size = New System.Drawing.Size(151, 20)
        Me.AutoUpdate.TabIndex = 11
        Me.AutoUpdate.Text = "Automatic Updates"
        Me.AutoUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.AutoUpdate.UseCompatibleTextRendering = True
        Me.AutoUpdate.UseVisualStyleBackColor = False
        '
        'Btn_Color_BG
        '
        Me.Btn_Color_BG.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_Color_BG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Color_BG.ForeColor = System.Drawing.Color.Black
        Me.Btn_Color_BG.Location = New System.Drawing.Point(22, 193)
        Me.Btn_Color_BG.Name = "Btn_Color_BG"
        Me.Btn_Color_BG.Size = New System.Drawing.Size(201, 20)
        Me.Btn_Color_BG.TabIndex = 12
        Me.Btn_Color_BG.Text = "Background Color"
        Me.Btn_Color_BG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CPre_BG
        '
        Me.CPre_BG.BackColor = System.Drawing.Color.Black
        Me.CPre_BG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CPre_BG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CPre_BG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_BG.Location = New System.Drawing.Point(1, 193)
        Me.CPre_BG.Name = "CPre_BG"
        Me.CPre_BG.Size = New System.Drawing.Size(20, 20)
        Me.CPre_BG.TabIndex = 13
        Me.CPre_BG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Color_TBG
        '
        Me.Btn_Color_TBG.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_Color_TBG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Color_TBG.ForeColor = System.Drawing.Color.Black
        Me.Btn_Color_TBG.Location = New System.Drawing.Point(22, 214)
        Me.Btn_Color_TBG.Name = "Btn_Color_TBG"
        Me.Btn_Color_TBG.Size = New System.Drawing.Size(201, 20)
        Me.Btn_Color_TBG.TabIndex = 14
        Me.Btn_Color_TBG.Text = "Text Background Color"
        Me.Btn_Color_TBG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CPre_TBG
        '
        Me.CPre_TBG.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.CPre_TBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CPre_TBG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CPre_TBG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_TBG.Location = New System.Drawing.Point(1, 214)
        Me.CPre_TBG.Name = "CPre_TBG"
        Me.CPre_TBG.Size = New System.Drawing.Size(20, 20)
        Me.CPre_TBG.TabIndex = 15
        Me.CPre_TBG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Color_BBGh
        '
        Me.Btn_Color_BBGh.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_Color_BBGh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Color_BBGh.ForeColor = System.Drawing.Color.Black
        Me.Btn_Color_BBGh.Location = New System.Drawing.Point(22, 256)
        Me.Btn_Color_BBGh.Name = "Btn_Color_BBGh"
        Me.Btn_Color_BBGh.Size = New System.Drawing.Size(201, 20)
        Me.Btn_Color_BBGh.TabIndex = 16
        Me.Btn_Color_BBGh.Text = "Button Background Color (Hover)"
        Me.Btn_Color_BBGh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CPre_BBG
        '
        Me.CPre_BBG.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_BBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CPre_BBG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CPre_BBG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_BBG.Location = New System.Drawing.Point(1, 235)
        Me.CPre_BBG.Name = "CPre_BBG"
        Me.CPre_BBG.Size = New System.Drawing.Size(20, 20)
        Me.CPre_BBG.TabIndex = 17
        Me.CPre_BBG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Color_BT
        '
        Me.Btn_Color_BT.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_Color_BT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Color_BT.ForeColor = System.Drawing.Color.Black
        Me.Btn_Color_BT.Location = New System.Drawing.Point(22, 298)
        Me.Btn_Color_BT.Name = "Btn_Color_BT"
        Me.Btn_Color_BT.Size = New System.Drawing.Size(201, 20)
        Me.Btn_Color_BT.TabIndex = 18
        Me.Btn_Color_BT.Text = "Button Text Color"
        Me.Btn_Color_BT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Color_BBG
        '
        Me.Btn_Color_BBG.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_Color_BBG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Color_BBG.ForeColor = System.Drawing.Color.Black
        Me.Btn_Color_BBG.Location = New System.Drawing.Point(22, 235)
        Me.Btn_Color_BBG.Name = "Btn_Color_BBG"
        Me.Btn_Color_BBG.Size = New System.Drawing.Size(201, 20)
        Me.Btn_Color_BBG.TabIndex = 19
        Me.Btn_Color_BBG.Text = "Button Background Color"
        Me.Btn_Color_BBG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Color_T
        '
        Me.Btn_Color_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_Color_T.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Color_T.ForeColor = System.Drawing.Color.Black
        Me.Btn_Color_T.Location = New System.Drawing.Point(22, 277)
        Me.Btn_Color_T.Name = "Btn_Color_T"
        Me.Btn_Color_T.Size = New System.Drawing.Size(201, 20)
        Me.Btn_Color_T.TabIndex = 20
        Me.Btn_Color_T.Text = "Text Color"
        Me.Btn_Color_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Color_BTh
        '
        Me.Btn_Color_BTh.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_Color_BTh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Color_BTh.ForeColor = System.Drawing.Color.Black
        Me.Btn_Color_BTh.Location = New System.Drawing.Point(22, 319)
        Me.Btn_Color_BTh.Name = "Btn_Color_BTh"
        Me.Btn_Color_BTh.Size = New System.Drawing.Size(201, 20)
        Me.Btn_Color_BTh.TabIndex = 21
        Me.Btn_Color_BTh.Text = "Button Text Color (Hover)"
        Me.Btn_Color_BTh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CPre_BBGh
        '
        Me.CPre_BBGh.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_BBGh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CPre_BBGh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CPre_BBGh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_BBGh.Location = New System.Drawing.Point(1, 256)
        Me.CPre_BBGh.Name = "CPre_BBGh"
        Me.CPre_BBGh.Size = New System.Drawing.Size(20, 20)
        Me.CPre_BBGh.TabIndex = 22
        Me.CPre_BBGh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CPre_T
        '
        Me.CPre_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CPre_T.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CPre_T.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_T.Location = New System.Drawing.Point(1, 277)
        Me.CPre_T.Name = "CPre_T"
        Me.CPre_T.Size = New System.Drawing.Size(20, 20)
        Me.CPre_T.TabIndex = 23
        Me.CPre_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CPre_BT
        '
        Me.CPre_BT.BackColor = System.Drawing.Color.Black
        Me.CPre_BT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CPre_BT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CPre_BT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_BT.Location = New System.Drawing.Point(1, 298)
        Me.CPre_BT.Name = "CPre_BT"
        Me.CPre_BT.Size = New System.Drawing.Size(20, 20)
        Me.CPre_BT.TabIndex = 24
        Me.CPre_BT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CPre_BTh
        '
        Me.CPre_BTh.BackColor = System.Drawing.Color.Black
        Me.CPre_BTh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CPre_BTh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CPre_BTh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPre_BTh.Location = New System.Drawing.Point(1, 319)
        Me.CPre_BTh.Name = "CPre_BTh"
        Me.CPre_BTh.Size = New System.Drawing.Size(20, 20)
        Me.CPre_BTh.TabIndex = 25
        Me.CPre_BTh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(451, 579)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 20)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Version: 1.0a"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(451, 235)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 20)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Transparency"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ComboBox2.DisplayMember = "English (US)"
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"0 %", "5 %", "10 %", "15 %"})
        Me.ComboBox2.Location = New System.Drawing.Point(451, 255)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(151, 21)
        Me.ComboBox2.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(1, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(601, 20)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "My Account"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(1, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 20)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Username:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(1, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 20)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "AuthStatus:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkAlwaysTop
        '
        Me.ChkAlwaysTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkAlwaysTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkAlwaysTop.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.ChkAlwaysTop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkAlwaysTop.Location = New System.Drawing.Point(451, 193)
        Me.ChkAlwaysTop.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkAlwaysTop.Name = "ChkAlwaysTop"
        Me.ChkAlwaysTop.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.ChkAlwaysTop.Size = New System.Drawing.Size(151, 20)
        Me.ChkAlwaysTop.TabIndex = 32
        Me.ChkAlwaysTop.Text = "Always Top"
        Me.ChkAlwaysTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkAlwaysTop.UseCompatibleTextRendering = True
        Me.ChkAlwaysTop.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.ForeColor = System.Drawing.Color.Red
        Me.BtnClose.Location = New System.Drawing.Point(582, 1)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(20, 20)
        Me.BtnClose.TabIndex = 33
        Me.BtnClose.Text = "❌"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(1, 340)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(601, 20)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Help && Commands"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(224, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 20)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Select Theme"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Default"})
        Me.ComboBox3.Location = New System.Drawing.Point(224, 213)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(151, 21)
        Me.ComboBox3.TabIndex = 36
        '
        'ChkGamingMode
        '
        Me.ChkGamingMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkGamingMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkGamingMode.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.ChkGamingMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkGamingMode.Location = New System.Drawing.Point(451, 214)
        Me.ChkGamingMode.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkGamingMode.Name = "ChkGamingMode"
        Me.ChkGamingMode.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.ChkGamingMode.Size = New System.Drawing.Size(151, 20)
        Me.ChkGamingMode.TabIndex = 37
        Me.ChkGamingMode.Text = "GamingMode"
        Me.ChkGamingMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkGamingMode.UseCompatibleTextRendering = True
        Me.ChkGamingMode.UseVisualStyleBackColor = False
        '
        'Btn_SaveTheme
        '
        Me.Btn_SaveTheme.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_SaveTheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_SaveTheme.ForeColor = System.Drawing.Color.Black
        Me.Btn_SaveTheme.Location = New System.Drawing.Point(224, 235)
        Me.Btn_SaveTheme.Name = "Btn_SaveTheme"
        Me.Btn_SaveTheme.Size = New System.Drawing.Size(151, 20)
        Me.Btn_SaveTheme.TabIndex = 38
        Me.Btn_SaveTheme.Text = "Save Theme"
        Me.Btn_SaveTheme.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ThemeName
        '
        Me.ThemeName.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ThemeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ThemeName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ThemeName.Location = New System.Drawing.Point(224, 256)
        Me.ThemeName.Margin = New System.Windows.Forms.Padding(0)
        Me.ThemeName.Name = "ThemeName"
        Me.ThemeName.Size = New System.Drawing.Size(151, 20)
        Me.ThemeName.TabIndex = 39
        Me.ThemeName.Text = "Default"
        Me.ThemeName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CORE_SETTINGS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(603, 600)
        Me.Controls.Add(Me.ThemeName)
        Me.Controls.Add(Me.Btn_SaveTheme)
        Me.Controls.Add(Me.ChkGamingMode)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.ChkAlwaysTop)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CPre_BTh)
        Me.Controls.Add(Me.CPre_BT)
        Me.Controls.Add(Me.CPre_T)
        Me.Controls.Add(Me.CPre_BBGh)
        Me.Controls.Add(Me.Btn_Color_BTh)
        Me.Controls.Add(Me.Btn_Color_T)
        Me.Controls.Add(Me.Btn_Color_BBG)
        Me.Controls.Add(Me.Btn_Color_BT)
        Me.Controls.Add(Me.CPre_BBG)
        Me.Controls.Add(Me.Btn_Color_BBGh)
        Me.Controls.Add(Me.CPre_TBG)
        Me.Controls.Add(Me.Btn_Color_TBG)
        Me.Controls.Add(Me.CPre_BG)
        Me.Controls.Add(Me.Btn_Color_BG)
        Me.Controls.Add(Me.AutoUpdate)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CORE_SETTINGS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CORE_SETTINGS"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents AutoUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Btn_Color_BG As System.Windows.Forms.Label
    Friend WithEvents CPre_BG As System.Windows.Forms.Label
    Friend WithEvents Btn_Color_TBG As System.Windows.Forms.Label
    Friend WithEvents CPre_TBG As System.Windows.Forms.Label
    Friend WithEvents Btn_Color_BBGh As System.Windows.Forms.Label
    Friend WithEvents CPre_BBG As System.Windows.Forms.Label
    Friend WithEvents Btn_Color_BT As System.Windows.Forms.Label
    Friend WithEvents Btn_Color_BBG As System.Windows.Forms.Label
    Friend WithEvents Btn_Color_T As System.Windows.Forms.Label
    Friend WithEvents Btn_Color_BTh As System.Windows.Forms.Label
    Friend WithEvents CPre_BBGh As System.Windows.Forms.Label
    Friend WithEvents CPre_T As System.Windows.Forms.Label
    Friend WithEvents CPre_BT As System.Windows.Forms.Label
    Friend WithEvents CPre_BTh As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChkAlwaysTop As System.Windows.Forms.CheckBox
    Friend WithEvents BtnClose As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkGamingMode As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_SaveTheme As System.Windows.Forms.Label
    Friend WithEvents ThemeName As System.Windows.Forms.TextBox
End Class
