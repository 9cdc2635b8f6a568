Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PlayPanel As System.Windows.Forms.Panel
    Friend WithEvents ctd As AxCTDX9Lib.AxCTDx9
    Friend WithEvents BtnPanel As System.Windows.Forms.Panel
    Friend WithEvents PlayerFwd As System.Windows.Forms.Button
    Friend WithEvents PlayerStop As System.Windows.Forms.Button
    Friend WithEvents PlayerPlayPause As System.Windows.Forms.Button
    Friend WithEvents PlayerRew As System.Windows.Forms.Button
    Friend WithEvents EventGet As System.Windows.Forms.Button
    Friend WithEvents PlayerMute As System.Windows.Forms.Button
    Friend WithEvents SoundBar As System.Windows.Forms.TrackBar
    Friend WithEvents PlayerNext As System.Windows.Forms.Button
    Friend WithEvents OngletRight As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents FiltreCamera As System.Windows.Forms.ComboBox
    Friend WithEvents FiltreType As System.Windows.Forms.ComboBox
    Friend WithEvents Calendrier As System.Windows.Forms.MonthCalendar
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DistantListAffiche As System.Windows.Forms.ListBox
    Friend WithEvents PlayerPhoto As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents StatusBar As System.Windows.Forms.TrackBar
    Friend WithEvents DossierEnregistrementsDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GetPlayPosTimer As System.Windows.Forms.Timer
    Friend WithEvents VideoPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents justnextbtn As System.Windows.Forms.Button
    Friend WithEvents justprevbtn As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TelechArchive As System.Windows.Forms.Button
    Friend WithEvents TelechText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DownloaderStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PlayerState As System.Windows.Forms.Label
    Friend WithEvents LocalSupp As System.Windows.Forms.Button
    Friend WithEvents FileInfo As System.Windows.Forms.Label
    Friend WithEvents ApercuPanel As System.Windows.Forms.Panel
    Friend WithEvents LocalFileList As System.Windows.Forms.ListBox
    Friend WithEvents previnfo As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PicturesCol As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents RewindTimer As System.Windows.Forms.Timer
    Friend WithEvents LocalPlay As System.Windows.Forms.Button
    Friend WithEvents LocalSelectCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PictureView As System.Windows.Forms.PictureBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents VraieListeFichiers As System.Windows.Forms.ListBox
    Friend WithEvents DistantTous As System.Windows.Forms.CheckBox
    Friend WithEvents FiltreHeure As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents InfosPort As System.Windows.Forms.Label

End Class
