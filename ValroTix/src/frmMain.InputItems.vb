' Declares control fields of the main form as part of a partial class, so these picture boxes,
' buttons and track bars belong to the same form as its other parts; Option Strict Off lets this
' file use implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Math
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Shared
Imports SystemUIServices = Infragistics.Win.UltraWinToolbars.SystemUIServices
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.Misc

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

	''' <summary>
	''' Each field is declared WithEvents, so a method in this class with a matching Handles clause
	''' receives that control's events; Friend makes every field reachable from elsewhere in the
	''' assembly.
	''' </summary>
	Friend WithEvents m_pctMot3 As System.Windows.Forms.PictureBox
	Friend WithEvents m_pctIn0 As System.Windows.Forms.PictureBox
	Friend WithEvents m_pctIn1 As System.Windows.Forms.PictureBox
	Friend WithEvents m_pctIn2 As System.Windows.Forms.PictureBox
	Friend WithEvents m_pctIn3 As System.Windows.Forms.PictureBox
	Friend WithEvents m_pctIn4 As System.Windows.Forms.PictureBox
	Friend WithEvents m_pctIn5 As System.Windows.Forms.PictureBox
	Friend WithEvents m_pctIn6 As System.Windows.Forms.PictureBox
	Friend WithEvents m_pctIn7 As System.Windows.Forms.PictureBox
	''' <summary>
	''' The buttons use the same 0 to 7 numbering as the picture boxes above.
	''' </summary>
	Friend WithEvents m_btnIn0 As System.Windows.Forms.Button
	Friend WithEvents m_btnIn1 As System.Windows.Forms.Button
	Friend WithEvents m_btnIn2 As System.Windows.Forms.Button
	Friend WithEvents m_btnIn3 As System.Windows.Forms.Button
	Friend WithEvents m_btnIn4 As System.Windows.Forms.Button
	Friend WithEvents m_btnIn5 As System.Windows.Forms.Button
	Friend WithEvents m_btnIn6 As System.Windows.Forms.Button
	Friend WithEvents m_btnIn7 As System.Windows.Forms.Button
	Friend WithEvents m_trkA0 As System.Windows.Forms.TrackBar
	Friend WithEvents m_trkA1 As System.Windows.Forms.TrackBar
#End Region
End Class
