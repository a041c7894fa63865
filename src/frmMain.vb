' Part of the main form class: it declares the form's controls as WithEvents fields, a few private
' and public state fields, and Win32 interop for launching files through the shell. The two
' Declare functions work as a pair: GetDesktopWindow can supply the owner window handle that
' ShellExecute takes, and the constants above them name the show mode and the failure codes
' ShellExecute can return.
Option Explicit On

Imports System.Threading
Imports System.Threading.Thread
Imports System.Management
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to these controls, and assigning a new
    ''' instance to a field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents rtbFixedMicGain As System.Windows.Forms.RichTextBox
    Friend WithEvents chkFixedMicGain As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rtbDMRDebugPCBSerialNumb As System.Windows.Forms.RichTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSquelcAnalog As System.Windows.Forms.Label
    Friend WithEvents tlpRadioIDConfig As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPagingDecode2 As System.Windows.Forms.Label
    Friend WithEvents pnlTXOptions As System.Windows.Forms.Panel
    Friend WithEvents pnlRXoptions As System.Windows.Forms.Panel
    Friend WithEvents rtbPw As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbFinger As System.Windows.Forms.RichTextBox
    Friend WithEvents dgvAnalogControl As System.Windows.Forms.DataGridView
    Friend WithEvents col_AnaContName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_AnaContType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_AnaContCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvDMRContacts As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvChSelect As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkRepeaterModeEn As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSlotSelection As System.Windows.Forms.ComboBox
    Friend WithEvents pnlTDMAMode As System.Windows.Forms.Panel
    Friend WithEvents cmbTDMAMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblTDMAMode As System.Windows.Forms.Label

    ''' <summary>
    ''' Until other code assigns them, these fields hold their defaults: False for the Booleans and
    ''' zero for the numbers.
    ''' </summary>
    Private WaitForModel As Boolean
    Private cmbTypeLastIndex As Short
    Private loading As Boolean
    Private InProcess As Boolean
    Public tcMainIndex As Integer
    Public ChanTypeIndex As Short
    ''' <summary>
    ''' Inside this class the name Thread refers to this field and not to the
    ''' System.Threading.Thread type, so members of that type need the fully qualified name here.
    ''' </summary>
    Private Thread As System.Threading.Thread
    ''' <summary>
    ''' 0x219 is the Windows WM_DEVICECHANGE message, which Windows sends to top-level windows when
    ''' devices are added or removed.
    ''' </summary>
    Private WM_DEVICECHANGE As Int32 = &H219

    'Shell Constants:
    Const SW_SHOWNORMAL As Short = 1
    ''' <summary>
    ''' ShellExecute reports failure with a return value of 32 or less, such as 2 when the file is
    ''' not found or 31 when no program is associated with it.
    ''' </summary>
    Const SE_ERR_FNF As Short = 2
    Const SE_ERR_PNF As Short = 3
    Const SE_ERR_ACCESSDENIED As Short = 5
    Const SE_ERR_OOM As Short = 8
    Const SE_ERR_DLLNOTFOUND As Short = 32
    Const SE_ERR_SHARE As Short = 26
    Const SE_ERR_ASSOCINCOMPLETE As Short = 27
    Const SE_ERR_DDETIMEOUT As Short = 28
    Const SE_ERR_DDEFAIL As Short = 29
    Const SE_ERR_DDEBUSY As Short = 30
    Const SE_ERR_NOASSOC As Short = 31
    Const ERROR_BAD_FORMAT As Short = 11
    ''' <summary>
    ''' The Alias binds the ANSI entry point, so the string arguments are marshalled as ANSI text.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Int32, ByVal lpszOp As String, ByVal lpszFile As String, ByVal lpszParams As String, ByVal lpszDir As String, ByVal FsShowCmd As Int32) As Int32
    ''' <summary>
    ''' Returns the handle of the desktop window, which suits the hWnd argument of ShellExecute.
    ''' </summary>
    Private Declare Function GetDesktopWindow Lib "user32" () As Int32
End Class
