' Declares the note window form, inheriting from the WinForms Form: context-menu items, alarm
' picture box, alarm menu and timer, plus the fields the rest of the class works with. A block of
' integer command codes and five delegate fields typed by snDash's nested delegate types sit under
' the Delegation region. Plain fields carry per-note defaults: size limits, wrap and autosize
' flags, an undo string and drag and resize state. The constructor only calls InitializeComponent,
' so every other field starts at the initializer written here or at its type's default.
Imports velbeVel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fNote
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. components may also be Nothing, in which case there is nothing extra to
            ' release.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these items' events through Handles clauses, and the
    ''' wiring follows whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents mnuCBoxCopyAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxCutAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxDeleteAllText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCBoxNewNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxPin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxRollUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxDeleteNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxMinimize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxColorFont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCBoxWWrap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxASize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxShowTips As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCBoxDeleteLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpecialCharactersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC149 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC133 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC174 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC169 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC153 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuC_SC128 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC162 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC163 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC167 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC182 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC188 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC189 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC190 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC247 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC181 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuC_SC248 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The alarm picture box, its context menu and the alarm timer are declared together here.
    ''' </summary>
    Friend WithEvents picAlarm As System.Windows.Forms.PictureBox
    Friend WithEvents mnuCAlarm As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCA_Snooze As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCA_Cancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCA_Reschedule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCA_Skip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrAlarm As System.Windows.Forms.Timer
    Friend WithEvents mnuCA_Mute As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Shared, so one value is seen by every fNote instance, and it starts as Nothing until
    ''' assigned.
    ''' </summary>
    Public Shared sRTFSignature As String

#Region "Delegation"

    ''' <summary>
    ''' COMM_UNKNOWN is 0 and the rest run consecutively from 1001 to 1023, so every code is
    ''' distinct and none of the real commands collides with 0.
    ''' </summary>
    Public Const COMM_UNKNOWN As Integer = 0
    Public Const COMM_PIN_ALL As Integer = 1001
    Public Const COMM_ROLL_ALL As Integer = 1002
    Public Const COMM_UNROLL_ALL As Integer = 1003
    Public Const COMM_DELETE As Integer = 1004
    Public Const COMM_DELETE_ALL As Integer = 1005
    Public Const COMM_MINIMIZE_ALL As Integer = 1006
    Public Const COMM_SHOW_NOTE As Integer = 1007
    Public Const COMM_CLOSE_CURRENT As Integer = 1008
    Public Const COMM_CLOSE_ALL As Integer = 1009
    Public Const COMM_NEW_NOTE As Integer = 1010
    Public Const COMM_SETFONT As Integer = 1011
    Public Const COMM_UNPIN_ALL As Integer = 1012
    Public Const COMM_CLOSE_ALL_BUT_THIS As Integer = 1013
    Public Const COMM_SET_STARTUP As Integer = 1014
    Public Const COMM_REM_STARTUP As Integer = 1015
    Public Const COMM_SHOWTTIPS As Integer = 1016
    Public Const COMM_HIDETTIPS As Integer = 1017
    Public Const COMM_TMER_RUN As Integer = 1018
    Public Const COMM_TMER_PAUSE As Integer = 1019
    Public Const COMM_PLAY_PAUSE As Integer = 1020
    Public Const COMM_PLAY_STOP As Integer = 1021
    Public Const COMM_PLAY_RESUME As Integer = 1022
    Public Const COMM_STARTUP_ON As Integer = 1023

    ''' <summary>
    ''' These delegate fields have no initializer and hold Nothing until set. Invoking one while it
    ''' is still Nothing throws a NullReferenceException.
    ''' </summary>
    Dim DashCommand As snDash._DashCommand
    Dim CloseGUI As snDash._CloseGUI
    Dim UpdateNote As snDash._UpdateNote
    Dim GetSortedKeys As snDash._GetSortedKeys
    Dim GetKeyTitleRefs As snDash._GetKeyTitleRefs

#End Region

    ''' <summary>
    ''' A new form starts with LicenseLocked True and bMutable False.
    ''' </summary>
    Friend LicenseLocked As Boolean = True
    Friend iKey As Integer
    Friend bMutable As Boolean = False

    'Snap to Right Cursor
    Dim curSnapRight As Cursor
    ''' <summary>
    ''' The Short counter starts at 0.
    ''' </summary>
    Dim iAlarmImage As Short = 0

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it work before any
    ''' text is saved.
    ''' </summary>
    Dim sUndoText As String = ""
    Dim oNote As sNote

    ''' <summary>
    ''' Both limits default to 600, alongside autosize and word wrap, which both start on.
    ''' </summary>
    Dim iMaxWidth As Integer = 600
    Dim iMaxHeight As Integer = 600
    Dim bAutoSize As Boolean = True
    Dim bWordWrap As Boolean = True

    ''' <summary>
    ''' Starts False, so synchronisation is not suspended by default.
    ''' </summary>
    Dim bSuspendSynch As Boolean = False

    ''' <summary>
    ''' These fields pair a False drag flag with two Point fields, the mouse start and the form
    ''' start, which default to (0,0) until assigned.
    ''' </summary>
    Dim bDrag As Boolean = False
    Dim pntMStart As Point
    Dim pntFStart As Point

    ''' <summary>
    ''' Resizing keeps the same pattern, with its own flag, mouse start point and starting Size.
    ''' </summary>
    Dim bSizeDrag As Boolean = False
    Dim pntSizeMStart As Point
    Dim szFStartSize As Size

    ''' <summary>
    ''' The constructor does nothing beyond InitializeComponent, so the field defaults above are the
    ''' form's whole starting state.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
