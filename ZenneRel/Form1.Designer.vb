Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.OngletRight = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.MultLansato_Panel = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.MultLansatoCombo = New System.Windows.Forms.ComboBox
        Me.MultLansato_Check = New System.Windows.Forms.CheckBox
        Me.MultLansato_Btn = New System.Windows.Forms.Button
        Me.Eac_panel = New System.Windows.Forms.Panel
        Me.Eac_Check = New System.Windows.Forms.CheckBox
        Me.EAC_Btn = New System.Windows.Forms.Button
        Me.Welvifen_panel = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BatimentCombo = New System.Windows.Forms.ComboBox
        Me.SiteCombo = New System.Windows.Forms.ComboBox
        Me.Welvifen_Check = New System.Windows.Forms.CheckBox
        Me.Welvifen_Btn = New System.Windows.Forms.Button
        Me.ZenneRel_Panel = New System.Windows.Forms.Panel
        Me.Zennerel_Dossier = New System.Windows.Forms.TextBox
        Me.Cherche_Dossier = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Zennerel_check = New System.Windows.Forms.CheckBox
        Me.ZenneRel_Btn = New System.Windows.Forms.Button
        Me.Help_Btn = New System.Windows.Forms.Button
        Me.InfoPanel = New System.Windows.Forms.GroupBox
        Me.InfosIdentifiant = New System.Windows.Forms.Label
        Me.InfosPort = New System.Windows.Forms.Label
        Me.InfosAdresse = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PicturesCol = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Suppics = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LocalFileList = New System.Windows.Forms.ListBox
        Me.ApercuPanel = New System.Windows.Forms.Panel
        Me.previnfo = New System.Windows.Forms.Label
        Me.SlideApercu = New System.Windows.Forms.PictureBox
        Me.prev = New AxCTDX9Lib.AxCTDx9
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LocalPlayTwo = New System.Windows.Forms.Button
        Me.LocalPlay = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.LocalSelectCheckBox = New System.Windows.Forms.CheckBox
        Me.Advanced = New System.Windows.Forms.CheckBox
        Me.LocalSupp = New System.Windows.Forms.Button
        Me.LocalSearch = New System.Windows.Forms.TextBox
        Me.LocalHeureFin = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LocalHeureDebut = New System.Windows.Forms.ComboBox
        Me.LocalType = New System.Windows.Forms.ComboBox
        Me.LocalCamNr = New System.Windows.Forms.ComboBox
        Me.LocalCalendar = New System.Windows.Forms.MonthCalendar
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.DistantListAffiche = New System.Windows.Forms.ListBox
        Me.TelechArchive = New System.Windows.Forms.Button
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.DistantTous = New System.Windows.Forms.CheckBox
        Me.FiltreHeure = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.FiltreHeureFin = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.FiltreType = New System.Windows.Forms.ComboBox
        Me.FiltreCamera = New System.Windows.Forms.ComboBox
        Me.Calendrier = New System.Windows.Forms.MonthCalendar
        Me.DossierEnregistrementsDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.GetPlayPosTimer = New System.Windows.Forms.Timer(Me.components)
        Me.VideoPanel = New System.Windows.Forms.Panel
        Me.FileInfo = New System.Windows.Forms.Label
        Me.PictureZoom = New System.Windows.Forms.TrackBar
        Me.PicBas = New System.Windows.Forms.Button
        Me.PicHaut = New System.Windows.Forms.Button
        Me.PicDroite = New System.Windows.Forms.Button
        Me.PicGauche = New System.Windows.Forms.Button
        Me.PicCentre = New System.Windows.Forms.Button
        Me.VraieListeFichiers = New System.Windows.Forms.ListBox
        Me.PictureView = New System.Windows.Forms.PictureBox
        Me.ctd = New AxCTDX9Lib.AxCTDx9
        Me.RewindTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PicHautTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PicBasTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PicGaucheTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PicDroiteTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RecWatcher = New System.IO.FileSystemWatcher
        Me.PhotoWatcher = New System.IO.FileSystemWatcher
        Me.PlayPanel = New System.Windows.Forms.Panel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.TelechText = New System.Windows.Forms.ToolStripStatusLabel
        Me.Progress = New System.Windows.Forms.ToolStripProgressBar
        Me.Percent = New System.Windows.Forms.ToolStripStatusLabel
        Me.GlobalProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.GlobalPercent = New System.Windows.Forms.ToolStripStatusLabel
        Me.DownloaderStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.StatusBar = New System.Windows.Forms.TrackBar
        Me.BtnPanel = New System.Windows.Forms.Panel
        Me.justprevbtn = New System.Windows.Forms.Button
        Me.justnextbtn = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PlayerState = New System.Windows.Forms.Label
        Me.PlayerPhoto = New System.Windows.Forms.Button
        Me.PlayerMute = New System.Windows.Forms.Button
        Me.SoundBar = New System.Windows.Forms.TrackBar
        Me.PlayerNext = New System.Windows.Forms.Button
        Me.PlayerFwd = New System.Windows.Forms.Button
        Me.PlayerStop = New System.Windows.Forms.Button
        Me.PlayerPlayPause = New System.Windows.Forms.Button
        Me.PlayerRew = New System.Windows.Forms.Button
        Me.EventGet = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.OngletRight.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.MultLansato_Panel.SuspendLayout()
        Me.Eac_panel.SuspendLayout()
        Me.Welvifen_panel.SuspendLayout()
        Me.ZenneRel_Panel.SuspendLayout()
        Me.InfoPanel.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ApercuPanel.SuspendLayout()
        CType(Me.SlideApercu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.prev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.VideoPanel.SuspendLayout()
        CType(Me.PictureZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlayPanel.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BtnPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoundBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.OngletRight)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(660, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(236, 564)
        Me.Panel1.TabIndex = 0
        '
        'OngletRight
        '
        Me.OngletRight.Controls.Add(Me.TabPage3)
        Me.OngletRight.Controls.Add(Me.TabPage4)
        Me.OngletRight.Controls.Add(Me.TabPage2)
        Me.OngletRight.Controls.Add(Me.TabPage1)
        Me.OngletRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OngletRight.Location = New System.Drawing.Point(0, 0)
        Me.OngletRight.Margin = New System.Windows.Forms.Padding(0)
        Me.OngletRight.Name = "OngletRight"
        Me.OngletRight.SelectedIndex = 0
        Me.OngletRight.Size = New System.Drawing.Size(236, 564)
        Me.OngletRight.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.MultLansato_Panel)
        Me.TabPage3.Controls.Add(Me.Eac_panel)
        Me.TabPage3.Controls.Add(Me.Welvifen_panel)
        Me.TabPage3.Controls.Add(Me.ZenneRel_Panel)
        Me.TabPage3.Controls.Add(Me.Help_Btn)
        Me.TabPage3.Controls.Add(Me.InfoPanel)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(228, 538)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Sources"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'MultLansato_Panel
        '
        Me.MultLansato_Panel.Controls.Add(Me.Label7)
        Me.MultLansato_Panel.Controls.Add(Me.MultLansatoCombo)
        Me.MultLansato_Panel.Controls.Add(Me.MultLansato_Check)
        Me.MultLansato_Panel.Controls.Add(Me.MultLansato_Btn)
        Me.MultLansato_Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.MultLansato_Panel.Location = New System.Drawing.Point(3, 413)
        Me.MultLansato_Panel.Name = "MultLansato_Panel"
        Me.MultLansato_Panel.Size = New System.Drawing.Size(222, 111)
        Me.MultLansato_Panel.TabIndex = 25
        Me.MultLansato_Panel.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.LightGray
        Me.Label7.Location = New System.Drawing.Point(9, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Site :"
        '
        'MultLansatoCombo
        '
        Me.MultLansatoCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MultLansatoCombo.FormattingEnabled = True
        Me.MultLansatoCombo.Location = New System.Drawing.Point(46, 73)
        Me.MultLansatoCombo.Name = "MultLansatoCombo"
        Me.MultLansatoCombo.Size = New System.Drawing.Size(161, 21)
        Me.MultLansatoCombo.TabIndex = 20
        '
        'MultLansato_Check
        '
        Me.MultLansato_Check.Enabled = False
        Me.MultLansato_Check.Location = New System.Drawing.Point(194, 47)
        Me.MultLansato_Check.Name = "MultLansato_Check"
        Me.MultLansato_Check.Size = New System.Drawing.Size(13, 13)
        Me.MultLansato_Check.TabIndex = 19
        Me.MultLansato_Check.UseVisualStyleBackColor = True
        '
        'MultLansato_Btn
        '
        Me.MultLansato_Btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MultLansato_Btn.Image = My.Resources.Resources.multinnova_off
        Me.MultLansato_Btn.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MultLansato_Btn.Location = New System.Drawing.Point(3, 4)
        Me.MultLansato_Btn.Name = "MultLansato_Btn"
        Me.MultLansato_Btn.Size = New System.Drawing.Size(217, 102)
        Me.MultLansato_Btn.TabIndex = 18
        Me.MultLansato_Btn.Text = "MultLansato"
        Me.MultLansato_Btn.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MultLansato_Btn.UseVisualStyleBackColor = True
        '
        'Eac_panel
        '
        Me.Eac_panel.Controls.Add(Me.Eac_Check)
        Me.Eac_panel.Controls.Add(Me.EAC_Btn)
        Me.Eac_panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.Eac_panel.Location = New System.Drawing.Point(3, 345)
        Me.Eac_panel.Name = "Eac_panel"
        Me.Eac_panel.Size = New System.Drawing.Size(222, 68)
        Me.Eac_panel.TabIndex = 24
        Me.Eac_panel.Visible = False
        '
        'Eac_Check
        '
        Me.Eac_Check.Enabled = False
        Me.Eac_Check.Location = New System.Drawing.Point(194, 46)
        Me.Eac_Check.Name = "Eac_Check"
        Me.Eac_Check.Size = New System.Drawing.Size(13, 13)
        Me.Eac_Check.TabIndex = 9
        Me.Eac_Check.UseVisualStyleBackColor = True
        '
        'EAC_Btn
        '
        Me.EAC_Btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EAC_Btn.Image = My.Resources.Resources.eac_off
        Me.EAC_Btn.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EAC_Btn.Location = New System.Drawing.Point(3, 3)
        Me.EAC_Btn.Name = "EAC_Btn"
        Me.EAC_Btn.Size = New System.Drawing.Size(217, 65)
        Me.EAC_Btn.TabIndex = 8
        Me.EAC_Btn.Text = "E.A.C"
        Me.EAC_Btn.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.EAC_Btn.UseVisualStyleBackColor = True
        '
        'Welvifen_panel
        '
        Me.Welvifen_panel.Controls.Add(Me.Label6)
        Me.Welvifen_panel.Controls.Add(Me.Label1)
        Me.Welvifen_panel.Controls.Add(Me.BatimentCombo)
        Me.Welvifen_panel.Controls.Add(Me.SiteCombo)
        Me.Welvifen_panel.Controls.Add(Me.Welvifen_Check)
        Me.Welvifen_panel.Controls.Add(Me.Welvifen_Btn)
        Me.Welvifen_panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.Welvifen_panel.Location = New System.Drawing.Point(3, 200)
        Me.Welvifen_panel.Name = "Welvifen_panel"
        Me.Welvifen_panel.Size = New System.Drawing.Size(222, 145)
        Me.Welvifen_panel.TabIndex = 23
        Me.Welvifen_panel.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.LightGray
        Me.Label6.Location = New System.Drawing.Point(9, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Bâtiment :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(32, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Site :"
        '
        'BatimentCombo
        '
        Me.BatimentCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BatimentCombo.FormattingEnabled = True
        Me.BatimentCombo.Location = New System.Drawing.Point(66, 111)
        Me.BatimentCombo.Name = "BatimentCombo"
        Me.BatimentCombo.Size = New System.Drawing.Size(141, 21)
        Me.BatimentCombo.TabIndex = 19
        '
        'SiteCombo
        '
        Me.SiteCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SiteCombo.FormattingEnabled = True
        Me.SiteCombo.Location = New System.Drawing.Point(66, 84)
        Me.SiteCombo.Name = "SiteCombo"
        Me.SiteCombo.Size = New System.Drawing.Size(141, 21)
        Me.SiteCombo.TabIndex = 18
        '
        'Welvifen_Check
        '
        Me.Welvifen_Check.Enabled = False
        Me.Welvifen_Check.Location = New System.Drawing.Point(194, 46)
        Me.Welvifen_Check.Name = "Welvifen_Check"
        Me.Welvifen_Check.Size = New System.Drawing.Size(13, 13)
        Me.Welvifen_Check.TabIndex = 17
        Me.Welvifen_Check.UseVisualStyleBackColor = True
        '
        'Welvifen_Btn
        '
        Me.Welvifen_Btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Welvifen_Btn.Image = My.Resources.Resources.welvifen_off
        Me.Welvifen_Btn.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Welvifen_Btn.Location = New System.Drawing.Point(3, 3)
        Me.Welvifen_Btn.Name = "Welvifen_Btn"
        Me.Welvifen_Btn.Size = New System.Drawing.Size(217, 142)
        Me.Welvifen_Btn.TabIndex = 16
        Me.Welvifen_Btn.Text = "Lansato 4"
        Me.Welvifen_Btn.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Welvifen_Btn.UseVisualStyleBackColor = True
        '
        'ZenneRel_Panel
        '
        Me.ZenneRel_Panel.Controls.Add(Me.Zennerel_Dossier)
        Me.ZenneRel_Panel.Controls.Add(Me.Cherche_Dossier)
        Me.ZenneRel_Panel.Controls.Add(Me.Label8)
        Me.ZenneRel_Panel.Controls.Add(Me.Zennerel_check)
        Me.ZenneRel_Panel.Controls.Add(Me.ZenneRel_Btn)
        Me.ZenneRel_Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ZenneRel_Panel.Location = New System.Drawing.Point(3, 96)
        Me.ZenneRel_Panel.Name = "ZenneRel_Panel"
        Me.ZenneRel_Panel.Size = New System.Drawing.Size(222, 104)
        Me.ZenneRel_Panel.TabIndex = 22
        '
        'Zennerel_Dossier
        '
        Me.Zennerel_Dossier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Zennerel_Dossier.Location = New System.Drawing.Point(12, 66)
        Me.Zennerel_Dossier.Name = "Zennerel_Dossier"
        Me.Zennerel_Dossier.Size = New System.Drawing.Size(195, 20)
        Me.Zennerel_Dossier.TabIndex = 19
        '
        'Cherche_Dossier
        '
        Me.Cherche_Dossier.Location = New System.Drawing.Point(184, 66)
        Me.Cherche_Dossier.Name = "Cherche_Dossier"
        Me.Cherche_Dossier.Size = New System.Drawing.Size(24, 32)
        Me.Cherche_Dossier.TabIndex = 20
        Me.Cherche_Dossier.Text = "..."
        Me.Cherche_Dossier.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cherche_Dossier.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.LightGray
        Me.Label8.Location = New System.Drawing.Point(143, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Dossier"
        '
        'Zennerel_check
        '
        Me.Zennerel_check.Enabled = False
        Me.Zennerel_check.Location = New System.Drawing.Point(194, 46)
        Me.Zennerel_check.Name = "Zennerel_check"
        Me.Zennerel_check.Size = New System.Drawing.Size(13, 13)
        Me.Zennerel_check.TabIndex = 5
        Me.Zennerel_check.UseVisualStyleBackColor = True
        '
        'ZenneRel_Btn
        '
        Me.ZenneRel_Btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZenneRel_Btn.Image = My.Resources.Resources.zennerel_off
        Me.ZenneRel_Btn.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ZenneRel_Btn.Location = New System.Drawing.Point(3, 3)
        Me.ZenneRel_Btn.Name = "ZenneRel_Btn"
        Me.ZenneRel_Btn.Size = New System.Drawing.Size(217, 101)
        Me.ZenneRel_Btn.TabIndex = 4
        Me.ZenneRel_Btn.Text = "ZenneRel"
        Me.ZenneRel_Btn.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ZenneRel_Btn.UseVisualStyleBackColor = True
        '
        'Help_Btn
        '
        Me.Help_Btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Help_Btn.Location = New System.Drawing.Point(3, 73)
        Me.Help_Btn.Name = "Help_Btn"
        Me.Help_Btn.Size = New System.Drawing.Size(222, 23)
        Me.Help_Btn.TabIndex = 21
        Me.Help_Btn.Text = "Manuel d'utilisation"
        Me.Help_Btn.UseVisualStyleBackColor = True
        '
        'InfoPanel
        '
        Me.InfoPanel.Controls.Add(Me.InfosIdentifiant)
        Me.InfoPanel.Controls.Add(Me.InfosPort)
        Me.InfoPanel.Controls.Add(Me.InfosAdresse)
        Me.InfoPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoPanel.Location = New System.Drawing.Point(3, 3)
        Me.InfoPanel.Name = "InfoPanel"
        Me.InfoPanel.Size = New System.Drawing.Size(222, 70)
        Me.InfoPanel.TabIndex = 3
        Me.InfoPanel.TabStop = False
        Me.InfoPanel.Text = "Informations"
        '
        'InfosIdentifiant
        '
        Me.InfosIdentifiant.AutoSize = True
        Me.InfosIdentifiant.Location = New System.Drawing.Point(6, 18)
        Me.InfosIdentifiant.Name = "InfosIdentifiant"
        Me.InfosIdentifiant.Size = New System.Drawing.Size(59, 13)
        Me.InfosIdentifiant.TabIndex = 0
        Me.InfosIdentifiant.Text = "Identifiant :"
        '
        'InfosPort
        '
        Me.InfosPort.AutoSize = True
        Me.InfosPort.Location = New System.Drawing.Point(6, 48)
        Me.InfosPort.Name = "InfosPort"
        Me.InfosPort.Size = New System.Drawing.Size(32, 13)
        Me.InfosPort.TabIndex = 2
        Me.InfosPort.Text = "Port :"
        '
        'InfosAdresse
        '
        Me.InfosAdresse.AutoSize = True
        Me.InfosAdresse.Location = New System.Drawing.Point(6, 33)
        Me.InfosAdresse.Name = "InfosAdresse"
        Me.InfosAdresse.Size = New System.Drawing.Size(51, 13)
        Me.InfosAdresse.TabIndex = 1
        Me.InfosAdresse.Text = "Adresse :"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(228, 538)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Photos"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Panel6)
        Me.Panel7.Controls.Add(Me.Panel2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(228, 538)
        Me.Panel7.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PicturesCol)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 29)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(228, 509)
        Me.Panel6.TabIndex = 3
        '
        'PicturesCol
        '
        Me.PicturesCol.AutoScroll = True
        Me.PicturesCol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicturesCol.Location = New System.Drawing.Point(0, 0)
        Me.PicturesCol.Name = "PicturesCol"
        Me.PicturesCol.Size = New System.Drawing.Size(228, 509)
        Me.PicturesCol.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Suppics)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(228, 29)
        Me.Panel2.TabIndex = 2
        '
        'Suppics
        '
        Me.Suppics.Font = New System.Drawing.Font("Wingdings 2", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Suppics.Image = My.Resources.Resources.trash
        Me.Suppics.Location = New System.Drawing.Point(9, 3)
        Me.Suppics.Margin = New System.Windows.Forms.Padding(0)
        Me.Suppics.Name = "Suppics"
        Me.Suppics.Size = New System.Drawing.Size(32, 23)
        Me.Suppics.TabIndex = 3
        Me.Suppics.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LocalFileList)
        Me.TabPage2.Controls.Add(Me.ApercuPanel)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(228, 538)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Local"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LocalFileList
        '
        Me.LocalFileList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LocalFileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LocalFileList.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocalFileList.FormattingEnabled = True
        Me.LocalFileList.ItemHeight = 12
        Me.LocalFileList.Location = New System.Drawing.Point(3, 208)
        Me.LocalFileList.Margin = New System.Windows.Forms.Padding(0)
        Me.LocalFileList.Name = "LocalFileList"
        Me.LocalFileList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.LocalFileList.Size = New System.Drawing.Size(222, 120)
        Me.LocalFileList.TabIndex = 3
        '
        'ApercuPanel
        '
        Me.ApercuPanel.BackColor = System.Drawing.Color.White
        Me.ApercuPanel.Controls.Add(Me.previnfo)
        Me.ApercuPanel.Controls.Add(Me.SlideApercu)
        Me.ApercuPanel.Controls.Add(Me.prev)
        Me.ApercuPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ApercuPanel.Location = New System.Drawing.Point(3, 330)
        Me.ApercuPanel.Name = "ApercuPanel"
        Me.ApercuPanel.Size = New System.Drawing.Size(222, 205)
        Me.ApercuPanel.TabIndex = 4
        '
        'previnfo
        '
        Me.previnfo.BackColor = System.Drawing.Color.Black
        Me.previnfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.previnfo.ForeColor = System.Drawing.Color.White
        Me.previnfo.Location = New System.Drawing.Point(0, 15)
        Me.previnfo.Name = "previnfo"
        Me.previnfo.Size = New System.Drawing.Size(222, 17)
        Me.previnfo.TabIndex = 4
        Me.previnfo.Text = "Pas d'aperçu"
        Me.previnfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlideApercu
        '
        Me.SlideApercu.BackgroundImage = My.Resources.Resources.slide_norm
        Me.SlideApercu.Location = New System.Drawing.Point(0, 0)
        Me.SlideApercu.Name = "SlideApercu"
        Me.SlideApercu.Size = New System.Drawing.Size(222, 15)
        Me.SlideApercu.TabIndex = 5
        Me.SlideApercu.TabStop = False
        '
        'prev
        '
        Me.prev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prev.Enabled = True
        Me.prev.Location = New System.Drawing.Point(0, 0)
        Me.prev.Name = "prev"
        Me.prev.OcxState = CType(resources.GetObject("prev.OcxState"), AxCTDX9Lib.AxCTDx9.State)
        Me.prev.Size = New System.Drawing.Size(222, 205)
        Me.prev.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LocalPlayTwo)
        Me.Panel3.Controls.Add(Me.LocalPlay)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.LocalSelectCheckBox)
        Me.Panel3.Controls.Add(Me.Advanced)
        Me.Panel3.Controls.Add(Me.LocalSupp)
        Me.Panel3.Controls.Add(Me.LocalSearch)
        Me.Panel3.Controls.Add(Me.LocalHeureFin)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.LocalHeureDebut)
        Me.Panel3.Controls.Add(Me.LocalType)
        Me.Panel3.Controls.Add(Me.LocalCamNr)
        Me.Panel3.Controls.Add(Me.LocalCalendar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(222, 205)
        Me.Panel3.TabIndex = 1
        '
        'LocalPlayTwo
        '
        Me.LocalPlayTwo.FlatAppearance.BorderSize = 0
        Me.LocalPlayTwo.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LocalPlayTwo.Image = My.Resources.Resources.playalone
        Me.LocalPlayTwo.Location = New System.Drawing.Point(201, 0)
        Me.LocalPlayTwo.Name = "LocalPlayTwo"
        Me.LocalPlayTwo.Size = New System.Drawing.Size(22, 23)
        Me.LocalPlayTwo.TabIndex = 25
        Me.LocalPlayTwo.UseVisualStyleBackColor = True
        '
        'LocalPlay
        '
        Me.LocalPlay.FlatAppearance.BorderSize = 0
        Me.LocalPlay.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LocalPlay.Image = My.Resources.Resources.playalone
        Me.LocalPlay.Location = New System.Drawing.Point(115, 181)
        Me.LocalPlay.Name = "LocalPlay"
        Me.LocalPlay.Size = New System.Drawing.Size(22, 23)
        Me.LocalPlay.TabIndex = 3
        Me.LocalPlay.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "de"
        '
        'LocalSelectCheckBox
        '
        Me.LocalSelectCheckBox.AutoSize = True
        Me.LocalSelectCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocalSelectCheckBox.ForeColor = System.Drawing.Color.Black
        Me.LocalSelectCheckBox.Location = New System.Drawing.Point(177, 186)
        Me.LocalSelectCheckBox.Name = "LocalSelectCheckBox"
        Me.LocalSelectCheckBox.Size = New System.Drawing.Size(44, 16)
        Me.LocalSelectCheckBox.TabIndex = 4
        Me.LocalSelectCheckBox.Text = "Tous"
        Me.LocalSelectCheckBox.UseVisualStyleBackColor = True
        '
        'Advanced
        '
        Me.Advanced.AutoSize = True
        Me.Advanced.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Advanced.ForeColor = System.Drawing.Color.Black
        Me.Advanced.Location = New System.Drawing.Point(146, 2)
        Me.Advanced.Name = "Advanced"
        Me.Advanced.Size = New System.Drawing.Size(57, 16)
        Me.Advanced.TabIndex = 23
        Me.Advanced.Text = "Avancé"
        Me.Advanced.UseVisualStyleBackColor = True
        '
        'LocalSupp
        '
        Me.LocalSupp.Font = New System.Drawing.Font("Wingdings 2", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LocalSupp.Image = My.Resources.Resources.trash
        Me.LocalSupp.Location = New System.Drawing.Point(142, 181)
        Me.LocalSupp.Margin = New System.Windows.Forms.Padding(0)
        Me.LocalSupp.Name = "LocalSupp"
        Me.LocalSupp.Size = New System.Drawing.Size(32, 23)
        Me.LocalSupp.TabIndex = 2
        Me.LocalSupp.UseVisualStyleBackColor = True
        '
        'LocalSearch
        '
        Me.LocalSearch.ForeColor = System.Drawing.Color.Gray
        Me.LocalSearch.Location = New System.Drawing.Point(0, 3)
        Me.LocalSearch.Name = "LocalSearch"
        Me.LocalSearch.Size = New System.Drawing.Size(140, 20)
        Me.LocalSearch.TabIndex = 22
        Me.LocalSearch.Text = "Recherche..."
        '
        'LocalHeureFin
        '
        Me.LocalHeureFin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LocalHeureFin.Enabled = False
        Me.LocalHeureFin.FormattingEnabled = True
        Me.LocalHeureFin.Location = New System.Drawing.Point(74, 182)
        Me.LocalHeureFin.Name = "LocalHeureFin"
        Me.LocalHeureFin.Size = New System.Drawing.Size(41, 21)
        Me.LocalHeureFin.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(62, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "à"
        '
        'LocalHeureDebut
        '
        Me.LocalHeureDebut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LocalHeureDebut.FormattingEnabled = True
        Me.LocalHeureDebut.Items.AddRange(New Object() {"", "00h", "01h", "02h", "03h", "04h", "05h", "06h", "07h", "08h", "09h", "10h", "11h", "12h", "13h", "14h", "15h", "16h", "17h", "18h", "19h", "20h", "21h", "22h", "23h"})
        Me.LocalHeureDebut.Location = New System.Drawing.Point(20, 182)
        Me.LocalHeureDebut.Name = "LocalHeureDebut"
        Me.LocalHeureDebut.Size = New System.Drawing.Size(41, 21)
        Me.LocalHeureDebut.TabIndex = 19
        '
        'LocalType
        '
        Me.LocalType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LocalType.FormattingEnabled = True
        Me.LocalType.Items.AddRange(New Object() {"Tous", "Manuels", "Programmés", "Sur détection vidéo", "Sur détecteurs externes"})
        Me.LocalType.Location = New System.Drawing.Point(0, 160)
        Me.LocalType.Name = "LocalType"
        Me.LocalType.Size = New System.Drawing.Size(136, 21)
        Me.LocalType.TabIndex = 17
        '
        'LocalCamNr
        '
        Me.LocalCamNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LocalCamNr.FormattingEnabled = True
        Me.LocalCamNr.Items.AddRange(New Object() {"Toutes Cams", "Camera 1", "Camera 2", "Camera 3", "Camera 4"})
        Me.LocalCamNr.Location = New System.Drawing.Point(136, 160)
        Me.LocalCamNr.Name = "LocalCamNr"
        Me.LocalCamNr.Size = New System.Drawing.Size(86, 21)
        Me.LocalCamNr.TabIndex = 18
        '
        'LocalCalendar
        '
        Me.LocalCalendar.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.LocalCalendar.ForeColor = System.Drawing.Color.Black
        Me.LocalCalendar.Location = New System.Drawing.Point(-2, 9)
        Me.LocalCalendar.Margin = New System.Windows.Forms.Padding(0)
        Me.LocalCalendar.MaxSelectionCount = 42
        Me.LocalCalendar.Name = "LocalCalendar"
        Me.LocalCalendar.ScrollChange = 1
        Me.LocalCalendar.ShowToday = False
        Me.LocalCalendar.TabIndex = 16
        Me.LocalCalendar.TitleBackColor = System.Drawing.Color.Maroon
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.TelechArchive)
        Me.TabPage1.Controls.Add(Me.Panel8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(228, 538)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Distant"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DistantListAffiche)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 191)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(222, 321)
        Me.Panel4.TabIndex = 12
        '
        'DistantListAffiche
        '
        Me.DistantListAffiche.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DistantListAffiche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DistantListAffiche.FormattingEnabled = True
        Me.DistantListAffiche.Location = New System.Drawing.Point(0, 0)
        Me.DistantListAffiche.Name = "DistantListAffiche"
        Me.DistantListAffiche.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.DistantListAffiche.Size = New System.Drawing.Size(222, 312)
        Me.DistantListAffiche.TabIndex = 10
        '
        'TelechArchive
        '
        Me.TelechArchive.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TelechArchive.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelechArchive.ForeColor = System.Drawing.Color.Black
        Me.TelechArchive.Location = New System.Drawing.Point(3, 512)
        Me.TelechArchive.Name = "TelechArchive"
        Me.TelechArchive.Size = New System.Drawing.Size(222, 23)
        Me.TelechArchive.TabIndex = 11
        Me.TelechArchive.Text = "TELECHARGER"
        Me.TelechArchive.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.DistantTous)
        Me.Panel8.Controls.Add(Me.FiltreHeure)
        Me.Panel8.Controls.Add(Me.Label5)
        Me.Panel8.Controls.Add(Me.FiltreHeureFin)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Controls.Add(Me.FiltreType)
        Me.Panel8.Controls.Add(Me.FiltreCamera)
        Me.Panel8.Controls.Add(Me.Calendrier)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(222, 188)
        Me.Panel8.TabIndex = 11
        '
        'DistantTous
        '
        Me.DistantTous.AutoSize = True
        Me.DistantTous.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistantTous.ForeColor = System.Drawing.Color.Black
        Me.DistantTous.Location = New System.Drawing.Point(156, 165)
        Me.DistantTous.Name = "DistantTous"
        Me.DistantTous.Size = New System.Drawing.Size(44, 16)
        Me.DistantTous.TabIndex = 12
        Me.DistantTous.Text = "Tous"
        Me.DistantTous.UseVisualStyleBackColor = True
        '
        'FiltreHeure
        '
        Me.FiltreHeure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiltreHeure.FormattingEnabled = True
        Me.FiltreHeure.Items.AddRange(New Object() {"", "00h", "01h", "02h", "03h", "04h", "05h", "06h", "07h", "08h", "09h", "10h", "11h", "12h", "13h", "14h", "15h", "16h", "17h", "18h", "19h", "20h", "21h", "22h", "23h"})
        Me.FiltreHeure.Location = New System.Drawing.Point(20, 162)
        Me.FiltreHeure.Name = "FiltreHeure"
        Me.FiltreHeure.Size = New System.Drawing.Size(41, 21)
        Me.FiltreHeure.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "de"
        '
        'FiltreHeureFin
        '
        Me.FiltreHeureFin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiltreHeureFin.Enabled = False
        Me.FiltreHeureFin.FormattingEnabled = True
        Me.FiltreHeureFin.Location = New System.Drawing.Point(74, 162)
        Me.FiltreHeureFin.Name = "FiltreHeureFin"
        Me.FiltreHeureFin.Size = New System.Drawing.Size(41, 21)
        Me.FiltreHeureFin.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(62, 166)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "à"
        '
        'FiltreType
        '
        Me.FiltreType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiltreType.FormattingEnabled = True
        Me.FiltreType.Items.AddRange(New Object() {"Tous", "Manuels", "Programmés", "Sur détection vidéo", "Sur détecteurs externes"})
        Me.FiltreType.Location = New System.Drawing.Point(0, 140)
        Me.FiltreType.Name = "FiltreType"
        Me.FiltreType.Size = New System.Drawing.Size(136, 21)
        Me.FiltreType.TabIndex = 6
        '
        'FiltreCamera
        '
        Me.FiltreCamera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiltreCamera.FormattingEnabled = True
        Me.FiltreCamera.Items.AddRange(New Object() {"Toutes Cams", "Camera 1", "Camera 2", "Camera 3", "Camera 4"})
        Me.FiltreCamera.Location = New System.Drawing.Point(136, 140)
        Me.FiltreCamera.Name = "FiltreCamera"
        Me.FiltreCamera.Size = New System.Drawing.Size(86, 21)
        Me.FiltreCamera.TabIndex = 7
        '
        'Calendrier
        '
        Me.Calendrier.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.Calendrier.Location = New System.Drawing.Point(-2, -10)
        Me.Calendrier.Margin = New System.Windows.Forms.Padding(0)
        Me.Calendrier.MaxSelectionCount = 1
        Me.Calendrier.Name = "Calendrier"
        Me.Calendrier.ScrollChange = 1
        Me.Calendrier.ShowToday = False
        Me.Calendrier.ShowTodayCircle = False
        Me.Calendrier.TabIndex = 5
        Me.Calendrier.TitleBackColor = System.Drawing.Color.Maroon
        '
        'DossierEnregistrementsDialog
        '
        Me.DossierEnregistrementsDialog.SelectedPath = "c:\eltavik"
        '
        'VideoPanel
        '
        Me.VideoPanel.Controls.Add(Me.FileInfo)
        Me.VideoPanel.Controls.Add(Me.PictureZoom)
        Me.VideoPanel.Controls.Add(Me.PicBas)
        Me.VideoPanel.Controls.Add(Me.PicHaut)
        Me.VideoPanel.Controls.Add(Me.PicDroite)
        Me.VideoPanel.Controls.Add(Me.PicGauche)
        Me.VideoPanel.Controls.Add(Me.PicCentre)
        Me.VideoPanel.Controls.Add(Me.VraieListeFichiers)
        Me.VideoPanel.Controls.Add(Me.PictureView)
        Me.VideoPanel.Controls.Add(Me.ctd)
        Me.VideoPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoPanel.Location = New System.Drawing.Point(0, 0)
        Me.VideoPanel.Name = "VideoPanel"
        Me.VideoPanel.Size = New System.Drawing.Size(660, 479)
        Me.VideoPanel.TabIndex = 3
        '
        'FileInfo
        '
        Me.FileInfo.BackColor = System.Drawing.Color.Black
        Me.FileInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.FileInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileInfo.ForeColor = System.Drawing.Color.White
        Me.FileInfo.Location = New System.Drawing.Point(0, 0)
        Me.FileInfo.Name = "FileInfo"
        Me.FileInfo.Size = New System.Drawing.Size(660, 26)
        Me.FileInfo.TabIndex = 3
        Me.FileInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'PictureZoom
        '
        Me.PictureZoom.AutoSize = False
        Me.PictureZoom.BackColor = System.Drawing.Color.Black
        Me.PictureZoom.Location = New System.Drawing.Point(35, 106)
        Me.PictureZoom.Maximum = 8
        Me.PictureZoom.Minimum = 1
        Me.PictureZoom.Name = "PictureZoom"
        Me.PictureZoom.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.PictureZoom.Size = New System.Drawing.Size(26, 56)
        Me.PictureZoom.TabIndex = 12
        Me.PictureZoom.TickStyle = System.Windows.Forms.TickStyle.None
        Me.PictureZoom.Value = 1
        Me.PictureZoom.Visible = False
        '
        'PicBas
        '
        Me.PicBas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PicBas.ForeColor = System.Drawing.Color.Silver
        Me.PicBas.Location = New System.Drawing.Point(35, 83)
        Me.PicBas.Name = "PicBas"
        Me.PicBas.Size = New System.Drawing.Size(26, 23)
        Me.PicBas.TabIndex = 15
        Me.PicBas.UseVisualStyleBackColor = True
        Me.PicBas.Visible = False
        '
        'PicHaut
        '
        Me.PicHaut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PicHaut.ForeColor = System.Drawing.Color.Silver
        Me.PicHaut.Location = New System.Drawing.Point(35, 39)
        Me.PicHaut.Name = "PicHaut"
        Me.PicHaut.Size = New System.Drawing.Size(26, 23)
        Me.PicHaut.TabIndex = 14
        Me.PicHaut.UseVisualStyleBackColor = True
        Me.PicHaut.Visible = False
        '
        'PicDroite
        '
        Me.PicDroite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PicDroite.ForeColor = System.Drawing.Color.Silver
        Me.PicDroite.Location = New System.Drawing.Point(60, 61)
        Me.PicDroite.Name = "PicDroite"
        Me.PicDroite.Size = New System.Drawing.Size(26, 23)
        Me.PicDroite.TabIndex = 18
        Me.PicDroite.UseVisualStyleBackColor = True
        Me.PicDroite.Visible = False
        '
        'PicGauche
        '
        Me.PicGauche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PicGauche.ForeColor = System.Drawing.Color.Silver
        Me.PicGauche.Location = New System.Drawing.Point(10, 61)
        Me.PicGauche.Name = "PicGauche"
        Me.PicGauche.Size = New System.Drawing.Size(26, 23)
        Me.PicGauche.TabIndex = 17
        Me.PicGauche.UseVisualStyleBackColor = True
        Me.PicGauche.Visible = False
        '
        'PicCentre
        '
        Me.PicCentre.BackColor = System.Drawing.Color.Silver
        Me.PicCentre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PicCentre.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicCentre.Location = New System.Drawing.Point(35, 61)
        Me.PicCentre.Name = "PicCentre"
        Me.PicCentre.Size = New System.Drawing.Size(26, 23)
        Me.PicCentre.TabIndex = 16
        Me.PicCentre.Text = "x1"
        Me.PicCentre.UseVisualStyleBackColor = False
        Me.PicCentre.Visible = False
        '
        'VraieListeFichiers
        '
        Me.VraieListeFichiers.FormattingEnabled = True
        Me.VraieListeFichiers.Location = New System.Drawing.Point(67, 90)
        Me.VraieListeFichiers.Name = "VraieListeFichiers"
        Me.VraieListeFichiers.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.VraieListeFichiers.Size = New System.Drawing.Size(446, 277)
        Me.VraieListeFichiers.TabIndex = 11
        Me.VraieListeFichiers.Visible = False
        '
        'PictureView
        '
        Me.PictureView.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureView.BackColor = System.Drawing.Color.Black
        Me.PictureView.Location = New System.Drawing.Point(0, 27)
        Me.PictureView.Name = "PictureView"
        Me.PictureView.Size = New System.Drawing.Size(660, 453)
        Me.PictureView.TabIndex = 4
        Me.PictureView.TabStop = False
        Me.PictureView.Visible = False
        '
        'ctd
        '
        Me.ctd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctd.Enabled = True
        Me.ctd.Location = New System.Drawing.Point(0, 0)
        Me.ctd.Margin = New System.Windows.Forms.Padding(0)
        Me.ctd.Name = "ctd"
        Me.ctd.OcxState = CType(resources.GetObject("ctd.OcxState"), AxCTDX9Lib.AxCTDx9.State)
        Me.ctd.Size = New System.Drawing.Size(660, 479)
        Me.ctd.TabIndex = 2
        '
        'RewindTimer
        '
        Me.RewindTimer.Interval = 500
        '
        'PicHautTimer
        '
        Me.PicHautTimer.Interval = 10
        '
        'PicBasTimer
        '
        Me.PicBasTimer.Interval = 10
        '
        'PicGaucheTimer
        '
        Me.PicGaucheTimer.Interval = 10
        '
        'PicDroiteTimer
        '
        Me.PicDroiteTimer.Interval = 10
        '
        'RecWatcher
        '
        Me.RecWatcher.EnableRaisingEvents = True
        Me.RecWatcher.Filter = "*.eac"
        Me.RecWatcher.NotifyFilter = System.IO.NotifyFilters.LastWrite
        Me.RecWatcher.SynchronizingObject = Me
        '
        'PhotoWatcher
        '
        Me.PhotoWatcher.EnableRaisingEvents = True
        Me.PhotoWatcher.Filter = "*.jpg"
        Me.PhotoWatcher.NotifyFilter = System.IO.NotifyFilters.LastWrite
        Me.PhotoWatcher.SynchronizingObject = Me
        '
        'PlayPanel
        '
        Me.PlayPanel.BackgroundImage = My.Resources.Resources.deg
        Me.PlayPanel.Controls.Add(Me.StatusStrip1)
        Me.PlayPanel.Controls.Add(Me.Panel5)
        Me.PlayPanel.Controls.Add(Me.BtnPanel)
        Me.PlayPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PlayPanel.Location = New System.Drawing.Point(0, 479)
        Me.PlayPanel.Name = "PlayPanel"
        Me.PlayPanel.Size = New System.Drawing.Size(660, 85)
        Me.PlayPanel.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Black
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TelechText, Me.Progress, Me.Percent, Me.GlobalProgress, Me.GlobalPercent, Me.DownloaderStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 63)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(660, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TelechText
        '
        Me.TelechText.ForeColor = System.Drawing.Color.White
        Me.TelechText.Name = "TelechText"
        Me.TelechText.Size = New System.Drawing.Size(99, 17)
        Me.TelechText.Text = "Téléchargement :"
        Me.TelechText.Visible = False
        '
        'Progress
        '
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(100, 16)
        Me.Progress.Step = 1
        '
        'Percent
        '
        Me.Percent.ForeColor = System.Drawing.Color.White
        Me.Percent.Name = "Percent"
        Me.Percent.Size = New System.Drawing.Size(0, 17)
        '
        'GlobalProgress
        '
        Me.GlobalProgress.Name = "GlobalProgress"
        Me.GlobalProgress.Size = New System.Drawing.Size(50, 16)
        Me.GlobalProgress.Step = 1
        '
        'GlobalPercent
        '
        Me.GlobalPercent.ForeColor = System.Drawing.Color.White
        Me.GlobalPercent.Name = "GlobalPercent"
        Me.GlobalPercent.Size = New System.Drawing.Size(0, 17)
        '
        'DownloaderStatus
        '
        Me.DownloaderStatus.ForeColor = System.Drawing.Color.White
        Me.DownloaderStatus.Name = "DownloaderStatus"
        Me.DownloaderStatus.Size = New System.Drawing.Size(71, 17)
        Me.DownloaderStatus.Text = "En Attente..."
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.StatusBar)
        Me.Panel5.Location = New System.Drawing.Point(90, 43)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(654, 24)
        Me.Panel5.TabIndex = 1
        '
        'StatusBar
        '
        Me.StatusBar.AutoSize = False
        Me.StatusBar.BackColor = System.Drawing.Color.Black
        Me.StatusBar.Location = New System.Drawing.Point(0, -5)
        Me.StatusBar.Minimum = -1
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(654, 34)
        Me.StatusBar.TabIndex = 9
        Me.StatusBar.TabStop = False
        Me.StatusBar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'BtnPanel
        '
        Me.BtnPanel.BackColor = System.Drawing.Color.Black
        Me.BtnPanel.Controls.Add(Me.justprevbtn)
        Me.BtnPanel.Controls.Add(Me.justnextbtn)
        Me.BtnPanel.Controls.Add(Me.PictureBox1)
        Me.BtnPanel.Controls.Add(Me.PlayerState)
        Me.BtnPanel.Controls.Add(Me.PlayerPhoto)
        Me.BtnPanel.Controls.Add(Me.PlayerMute)
        Me.BtnPanel.Controls.Add(Me.SoundBar)
        Me.BtnPanel.Controls.Add(Me.PlayerNext)
        Me.BtnPanel.Controls.Add(Me.PlayerFwd)
        Me.BtnPanel.Controls.Add(Me.PlayerStop)
        Me.BtnPanel.Controls.Add(Me.PlayerPlayPause)
        Me.BtnPanel.Controls.Add(Me.PlayerRew)
        Me.BtnPanel.Controls.Add(Me.EventGet)
        Me.BtnPanel.Location = New System.Drawing.Point(90, 8)
        Me.BtnPanel.Name = "BtnPanel"
        Me.BtnPanel.Size = New System.Drawing.Size(654, 34)
        Me.BtnPanel.TabIndex = 0
        '
        'justprevbtn
        '
        Me.justprevbtn.BackColor = System.Drawing.Color.DimGray
        Me.justprevbtn.FlatAppearance.BorderSize = 0
        Me.justprevbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.justprevbtn.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.justprevbtn.Image = My.Resources.Resources.playbacksmall
        Me.justprevbtn.Location = New System.Drawing.Point(94, 11)
        Me.justprevbtn.Name = "justprevbtn"
        Me.justprevbtn.Size = New System.Drawing.Size(15, 22)
        Me.justprevbtn.TabIndex = 12
        Me.justprevbtn.TabStop = False
        Me.justprevbtn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.justprevbtn.UseVisualStyleBackColor = False
        Me.justprevbtn.Visible = False
        '
        'justnextbtn
        '
        Me.justnextbtn.BackColor = System.Drawing.Color.Gray
        Me.justnextbtn.FlatAppearance.BorderSize = 0
        Me.justnextbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.justnextbtn.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.justnextbtn.Image = My.Resources.Resources.playsmall
        Me.justnextbtn.Location = New System.Drawing.Point(149, 10)
        Me.justnextbtn.Name = "justnextbtn"
        Me.justnextbtn.Size = New System.Drawing.Size(15, 22)
        Me.justnextbtn.TabIndex = 11
        Me.justnextbtn.TabStop = False
        Me.justnextbtn.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.justnextbtn.UseVisualStyleBackColor = False
        Me.justnextbtn.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.vol
        Me.PictureBox1.Location = New System.Drawing.Point(313, 22)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(69, 12)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'PlayerState
        '
        Me.PlayerState.BackColor = System.Drawing.Color.Transparent
        Me.PlayerState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlayerState.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayerState.ForeColor = System.Drawing.Color.White
        Me.PlayerState.Image = My.Resources.Resources.txt2
        Me.PlayerState.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PlayerState.Location = New System.Drawing.Point(486, 0)
        Me.PlayerState.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayerState.Name = "PlayerState"
        Me.PlayerState.Size = New System.Drawing.Size(168, 34)
        Me.PlayerState.TabIndex = 13
        Me.PlayerState.Text = "Stoppé"
        Me.PlayerState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayerPhoto
        '
        Me.PlayerPhoto.BackgroundImage = My.Resources.Resources.cam
        Me.PlayerPhoto.Dock = System.Windows.Forms.DockStyle.Left
        Me.PlayerPhoto.FlatAppearance.BorderSize = 0
        Me.PlayerPhoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlayerPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayerPhoto.Location = New System.Drawing.Point(438, 0)
        Me.PlayerPhoto.Name = "PlayerPhoto"
        Me.PlayerPhoto.Size = New System.Drawing.Size(48, 34)
        Me.PlayerPhoto.TabIndex = 10
        Me.PlayerPhoto.TabStop = False
        Me.PlayerPhoto.UseVisualStyleBackColor = True
        '
        'PlayerMute
        '
        Me.PlayerMute.BackgroundImage = My.Resources.Resources.mute
        Me.PlayerMute.Dock = System.Windows.Forms.DockStyle.Left
        Me.PlayerMute.FlatAppearance.BorderSize = 0
        Me.PlayerMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlayerMute.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayerMute.ForeColor = System.Drawing.Color.White
        Me.PlayerMute.Location = New System.Drawing.Point(382, 0)
        Me.PlayerMute.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayerMute.Name = "PlayerMute"
        Me.PlayerMute.Size = New System.Drawing.Size(56, 34)
        Me.PlayerMute.TabIndex = 8
        Me.PlayerMute.TabStop = False
        Me.PlayerMute.Text = "MUTE OFF"
        Me.PlayerMute.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.PlayerMute.UseVisualStyleBackColor = True
        '
        'SoundBar
        '
        Me.SoundBar.AutoSize = False
        Me.SoundBar.BackColor = System.Drawing.Color.Black
        Me.SoundBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.SoundBar.Location = New System.Drawing.Point(313, 0)
        Me.SoundBar.Maximum = 100
        Me.SoundBar.Name = "SoundBar"
        Me.SoundBar.Size = New System.Drawing.Size(69, 34)
        Me.SoundBar.TabIndex = 7
        Me.SoundBar.TabStop = False
        Me.SoundBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.SoundBar.Value = 1
        '
        'PlayerNext
        '
        Me.PlayerNext.BackgroundImage = My.Resources.Resources._next
        Me.PlayerNext.Dock = System.Windows.Forms.DockStyle.Left
        Me.PlayerNext.FlatAppearance.BorderSize = 0
        Me.PlayerNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlayerNext.Font = New System.Drawing.Font("Wingdings 3", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.PlayerNext.Location = New System.Drawing.Point(261, 0)
        Me.PlayerNext.Name = "PlayerNext"
        Me.PlayerNext.Size = New System.Drawing.Size(52, 34)
        Me.PlayerNext.TabIndex = 5
        Me.PlayerNext.TabStop = False
        Me.PlayerNext.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PlayerNext.UseVisualStyleBackColor = True
        '
        'PlayerFwd
        '
        Me.PlayerFwd.BackgroundImage = My.Resources.Resources.ffw
        Me.PlayerFwd.Dock = System.Windows.Forms.DockStyle.Left
        Me.PlayerFwd.FlatAppearance.BorderSize = 0
        Me.PlayerFwd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlayerFwd.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.PlayerFwd.Location = New System.Drawing.Point(199, 0)
        Me.PlayerFwd.Name = "PlayerFwd"
        Me.PlayerFwd.Size = New System.Drawing.Size(62, 34)
        Me.PlayerFwd.TabIndex = 4
        Me.PlayerFwd.TabStop = False
        Me.PlayerFwd.UseVisualStyleBackColor = True
        '
        'PlayerStop
        '
        Me.PlayerStop.BackgroundImage = My.Resources.Resources._stop
        Me.PlayerStop.Dock = System.Windows.Forms.DockStyle.Left
        Me.PlayerStop.FlatAppearance.BorderSize = 0
        Me.PlayerStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlayerStop.Font = New System.Drawing.Font("Wingdings", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.PlayerStop.Location = New System.Drawing.Point(166, 0)
        Me.PlayerStop.Name = "PlayerStop"
        Me.PlayerStop.Size = New System.Drawing.Size(33, 34)
        Me.PlayerStop.TabIndex = 3
        Me.PlayerStop.TabStop = False
        Me.PlayerStop.UseVisualStyleBackColor = True
        '
        'PlayerPlayPause
        '
        Me.PlayerPlayPause.BackgroundImage = My.Resources.Resources.play1
        Me.PlayerPlayPause.Dock = System.Windows.Forms.DockStyle.Left
        Me.PlayerPlayPause.FlatAppearance.BorderSize = 0
        Me.PlayerPlayPause.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlayerPlayPause.Font = New System.Drawing.Font("Vrinda", 1.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayerPlayPause.Location = New System.Drawing.Point(94, 0)
        Me.PlayerPlayPause.Name = "PlayerPlayPause"
        Me.PlayerPlayPause.Size = New System.Drawing.Size(72, 34)
        Me.PlayerPlayPause.TabIndex = 2
        Me.PlayerPlayPause.TabStop = False
        Me.PlayerPlayPause.Text = "."
        Me.PlayerPlayPause.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.PlayerPlayPause.UseVisualStyleBackColor = True
        '
        'PlayerRew
        '
        Me.PlayerRew.BackgroundImage = My.Resources.Resources.rew
        Me.PlayerRew.Dock = System.Windows.Forms.DockStyle.Left
        Me.PlayerRew.FlatAppearance.BorderSize = 0
        Me.PlayerRew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlayerRew.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.PlayerRew.Location = New System.Drawing.Point(32, 0)
        Me.PlayerRew.Name = "PlayerRew"
        Me.PlayerRew.Size = New System.Drawing.Size(62, 34)
        Me.PlayerRew.TabIndex = 1
        Me.PlayerRew.TabStop = False
        Me.PlayerRew.UseVisualStyleBackColor = True
        '
        'EventGet
        '
        Me.EventGet.BackgroundImage = My.Resources.Resources.gotodetec
        Me.EventGet.Dock = System.Windows.Forms.DockStyle.Left
        Me.EventGet.FlatAppearance.BorderSize = 0
        Me.EventGet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EventGet.Font = New System.Drawing.Font("Wingdings 3", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.EventGet.Location = New System.Drawing.Point(0, 0)
        Me.EventGet.Name = "EventGet"
        Me.EventGet.Size = New System.Drawing.Size(32, 34)
        Me.EventGet.TabIndex = 0
        Me.EventGet.TabStop = False
        Me.EventGet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EventGet.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 564)
        Me.Controls.Add(Me.VideoPanel)
        Me.Controls.Add(Me.PlayPanel)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(912, 600)
        Me.Name = "Form1"
        Me.Text = "ZenneRel"
        Me.Panel1.ResumeLayout(False)
        Me.OngletRight.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.MultLansato_Panel.ResumeLayout(False)
        Me.MultLansato_Panel.PerformLayout()
        Me.Eac_panel.ResumeLayout(False)
        Me.Welvifen_panel.ResumeLayout(False)
        Me.Welvifen_panel.PerformLayout()
        Me.ZenneRel_Panel.ResumeLayout(False)
        Me.ZenneRel_Panel.PerformLayout()
        Me.InfoPanel.ResumeLayout(False)
        Me.InfoPanel.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ApercuPanel.ResumeLayout(False)
        CType(Me.SlideApercu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.prev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.VideoPanel.ResumeLayout(False)
        CType(Me.PictureZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlayPanel.ResumeLayout(False)
        Me.PlayPanel.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BtnPanel.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoundBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
