' Declares part of a Windows Forms window: menu items, status-bar labels, a progress bar and two
' timers, plus private data tables and a Remote_Structure instance kept as form-level state.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports Microsoft.Win32.RegistryHive
Imports System.Xml.Serialization
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRemote
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handlers in this class can attach through Handles clauses instead of
    ''' AddHandler calls.
    ''' </summary>
    Friend WithEvents DialAPhoneNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FireFoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpdateSugarRemoteToLatestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSecondarySite As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can update the status
    ''' labels without Invoke.
    ''' </summary>
    Friend WithEvents TimerSecondarySite As System.Windows.Forms.Timer
    Friend WithEvents lblSecondarySiteSeperator As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSecondsToCheck As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerRestCheck As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar1 As ToolStripProgressBar

    ''' <summary>
    ''' As form fields, these tables keep their contents between calls and are shared by the class's
    ''' methods.
    ''' </summary>
    Private moSearchAccount As DataTable
    Private moSearchContact As DataTable
    Private moSearchReference As DataTable
    Private moRemote_Structure As Remote_Structure
End Class
