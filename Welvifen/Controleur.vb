' Declares the designer half of a Windows Forms window: its timers, picture-box buttons, context
' menus, search box and list, file watcher and web client. It also holds public fields that act as
' state shared with code using this form instance. It declares Win32 entry points for window
' messages, the foreground window, key state and private profile (INI-style) files. The
' constructor builds the controls, and Dispose releases the component container before the base
' form cleans up.
Imports Microsoft.Win32
Imports System
Imports System.Threading
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Xml.XPath
Imports System.Drawing
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Controleur
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'Camera btns

    Friend WithEvents JoyBtns As System.Windows.Forms.Timer
    ''' <summary>
    ''' Because these fields are WithEvents, handlers bound with Handles clauses attach when a
    ''' control instance is assigned to the field, and stay detached while it is Nothing.
    ''' </summary>
    Friend WithEvents JoyAntiDiag As System.Windows.Forms.Timer
    Friend WithEvents LumiereAuto As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LumiereautoCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents R2_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents R1_Btn As System.Windows.Forms.PictureBox
    Friend WithEvents talk_btn As System.Windows.Forms.PictureBox
    Friend WithEvents KeybTimer As System.Windows.Forms.Timer
    Friend WithEvents Aide As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Pem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportEltavikcom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AideEnLigne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chen_btn As System.Windows.Forms.PictureBox
    Friend WithEvents Sequence_Timer As System.Windows.Forms.Timer
    Friend WithEvents ZoomOUT As System.Windows.Forms.Timer
    Friend WithEvents assembli As System.Windows.Forms.Label
    Friend WithEvents FondMovable As System.Windows.Forms.Panel
    Friend WithEvents SmBgBtn As System.Windows.Forms.PictureBox
    Friend WithEvents MagnetContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AjusterLaVidéoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A FileSystemWatcher raises change events only after a path is set and EnableRaisingEvents is
    ''' True.
    ''' </summary>
    Friend WithEvents FileSystemWatch As System.IO.FileSystemWatcher
    Friend WithEvents StabGlow As System.Windows.Forms.PictureBox
    Friend WithEvents MettreÀJourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipVer As System.Windows.Forms.ToolTip
    Friend WithEvents Search As System.Windows.Forms.TextBox
    Friend WithEvents ListConfs As System.Windows.Forms.ListBox
    Friend WithEvents CloseSearch As System.Windows.Forms.PictureBox
    Friend WithEvents UtilitairesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopierLadresseDistanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VérifierLeDNSDynamiqueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurerLeServeurSousIEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditerLaConfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MettreÀJourLidentifiantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Fields without initialisers start at their defaults: Booleans False, numbers 0, Strings
    ''' Nothing.
    ''' </summary>
    Public SmBgState As Boolean
    Public ZoomOUTNr As Integer
    Public SeqUsed As Boolean
    ''' <summary>
    ''' VB array bounds are upper limits, so this gives six slots, indices 0 to 5, while SeqStep
    ''' starts at 1.
    ''' </summary>
    Public Seq(5) As Integer
    Public SeqStep As Integer = 1
    Public CONNECTED As Boolean
    Public DISTANT As Boolean
    Public RELAIS1 As Boolean
    Public RELAIS2 As Boolean
    Public DECOWANTED As Boolean
    Public AUTOCONNECTING As Boolean
    Public CMDONSTATE As Boolean
    Public ISJOYX As Boolean
    Public ISJOYY As Boolean
    Public ISJOYZ As Boolean
    Public CA As Boolean
    Public MA As Boolean
    Public FIRSTBOOT As Boolean
    Public COMMANDMOUSEDOWN As Boolean = False
    Public COMMANDTICKING As Boolean = False
    Public virtualized As Boolean = False
    Public LDUsed As Boolean = False
    Public CAMPUSHED As String
    Public SELECTEDIDENT As String
    Public CMD As String
    Public LASTCMD As String
    Public kvalueDim As String
    Public Relais1Mode As String
    Public Relais2Mode As String
    Public CAMINITIATED As Byte
    Public PTZ As Boolean = False
    Public LS As Integer
    Public CS As Integer
    Public DirectionX As Integer
    Public DirectionY As Integer
    Public EacRecDir As String
    Public Recdir As String
    Public PicDir As String
    ''' <summary>
    ''' All four are Integers on one line and start at 0.
    ''' </summary>
    Public BR, CL, CN, HU As Integer
    ''' <summary>
    ''' The WebClient is created with the form; WithEvents lets handlers receive its asynchronous
    ''' completion events.
    ''' </summary>
    Public WithEvents GetVersion As New WebClient
    Public oldmutestate As Boolean
    Public Port, ServL, ServD, Pass, Login As String
    ''' <summary>
    ''' After ReleaseCapture, sending WM_NCLBUTTONDOWN with HTCAPTION makes Windows treat a mouse
    ''' press as a press on the title bar. This is the usual way to drag a borderless form.
    ''' </summary>
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCLBUTTONDOWN As Integer = 161

    ''' <summary>
    ''' The path is built once, when the form is constructed, and points at the application's own
    ''' startup folder.
    ''' </summary>
    Private FichierA As String = Application.StartupPath + "\oldstate.my"
    ''' <summary>
    ''' GetPrivateProfileString counts nSize in characters, and it truncates any value longer than
    ''' the buffer to fit, including the terminator.
    ''' </summary>
    Private Const MAX_ENTRY As Integer = 32768 ' buffer size
    Public CanDeco As Boolean = True

    ''' <summary>
    ''' The Process object exists from construction but runs nothing until it is given start
    ''' information and started.
    ''' </summary>
    Public WithEvents Proc As New Process
    Public Disp As Boolean

    Dim trd As Thread

    ''' <summary>
    ''' The Alias names select the ANSI versions, so strings are marshalled as ANSI text.
    ''' </summary>
    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function ReleaseCapture Lib "user32" () As Integer
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' A negative result means the key is down (high bit set); the low bit reflects a toggle key
    ''' such as Caps Lock.
    ''' </summary>
    Public Declare Function GetKeyState Lib "user32" (ByVal nVirtKey As Integer) As Short

    ''' <summary>
    ''' Controls are only created inside InitializeComponent, so no control field can be used before
    ''' this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if releasing the components
        ' throws.
        Try
            ' The disposing argument is False on the finalizer path, where managed components must
            ' not be touched, and components is Nothing if no component was added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
