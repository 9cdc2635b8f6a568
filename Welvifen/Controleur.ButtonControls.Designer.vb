Partial Class Controleur
    Inherits System.Windows.Forms.Form

    Friend WithEvents Identifiant_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Site_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Stabu_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents EXIT_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents HELP_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents CONNECTDECONNECT_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents VOLETHAUT_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents VOLETBAS_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents GETCONF_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents LOCALDISTANT_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents PORTEHAUT_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents PorteR As System.Windows.Forms.PictureBox
    Friend WithEvents PorteL As System.Windows.Forms.PictureBox

    Friend WithEvents LUMIERE_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents RAILGAUCHE_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents RAILDROITE_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents RAILSTOP_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents Cam4Highlight As System.Windows.Forms.PictureBox
    Friend WithEvents CAM4_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents Cam3Highlight As System.Windows.Forms.PictureBox
    Friend WithEvents CAM3_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents Cam2Highlight As System.Windows.Forms.PictureBox
    Friend WithEvents CAM2_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents Cam1Highlight As System.Windows.Forms.PictureBox
    Friend WithEvents CAM1_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents MAGNET_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents CONFIG_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents PORTEBAS_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents DROITE_BtnA As System.Windows.Forms.PictureBox
    Friend WithEvents DroiteBtn_B As System.Windows.Forms.PictureBox

    Friend WithEvents GAUCHE_BtnA As System.Windows.Forms.PictureBox

End Class
