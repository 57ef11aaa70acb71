' Saves the current design as an XML file and keeps a four-entry recent-files list up to date.
' SaveSSDFile chooses the target path, asking the user only when gSSDFileName is empty, and then
' calls SerialiseSSD. SerialiseSSD writes to whatever path SaveFileDialog1.FileName holds, so the
' dialog's FileName is the hand-off between the two methods. After a first save, UpdateRecFile
' pushes the new name onto m_RecFile. SerialiseSSD walks fixed groups of eight inputs, eight
' outputs, four motors and four track bars, and writes the same element names for every slot, with
' placeholder values for unused ones.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Xml
Imports System.Math
Imports System.Drawing.SystemIcons
Imports Microsoft.Win32
Imports System.Runtime.InteropServices.Marshal
Imports System.Diagnostics.FileVersionInfo
Imports System.Reflection.Assembly
Imports System.Text
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Common Functions "

	'****************************************************************
	'*  SaveSSDFile                                                 *
	'*      1. Gets a filename from user                            *
	'*      2. Saves file as vellanex design (SSD) file - XML    *
	'*                                                              *
	'****************************************************************
	Private Sub SaveSSDFile()

		' An empty gSSDFileName means the design has never been saved, so the dialog is shown;
		' otherwise the known path is reused without prompting.
		If gSSDFileName = "" Then
			' The last folder saved to is kept in the user's settings through GetSetting and
			' SaveSetting, so the dialog opens where the previous save went; on first use the
			' default is empty.
			Me.SaveFileDialog1.InitialDirectory = GetSetting("Calteren", "SSD", "SavePath", "")
			SaveFileDialog1.Filter = "Soft Systems Studio file|*.sss"
			SaveFileDialog1.Title = "Save Design To Disk"
			SaveFileDialog1.OverwritePrompt = True
			If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then	  'ie. folder selected successfully
				' The folder is stored, and gWorkingFolder updated, before FileName is checked for
				' being empty.
				SaveSetting("Calteren", "SSD", "SavePath", Path.GetDirectoryName(SaveFileDialog1.FileName))
				gWorkingFolder = Path.GetDirectoryName(SaveFileDialog1.FileName)
				If SaveFileDialog1.FileName <> "" Then
					gSSDFileName = SaveFileDialog1.FileName
					' SerialiseSSD reads SaveFileDialog1.FileName, which ShowDialog has just set
					' to the chosen path.
					SerialiseSSD()
					Me.Text = Path.GetFileName(gSSDFileName) + " - Soft Systems Studio"
					' Only a first save reaches UpdateRecFile; re-saving a known file in the Else
					' branch leaves the list alone.
					UpdateRecFile()					 'Now update file history list with newly saved filename
				End If
			End If
		Else
			' SerialiseSSD writes to SaveFileDialog1.FileName rather than gSSDFileName, so the
			' dialog's FileName must be set first or the file would go wherever the dialog last
			' pointed.
			Me.SaveFileDialog1.FileName = gSSDFileName
			SerialiseSSD()
			Me.Text = Path.GetFileName(gSSDFileName) + " - Soft Systems Studio"
		End If
	End Sub

	''' <summary>
	''' Compares gSSDFileName with the four m_RecFile entries using =. When none matches, it shifts
	''' each entry down one and puts the name at index 0, so [A, B, C, D] saving E becomes [E, A, B,
	''' C] and D is dropped. When a match exists, the list is left unchanged and SetupRecFile isn't
	''' called.
	''' </summary>
	Public Sub UpdateRecFile()
		'Me function is called when saving a file to make sure its moves to top of file list

		Dim xFound As Integer = -1
		Dim xCnt As Integer = 0
		' Checks every index from 0 to 3 with no early exit; xFound only records that at least one
		' match occurred.
		While xCnt <= 3
			If (m_RecFile(xCnt) = gSSDFileName) Then
				'Filename exists in list
				xFound = 1
			End If
			xCnt += 1
		End While

		If xFound = -1 Then
			'File hasn't been opened before so move everything down one
			'and put latest on the top
			m_RecFile(3) = m_RecFile(2)
			m_RecFile(2) = m_RecFile(1)
			m_RecFile(1) = m_RecFile(0)
			m_RecFile(0) = gSSDFileName			   'File has been opened Or opened via file new, so make sure the most recent file is on top
			' SetupRecFile runs only when the list has actually changed.
			SetupRecFile()
		End If

		Return
	End Sub

	''' <summary>
	''' Writes the whole design as one SSDFile element containing fixed-size groups, then marks the
	''' form clean through SetClean. Each slot always gets the same element names, so the file
	''' layout doesn't depend on which controls exist.
	''' </summary>
	Public Sub SerialiseSSD()

		'**************************************
		'*  This procedure serialises all the *
		'*  forms details into an xml file    *
		'**************************************

		Dim xSSD As New XmlTextWriter(SaveFileDialog1.FileName, System.Text.Encoding.UTF8)

		Dim xCnt As Integer
		Dim xCnt2 As Integer
		' The writer opened above creates or truncates the file at SaveFileDialog1.FileName in
		' UTF-8; Indented changes only the layout, not the content.
		xSSD.Formatting = Formatting.Indented

		'Create XML document
		xSSD.WriteStartDocument(False)
		' SSDFile is the root element and is closed by the final WriteEndElement near the end of
		' this method.
		xSSD.WriteStartElement("SSDFile")
		xSSD.WriteStartElement("OriginatingProgram")
		xSSD.WriteElementString("ProgramSource", "Soft Systems Studio")
		' Holds the file major version of the executing assembly, for example 3 for a file version
		' of 3.1.0.0.
		xSSD.WriteElementString("ProgramMajorVersion", XmlConvert.ToString(FileVersionInfo.GetVersionInfo(GetExecutingAssembly.Location).FileMajorPart))
		xSSD.WriteEndElement() 'End OriginatingProgram
		xSSD.WriteStartElement("Background")
		' Row 0 of m_pctFileNames is the background; the loops below use rows 1 to 8 for inputs, 9
		' to 16 for outputs and 17 to 20 for motors.
		xSSD.WriteElementString("Filename", Me.m_pctFileNames(0, 0))
		' The size of PictureBox1 is saved alongside the background file name.
		xSSD.WriteElementString("SizeX", XmlConvert.ToString(PictureBox1.Width))
		xSSD.WriteElementString("SizeY", XmlConvert.ToString(PictureBox1.Height))
		xSSD.WriteEndElement() 'Background


		xSSD.WriteStartElement("InputPCTs")
		xCnt = 0
		Do Until xCnt > 7
			' Input slot xCnt maps to row xCnt + 1, so pct0 reads row 1 and pct7 reads row 8;
			' column 0 is the off image and column 1 the on image.
			xSSD.WriteElementString("pct" & xCnt & "_OFF", Me.m_pctFileNames(xCnt + 1, 0))
			xSSD.WriteElementString("pct" & xCnt & "_ON", Me.m_pctFileNames(xCnt + 1, 1))
			xCnt += 1
		Loop
		xSSD.WriteEndElement() 'InputPCTs

		xSSD.WriteStartElement("InputPCTDetails")
		xCnt = 0
		Dim xPct As PictureBox
		Dim xBtn As Button
		Do Until xCnt > 7			 'Input PCT
			' Every index from 0 to 7 matches a case, so xPct is reassigned on each pass and never
			' carries over a previous slot's control.
			Select Case xCnt
				Case 0
					xPct = m_pctIn0
				Case 1
					xPct = m_pctIn1
				Case 2
					xPct = m_pctIn2
				Case 3
					xPct = m_pctIn3
				Case 4
					xPct = m_pctIn4
				Case 5
					xPct = m_pctIn5
				Case 6
					xPct = m_pctIn6
				Case 7
					xPct = m_pctIn7
			End Select
			' Every slot writes the same element names whether it is used or not, so each group
			' always holds eight entries. Unused slots get zeros instead. Both sides of And are
			' evaluated, so m_InUsed(xCnt) is read even when xPct is Nothing.
			If xPct IsNot Nothing And m_InUsed(xCnt) = True Then
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Width", XmlConvert.ToString(xPct.Width))
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Height", XmlConvert.ToString(xPct.Height))
				' AutoScrollPosition is zero or negative once the panel is scrolled, so
				' subtracting it stores the position relative to the unscrolled content. For
				' example, Left 50 with the panel scrolled 100 pixels right gives X = -100 and
				' saves 150. The same correction applies to every control below.
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Left", XmlConvert.ToString(xPct.Left - frmMain_Fill_Panel.AutoScrollPosition.X))
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Top", XmlConvert.ToString(xPct.Top - frmMain_Fill_Panel.AutoScrollPosition.Y))
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Mode", XmlConvert.ToString(m_InAction(xCnt)))
			Else
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Width", "0")
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Height", "0")
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Left", "0")
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Top", "0")
				xSSD.WriteElementString("pctIn" & xCnt.ToString & "Mode", "False")
			End If
			xCnt += 1
		Loop
		xSSD.WriteEndElement() 'InputPCTDetails

		xSSD.WriteStartElement("InputBTNDetails")
		xCnt = 0
		Do Until xCnt > 7			 'Input BTN
			Select Case xCnt
				Case 0
					xBtn = m_btnIn0
				Case 1
					xBtn = m_btnIn1
				Case 2
					xBtn = m_btnIn2
				Case 3
					xBtn = m_btnIn3
				Case 4
					xBtn = m_btnIn4
				Case 5
					xBtn = m_btnIn5
				Case 6
					xBtn = m_btnIn6
				Case 7
					xBtn = m_btnIn7
			End Select
			' Buttons share the m_InUsed flags with the input pictures, so button slot n is
			' written with real values under the same flag as picture slot n.
			If xBtn IsNot Nothing And m_InUsed(xCnt) = True Then
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Width", XmlConvert.ToString(xBtn.Width))
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Height", XmlConvert.ToString(xBtn.Height))
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Left", XmlConvert.ToString(xBtn.Left - frmMain_Fill_Panel.AutoScrollPosition.X))
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Top", XmlConvert.ToString(xBtn.Top - frmMain_Fill_Panel.AutoScrollPosition.Y))
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Text", xBtn.Text)
				' Colours come as stored strings from m_btnColors, with column 0 for fore and
				' column 1 for back, not from the button's own properties.
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "ForeColor", m_btnColors(xCnt, 0))
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "BackColor", m_btnColors(xCnt, 1))
				' FlatStyle is saved as its enum number; the unused placeholder 2 is
				' FlatStyle.Standard.
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Style", XmlConvert.ToString(CInt(xBtn.FlatStyle)))
			Else
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Width", "0")
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Height", "0")
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Left", "0")
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Top", "0")
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Text", "")
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "ForeColor", "")
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "BackColor", "")
				xSSD.WriteElementString("btnIn" & xCnt.ToString & "Style", "2")
			End If
			xCnt += 1
		Loop
		xSSD.WriteEndElement() 'InputBTNDetails

		xSSD.WriteStartElement("OutputPCTs")
		xCnt = 0
		Do Until xCnt > 7		  'Output PCTs
			' xCnt + 17 - 8 equals xCnt + 9, so output 0 reads row 9 and output 7 reads row 16.
			xSSD.WriteElementString("pct" & xCnt & "_OFF", Me.m_pctFileNames(xCnt + 17 - 8, 0))
			xSSD.WriteElementString("pct" & xCnt & "_ON", Me.m_pctFileNames(xCnt + 17 - 8, 1))
			xSSD.WriteElementString("pct" & xCnt & "_SND", m_OutSound(xCnt))
			xSSD.WriteElementString("pct" & xCnt & "_SND_LOOP", XmlConvert.ToString(m_OutSoundLoop(xCnt)))
			' _AVI records which kind of control the output uses. OutputPCTDetails writes the same
			' pctOut names for either kind, so a reader needs this flag to tell them apart.
			xSSD.WriteElementString("pct" & xCnt & "_AVI", XmlConvert.ToString(Me.m_OutAVI(xCnt)))
			xSSD.WriteElementString("pct" & xCnt & "_AVI_OFF", XmlConvert.ToString(Me.m_OutAVIoff(xCnt)))
			xCnt += 1
		Loop
		xSSD.WriteEndElement() 'OutputPCTs

		xSSD.WriteStartElement("OutputPCTDetails")
		xCnt = 0
		Dim xAVI As AxMSComCtl2.AxAnimation
		Do Until xCnt > 7		  'Output PCTs
			' Outputs flagged in m_OutAVI take their geometry from the animation control; all
			' others take it from the picture box.
			If Me.m_OutAVI(xCnt) Then
				Select Case xCnt
					Case 0
						xAVI = m_aviOut0
					Case 1
						xAVI = m_aviOut1
					Case 2
						xAVI = m_aviOut2
					Case 3
						xAVI = m_aviOut3
					Case 4
						xAVI = m_aviOut4
					Case 5
						xAVI = m_aviOut5
					Case 6
						xAVI = m_aviOut6
					Case 7
						xAVI = m_aviOut7
				End Select
				' A slot's geometry is written only when m_OutUsed marks that output as in use.
				If xAVI IsNot Nothing And m_OutUsed(xCnt) = True Then
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Width", XmlConvert.ToString(xAVI.Width))
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Height", XmlConvert.ToString(xAVI.Height))
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Left", XmlConvert.ToString(xAVI.Left - frmMain_Fill_Panel.AutoScrollPosition.X))
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Top", XmlConvert.ToString(xAVI.Top - frmMain_Fill_Panel.AutoScrollPosition.Y))
				Else
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Width", "0")
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Height", "0")
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Left", "0")
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Top", "0")
				End If
			Else
				Select Case xCnt
					Case 0
						xPct = m_pctOut0
					Case 1
						xPct = m_pctOut1
					Case 2
						xPct = m_pctOut2
					Case 3
						xPct = m_pctOut3
					Case 4
						xPct = m_pctOut4
					Case 5
						xPct = m_pctOut5
					Case 6
						xPct = m_pctOut6
					Case 7
						xPct = m_pctOut7
				End Select
				If xPct IsNot Nothing And m_OutUsed(xCnt) = True Then
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Width", XmlConvert.ToString(xPct.Width))
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Height", XmlConvert.ToString(xPct.Height))
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Left", XmlConvert.ToString(xPct.Left - frmMain_Fill_Panel.AutoScrollPosition.X))
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Top", XmlConvert.ToString(xPct.Top - frmMain_Fill_Panel.AutoScrollPosition.Y))
				Else
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Width", "0")
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Height", "0")
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Left", "0")
					xSSD.WriteElementString("pctOut" & xCnt.ToString & "Top", "0")
				End If
			End If
			xCnt += 1
		Loop
		xSSD.WriteEndElement() 'OutputPCTDetails

		xSSD.WriteStartElement("MotorPCTs")
		xCnt = 0
		Do Until xCnt > 3		  'Motor PCTs
			xCnt2 = 0
			Do Until xCnt2 > 3
				' xCnt + 25 - 8 equals xCnt + 17, so motor 0 reads row 17 and motor 3 reads row
				' 20. Each has image columns 0 to 3, giving names pctMotor00 through pctMotor33.
				xSSD.WriteElementString("pctMotor" & xCnt.ToString & xCnt2.ToString, Me.m_pctFileNames(xCnt + 25 - 8, xCnt2))
				xCnt2 += 1
			Loop
			xCnt += 1
		Loop
		xSSD.WriteEndElement() 'MotorPCTs

		xSSD.WriteStartElement("MotorPCTDetails")
		xCnt = 0
		Dim xMot As PictureBox
		Do Until xCnt > 3
			Select Case xCnt
				Case 0
					xMot = m_pctMot0
				Case 1
					xMot = m_pctMot1
				Case 2
					xMot = m_pctMot2
				Case 3
					xMot = m_pctMot3
			End Select
			' Each motor always writes four Feedback entries, taken from m_MotFeedBack when used
			' and set to -1 when not.
			If xMot IsNot Nothing And m_MotorUsed(xCnt) = True Then
				xSSD.WriteElementString("pctMot" & xCnt.ToString & "Width", XmlConvert.ToString(xMot.Width))
				xSSD.WriteElementString("pctMot" & xCnt.ToString & "Height", XmlConvert.ToString(xMot.Height))
				xSSD.WriteElementString("pctMot" & xCnt.ToString & "Left", XmlConvert.ToString(xMot.Left - frmMain_Fill_Panel.AutoScrollPosition.X))
				xSSD.WriteElementString("pctMot" & xCnt.ToString & "Top", XmlConvert.ToString(xMot.Top - frmMain_Fill_Panel.AutoScrollPosition.Y))
				For xCnt2 = 0 To 3
					xSSD.WriteElementString("pctMot" & xCnt.ToString & "Feedback" & xCnt2.ToString, XmlConvert.ToString(m_MotFeedBack(xCnt, xCnt2)))
				Next
			Else
				xSSD.WriteElementString("pctMot" & xCnt.ToString & "Width", "0")
				xSSD.WriteElementString("pctMot" & xCnt.ToString & "Height", "0")
				xSSD.WriteElementString("pctMot" & xCnt.ToString & "Left", "0")
				xSSD.WriteElementString("pctMot" & xCnt.ToString & "Top", "0")
				For xCnt2 = 0 To 3
					xSSD.WriteElementString("pctMot" & xCnt.ToString & "Feedback" & xCnt2.ToString, "-1")
				Next
			End If
			xCnt += 1
		Loop
		xSSD.WriteEndElement() 'MotorPCTDetails

		xSSD.WriteStartElement("InputTRKDetails")
		xCnt = 0
		Dim xTRK As TrackBar
		Do Until xCnt > 3			 'Input basic
			Select Case xCnt
				Case 0
					xTRK = m_trkA0
				Case 1
					xTRK = m_trkA1
				Case 2
					xTRK = m_trkA2
				Case 3
					xTRK = m_trkA3
			End Select
			' Track bars are gated by m_AnaUsed, with a separate set of four flags.
			If xTRK IsNot Nothing And m_AnaUsed(xCnt) = True Then
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Width", XmlConvert.ToString(xTRK.Width))
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Height", XmlConvert.ToString(xTRK.Height))
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Left", XmlConvert.ToString(xTRK.Left - frmMain_Fill_Panel.AutoScrollPosition.X))
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Top", XmlConvert.ToString(xTRK.Top - frmMain_Fill_Panel.AutoScrollPosition.Y))
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "BackColor", m_TRKColors(xCnt))
				' Orientation is saved as its enum number; the placeholder 0 is
				' Orientation.Horizontal.
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Orientation", XmlConvert.ToString(CInt(xTRK.Orientation)))
			Else
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Width", "0")
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Height", "0")
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Left", "0")
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Top", "0")
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "BackColor", "")
				xSSD.WriteElementString("TRKIn" & xCnt.ToString & "Orientation", "0")
			End If
			xCnt += 1
		Loop
		xSSD.WriteEndElement() 'InputTRKDetails

		'Write end of xml document
		xSSD.WriteEndElement()

		'Close the xml document
		xSSD.Flush()
		' Close releases the file. SetClean below runs only after the whole document has been
		' written, so an exception from any earlier write skips it.
		xSSD.Close()

		SetClean()

		Return

	End Sub

#End Region

End Class
