' Declares the main form's editing state: autosave and backup bookkeeping, an undo table with
' positions into it and into the text, and Win32 edit-control message codes. It also binds native
' functions for INI-file access, window messages and the caret position.
Option Explicit On

Imports System.ComponentModel
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public fileurl As String
    Public labelrenewal As Integer '余分な改行を削除している数(タイトル表示用)
    Public textsize As Integer 'textboxの文字の大きさ
    Private viewer As MyClipboardViewer
    Dim hozonText As String 'バックアップを置く場所
    Dim henkoCheck As String '何らかの変化があるかを調べる用
    Dim hozonNichiji As DateTime '最後の自動保存時刻
    ''' <summary>
    ''' These are standard edit-control messages. EM_LINEINDEX maps a line number to the index of
    ''' its first character, and EM_LINEFROMCHAR maps a character index back to its line number.
    ''' </summary>
    Private Const EM_LINEINDEX As Int32 = &HBB
    Private Const EM_LINEFROMCHAR As Int32 = &HC9
    Dim zenkaiIcchi As Integer '一番前の改行文字の後の先頭の位置を記録()
    Dim zenkaiMoji As String  '直前の文字列を記録
    Private UndoTable() As UnDn
    Private UndoPosition As Long
    Private TextPosition As Long
    Public TextchangeFlag As Boolean
    ''' <summary>
    ''' 206 is 0xCE. It is held as Short and widens to Integer when passed as the message argument.
    ''' </summary>
    Private Const EM_GETFIRSTVISIBLELINE As Short = 206 '表示されている一番上の行
    Dim memori As String
    Dim kuuhaku As String
    ''' <summary>
    ''' These are rich edit scroll messages (WM_USER + 221 and WM_USER + 222), which pass the scroll
    ''' offset through a POINT that lParam points to.
    ''' </summary>
    Private Const EM_GETSCROLLPOS As Int32 = &H4DD
    Private Const EM_SETSCROLLPOS As Int32 = &H4DE

    ''' <summary>
    ''' The designer container that owns components needing disposal along with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Label4 As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 履歴クリアToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents CTRLQメインウィンドウを前面表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 行ごとに改行ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents 行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 行間を完全に詰めるToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton35 As ToolStripButton
    Friend WithEvents CTRL行の先頭へカーソルを移動NEWToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 詫太郎2をもう一個開くToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As ToolStripSeparator
    Friend WithEvents Label5 As Label
    Friend WithEvents ToolStripLabel6 As ToolStripLabel

    ''' <summary>
    ''' These are the ANSI INI functions. The returned-string buffer must be pre-sized to nSize
    ''' characters, and the result is the count of characters copied, not counting the terminating
    ''' null.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' There are two SendMessage overloads: this one takes an IntPtr handle, and the one below
    ''' takes an Integer handle through SendMessageA. The handle argument's type decides which
    ''' binding a call uses.
    ''' </summary>
    <DllImport("User32.Dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Fills the structure with the caret position in client coordinates.
    ''' </summary>
    Private Declare Function GetCaretPos Lib "user32.dll" (ByRef lpPoint As POINTAPI) As Long
    Private Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal MSG As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
End Class
