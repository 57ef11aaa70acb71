' Declares control fields of the main form: numbered picture boxes and ActiveX animation controls,
' each held Friend WithEvents so frmMain methods can bind their events with a Handles clause.
' Nothing here assigns them, so each stays Nothing until set.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.Remoting
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Smart Client Code "

    ''' <summary>
    ''' Separate numbered fields, not an array, so code that loops over them must list each one
    ''' itself.
    ''' </summary>
    Friend WithEvents m_pctOut0 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctOut1 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctOut2 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctOut3 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctOut4 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctOut5 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctOut6 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctOut7 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Ax wrappers from MSComCtl2, which require that COM control to be registered at run time.
    ''' </summary>
    Friend WithEvents m_aviOut0 As AxMSComCtl2.AxAnimation
    Friend WithEvents m_aviOut1 As AxMSComCtl2.AxAnimation
    Friend WithEvents m_aviOut2 As AxMSComCtl2.AxAnimation
    Friend WithEvents m_aviOut3 As AxMSComCtl2.AxAnimation
    Friend WithEvents m_aviOut4 As AxMSComCtl2.AxAnimation
    Friend WithEvents m_aviOut5 As AxMSComCtl2.AxAnimation
    Friend WithEvents m_aviOut6 As AxMSComCtl2.AxAnimation
    Friend WithEvents m_aviOut7 As AxMSComCtl2.AxAnimation
    ''' <summary>
    ''' A second picture-box set, numbered only 0 through 2.
    ''' </summary>
    Friend WithEvents m_pctMot0 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctMot1 As System.Windows.Forms.PictureBox
    Friend WithEvents m_pctMot2 As System.Windows.Forms.PictureBox
#End Region

End Class
