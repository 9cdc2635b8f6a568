Partial Class Controleur
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Controleur))
        Me.Identifiant_Combo = New System.Windows.Forms.ComboBox
        Me.Site_Combo = New System.Windows.Forms.ComboBox
        Me.Stabu_Combo = New System.Windows.Forms.ComboBox
        Me.EXIT_Btn = New System.Windows.Forms.PictureBox
        Me.HELP_Btn = New System.Windows.Forms.PictureBox
        Me.CONNECTDECONNECT_Btn = New System.Windows.Forms.PictureBox
        Me.REDUCE_Btn = New System.Windows.Forms.PictureBox
        Me.VOLETHAUT_Btn = New System.Windows.Forms.PictureBox
        Me.VOLETBAS_Btn = New System.Windows.Forms.PictureBox
        Me.GETCONF_Btn = New System.Windows.Forms.PictureBox
        Me.LOCALDISTANT_Btn = New System.Windows.Forms.PictureBox
        Me.PORTEHAUT_Btn = New System.Windows.Forms.PictureBox
        Me.PorteR = New System.Windows.Forms.PictureBox
        Me.PorteL = New System.Windows.Forms.PictureBox
        Me.LUMIERE_Btn = New System.Windows.Forms.PictureBox
        Me.RAILGAUCHE_Btn = New System.Windows.Forms.PictureBox
        Me.RAILDROITE_Btn = New System.Windows.Forms.PictureBox
        Me.RAILSTOP_Btn = New System.Windows.Forms.PictureBox
        Me.Cam4Highlight = New System.Windows.Forms.PictureBox
        Me.CAM4_Btn = New System.Windows.Forms.PictureBox
        Me.Cam3Highlight = New System.Windows.Forms.PictureBox
        Me.CAM3_Btn = New System.Windows.Forms.PictureBox
        Me.Cam2Highlight = New System.Windows.Forms.PictureBox
        Me.CAM2_Btn = New System.Windows.Forms.PictureBox
        Me.Cam1Highlight = New System.Windows.Forms.PictureBox
        Me.CAM1_Btn = New System.Windows.Forms.PictureBox
        Me.MAGNET_Btn = New System.Windows.Forms.PictureBox
        Me.CONFIG_Btn = New System.Windows.Forms.PictureBox
        Me.PORTEBAS_Btn = New System.Windows.Forms.PictureBox
        Me.DROITE_BtnA = New System.Windows.Forms.PictureBox
        Me.DroiteBtn_B = New System.Windows.Forms.PictureBox
        Me.GAUCHE_BtnA = New System.Windows.Forms.PictureBox
        Me.GAUCHE_BtnB = New System.Windows.Forms.PictureBox
        Me.AUTO_BtnA = New System.Windows.Forms.PictureBox
        Me.HAUT_BtnB = New System.Windows.Forms.PictureBox
        Me.HAUT_BtnA = New System.Windows.Forms.PictureBox
        Me.BAS_BtnB = New System.Windows.Forms.PictureBox
        Me.BAS_BtnA = New System.Windows.Forms.PictureBox
        Me.ZOOMPLUS_BtnA = New System.Windows.Forms.PictureBox
        Me.ZOOMPLUS_BtnB = New System.Windows.Forms.PictureBox
        Me.ZOOMMOINS_BtnA = New System.Windows.Forms.PictureBox
        Me.ZOOMMOINS_BtnB = New System.Windows.Forms.PictureBox
        Me.ContextMenuStar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MettreÀJourLidentifiantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NouvelIdentifiantDepuisInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NouvelIdentifiantDepuisFichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupprimerCetIdentifiantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AUTOCONNECT = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveState_Btn = New System.Windows.Forms.ToolStripMenuItem
        Me.UtilitairesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopierLadresseDistanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VérifierLeDNSDynamiqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigurerLeServeurSousIEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditerLaConfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TéléchargerNouveauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepuisUnFichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepuisInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CeluiCiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnregistrerEtatActuelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgressbarTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HautTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BasTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GaucheTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DroiteTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ZoomPlusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ZoomMoinsTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Cam820Timer = New System.Windows.Forms.Timer(Me.components)
        Me.npo = New System.Windows.Forms.PictureBox
        Me.Progress = New System.Windows.Forms.PictureBox
        Me.DeconnectSoft = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.deconnecttoolstrip = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenConf = New System.Windows.Forms.OpenFileDialog
        Me.JoyTimer = New System.Windows.Forms.Timer(Me.components)
        Me.track = New System.Windows.Forms.PictureBox
        Me.fond = New System.Windows.Forms.PictureBox
        Me.JoyBtns = New System.Windows.Forms.Timer(Me.components)
        Me.JoyAntiDiag = New System.Windows.Forms.Timer(Me.components)
        Me.R2Timer = New System.Windows.Forms.Timer(Me.components)
        Me.R1Timer = New System.Windows.Forms.Timer(Me.components)
        Me.LumiereAuto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LumiereautoCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.R2_Btn = New System.Windows.Forms.PictureBox
        Me.R1_Btn = New System.Windows.Forms.PictureBox
        Me.talk_btn = New System.Windows.Forms.PictureBox
        Me.KeybTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Aide = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Pem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportEltavikcom = New System.Windows.Forms.ToolStripMenuItem
        Me.AideEnLigne = New System.Windows.Forms.ToolStripMenuItem
        Me.MettreÀJourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.chen_btn = New System.Windows.Forms.PictureBox
        Me.Sequence_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ZoomOUT = New System.Windows.Forms.Timer(Me.components)
        Me.Logo = New System.Windows.Forms.PictureBox
        Me.assembli = New System.Windows.Forms.Label
        Me.LDHelpTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FondMovable = New System.Windows.Forms.Panel
        Me.CloseSearch = New System.Windows.Forms.PictureBox
        Me.ListConfs = New System.Windows.Forms.ListBox
        Me.Search = New System.Windows.Forms.TextBox
        Me.SmBgBtn = New System.Windows.Forms.PictureBox
        Me.StabGlow = New System.Windows.Forms.PictureBox
        Me.MagnetContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AjusterLaVidéoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LaterCam1 = New System.Windows.Forms.Timer(Me.components)
        Me.LaterCam2 = New System.Windows.Forms.Timer(Me.components)
        Me.LaterCam3 = New System.Windows.Forms.Timer(Me.components)
        Me.LaterCam4 = New System.Windows.Forms.Timer(Me.components)
        Me.FileSystemWatch = New System.IO.FileSystemWatcher
        Me.TipVer = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckPassTimeOut = New System.Windows.Forms.Timer(Me.components)
        CType(Me.EXIT_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HELP_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CONNECTDECONNECT_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REDUCE_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VOLETHAUT_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VOLETBAS_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GETCONF_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LOCALDISTANT_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PORTEHAUT_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PorteR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PorteL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LUMIERE_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RAILGAUCHE_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RAILDROITE_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RAILSTOP_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cam4Highlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAM4_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cam3Highlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAM3_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cam2Highlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAM2_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cam1Highlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAM1_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MAGNET_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CONFIG_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PORTEBAS_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DROITE_BtnA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DroiteBtn_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GAUCHE_BtnA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GAUCHE_BtnB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AUTO_BtnA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HAUT_BtnB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HAUT_BtnA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BAS_BtnB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BAS_BtnA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZOOMPLUS_BtnA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZOOMPLUS_BtnB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZOOMMOINS_BtnA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZOOMMOINS_BtnB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStar.SuspendLayout()
        CType(Me.npo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Progress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DeconnectSoft.SuspendLayout()
        CType(Me.track, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LumiereAuto.SuspendLayout()
        CType(Me.R2_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R1_Btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.talk_btn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Aide.SuspendLayout()
        CType(Me.chen_btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FondMovable.SuspendLayout()
        CType(Me.CloseSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmBgBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StabGlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnetContext.SuspendLayout()
        CType(Me.FileSystemWatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Identifiant_Combo
        '
        Me.Identifiant_Combo.AllowDrop = True
        Me.Identifiant_Combo.BackColor = System.Drawing.Color.White
        Me.Identifiant_Combo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Identifiant_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Identifiant_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Identifiant_Combo.ForeColor = System.Drawing.Color.Black
        Me.Identifiant_Combo.FormattingEnabled = True
        Me.Identifiant_Combo.Location = New System.Drawing.Point(31, 67)
        Me.Identifiant_Combo.MaxDropDownItems = 15
        Me.Identifiant_Combo.Name = "Identifiant_Combo"
        Me.Identifiant_Combo.Size = New System.Drawing.Size(191, 26)
        Me.Identifiant_Combo.Sorted = True
        Me.Identifiant_Combo.TabIndex = 5
        Me.Identifiant_Combo.TabStop = False
        '
        'Site_Combo
        '
        Me.Site_Combo.BackColor = System.Drawing.Color.White
        Me.Site_Combo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Site_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Site_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Site_Combo.ForeColor = System.Drawing.Color.Black
        Me.Site_Combo.FormattingEnabled = True
        Me.Site_Combo.Location = New System.Drawing.Point(31, 117)
        Me.Site_Combo.MaxDropDownItems = 4
        Me.Site_Combo.Name = "Site_Combo"
        Me.Site_Combo.Size = New System.Drawing.Size(101, 26)
        Me.Site_Combo.TabIndex = 6
        Me.Site_Combo.TabStop = False
        '
        'Stabu_Combo
        '
        Me.Stabu_Combo.BackColor = System.Drawing.Color.White
        Me.Stabu_Combo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stabu_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stabu_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stabu_Combo.ForeColor = System.Drawing.Color.Black
        Me.Stabu_Combo.FormattingEnabled = True
        Me.Stabu_Combo.Location = New System.Drawing.Point(145, 117)
        Me.Stabu_Combo.MaxDropDownItems = 4
        Me.Stabu_Combo.Name = "Stabu_Combo"
        Me.Stabu_Combo.Size = New System.Drawing.Size(101, 26)
        Me.Stabu_Combo.TabIndex = 7
        Me.Stabu_Combo.TabStop = False
        '
        'EXIT_Btn
        '
        Me.EXIT_Btn.BackColor = System.Drawing.Color.Black
        Me.EXIT_Btn.BackgroundImage = My.Resources.Resources.fermer
        Me.EXIT_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.EXIT_Btn.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.EXIT_Btn.Location = New System.Drawing.Point(207, 0)
        Me.EXIT_Btn.Name = "EXIT_Btn"
        Me.EXIT_Btn.Size = New System.Drawing.Size(49, 31)
        Me.EXIT_Btn.TabIndex = 9
        Me.EXIT_Btn.TabStop = False
        '
        'HELP_Btn
        '
        Me.HELP_Btn.BackColor = System.Drawing.Color.Black
        Me.HELP_Btn.BackgroundImage = My.Resources.Resources.help
        Me.HELP_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.HELP_Btn.Cursor = System.Windows.Forms.Cursors.Help
        Me.HELP_Btn.Location = New System.Drawing.Point(172, 0)
        Me.HELP_Btn.Name = "HELP_Btn"
        Me.HELP_Btn.Size = New System.Drawing.Size(35, 31)
        Me.HELP_Btn.TabIndex = 10
        Me.HELP_Btn.TabStop = False
        '
        'CONNECTDECONNECT_Btn
        '
        Me.CONNECTDECONNECT_Btn.BackColor = System.Drawing.Color.Black
        Me.CONNECTDECONNECT_Btn.BackgroundImage = My.Resources.Resources.connect
        Me.CONNECTDECONNECT_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CONNECTDECONNECT_Btn.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CONNECTDECONNECT_Btn.Location = New System.Drawing.Point(19, 0)
        Me.CONNECTDECONNECT_Btn.Name = "CONNECTDECONNECT_Btn"
        Me.CONNECTDECONNECT_Btn.Size = New System.Drawing.Size(153, 31)
        Me.CONNECTDECONNECT_Btn.TabIndex = 11
        Me.CONNECTDECONNECT_Btn.TabStop = False
        '
        'REDUCE_Btn
        '
        Me.REDUCE_Btn.BackColor = System.Drawing.Color.Black
        Me.REDUCE_Btn.BackgroundImage = My.Resources.Resources.reduce
        Me.REDUCE_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.REDUCE_Btn.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.REDUCE_Btn.Location = New System.Drawing.Point(255, 2)
        Me.REDUCE_Btn.Name = "REDUCE_Btn"
        Me.REDUCE_Btn.Size = New System.Drawing.Size(19, 19)
        Me.REDUCE_Btn.TabIndex = 12
        Me.REDUCE_Btn.TabStop = False
        '
        'VOLETHAUT_Btn
        '
        Me.VOLETHAUT_Btn.BackColor = System.Drawing.Color.Black
        Me.VOLETHAUT_Btn.BackgroundImage = My.Resources.Resources.volethaut
        Me.VOLETHAUT_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.VOLETHAUT_Btn.Cursor = System.Windows.Forms.Cursors.PanSouth
        Me.VOLETHAUT_Btn.Location = New System.Drawing.Point(15, 22)
        Me.VOLETHAUT_Btn.Name = "VOLETHAUT_Btn"
        Me.VOLETHAUT_Btn.Size = New System.Drawing.Size(247, 15)
        Me.VOLETHAUT_Btn.TabIndex = 13
        Me.VOLETHAUT_Btn.TabStop = False
        '
        'VOLETBAS_Btn
        '
        Me.VOLETBAS_Btn.BackColor = System.Drawing.Color.Black
        Me.VOLETBAS_Btn.BackgroundImage = My.Resources.Resources.voletbas
        Me.VOLETBAS_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.VOLETBAS_Btn.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.VOLETBAS_Btn.Location = New System.Drawing.Point(15, 511)
        Me.VOLETBAS_Btn.Name = "VOLETBAS_Btn"
        Me.VOLETBAS_Btn.Size = New System.Drawing.Size(247, 15)
        Me.VOLETBAS_Btn.TabIndex = 14
        Me.VOLETBAS_Btn.TabStop = False
        '
        'GETCONF_Btn
        '
        Me.GETCONF_Btn.BackColor = System.Drawing.Color.Black
        Me.GETCONF_Btn.BackgroundImage = My.Resources.Resources.getconf
        Me.GETCONF_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GETCONF_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GETCONF_Btn.Location = New System.Drawing.Point(224, 67)
        Me.GETCONF_Btn.Name = "GETCONF_Btn"
        Me.GETCONF_Btn.Size = New System.Drawing.Size(23, 25)
        Me.GETCONF_Btn.TabIndex = 15
        Me.GETCONF_Btn.TabStop = False
        '
        'LOCALDISTANT_Btn
        '
        Me.LOCALDISTANT_Btn.BackColor = System.Drawing.Color.Black
        Me.LOCALDISTANT_Btn.BackgroundImage = My.Resources.Resources.local
        Me.LOCALDISTANT_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.LOCALDISTANT_Btn.Cursor = System.Windows.Forms.Cursors.NoMoveHoriz
        Me.LOCALDISTANT_Btn.Location = New System.Drawing.Point(31, 151)
        Me.LOCALDISTANT_Btn.Name = "LOCALDISTANT_Btn"
        Me.LOCALDISTANT_Btn.Size = New System.Drawing.Size(215, 27)
        Me.LOCALDISTANT_Btn.TabIndex = 16
        Me.LOCALDISTANT_Btn.TabStop = False
        '
        'PORTEHAUT_Btn
        '
        Me.PORTEHAUT_Btn.BackColor = System.Drawing.Color.Black
        Me.PORTEHAUT_Btn.BackgroundImage = My.Resources.Resources.portehaut
        Me.PORTEHAUT_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PORTEHAUT_Btn.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.PORTEHAUT_Btn.Location = New System.Drawing.Point(14, 18)
        Me.PORTEHAUT_Btn.Name = "PORTEHAUT_Btn"
        Me.PORTEHAUT_Btn.Size = New System.Drawing.Size(249, 163)
        Me.PORTEHAUT_Btn.TabIndex = 17
        Me.PORTEHAUT_Btn.TabStop = False
        '
        'PorteR
        '
        Me.PorteR.BackColor = System.Drawing.Color.Black
        Me.PorteR.Image = My.Resources.Resources.porter
        Me.PorteR.Location = New System.Drawing.Point(241, 9)
        Me.PorteR.Name = "PorteR"
        Me.PorteR.Size = New System.Drawing.Size(22, 9)
        Me.PorteR.TabIndex = 18
        Me.PorteR.TabStop = False
        '
        'PorteL
        '
        Me.PorteL.BackColor = System.Drawing.Color.Black
        Me.PorteL.Image = My.Resources.Resources.portel
        Me.PorteL.Location = New System.Drawing.Point(14, 9)
        Me.PorteL.Name = "PorteL"
        Me.PorteL.Size = New System.Drawing.Size(22, 9)
        Me.PorteL.TabIndex = 19
        Me.PorteL.TabStop = False
        '
        'LUMIERE_Btn
        '
        Me.LUMIERE_Btn.BackColor = System.Drawing.Color.Transparent
        Me.LUMIERE_Btn.BackgroundImage = My.Resources.Resources.lumiere
        Me.LUMIERE_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.LUMIERE_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LUMIERE_Btn.ForeColor = System.Drawing.Color.Transparent
        Me.LUMIERE_Btn.Location = New System.Drawing.Point(218, 227)
        Me.LUMIERE_Btn.Name = "LUMIERE_Btn"
        Me.LUMIERE_Btn.Size = New System.Drawing.Size(29, 57)
        Me.LUMIERE_Btn.TabIndex = 20
        Me.LUMIERE_Btn.TabStop = False
        '
        'RAILGAUCHE_Btn
        '
        Me.RAILGAUCHE_Btn.BackColor = System.Drawing.Color.Transparent
        Me.RAILGAUCHE_Btn.BackgroundImage = My.Resources.Resources.railgauche
        Me.RAILGAUCHE_Btn.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.RAILGAUCHE_Btn.ForeColor = System.Drawing.Color.Transparent
        Me.RAILGAUCHE_Btn.Location = New System.Drawing.Point(56, 412)
        Me.RAILGAUCHE_Btn.Name = "RAILGAUCHE_Btn"
        Me.RAILGAUCHE_Btn.Size = New System.Drawing.Size(69, 34)
        Me.RAILGAUCHE_Btn.TabIndex = 23
        Me.RAILGAUCHE_Btn.TabStop = False
        '
        'RAILDROITE_Btn
        '
        Me.RAILDROITE_Btn.BackColor = System.Drawing.Color.Transparent
        Me.RAILDROITE_Btn.BackgroundImage = My.Resources.Resources.raildroite
        Me.RAILDROITE_Btn.Cursor = System.Windows.Forms.Cursors.PanEast
        Me.RAILDROITE_Btn.ForeColor = System.Drawing.Color.Transparent
        Me.RAILDROITE_Btn.Location = New System.Drawing.Point(158, 412)
        Me.RAILDROITE_Btn.Name = "RAILDROITE_Btn"
        Me.RAILDROITE_Btn.Size = New System.Drawing.Size(69, 34)
        Me.RAILDROITE_Btn.TabIndex = 24
        Me.RAILDROITE_Btn.TabStop = False
        '
        'RAILSTOP_Btn
        '
        Me.RAILSTOP_Btn.BackColor = System.Drawing.Color.Transparent
        Me.RAILSTOP_Btn.BackgroundImage = My.Resources.Resources.railstop
        Me.RAILSTOP_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RAILSTOP_Btn.ForeColor = System.Drawing.Color.Transparent
        Me.RAILSTOP_Btn.Location = New System.Drawing.Point(127, 412)
        Me.RAILSTOP_Btn.Name = "RAILSTOP_Btn"
        Me.RAILSTOP_Btn.Size = New System.Drawing.Size(29, 34)
        Me.RAILSTOP_Btn.TabIndex = 25
        Me.RAILSTOP_Btn.TabStop = False
        '
        'Cam4Highlight
        '
        Me.Cam4Highlight.BackColor = System.Drawing.Color.Black
        Me.Cam4Highlight.Image = CType(resources.GetObject("Cam4Highlight.Image"), System.Drawing.Image)
        Me.Cam4Highlight.Location = New System.Drawing.Point(191, 183)
        Me.Cam4Highlight.Name = "Cam4Highlight"
        Me.Cam4Highlight.Size = New System.Drawing.Size(52, 36)
        Me.Cam4Highlight.TabIndex = 32
        Me.Cam4Highlight.TabStop = False
        '
        'CAM4_Btn
        '
        Me.CAM4_Btn.BackColor = System.Drawing.Color.Black
        Me.CAM4_Btn.BackgroundImage = My.Resources.Resources.cam4
        Me.CAM4_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CAM4_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CAM4_Btn.Location = New System.Drawing.Point(195, 188)
        Me.CAM4_Btn.Name = "CAM4_Btn"
        Me.CAM4_Btn.Size = New System.Drawing.Size(44, 26)
        Me.CAM4_Btn.TabIndex = 33
        Me.CAM4_Btn.TabStop = False
        '
        'Cam3Highlight
        '
        Me.Cam3Highlight.BackColor = System.Drawing.Color.Black
        Me.Cam3Highlight.Image = CType(resources.GetObject("Cam3Highlight.Image"), System.Drawing.Image)
        Me.Cam3Highlight.Location = New System.Drawing.Point(137, 183)
        Me.Cam3Highlight.Name = "Cam3Highlight"
        Me.Cam3Highlight.Size = New System.Drawing.Size(52, 36)
        Me.Cam3Highlight.TabIndex = 34
        Me.Cam3Highlight.TabStop = False
        '
        'CAM3_Btn
        '
        Me.CAM3_Btn.BackColor = System.Drawing.Color.Black
        Me.CAM3_Btn.BackgroundImage = My.Resources.Resources.cam3
        Me.CAM3_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CAM3_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CAM3_Btn.Location = New System.Drawing.Point(141, 188)
        Me.CAM3_Btn.Name = "CAM3_Btn"
        Me.CAM3_Btn.Size = New System.Drawing.Size(44, 26)
        Me.CAM3_Btn.TabIndex = 35
        Me.CAM3_Btn.TabStop = False
        '
        'Cam2Highlight
        '
        Me.Cam2Highlight.BackColor = System.Drawing.Color.Black
        Me.Cam2Highlight.Image = CType(resources.GetObject("Cam2Highlight.Image"), System.Drawing.Image)
        Me.Cam2Highlight.Location = New System.Drawing.Point(83, 183)
        Me.Cam2Highlight.Name = "Cam2Highlight"
        Me.Cam2Highlight.Size = New System.Drawing.Size(52, 36)
        Me.Cam2Highlight.TabIndex = 36
        Me.Cam2Highlight.TabStop = False
        '
        'CAM2_Btn
        '
        Me.CAM2_Btn.BackColor = System.Drawing.Color.Black
        Me.CAM2_Btn.BackgroundImage = My.Resources.Resources.cam2
        Me.CAM2_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CAM2_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CAM2_Btn.Location = New System.Drawing.Point(87, 188)
        Me.CAM2_Btn.Name = "CAM2_Btn"
        Me.CAM2_Btn.Size = New System.Drawing.Size(44, 26)
        Me.CAM2_Btn.TabIndex = 37
        Me.CAM2_Btn.TabStop = False
        '
        'Cam1Highlight
        '
        Me.Cam1Highlight.BackColor = System.Drawing.Color.Black
        Me.Cam1Highlight.Image = CType(resources.GetObject("Cam1Highlight.Image"), System.Drawing.Image)
        Me.Cam1Highlight.Location = New System.Drawing.Point(29, 183)
        Me.Cam1Highlight.Name = "Cam1Highlight"
        Me.Cam1Highlight.Size = New System.Drawing.Size(52, 36)
        Me.Cam1Highlight.TabIndex = 38
        Me.Cam1Highlight.TabStop = False
        '
        'CAM1_Btn
        '
        Me.CAM1_Btn.BackColor = System.Drawing.Color.Black
        Me.CAM1_Btn.BackgroundImage = My.Resources.Resources.cam1
        Me.CAM1_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CAM1_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CAM1_Btn.Location = New System.Drawing.Point(33, 188)
        Me.CAM1_Btn.Name = "CAM1_Btn"
        Me.CAM1_Btn.Size = New System.Drawing.Size(44, 26)
        Me.CAM1_Btn.TabIndex = 39
        Me.CAM1_Btn.TabStop = False
        '
        'MAGNET_Btn
        '
        Me.MAGNET_Btn.BackColor = System.Drawing.Color.Black
        Me.MAGNET_Btn.BackgroundImage = My.Resources.Resources.magnet
        Me.MAGNET_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MAGNET_Btn.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.MAGNET_Btn.Location = New System.Drawing.Point(24, 532)
        Me.MAGNET_Btn.Name = "MAGNET_Btn"
        Me.MAGNET_Btn.Size = New System.Drawing.Size(29, 19)
        Me.MAGNET_Btn.TabIndex = 42
        Me.MAGNET_Btn.TabStop = False
        '
        'CONFIG_Btn
        '
        Me.CONFIG_Btn.BackColor = System.Drawing.Color.Black
        Me.CONFIG_Btn.BackgroundImage = My.Resources.Resources.config
        Me.CONFIG_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CONFIG_Btn.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CONFIG_Btn.Location = New System.Drawing.Point(76, 530)
        Me.CONFIG_Btn.Name = "CONFIG_Btn"
        Me.CONFIG_Btn.Size = New System.Drawing.Size(127, 23)
        Me.CONFIG_Btn.TabIndex = 43
        Me.CONFIG_Btn.TabStop = False
        '
        'PORTEBAS_Btn
        '
        Me.PORTEBAS_Btn.BackColor = System.Drawing.Color.Black
        Me.PORTEBAS_Btn.BackgroundImage = My.Resources.Resources.portebas
        Me.PORTEBAS_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PORTEBAS_Btn.Cursor = System.Windows.Forms.Cursors.PanSouth
        Me.PORTEBAS_Btn.Location = New System.Drawing.Point(14, 458)
        Me.PORTEBAS_Btn.Name = "PORTEBAS_Btn"
        Me.PORTEBAS_Btn.Size = New System.Drawing.Size(249, 72)
        Me.PORTEBAS_Btn.TabIndex = 45
        Me.PORTEBAS_Btn.TabStop = False
        '
        'DROITE_BtnA
        '
        Me.DROITE_BtnA.BackColor = System.Drawing.Color.Transparent
        Me.DROITE_BtnA.Cursor = System.Windows.Forms.Cursors.PanEast
        Me.DROITE_BtnA.Location = New System.Drawing.Point(170, 273)
        Me.DROITE_BtnA.Margin = New System.Windows.Forms.Padding(0)
        Me.DROITE_BtnA.Name = "DROITE_BtnA"
        Me.DROITE_BtnA.Size = New System.Drawing.Size(15, 85)
        Me.DROITE_BtnA.TabIndex = 50
        Me.DROITE_BtnA.TabStop = False
        '
        'DroiteBtn_B
        '
        Me.DroiteBtn_B.BackColor = System.Drawing.Color.Transparent
        Me.DroiteBtn_B.Cursor = System.Windows.Forms.Cursors.PanEast
        Me.DroiteBtn_B.ForeColor = System.Drawing.Color.Transparent
        Me.DroiteBtn_B.Location = New System.Drawing.Point(185, 266)
        Me.DroiteBtn_B.Margin = New System.Windows.Forms.Padding(0)
        Me.DroiteBtn_B.Name = "DroiteBtn_B"
        Me.DroiteBtn_B.Size = New System.Drawing.Size(30, 99)
        Me.DroiteBtn_B.TabIndex = 51
        Me.DroiteBtn_B.TabStop = False
        '
        'GAUCHE_BtnA
        '
        Me.GAUCHE_BtnA.BackColor = System.Drawing.Color.Transparent
        Me.GAUCHE_BtnA.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.GAUCHE_BtnA.Location = New System.Drawing.Point(64, 266)
        Me.GAUCHE_BtnA.Margin = New System.Windows.Forms.Padding(0)
        Me.GAUCHE_BtnA.Name = "GAUCHE_BtnA"
        Me.GAUCHE_BtnA.Size = New System.Drawing.Size(30, 100)
        Me.GAUCHE_BtnA.TabIndex = 52
        Me.GAUCHE_BtnA.TabStop = False
        '
        'GAUCHE_BtnB
        '
        Me.GAUCHE_BtnB.BackColor = System.Drawing.Color.Transparent
        Me.GAUCHE_BtnB.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.GAUCHE_BtnB.Location = New System.Drawing.Point(94, 276)
        Me.GAUCHE_BtnB.Margin = New System.Windows.Forms.Padding(0)
        Me.GAUCHE_BtnB.Name = "GAUCHE_BtnB"
        Me.GAUCHE_BtnB.Size = New System.Drawing.Size(16, 82)
        Me.GAUCHE_BtnB.TabIndex = 53
        Me.GAUCHE_BtnB.TabStop = False
        '
        'AUTO_BtnA
        '
        Me.AUTO_BtnA.BackColor = System.Drawing.Color.Transparent
        Me.AUTO_BtnA.Cursor = System.Windows.Forms.Cursors.NoMoveHoriz
        Me.AUTO_BtnA.Location = New System.Drawing.Point(114, 289)
        Me.AUTO_BtnA.Margin = New System.Windows.Forms.Padding(0)
        Me.AUTO_BtnA.Name = "AUTO_BtnA"
        Me.AUTO_BtnA.Size = New System.Drawing.Size(53, 53)
        Me.AUTO_BtnA.TabIndex = 54
        Me.AUTO_BtnA.TabStop = False
        '
        'HAUT_BtnB
        '
        Me.HAUT_BtnB.BackColor = System.Drawing.Color.Transparent
        Me.HAUT_BtnB.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.HAUT_BtnB.Location = New System.Drawing.Point(99, 273)
        Me.HAUT_BtnB.Margin = New System.Windows.Forms.Padding(0)
        Me.HAUT_BtnB.Name = "HAUT_BtnB"
        Me.HAUT_BtnB.Size = New System.Drawing.Size(79, 13)
        Me.HAUT_BtnB.TabIndex = 55
        Me.HAUT_BtnB.TabStop = False
        '
        'HAUT_BtnA
        '
        Me.HAUT_BtnA.BackColor = System.Drawing.Color.Transparent
        Me.HAUT_BtnA.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.HAUT_BtnA.Location = New System.Drawing.Point(88, 241)
        Me.HAUT_BtnA.Margin = New System.Windows.Forms.Padding(0)
        Me.HAUT_BtnA.Name = "HAUT_BtnA"
        Me.HAUT_BtnA.Size = New System.Drawing.Size(101, 32)
        Me.HAUT_BtnA.TabIndex = 56
        Me.HAUT_BtnA.TabStop = False
        '
        'BAS_BtnB
        '
        Me.BAS_BtnB.BackColor = System.Drawing.Color.Transparent
        Me.BAS_BtnB.Cursor = System.Windows.Forms.Cursors.PanSouth
        Me.BAS_BtnB.Location = New System.Drawing.Point(90, 358)
        Me.BAS_BtnB.Margin = New System.Windows.Forms.Padding(0)
        Me.BAS_BtnB.Name = "BAS_BtnB"
        Me.BAS_BtnB.Size = New System.Drawing.Size(98, 33)
        Me.BAS_BtnB.TabIndex = 57
        Me.BAS_BtnB.TabStop = False
        '
        'BAS_BtnA
        '
        Me.BAS_BtnA.BackColor = System.Drawing.Color.Transparent
        Me.BAS_BtnA.Cursor = System.Windows.Forms.Cursors.PanSouth
        Me.BAS_BtnA.Location = New System.Drawing.Point(103, 345)
        Me.BAS_BtnA.Margin = New System.Windows.Forms.Padding(0)
        Me.BAS_BtnA.Name = "BAS_BtnA"
        Me.BAS_BtnA.Size = New System.Drawing.Size(75, 13)
        Me.BAS_BtnA.TabIndex = 58
        Me.BAS_BtnA.TabStop = False
        '
        'ZOOMPLUS_BtnA
        '
        Me.ZOOMPLUS_BtnA.BackColor = System.Drawing.Color.Transparent
        Me.ZOOMPLUS_BtnA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZOOMPLUS_BtnA.Location = New System.Drawing.Point(218, 350)
        Me.ZOOMPLUS_BtnA.Margin = New System.Windows.Forms.Padding(0)
        Me.ZOOMPLUS_BtnA.Name = "ZOOMPLUS_BtnA"
        Me.ZOOMPLUS_BtnA.Size = New System.Drawing.Size(35, 35)
        Me.ZOOMPLUS_BtnA.TabIndex = 59
        Me.ZOOMPLUS_BtnA.TabStop = False
        '
        'ZOOMPLUS_BtnB
        '
        Me.ZOOMPLUS_BtnB.BackColor = System.Drawing.Color.Transparent
        Me.ZOOMPLUS_BtnB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZOOMPLUS_BtnB.Location = New System.Drawing.Point(194, 374)
        Me.ZOOMPLUS_BtnB.Margin = New System.Windows.Forms.Padding(0)
        Me.ZOOMPLUS_BtnB.Name = "ZOOMPLUS_BtnB"
        Me.ZOOMPLUS_BtnB.Size = New System.Drawing.Size(24, 24)
        Me.ZOOMPLUS_BtnB.TabIndex = 60
        Me.ZOOMPLUS_BtnB.TabStop = False
        '
        'ZOOMMOINS_BtnA
        '
        Me.ZOOMMOINS_BtnA.BackColor = System.Drawing.Color.Transparent
        Me.ZOOMMOINS_BtnA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZOOMMOINS_BtnA.Location = New System.Drawing.Point(23, 350)
        Me.ZOOMMOINS_BtnA.Margin = New System.Windows.Forms.Padding(0)
        Me.ZOOMMOINS_BtnA.Name = "ZOOMMOINS_BtnA"
        Me.ZOOMMOINS_BtnA.Size = New System.Drawing.Size(35, 35)
        Me.ZOOMMOINS_BtnA.TabIndex = 61
        Me.ZOOMMOINS_BtnA.TabStop = False
        '
        'ZOOMMOINS_BtnB
        '
        Me.ZOOMMOINS_BtnB.BackColor = System.Drawing.Color.Transparent
        Me.ZOOMMOINS_BtnB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZOOMMOINS_BtnB.Location = New System.Drawing.Point(58, 374)
        Me.ZOOMMOINS_BtnB.Margin = New System.Windows.Forms.Padding(0)
        Me.ZOOMMOINS_BtnB.Name = "ZOOMMOINS_BtnB"
        Me.ZOOMMOINS_BtnB.Size = New System.Drawing.Size(24, 24)
        Me.ZOOMMOINS_BtnB.TabIndex = 62
        Me.ZOOMMOINS_BtnB.TabStop = False
        '
        'ContextMenuStar
        '
        Me.ContextMenuStar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationToolStripMenuItem, Me.AutoConnectionToolStripMenuItem, Me.UtilitairesToolStripMenuItem})
        Me.ContextMenuStar.Name = "ContextMenuStrip1"
        Me.ContextMenuStar.Size = New System.Drawing.Size(166, 70)
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MettreÀJourLidentifiantToolStripMenuItem, Me.NouvelIdentifiantDepuisInternetToolStripMenuItem, Me.NouvelIdentifiantDepuisFichierToolStripMenuItem, Me.SupprimerCetIdentifiantToolStripMenuItem})
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ConfigurationToolStripMenuItem.Text = "Identifiant"
        '
        'MettreÀJourLidentifiantToolStripMenuItem
        '
        Me.MettreÀJourLidentifiantToolStripMenuItem.Name = "MettreÀJourLidentifiantToolStripMenuItem"
        Me.MettreÀJourLidentifiantToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.MettreÀJourLidentifiantToolStripMenuItem.Text = "Mettre à jour cet identifiant"
        '
        'NouvelIdentifiantDepuisInternetToolStripMenuItem
        '
        Me.NouvelIdentifiantDepuisInternetToolStripMenuItem.Name = "NouvelIdentifiantDepuisInternetToolStripMenuItem"
        Me.NouvelIdentifiantDepuisInternetToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.NouvelIdentifiantDepuisInternetToolStripMenuItem.Text = "Nouvel Identifiant depuis internet..."
        '
        'NouvelIdentifiantDepuisFichierToolStripMenuItem
        '
        Me.NouvelIdentifiantDepuisFichierToolStripMenuItem.Name = "NouvelIdentifiantDepuisFichierToolStripMenuItem"
        Me.NouvelIdentifiantDepuisFichierToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.NouvelIdentifiantDepuisFichierToolStripMenuItem.Text = "Nouvel Identifiant depuis fichier..."
        '
        'SupprimerCetIdentifiantToolStripMenuItem
        '
        Me.SupprimerCetIdentifiantToolStripMenuItem.Name = "SupprimerCetIdentifiantToolStripMenuItem"
        Me.SupprimerCetIdentifiantToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SupprimerCetIdentifiantToolStripMenuItem.Text = "Supprimer cet identifiant"
        '
        'AutoConnectionToolStripMenuItem
        '
        Me.AutoConnectionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AUTOCONNECT, Me.SaveState_Btn})
        Me.AutoConnectionToolStripMenuItem.Name = "AutoConnectionToolStripMenuItem"
        Me.AutoConnectionToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.AutoConnectionToolStripMenuItem.Text = "Auto Connection"
        '
        'AUTOCONNECT
        '
        Me.AUTOCONNECT.CheckOnClick = True
        Me.AUTOCONNECT.Name = "AUTOCONNECT"
        Me.AUTOCONNECT.Size = New System.Drawing.Size(173, 22)
        Me.AUTOCONNECT.Text = "Active"
        Me.AUTOCONNECT.ToolTipText = "Détermine si Welvifen se connectera automatiquement au démarrage"
        '
        'SaveState_Btn
        '
        Me.SaveState_Btn.Name = "SaveState_Btn"
        Me.SaveState_Btn.Size = New System.Drawing.Size(173, 22)
        Me.SaveState_Btn.Text = "Définir l'etat actuel"
        Me.SaveState_Btn.ToolTipText = "Enregistre L'état Actuel Comme Auto Connection"
        '
        'UtilitairesToolStripMenuItem
        '
        Me.UtilitairesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopierLadresseDistanteToolStripMenuItem, Me.VérifierLeDNSDynamiqueToolStripMenuItem, Me.ConfigurerLeServeurSousIEToolStripMenuItem, Me.ToolStripMenuItem1, Me.EditerLaConfToolStripMenuItem})
        Me.UtilitairesToolStripMenuItem.Name = "UtilitairesToolStripMenuItem"
        Me.UtilitairesToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.UtilitairesToolStripMenuItem.Text = "Utilitaires"
        '
        'CopierLadresseDistanteToolStripMenuItem
        '
        Me.CopierLadresseDistanteToolStripMenuItem.Name = "CopierLadresseDistanteToolStripMenuItem"
        Me.CopierLadresseDistanteToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CopierLadresseDistanteToolStripMenuItem.Text = "Copier l'adresse distante"
        '
        'VérifierLeDNSDynamiqueToolStripMenuItem
        '
        Me.VérifierLeDNSDynamiqueToolStripMenuItem.Name = "VérifierLeDNSDynamiqueToolStripMenuItem"
        Me.VérifierLeDNSDynamiqueToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.VérifierLeDNSDynamiqueToolStripMenuItem.Text = "Verifier Ports et Dyndns"
        '
        'ConfigurerLeServeurSousIEToolStripMenuItem
        '
        Me.ConfigurerLeServeurSousIEToolStripMenuItem.Name = "ConfigurerLeServeurSousIEToolStripMenuItem"
        Me.ConfigurerLeServeurSousIEToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ConfigurerLeServeurSousIEToolStripMenuItem.Text = "Configurer le serveur sous IE"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(223, 22)
        Me.ToolStripMenuItem1.Text = "Redémarrer le serveur"
        '
        'EditerLaConfToolStripMenuItem
        '
        Me.EditerLaConfToolStripMenuItem.Name = "EditerLaConfToolStripMenuItem"
        Me.EditerLaConfToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.EditerLaConfToolStripMenuItem.Text = "Editer la Conf"
        '
        'TéléchargerNouveauToolStripMenuItem
        '
        Me.TéléchargerNouveauToolStripMenuItem.Name = "TéléchargerNouveauToolStripMenuItem"
        Me.TéléchargerNouveauToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TéléchargerNouveauToolStripMenuItem.Text = "Nouveau..."
        '
        'SupprimerToolStripMenuItem
        '
        Me.SupprimerToolStripMenuItem.Name = "SupprimerToolStripMenuItem"
        Me.SupprimerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SupprimerToolStripMenuItem.Text = "Supprimer..."
        '
        'DepuisUnFichierToolStripMenuItem
        '
        Me.DepuisUnFichierToolStripMenuItem.Name = "DepuisUnFichierToolStripMenuItem"
        Me.DepuisUnFichierToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DepuisUnFichierToolStripMenuItem.Text = "Depuis un Fichier"
        '
        'DepuisInternetToolStripMenuItem
        '
        Me.DepuisInternetToolStripMenuItem.Name = "DepuisInternetToolStripMenuItem"
        Me.DepuisInternetToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DepuisInternetToolStripMenuItem.Text = "Depuis Internet"
        '
        'CeluiCiToolStripMenuItem
        '
        Me.CeluiCiToolStripMenuItem.Name = "CeluiCiToolStripMenuItem"
        Me.CeluiCiToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CeluiCiToolStripMenuItem.Text = "Celui-ci"
        '
        'TousToolStripMenuItem
        '
        Me.TousToolStripMenuItem.Name = "TousToolStripMenuItem"
        Me.TousToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TousToolStripMenuItem.Text = "Tous"
        '
        'ActiveToolStripMenuItem
        '
        Me.ActiveToolStripMenuItem.Name = "ActiveToolStripMenuItem"
        Me.ActiveToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ActiveToolStripMenuItem.Text = "Active"
        '
        'EnregistrerEtatActuelToolStripMenuItem
        '
        Me.EnregistrerEtatActuelToolStripMenuItem.Name = "EnregistrerEtatActuelToolStripMenuItem"
        Me.EnregistrerEtatActuelToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EnregistrerEtatActuelToolStripMenuItem.Text = "Enregistrer Etat Actuel"
        '
        'ProgressbarTimer
        '
        Me.ProgressbarTimer.Enabled = True
        Me.ProgressbarTimer.Interval = 1
        '
        'HautTimer
        '
        Me.HautTimer.Interval = 45
        '
        'BasTimer
        '
        Me.BasTimer.Interval = 45
        '
        'GaucheTimer
        '
        Me.GaucheTimer.Interval = 45
        '
        'DroiteTimer
        '
        Me.DroiteTimer.Interval = 45
        '
        'ZoomPlusTimer
        '
        Me.ZoomPlusTimer.Interval = 45
        '
        'ZoomMoinsTimer
        '
        Me.ZoomMoinsTimer.Interval = 45
        '
        'Cam820Timer
        '
        Me.Cam820Timer.Interval = 500
        '
        'npo
        '
        Me.npo.BackColor = System.Drawing.Color.Transparent
        Me.npo.BackgroundImage = CType(resources.GetObject("npo.BackgroundImage"), System.Drawing.Image)
        Me.npo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.npo.Location = New System.Drawing.Point(27, 222)
        Me.npo.Margin = New System.Windows.Forms.Padding(0)
        Me.npo.Name = "npo"
        Me.npo.Size = New System.Drawing.Size(73, 26)
        Me.npo.TabIndex = 65
        Me.npo.TabStop = False
        '
        'Progress
        '
        Me.Progress.Image = My.Resources.Resources.progress_0
        Me.Progress.Location = New System.Drawing.Point(36, 2)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(205, 16)
        Me.Progress.TabIndex = 66
        Me.Progress.TabStop = False
        '
        'DeconnectSoft
        '
        Me.DeconnectSoft.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.deconnecttoolstrip})
        Me.DeconnectSoft.Name = "ContextMenuStrip1"
        Me.DeconnectSoft.Size = New System.Drawing.Size(281, 26)
        '
        'deconnecttoolstrip
        '
        Me.deconnecttoolstrip.Name = "deconnecttoolstrip"
        Me.deconnecttoolstrip.Size = New System.Drawing.Size(280, 22)
        Me.deconnecttoolstrip.Text = "Déconnecter Sans Eteindre les Cameras"
        Me.deconnecttoolstrip.ToolTipText = "Déconnect sans couperlescams"
        '
        'OpenConf
        '
        Me.OpenConf.DefaultExt = "*.in4"
        Me.OpenConf.Filter = "Configurations Lansato 4 (*.in4)|*.in4"
        Me.OpenConf.InitialDirectory = "C:\Program Files\Microsoft Visual Studio 8\Common7\IDE\Enregistrements\"
        Me.OpenConf.ShowReadOnly = True
        Me.OpenConf.SupportMultiDottedExtensions = True
        '
        'JoyTimer
        '
        Me.JoyTimer.Interval = 1
        '
        'track
        '
        Me.track.BackColor = System.Drawing.Color.Transparent
        Me.track.BackgroundImage = My.Resources.Resources.slider
        Me.track.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.track.Location = New System.Drawing.Point(84, 476)
        Me.track.Name = "track"
        Me.track.Size = New System.Drawing.Size(8, 12)
        Me.track.TabIndex = 72
        Me.track.TabStop = False
        '
        'fond
        '
        Me.fond.BackColor = System.Drawing.Color.Transparent
        Me.fond.BackgroundImage = My.Resources.Resources.fondtrack
        Me.fond.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.fond.Location = New System.Drawing.Point(84, 476)
        Me.fond.Name = "fond"
        Me.fond.Size = New System.Drawing.Size(108, 12)
        Me.fond.TabIndex = 71
        Me.fond.TabStop = False
        '
        'JoyBtns
        '
        Me.JoyBtns.Interval = 650
        '
        'JoyAntiDiag
        '
        Me.JoyAntiDiag.Interval = 300
        '
        'R2Timer
        '
        Me.R2Timer.Interval = 1000
        '
        'R1Timer
        '
        Me.R1Timer.Interval = 1000
        '
        'LumiereAuto
        '
        Me.LumiereAuto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LumiereautoCheck})
        Me.LumiereAuto.Name = "ContextMenuStrip1"
        Me.LumiereAuto.Size = New System.Drawing.Size(175, 26)
        '
        'LumiereautoCheck
        '
        Me.LumiereautoCheck.CheckOnClick = True
        Me.LumiereautoCheck.Name = "LumiereautoCheck"
        Me.LumiereautoCheck.Size = New System.Drawing.Size(174, 22)
        Me.LumiereautoCheck.Text = "Eclairage Auto OFF"
        Me.LumiereautoCheck.ToolTipText = "Coupe Automatiquement l'éclairage pendant les plages prédéfinies"
        '
        'R2_Btn
        '
        Me.R2_Btn.BackColor = System.Drawing.Color.Transparent
        Me.R2_Btn.BackgroundImage = My.Resources.Resources.r2_off_norm
        Me.R2_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.R2_Btn.ForeColor = System.Drawing.Color.Transparent
        Me.R2_Btn.Location = New System.Drawing.Point(204, 471)
        Me.R2_Btn.Margin = New System.Windows.Forms.Padding(0)
        Me.R2_Btn.Name = "R2_Btn"
        Me.R2_Btn.Size = New System.Drawing.Size(36, 23)
        Me.R2_Btn.TabIndex = 74
        Me.R2_Btn.TabStop = False
        '
        'R1_Btn
        '
        Me.R1_Btn.BackgroundImage = My.Resources.Resources.r1_off_norm
        Me.R1_Btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.R1_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.R1_Btn.Location = New System.Drawing.Point(37, 471)
        Me.R1_Btn.Name = "R1_Btn"
        Me.R1_Btn.Size = New System.Drawing.Size(36, 23)
        Me.R1_Btn.TabIndex = 75
        Me.R1_Btn.TabStop = False
        '
        'talk_btn
        '
        Me.talk_btn.BackgroundImage = My.Resources.Resources.talkred
        Me.talk_btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.talk_btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.talk_btn.Location = New System.Drawing.Point(88, 494)
        Me.talk_btn.Name = "talk_btn"
        Me.talk_btn.Size = New System.Drawing.Size(101, 14)
        Me.talk_btn.TabIndex = 78
        Me.talk_btn.TabStop = False
        '
        'KeybTimer
        '
        Me.KeybTimer.Interval = 1
        '
        'Aide
        '
        Me.Aide.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Pem, Me.SupportEltavikcom, Me.AideEnLigne, Me.MettreÀJourToolStripMenuItem})
        Me.Aide.Name = "ContextMenuStrip1"
        Me.Aide.Size = New System.Drawing.Size(202, 92)
        '
        'Pem
        '
        Me.Pem.Name = "Pem"
        Me.Pem.Size = New System.Drawing.Size(201, 22)
        Me.Pem.Text = "Prise en main à distance"
        '
        'SupportEltavikcom
        '
        Me.SupportEltavikcom.Name = "SupportEltavikcom"
        Me.SupportEltavikcom.Size = New System.Drawing.Size(201, 22)
        Me.SupportEltavikcom.Text = "Support Eltavik.com"
        '
        'AideEnLigne
        '
        Me.AideEnLigne.Name = "AideEnLigne"
        Me.AideEnLigne.Size = New System.Drawing.Size(201, 22)
        Me.AideEnLigne.Text = "Aide En Ligne"
        '
        'MettreÀJourToolStripMenuItem
        '
        Me.MettreÀJourToolStripMenuItem.Name = "MettreÀJourToolStripMenuItem"
        Me.MettreÀJourToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.MettreÀJourToolStripMenuItem.Text = "Mettre à jour"
        '
        'chen_btn
        '
        Me.chen_btn.BackColor = System.Drawing.Color.Transparent
        Me.chen_btn.BackgroundImage = My.Resources.Resources.chen_off
        Me.chen_btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.chen_btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chen_btn.ForeColor = System.Drawing.Color.Transparent
        Me.chen_btn.Location = New System.Drawing.Point(243, 187)
        Me.chen_btn.Name = "chen_btn"
        Me.chen_btn.Size = New System.Drawing.Size(18, 30)
        Me.chen_btn.TabIndex = 79
        Me.chen_btn.TabStop = False
        Me.chen_btn.Visible = False
        '
        'Sequence_Timer
        '
        Me.Sequence_Timer.Interval = 5000
        '
        'ZoomOUT
        '
        Me.ZoomOUT.Interval = 80
        '
        'Logo
        '
        Me.Logo.BackColor = System.Drawing.Color.Black
        Me.Logo.BackgroundImage = My.Resources.Resources.reduce
        Me.Logo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Logo.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.Logo.Image = My.Resources.Resources.eltaviklogo
        Me.Logo.Location = New System.Drawing.Point(0, 32)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(276, 101)
        Me.Logo.TabIndex = 80
        Me.Logo.TabStop = False
        '
        'assembli
        '
        Me.assembli.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.assembli.BackColor = System.Drawing.Color.Transparent
        Me.assembli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assembli.ForeColor = System.Drawing.Color.White
        Me.assembli.Location = New System.Drawing.Point(208, 535)
        Me.assembli.Name = "assembli"
        Me.assembli.Size = New System.Drawing.Size(59, 16)
        Me.assembli.TabIndex = 81
        '
        'LDHelpTimer
        '
        Me.LDHelpTimer.Interval = 10000
        '
        'FondMovable
        '
        Me.FondMovable.BackgroundImage = My.Resources.Resources.cont_bas
        Me.FondMovable.Controls.Add(Me.PORTEHAUT_Btn)
        Me.FondMovable.Controls.Add(Me.CloseSearch)
        Me.FondMovable.Controls.Add(Me.ListConfs)
        Me.FondMovable.Controls.Add(Me.Search)
        Me.FondMovable.Controls.Add(Me.SmBgBtn)
        Me.FondMovable.Controls.Add(Me.npo)
        Me.FondMovable.Controls.Add(Me.PORTEBAS_Btn)
        Me.FondMovable.Controls.Add(Me.CAM4_Btn)
        Me.FondMovable.Controls.Add(Me.CAM3_Btn)
        Me.FondMovable.Controls.Add(Me.CAM2_Btn)
        Me.FondMovable.Controls.Add(Me.CAM1_Btn)
        Me.FondMovable.Controls.Add(Me.assembli)
        Me.FondMovable.Controls.Add(Me.Progress)
        Me.FondMovable.Controls.Add(Me.DROITE_BtnA)
        Me.FondMovable.Controls.Add(Me.PorteR)
        Me.FondMovable.Controls.Add(Me.PorteL)
        Me.FondMovable.Controls.Add(Me.track)
        Me.FondMovable.Controls.Add(Me.MAGNET_Btn)
        Me.FondMovable.Controls.Add(Me.LUMIERE_Btn)
        Me.FondMovable.Controls.Add(Me.GAUCHE_BtnA)
        Me.FondMovable.Controls.Add(Me.RAILGAUCHE_Btn)
        Me.FondMovable.Controls.Add(Me.LOCALDISTANT_Btn)
        Me.FondMovable.Controls.Add(Me.GETCONF_Btn)
        Me.FondMovable.Controls.Add(Me.talk_btn)
        Me.FondMovable.Controls.Add(Me.CONFIG_Btn)
        Me.FondMovable.Controls.Add(Me.VOLETHAUT_Btn)
        Me.FondMovable.Controls.Add(Me.HAUT_BtnB)
        Me.FondMovable.Controls.Add(Me.R2_Btn)
        Me.FondMovable.Controls.Add(Me.RAILDROITE_Btn)
        Me.FondMovable.Controls.Add(Me.Cam1Highlight)
        Me.FondMovable.Controls.Add(Me.Stabu_Combo)
        Me.FondMovable.Controls.Add(Me.HAUT_BtnA)
        Me.FondMovable.Controls.Add(Me.Site_Combo)
        Me.FondMovable.Controls.Add(Me.Cam2Highlight)
        Me.FondMovable.Controls.Add(Me.Identifiant_Combo)
        Me.FondMovable.Controls.Add(Me.R1_Btn)
        Me.FondMovable.Controls.Add(Me.Cam3Highlight)
        Me.FondMovable.Controls.Add(Me.RAILSTOP_Btn)
        Me.FondMovable.Controls.Add(Me.Cam4Highlight)
        Me.FondMovable.Controls.Add(Me.fond)
        Me.FondMovable.Controls.Add(Me.DroiteBtn_B)
        Me.FondMovable.Controls.Add(Me.VOLETBAS_Btn)
        Me.FondMovable.Controls.Add(Me.AUTO_BtnA)
        Me.FondMovable.Controls.Add(Me.GAUCHE_BtnB)
        Me.FondMovable.Controls.Add(Me.chen_btn)
        Me.FondMovable.Controls.Add(Me.BAS_BtnA)
        Me.FondMovable.Controls.Add(Me.ZOOMMOINS_BtnB)
        Me.FondMovable.Controls.Add(Me.BAS_BtnB)
        Me.FondMovable.Controls.Add(Me.ZOOMPLUS_BtnA)
        Me.FondMovable.Controls.Add(Me.ZOOMPLUS_BtnB)
        Me.FondMovable.Controls.Add(Me.ZOOMMOINS_BtnA)
        Me.FondMovable.Controls.Add(Me.StabGlow)
        Me.FondMovable.Location = New System.Drawing.Point(0, 132)
        Me.FondMovable.Name = "FondMovable"
        Me.FondMovable.Size = New System.Drawing.Size(276, 553)
        Me.FondMovable.TabIndex = 82
        '
        'CloseSearch
        '
        Me.CloseSearch.BackColor = System.Drawing.Color.Black
        Me.CloseSearch.BackgroundImage = My.Resources.Resources.fermer
        Me.CloseSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseSearch.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CloseSearch.Location = New System.Drawing.Point(203, 66)
        Me.CloseSearch.Name = "CloseSearch"
        Me.CloseSearch.Size = New System.Drawing.Size(19, 28)
        Me.CloseSearch.TabIndex = 87
        Me.CloseSearch.TabStop = False
        Me.CloseSearch.Visible = False
        '
        'ListConfs
        '
        Me.ListConfs.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.ListConfs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListConfs.FormattingEnabled = True
        Me.ListConfs.ItemHeight = 16
        Me.ListConfs.Location = New System.Drawing.Point(31, 93)
        Me.ListConfs.Name = "ListConfs"
        Me.ListConfs.Size = New System.Drawing.Size(191, 292)
        Me.ListConfs.TabIndex = 86
        Me.ListConfs.Visible = False
        '
        'Search
        '
        Me.Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Search.Location = New System.Drawing.Point(31, 67)
        Me.Search.Name = "Search"
        Me.Search.Size = New System.Drawing.Size(174, 26)
        Me.Search.TabIndex = 85
        Me.Search.Visible = False
        '
        'SmBgBtn
        '
        Me.SmBgBtn.BackColor = System.Drawing.Color.Black
        Me.SmBgBtn.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.SmBgBtn.Image = My.Resources.Resources.smBtn
        Me.SmBgBtn.Location = New System.Drawing.Point(264, 21)
        Me.SmBgBtn.Name = "SmBgBtn"
        Me.SmBgBtn.Size = New System.Drawing.Size(11, 17)
        Me.SmBgBtn.TabIndex = 83
        Me.SmBgBtn.TabStop = False
        '
        'StabGlow
        '
        Me.StabGlow.BackgroundImage = My.Resources.Resources.stabred
        Me.StabGlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.StabGlow.Location = New System.Drawing.Point(141, 107)
        Me.StabGlow.Name = "StabGlow"
        Me.StabGlow.Size = New System.Drawing.Size(109, 40)
        Me.StabGlow.TabIndex = 84
        Me.StabGlow.TabStop = False
        '
        'MagnetContext
        '
        Me.MagnetContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjusterLaVidéoToolStripMenuItem})
        Me.MagnetContext.Name = "MagnetContext"
        Me.MagnetContext.Size = New System.Drawing.Size(157, 26)
        '
        'AjusterLaVidéoToolStripMenuItem
        '
        Me.AjusterLaVidéoToolStripMenuItem.Name = "AjusterLaVidéoToolStripMenuItem"
        Me.AjusterLaVidéoToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AjusterLaVidéoToolStripMenuItem.Text = "Ajuster la Vidéo"
        '
        'LaterCam1
        '
        Me.LaterCam1.Interval = 250
        '
        'LaterCam2
        '
        Me.LaterCam2.Interval = 250
        '
        'LaterCam3
        '
        Me.LaterCam3.Interval = 250
        '
        'LaterCam4
        '
        Me.LaterCam4.Interval = 250
        '
        'FileSystemWatch
        '
        Me.FileSystemWatch.EnableRaisingEvents = True
        Me.FileSystemWatch.Filter = "*.in4"
        Me.FileSystemWatch.IncludeSubdirectories = True
        Me.FileSystemWatch.NotifyFilter = CType((System.IO.NotifyFilters.FileName Or System.IO.NotifyFilters.LastWrite), System.IO.NotifyFilters)
        Me.FileSystemWatch.SynchronizingObject = Me
        '
        'TipVer
        '
        Me.TipVer.BackColor = System.Drawing.Color.Yellow
        Me.TipVer.IsBalloon = True
        Me.TipVer.ToolTipTitle = "Nouvelle Version Disponible!"
        '
        'CheckPassTimeOut
        '
        Me.CheckPassTimeOut.Interval = 500
        '
        'Controleur
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = My.Resources.Resources.controleur
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(276, 685)
        Me.Controls.Add(Me.FondMovable)
        Me.Controls.Add(Me.EXIT_Btn)
        Me.Controls.Add(Me.Logo)
        Me.Controls.Add(Me.REDUCE_Btn)
        Me.Controls.Add(Me.CONNECTDECONNECT_Btn)
        Me.Controls.Add(Me.HELP_Btn)
        Me.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Controleur"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Eltavik Lansato 4"
        CType(Me.EXIT_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HELP_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CONNECTDECONNECT_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REDUCE_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VOLETHAUT_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VOLETBAS_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GETCONF_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LOCALDISTANT_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PORTEHAUT_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PorteR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PorteL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LUMIERE_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RAILGAUCHE_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RAILDROITE_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RAILSTOP_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cam4Highlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAM4_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cam3Highlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAM3_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cam2Highlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAM2_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cam1Highlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAM1_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MAGNET_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CONFIG_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PORTEBAS_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DROITE_BtnA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DroiteBtn_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GAUCHE_BtnA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GAUCHE_BtnB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AUTO_BtnA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HAUT_BtnB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HAUT_BtnA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BAS_BtnB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BAS_BtnA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZOOMPLUS_BtnA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZOOMPLUS_BtnB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZOOMMOINS_BtnA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZOOMMOINS_BtnB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStar.ResumeLayout(False)
        CType(Me.npo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Progress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DeconnectSoft.ResumeLayout(False)
        CType(Me.track, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LumiereAuto.ResumeLayout(False)
        CType(Me.R2_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R1_Btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.talk_btn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Aide.ResumeLayout(False)
        CType(Me.chen_btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FondMovable.ResumeLayout(False)
        Me.FondMovable.PerformLayout()
        CType(Me.CloseSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmBgBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StabGlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnetContext.ResumeLayout(False)
        CType(Me.FileSystemWatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
