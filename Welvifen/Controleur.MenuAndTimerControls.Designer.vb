Partial Class Controleur
    Inherits System.Windows.Forms.Form

    Friend WithEvents GAUCHE_BtnB As System.Windows.Forms.PictureBox
    Friend WithEvents AUTO_BtnA As System.Windows.Forms.PictureBox
    Friend WithEvents HAUT_BtnB As System.Windows.Forms.PictureBox
    Friend WithEvents HAUT_BtnA As System.Windows.Forms.PictureBox
    Friend WithEvents BAS_BtnB As System.Windows.Forms.PictureBox
    Friend WithEvents BAS_BtnA As System.Windows.Forms.PictureBox
    Friend WithEvents ZOOMPLUS_BtnA As System.Windows.Forms.PictureBox
    Friend WithEvents ZOOMPLUS_BtnB As System.Windows.Forms.PictureBox
    Friend WithEvents ZOOMMOINS_BtnA As System.Windows.Forms.PictureBox
    Friend WithEvents ZOOMMOINS_BtnB As System.Windows.Forms.PictureBox
    Public WithEvents REDUCE_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStar As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TéléchargerNouveauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepuisUnFichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepuisInternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CeluiCiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnregistrerEtatActuelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressbarTimer As System.Windows.Forms.Timer
    Friend WithEvents HautTimer As System.Windows.Forms.Timer
    Friend WithEvents BasTimer As System.Windows.Forms.Timer
    Friend WithEvents GaucheTimer As System.Windows.Forms.Timer
    Friend WithEvents DroiteTimer As System.Windows.Forms.Timer
    Friend WithEvents ZoomPlusTimer As System.Windows.Forms.Timer
    Friend WithEvents ZoomMoinsTimer As System.Windows.Forms.Timer
    Friend WithEvents AUTOCONNECT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveState_Btn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cam820Timer As System.Windows.Forms.Timer
    Friend WithEvents npo As System.Windows.Forms.PictureBox
    Friend WithEvents Progress As System.Windows.Forms.PictureBox
    Friend WithEvents DeconnectSoft As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents deconnecttoolstrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerCetIdentifiantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NouvelIdentifiantDepuisFichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NouvelIdentifiantDepuisInternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenConf As System.Windows.Forms.OpenFileDialog
    Friend WithEvents JoyTimer As System.Windows.Forms.Timer
    Friend WithEvents track As System.Windows.Forms.PictureBox
    Friend WithEvents fond As System.Windows.Forms.PictureBox
End Class
