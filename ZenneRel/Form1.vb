' Holds the designer half of a Windows Forms window: an import of the Win32 INI reader, public
' settings fields, a web browser and web client created with event wiring, and the
' designer-managed controls. Instances exist as soon as the form is constructed, and Dispose
' releases the designer container before the base form.
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ANSI entry point copies the value into the StringBuilder, and nSize should not exceed
    ''' that builder's capacity in characters.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal lpDefault As String, _
    ByVal lpReturnedString As StringBuilder, _
    ByVal nSize As Integer, _
    ByVal lpFileName As String) _
    As Integer

    Public CanPlay As Boolean = True
    Public Dossier As String
    Public Factor As Integer = 1
    Public Ip As String
    Public Port As String
    Public Login As String
    Public Pass As String


#Region "DcttListeTelech"

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these objects, which exist from field
    ''' initialization, before InitializeComponent runs.
    ''' </summary>
    Public WithEvents ListDl As New System.Windows.Forms.WebBrowser

    Public WithEvents dlclient As New System.Net.WebClient


#End Region

#Region "ListFich"
    Private DlNr As Integer
    Const MAX_ENTRY As Integer = 32768
#End Region

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

    Public pictodel As String

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base disposal run even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MultLansato_Check As System.Windows.Forms.CheckBox
    Friend WithEvents MultLansato_Btn As System.Windows.Forms.Button
    Friend WithEvents LocalPlayTwo As System.Windows.Forms.Button
    Friend WithEvents Progress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Percent As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GlobalProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents GlobalPercent As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Suppics As System.Windows.Forms.Button

End Class
