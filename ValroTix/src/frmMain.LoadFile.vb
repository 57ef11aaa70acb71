' Loads a scene file (XML) picked in OpenFileDialog1 and turns it into controls on the form.
' Reading comes first: every value is pulled from a fixed node path into local detail arrays or
' form-level m_ arrays, and image names are checked against the file's folder. Only after all
' reads succeed are picture boxes, AVI controls, buttons and track bars created and placed from
' those arrays. m_pctFileNames is shared by row: row 0 holds the background, rows 1 to 8 the
' inputs, rows 9 to 16 the outputs and rows 17 to 20 the motors. Option Strict Off lets integers
' read from the file be assigned straight to enum properties such as FlatStyle and Orientation.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the .SSD file chosen in OpenFileDialog1, checks that every image it names exists next
    ''' to it, fills the m_ arrays and then builds the scene controls. It returns False at the first
    ''' missing node or missing image, and True once the scene is built. Checks run in reading
    ''' order, so the background and earlier array entries may already be changed when it returns
    ''' False.
    ''' </summary>
    Public Function LoadFile() As Boolean
        'Load a *.SSD File into the working program
        Dim SSDData As New Xml.XmlDocument
        ' xmlNode is reused for every lookup, and each SelectSingleNode result replaces the last
        ' one. Nothing means the node path is absent from the file.
        Dim xmlNode As Xml.XmlNode
        ' StringLine holds the InnerText of the most recent node and is converted with CInt or
        ' CBool where a number or flag is needed. Text those functions cannot convert throws, and
        ' nothing in this function catches it.
        Dim StringLine As String
        ' Each detail row is one slot, and columns 0 to 3 are width, height, left and top in that
        ' order, so PCTOutDetails(5, 2) is the left edge of output 5. These locals only carry
        ' values from the reading phase to the control-creation phase.
        Dim PCTOutDetails(7, 3) As Integer 'Output Pictures
        Dim PCTMotDetails(7, 3) As Integer 'Motor Feedback Pictures
        Dim PCTInDetails(7, 3) As Integer 'Input Pictures
        ' Buttons need a fifth column: column 4 holds the Style integer that is later given to
        ' FlatStyle. A width of 0 in column 0 means the slot gets no button.
        Dim BTNInDetails(7, 4) As Integer 'Input Buttons
        ' Only four track bars exist, and they are read in the same loop as the motors. Column 4
        ' is the orientation integer, and a width of 0 means no bar is created.
        Dim TRKInDetails(3, 4) As Integer 'Input Tracker Bars
        ' Button captions are held here until the button controls exist.
        Dim BTNText(7) As String
        Dim i As Integer

        Try
            ' XmlDocument.Load throws when the file is missing or is not well-formed XML.
            SSDData.Load(OpenFileDialog1.FileName)
            ' gWorkingFolder is the folder of the chosen file, and every image path, AVI path and
            ' existence check below is built from it, so image names in the file are relative to
            ' that folder. If Load threw, this line is skipped and the value from an earlier load
            ' stays.
            gWorkingFolder = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

        Catch ex As Exception
            ' Execution continues after the message. The document is then empty, so the first
            ' lookup below finds nothing and the function returns False.
            MsgBox("The file " & OpenFileDialog1.FileName & " could not be opened", MsgBoxStyle.Critical)
        End Try

        'Load Background Image Data
        xmlNode = SSDData.SelectSingleNode("SSDFile/Background/Filename")
        ' Node paths are fixed, and a file lacking this one is treated as not loadable.
        If xmlNode Is Nothing Then
            LoadFile = False : Exit Function
        End If
        StringLine = xmlNode.InnerText
        ' An empty background name clears the picture but leaves m_pctFileNames(0, 0) as it was.
        If StringLine = "" Then
            PictureBox1.Image = Nothing
        Else
            ' The existence check comes before Image.FromFile, so a missing file gives a message
            ' naming the full path instead of an exception. Image.FromFile keeps the file open
            ' while the Image is alive.
            If System.IO.File.Exists(gWorkingFolder & "\" & StringLine) = True Then
                ' Only the bare name is stored, not the folder; later paths are rebuilt from
                ' gWorkingFolder.
                m_pctFileNames(0, 0) = StringLine
                PictureBox1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, StringLine))
            Else
                ' The message shows the full path that was checked, so the user can see which
                ' folder the image must be copied to.
                MsgBox("The Background Image specifed in the VellaNex is not available." & vbCrLf & vbCrLf & _
                        gWorkingFolder & "\" & StringLine & vbCrLf & vbCrLf & _
                        "Check that you have copied the image into the same folder as the VellaNex file.", MsgBoxStyle.Critical)
                ' Returning here leaves PictureBox1 with its previous image and m_pctFileNames(0,
                ' 0) unchanged.
                LoadFile = False : Exit Function
            End If
        End If

        'Load Dimensions of the Background Image
        xmlNode = SSDData.SelectSingleNode("SSDFile/Background/SizeX")
        If xmlNode Is Nothing Then
            LoadFile = False : Exit Function
        End If
        StringLine = xmlNode.InnerText
        ' The background size comes from the file, not from the image, so the picture box can
        ' differ from the image's own size. Non-numeric text throws from CInt.
        PictureBox1.Width = CInt(StringLine) - 0
        xmlNode = SSDData.SelectSingleNode("SSDFile/Background/SizeY")
        If xmlNode Is Nothing Then
            LoadFile = False : Exit Function
        End If
        StringLine = xmlNode.InnerText
        PictureBox1.Height = CInt(StringLine) - 0

        ' Each pass over slots 0 to 7 reads, in order, the input OFF and ON pictures, the output
        ' OFF and ON pictures, the output sound, loop flag and AVI settings, the output and input
        ' placement, and the button settings. Input slot i goes to row i + 1 and output slot i to
        ' row i + 9, so for i = 3 the rows are 4 and 12. Until both loops finish, no control has
        ' been created.
        For i = 0 To 7
            'Load Input pictures
            'OFF Images
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputPCTs/pct" & i.ToString & "_OFF")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' An empty name passes as no picture for this state and is stored as empty. An empty
            ' OFF and ON pair later means the slot gets no control. Column 0 holds the OFF name
            ' and column 1 the ON name.
            If (System.IO.File.Exists(gWorkingFolder & "\" & StringLine) = True) Or (StringLine = "") Then
                m_pctFileNames(i + 1, 0) = StringLine
            Else
                MsgBox("One of the images specifed in the VellaNex is not available." & vbCrLf & vbCrLf & _
                        gWorkingFolder & "\" & StringLine & vbCrLf & vbCrLf & _
                        "Check that you have copied the images into the same folder as the VellaNex file.", MsgBoxStyle.Critical)
                ' Returning here leaves the rows of earlier slots already overwritten with this
                ' file's names.
                LoadFile = False : Exit Function
            End If
            'ON Images
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputPCTs/pct" & i.ToString & "_ON")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            If (System.IO.File.Exists(gWorkingFolder & "\" & StringLine) = True) Or (StringLine = "") Then
                m_pctFileNames(i + 1, 1) = StringLine
            Else
                MsgBox("One of the images specifed in the VellaNex is not available." & vbCrLf & vbCrLf & _
                        gWorkingFolder & "\" & StringLine & vbCrLf & vbCrLf & _
                        "Check that you have copied the images into the same folder as the VellaNex file.", MsgBoxStyle.Critical)
                LoadFile = False : Exit Function
            End If

            'Load Multistate Pictures
            'OFF Images
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTs/pct" & i.ToString & "_OFF")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Output slot i uses row i + 9. For i = 7 this is row 16, the last output row before
            ' the motor rows start at 17.
            If (System.IO.File.Exists(gWorkingFolder & "\" & StringLine) = True) Or (StringLine = "") Then
                m_pctFileNames(i + 9, 0) = StringLine
            Else
                MsgBox("One of the images specifed in the VellaNex is not available." & vbCrLf & vbCrLf & _
                        gWorkingFolder & "\" & StringLine & vbCrLf & vbCrLf & _
                        "Check that you have copied the images into the same folder as the VellaNex file.", MsgBoxStyle.Critical)
                LoadFile = False : Exit Function
            End If
            'ON Images
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTs/pct" & i.ToString & "_ON")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            If (System.IO.File.Exists(gWorkingFolder & "\" & StringLine) = True) Or (StringLine = "") Then
                m_pctFileNames(i + 9, 1) = StringLine
            Else
                MsgBox("One of the images specifed in the VellaNex is not available." & vbCrLf & vbCrLf & _
                        gWorkingFolder & "\" & StringLine & vbCrLf & vbCrLf & _
                        "Check that you have copied the images into the same folder as the VellaNex file.", MsgBoxStyle.Critical)
                LoadFile = False : Exit Function
            End If
            'Load the Sound File
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTs/pct" & i.ToString & "_SND")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' The sound name is stored as read, without the existence check the picture names get.
            m_OutSound(i) = StringLine
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTs/pct" & i.ToString & "_SND_LOOP")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' CBool accepts "True" or "False" and numeric text, where "0" gives False and any
            ' other number gives True. Other text throws.
            m_OutSoundLoop(i) = CBool(StringLine)
            'Load the AVI File
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTs/pct" & i.ToString & "_AVI_OFF")
            ' The two AVI nodes are the only optional ones in this loop. A missing _AVI_OFF gives
            ' 0 and a missing _AVI gives False instead of failing the load.
            If xmlNode Is Nothing Then
                m_OutAVIoff(i) = 0
            Else
                StringLine = xmlNode.InnerText
                ' A present but non-numeric _AVI_OFF still throws from CInt. The value is only
                ' stored in m_OutAVIoff(i) here.
                m_OutAVIoff(i) = CInt(StringLine)
            End If
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTs/pct" & i.ToString & "_AVI")
            If xmlNode Is Nothing Then
                m_OutAVI(i) = False
            Else
                StringLine = xmlNode.InnerText
                ' m_OutAVI(i) decides later whether output i becomes an AVI control or a picture
                ' box.
                m_OutAVI(i) = CBool(StringLine)
            End If

            'Load Output Picture Details
            'Width
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTDetails/pctOut" & i.ToString & "Width")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Output placement fills columns 0 to 3 as width, height, left and top. It is applied
            ' later only if the slot gets a control.
            PCTOutDetails(i, 0) = CInt(StringLine)
            'Height
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTDetails/pctOut" & i.ToString & "Height")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTOutDetails(i, 1) = CInt(StringLine)
            'Left
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTDetails/pctOut" & i.ToString & "Left")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTOutDetails(i, 2) = CInt(StringLine)
            'Top
            xmlNode = SSDData.SelectSingleNode("SSDFile/OutputPCTDetails/pctOut" & i.ToString & "Top")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTOutDetails(i, 3) = CInt(StringLine)

            'Load Input Picture Details
            'Width
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputPCTDetails/pctIn" & i.ToString & "Width")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTInDetails(i, 0) = CInt(StringLine)
            'Height
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputPCTDetails/pctIn" & i.ToString & "Height")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTInDetails(i, 1) = CInt(StringLine)
            'Left
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputPCTDetails/pctIn" & i.ToString & "Left")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTInDetails(i, 2) = CInt(StringLine)
            'Top
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputPCTDetails/pctIn" & i.ToString & "Top")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Input placement uses the same column order in PCTInDetails. It is used only if the
            ' slot has a picture name.
            PCTInDetails(i, 3) = CInt(StringLine)
            'Mode (Action / Indication)
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputPCTDetails/pctIn" & i.ToString & "Mode")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' The Mode node is read as a Boolean into m_InAction(i). Text that CBool cannot
            ' convert throws.
            m_InAction(i) = CBool(StringLine)

            'Load Input Button Details
            'Width
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputBTNDetails/btnIn" & i.ToString & "Width")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            BTNInDetails(i, 0) = CInt(StringLine)
            'Height
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputBTNDetails/btnIn" & i.ToString & "Height")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            BTNInDetails(i, 1) = CInt(StringLine)
            'Left
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputBTNDetails/btnIn" & i.ToString & "Left")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            BTNInDetails(i, 2) = CInt(StringLine)
            'Top
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputBTNDetails/btnIn" & i.ToString & "Top")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            BTNInDetails(i, 3) = CInt(StringLine)
            'Style
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputBTNDetails/btnIn" & i.ToString & "Style")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Style is kept as an integer here and converted to FlatStyle only when the button is
            ' made.
            BTNInDetails(i, 4) = CInt(StringLine)
            'Foreground Color
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputBTNDetails/btnIn" & i.ToString & "ForeColor")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Colour text is kept as read in m_btnColors, with column 0 for foreground and column
            ' 1 for background. It is turned into a Color by GetColor only when the button is
            ' created.
            m_btnColors(i, 0) = StringLine
            'Background Color
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputBTNDetails/btnIn" & i.ToString & "BackColor")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            m_btnColors(i, 1) = StringLine
            'Text
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputBTNDetails/btnIn" & i.ToString & "Text")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Every slot's caption is read and stored even when the button width is 0 and no
            ' button will be made.
            BTNText(i) = StringLine
        Next

        ' A second pass over slots 0 to 3 reads the four motors and the four track bars together,
        ' since both kinds have exactly four slots.
        For i = 0 To 3
            'Load Motor Feedback Pictures detail
            For j = 0 To 3
                ' The node name joins the motor and image numbers with no separator. For example,
                ' motor 2, image 3 reads "pctMotor23" and is stored in row 2 + 17 = 19, column 3.
                ' This needs m_pctFileNames to have at least 21 rows and 4 columns.
                xmlNode = SSDData.SelectSingleNode("SSDFile/MotorPCTs/pctMotor" & i.ToString & j.ToString)
                If xmlNode Is Nothing Then
                    LoadFile = False : Exit Function
                End If
                StringLine = xmlNode.InnerText
                ' The same rule as the other pictures applies: an empty name is accepted, and a
                ' named file must exist in gWorkingFolder.
                If (System.IO.File.Exists(gWorkingFolder & "\" & StringLine) = True) Or (StringLine = "") Then
                    m_pctFileNames(i + 17, j) = StringLine
                Else
                    MsgBox("One of the images specifed in the VellaNex is not available." & vbCrLf & vbCrLf & _
                        gWorkingFolder & "\" & StringLine & vbCrLf & vbCrLf & _
                        "Check that you have copied the images into the same folder as the VellaNex file.", MsgBoxStyle.Critical)
                    LoadFile = False : Exit Function
                End If
            Next j

            'Load Motor Feedback Pictures Details
            'Width
            xmlNode = SSDData.SelectSingleNode("SSDFile/MotorPCTDetails/pctMot" & i.ToString & "Width")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Motor placement in PCTMotDetails uses the same width, height, left and top columns.
            ' It is applied only to motors whose column 0 or 1 image is named.
            PCTMotDetails(i, 0) = CInt(StringLine)
            'Height
            xmlNode = SSDData.SelectSingleNode("SSDFile/MotorPCTDetails/pctMot" & i.ToString & "Height")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTMotDetails(i, 1) = CInt(StringLine)
            'Left
            xmlNode = SSDData.SelectSingleNode("SSDFile/MotorPCTDetails/pctMot" & i.ToString & "Left")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTMotDetails(i, 2) = CInt(StringLine)
            'Top
            xmlNode = SSDData.SelectSingleNode("SSDFile/MotorPCTDetails/pctMot" & i.ToString & "Top")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            PCTMotDetails(i, 3) = CInt(StringLine)
            'Feedback off controls
            For j = 0 To 3
                ' Each motor has four feedback entries. For example, motor 1, entry 2 reads
                ' "pctMot1Feedback2" into m_MotFeedBack(1, 2).
                xmlNode = SSDData.SelectSingleNode("SSDFile/MotorPCTDetails/pctMot" & i.ToString & "Feedback" & j.ToString)
                If xmlNode Is Nothing Then
                    LoadFile = False : Exit Function
                End If
                StringLine = xmlNode.InnerText
                m_MotFeedBack(i, j) = CInt(StringLine)
                ' -1 means no feedback input. Any other value is used as an input index, and that
                ' input slot is marked in use even when no input picture or button exists for it.
                ' A value outside the bounds of m_InUsed throws.
                If m_MotFeedBack(i, j) <> (-1) Then m_InUsed(CInt(StringLine)) = True
            Next j

            'Load Input Tracker Bar Details
            'Width
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputTRKDetails/TRKIn" & i.ToString & "Width")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' A width of 0 here marks this track bar slot as unused, so no bar is created for it.
            TRKInDetails(i, 0) = CInt(StringLine)
            'Height
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputTRKDetails/TRKIn" & i.ToString & "Height")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            TRKInDetails(i, 1) = CInt(StringLine)
            'Left
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputTRKDetails/TRKIn" & i.ToString & "Left")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            TRKInDetails(i, 2) = CInt(StringLine)
            'Top
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputTRKDetails/TRKIn" & i.ToString & "Top")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            TRKInDetails(i, 3) = CInt(StringLine)
            'Orientation
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputTRKDetails/TRKIn" & i.ToString & "Orientation")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Orientation is stored as an integer and becomes the Orientation enum only when it is
            ' assigned to the bar.
            TRKInDetails(i, 4) = CInt(StringLine)
            'BackColor
            xmlNode = SSDData.SelectSingleNode("SSDFile/InputTRKDetails/TRKIn" & i.ToString & "BackColor")
            If xmlNode Is Nothing Then
                LoadFile = False : Exit Function
            End If
            StringLine = xmlNode.InnerText
            ' Track bar colour text, like the button colours, stays as text until GetColor
            ' converts it when the bar exists.
            m_TRKColors(i) = StringLine
        Next

        'Create Output PictureBoxes  **********************

        'Create a new picture box (Output Picture 1)
        If m_OutAVI(0) Then
            ' Output 0 tests its AVI flag before any file names, so in AVI mode its control is
            ' made even with empty OFF and ON names. Outputs 1 to 7 test the names first and
            ' create nothing when both are empty.
            CreateNewAVI(m_aviOut0, Nothing, "Output", 0)
            ' m_OutUsed is set only where a control is made. A slot without one keeps whatever
            ' value it already had, because nothing here resets it.
            m_OutUsed(0) = True
            ' These lines set the size and position of m_aviOut0 straight after CreateNewAVI, so
            ' they depend on that call leaving a control in the field.
            m_aviOut0.Width = PCTOutDetails(0, 0)
            m_aviOut0.Height = PCTOutDetails(0, 1)
            m_aviOut0.Left = PCTOutDetails(0, 2)
            m_aviOut0.Top = PCTOutDetails(0, 3)
            If m_pctFileNames(0 + 9, 0) <> "" Then
                ' Only the OFF name in column 0 is passed to Open; the ON name is not used for an
                ' AVI output here.
                m_aviOut0.Open(gWorkingFolder & "\" & m_pctFileNames(0 + 9, 0))
            End If
        Else
            If (m_pctFileNames(0 + 9, 0) <> "") Or (m_pctFileNames(0 + 9, 1) <> "") Then
                ' A picture box is made when either state has an image, but only the OFF image is
                ' shown now. With only an ON name, the box starts empty.
                CreateNewPCT(m_pctOut0, Nothing, "Output", 0)
                m_OutUsed(0) = True
                m_pctOut0.Width = PCTOutDetails(0, 0)
                m_pctOut0.Height = PCTOutDetails(0, 1)
                m_pctOut0.Left = PCTOutDetails(0, 2)
                m_pctOut0.Top = PCTOutDetails(0, 3)
                If m_pctFileNames(0 + 9, 0) <> "" Then
                    ' The path is formed with Path.Combine, while the existence check used folder
                    ' & "\" & name. For a plain relative name, both refer to the same file.
                    m_pctOut0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(0 + 9, 0)))
                End If
            End If
        End If

        'Create a new picture box (Output Picture 2)
        If (m_pctFileNames(1 + 9, 0) <> "") Or (m_pctFileNames(1 + 9, 1) <> "") Then
            ' Output 1 reads row 1 + 9 = 10. The AVI choice is made only after one of its names is
            ' found to be non-empty.
            If m_OutAVI(1) Then
                CreateNewAVI(m_aviOut1, Nothing, "Output", 1)
                m_OutUsed(1) = True
                m_aviOut1.Width = PCTOutDetails(1, 0)
                m_aviOut1.Height = PCTOutDetails(1, 1)
                m_aviOut1.Left = PCTOutDetails(1, 2)
                m_aviOut1.Top = PCTOutDetails(1, 3)
                If m_pctFileNames(1 + 9, 0) <> "" Then
                    m_aviOut1.Open(gWorkingFolder & "\" & m_pctFileNames(1 + 9, 0))
                End If
            Else
                CreateNewPCT(m_pctOut1, Nothing, "Output", 1)
                m_OutUsed(1) = True
                m_pctOut1.Width = PCTOutDetails(1, 0)
                m_pctOut1.Height = PCTOutDetails(1, 1)
                m_pctOut1.Left = PCTOutDetails(1, 2)
                m_pctOut1.Top = PCTOutDetails(1, 3)
                If m_pctFileNames(1 + 9, 0) <> "" Then
                    m_pctOut1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(1 + 9, 0)))
                End If
            End If
        End If

        'Create a new picture box (Output Picture 3)
        If (m_pctFileNames(2 + 9, 0) <> "") Or (m_pctFileNames(2 + 9, 1) <> "") Then
            If m_OutAVI(2) Then
                CreateNewAVI(m_aviOut2, Nothing, "Output", 2)
                m_OutUsed(2) = True
                m_aviOut2.Width = PCTOutDetails(2, 0)
                m_aviOut2.Height = PCTOutDetails(2, 1)
                m_aviOut2.Left = PCTOutDetails(2, 2)
                m_aviOut2.Top = PCTOutDetails(2, 3)
                ' When only the ON name is set, the AVI control is still created and placed, but
                ' nothing is opened in it.
                If m_pctFileNames(2 + 9, 0) <> "" Then
                    m_aviOut2.Open(gWorkingFolder & "\" & m_pctFileNames(2 + 9, 0))
                End If
            Else
                CreateNewPCT(m_pctOut2, Nothing, "Output", 2)
                m_OutUsed(2) = True
                m_pctOut2.Width = PCTOutDetails(2, 0)
                m_pctOut2.Height = PCTOutDetails(2, 1)
                m_pctOut2.Left = PCTOutDetails(2, 2)
                m_pctOut2.Top = PCTOutDetails(2, 3)
                If m_pctFileNames(2 + 9, 0) <> "" Then
                    m_pctOut2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(2 + 9, 0)))
                End If
            End If
        End If

        'Create a new picture box (Output Picture 4)
        If (m_pctFileNames(3 + 9, 0) <> "") Or (m_pctFileNames(3 + 9, 1) <> "") Then
            If m_OutAVI(3) Then
                CreateNewAVI(m_aviOut3, Nothing, "Output", 3)
                m_OutUsed(3) = True
                m_aviOut3.Width = PCTOutDetails(3, 0)
                m_aviOut3.Height = PCTOutDetails(3, 1)
                m_aviOut3.Left = PCTOutDetails(3, 2)
                m_aviOut3.Top = PCTOutDetails(3, 3)
                If m_pctFileNames(3 + 9, 0) <> "" Then
                    m_aviOut3.Open(gWorkingFolder & "\" & m_pctFileNames(3 + 9, 0))
                End If
            Else
                CreateNewPCT(m_pctOut3, Nothing, "Output", 3)
                m_OutUsed(3) = True
                m_pctOut3.Width = PCTOutDetails(3, 0)
                m_pctOut3.Height = PCTOutDetails(3, 1)
                m_pctOut3.Left = PCTOutDetails(3, 2)
                m_pctOut3.Top = PCTOutDetails(3, 3)
                If m_pctFileNames(3 + 9, 0) <> "" Then
                    m_pctOut3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(3 + 9, 0)))
                End If
            End If
        End If

        'Create a new picture box (Output Picture 5)
        If (m_pctFileNames(4 + 9, 0) <> "") Or (m_pctFileNames(4 + 9, 1) <> "") Then
            If m_OutAVI(4) Then
                CreateNewAVI(m_aviOut4, Nothing, "Output", 4)
                m_OutUsed(4) = True
                m_aviOut4.Width = PCTOutDetails(4, 0)
                m_aviOut4.Height = PCTOutDetails(4, 1)
                m_aviOut4.Left = PCTOutDetails(4, 2)
                m_aviOut4.Top = PCTOutDetails(4, 3)
                If m_pctFileNames(4 + 9, 0) <> "" Then
                    m_aviOut4.Open(gWorkingFolder & "\" & m_pctFileNames(4 + 9, 0))
                End If
            Else
                CreateNewPCT(m_pctOut4, Nothing, "Output", 4)
                m_OutUsed(4) = True
                m_pctOut4.Width = PCTOutDetails(4, 0)
                m_pctOut4.Height = PCTOutDetails(4, 1)
                m_pctOut4.Left = PCTOutDetails(4, 2)
                m_pctOut4.Top = PCTOutDetails(4, 3)
                If m_pctFileNames(4 + 9, 0) <> "" Then
                    m_pctOut4.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(4 + 9, 0)))
                End If
            End If
        End If

        'Create a new picture box (Output Picture 6)
        If (m_pctFileNames(5 + 9, 0) <> "") Or (m_pctFileNames(5 + 9, 1) <> "") Then
            If m_OutAVI(5) Then
                CreateNewAVI(m_aviOut5, Nothing, "Output", 5)
                m_OutUsed(5) = True
                m_aviOut5.Width = PCTOutDetails(5, 0)
                m_aviOut5.Height = PCTOutDetails(5, 1)
                m_aviOut5.Left = PCTOutDetails(5, 2)
                m_aviOut5.Top = PCTOutDetails(5, 3)
                If m_pctFileNames(5 + 9, 0) <> "" Then
                    m_aviOut5.Open(gWorkingFolder & "\" & m_pctFileNames(5 + 9, 0))
                End If
            Else
                CreateNewPCT(m_pctOut5, Nothing, "Output", 5)
                m_OutUsed(5) = True
                m_pctOut5.Width = PCTOutDetails(5, 0)
                m_pctOut5.Height = PCTOutDetails(5, 1)
                m_pctOut5.Left = PCTOutDetails(5, 2)
                m_pctOut5.Top = PCTOutDetails(5, 3)
                If m_pctFileNames(5 + 9, 0) <> "" Then
                    m_pctOut5.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(5 + 9, 0)))
                End If
            End If
        End If

        'Create a new picture box (Output Picture 7)
        If (m_pctFileNames(6 + 9, 0) <> "") Or (m_pctFileNames(6 + 9, 1) <> "") Then
            ' Output 6 reads row 15, and its placement comes from PCTOutDetails(6, 0 to 3), filled
            ' in the first loop.
            If m_OutAVI(6) Then
                CreateNewAVI(m_aviOut6, Nothing, "Output", 6)
                m_OutUsed(6) = True
                m_aviOut6.Width = PCTOutDetails(6, 0)
                m_aviOut6.Height = PCTOutDetails(6, 1)
                m_aviOut6.Left = PCTOutDetails(6, 2)
                m_aviOut6.Top = PCTOutDetails(6, 3)
                If m_pctFileNames(6 + 9, 0) <> "" Then
                    m_aviOut6.Open(gWorkingFolder & "\" & m_pctFileNames(6 + 9, 0))
                End If
            Else
                CreateNewPCT(m_pctOut6, Nothing, "Output", 6)
                m_OutUsed(6) = True
                m_pctOut6.Width = PCTOutDetails(6, 0)
                m_pctOut6.Height = PCTOutDetails(6, 1)
                m_pctOut6.Left = PCTOutDetails(6, 2)
                m_pctOut6.Top = PCTOutDetails(6, 3)
                If m_pctFileNames(6 + 9, 0) <> "" Then
                    m_pctOut6.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(6 + 9, 0)))
                End If
            End If
        End If

        'Create a new picture box (Output Picture 8)
        If (m_pctFileNames(7 + 9, 0) <> "") Or (m_pctFileNames(7 + 9, 1) <> "") Then
            If m_OutAVI(7) Then
                CreateNewAVI(m_aviOut7, Nothing, "Output", 7)
                m_OutUsed(7) = True
                m_aviOut7.Width = PCTOutDetails(7, 0)
                m_aviOut7.Height = PCTOutDetails(7, 1)
                m_aviOut7.Left = PCTOutDetails(7, 2)
                m_aviOut7.Top = PCTOutDetails(7, 3)
                If m_pctFileNames(7 + 9, 0) <> "" Then
                    m_aviOut7.Open(gWorkingFolder & "\" & m_pctFileNames(7 + 9, 0))
                End If
            Else
                CreateNewPCT(m_pctOut7, Nothing, "Output", 7)
                m_OutUsed(7) = True
                m_pctOut7.Width = PCTOutDetails(7, 0)
                m_pctOut7.Height = PCTOutDetails(7, 1)
                m_pctOut7.Left = PCTOutDetails(7, 2)
                m_pctOut7.Top = PCTOutDetails(7, 3)
                If m_pctFileNames(7 + 9, 0) <> "" Then
                    m_pctOut7.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(7 + 9, 0)))
                End If
            End If
        End If

        'Create Motor Feedback PictureBoxes   **********************

        'Create a new picture box (MotorAction0)
        If (m_pctFileNames(0 + 17, 0) <> "") Or (m_pctFileNames(0 + 17, 1) <> "") Then
            ' Motor rows are 17 to 20, and only columns 0 and 1 decide whether a box is made. A
            ' motor with images only in columns 2 and 3 gets no picture box, and its m_MotorUsed
            ' entry is left unchanged.
            CreateNewPCT(m_pctMot0, Nothing, "Motor", 0)
            m_MotorUsed(0) = True
            m_pctMot0.Width = PCTMotDetails(0, 0)
            m_pctMot0.Height = PCTMotDetails(0, 1)
            m_pctMot0.Left = PCTMotDetails(0, 2)
            m_pctMot0.Top = PCTMotDetails(0, 3)
            If m_pctFileNames(0 + 17, 0) <> "" Then
                ' The box starts with the column 0 image; the names in the other columns are only
                ' kept in m_pctFileNames.
                m_pctMot0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(0 + 17, 0)))
            End If
        End If

        'Create a new picture box (MotorAction1)
        If (m_pctFileNames(1 + 17, 0) <> "") Or (m_pctFileNames(1 + 17, 1) <> "") Then
            CreateNewPCT(m_pctMot1, Nothing, "Motor", 1)
            m_MotorUsed(1) = True
            m_pctMot1.Width = PCTMotDetails(1, 0)
            m_pctMot1.Height = PCTMotDetails(1, 1)
            m_pctMot1.Left = PCTMotDetails(1, 2)
            m_pctMot1.Top = PCTMotDetails(1, 3)
            If m_pctFileNames(1 + 17, 0) <> "" Then
                m_pctMot1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(1 + 17, 0)))
            End If
        End If

        'Create a new picture box (MotorAction2)
        If (m_pctFileNames(2 + 17, 0) <> "") Or (m_pctFileNames(2 + 17, 1) <> "") Then
            ' Motor 2 reads row 2 + 17 = 19 and takes its placement from PCTMotDetails(2, 0 to 3).
            CreateNewPCT(m_pctMot2, Nothing, "Motor", 2)
            m_MotorUsed(2) = True
            m_pctMot2.Width = PCTMotDetails(2, 0)
            m_pctMot2.Height = PCTMotDetails(2, 1)
            m_pctMot2.Left = PCTMotDetails(2, 2)
            m_pctMot2.Top = PCTMotDetails(2, 3)
            If m_pctFileNames(2 + 17, 0) <> "" Then
                m_pctMot2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(2 + 17, 0)))
            End If
        End If

        'Create a new picture box (MotorAction3)
        If (m_pctFileNames(3 + 17, 0) <> "") Or (m_pctFileNames(3 + 17, 1) <> "") Then
            CreateNewPCT(m_pctMot3, Nothing, "Motor", 3)
            m_MotorUsed(3) = True
            m_pctMot3.Width = PCTMotDetails(3, 0)
            m_pctMot3.Height = PCTMotDetails(3, 1)
            m_pctMot3.Left = PCTMotDetails(3, 2)
            m_pctMot3.Top = PCTMotDetails(3, 3)
            If m_pctFileNames(3 + 17, 0) <> "" Then
                m_pctMot3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(3 + 17, 0)))
            End If
        End If

        'Create Input PictureBoxes  **********************

        'Create a new picture box (Input Picture 0)
        If (m_pctFileNames(0 + 1, 0) <> "") Or (m_pctFileNames(0 + 1, 1) <> "") Then
            ' m_InUsed(i) can also be set by the button for the same slot or by a motor feedback
            ' reference, so True does not mean that a picture exists.
            CreateNewPCT(m_pctIn0, Nothing, "Input", 0)
            m_InUsed(0) = True
            m_pctIn0.Width = PCTInDetails(0, 0)
            m_pctIn0.Height = PCTInDetails(0, 1)
            m_pctIn0.Left = PCTInDetails(0, 2)
            m_pctIn0.Top = PCTInDetails(0, 3)
            ' Input slot 0 reads row 0 + 1 = 1, because row 0 belongs to the background. As with
            ' outputs, only the OFF image in column 0 is shown at creation.
            If m_pctFileNames(0 + 1, 0) <> "" Then
                m_pctIn0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(0 + 1, 0)))
            End If
        End If

        'Create a new picture box (Input Picture 1)
        If (m_pctFileNames(1 + 1, 0) <> "") Or (m_pctFileNames(1 + 1, 1) <> "") Then
            CreateNewPCT(m_pctIn1, Nothing, "Input", 1)
            m_InUsed(1) = True
            m_pctIn1.Width = PCTInDetails(1, 0)
            m_pctIn1.Height = PCTInDetails(1, 1)
            m_pctIn1.Left = PCTInDetails(1, 2)
            m_pctIn1.Top = PCTInDetails(1, 3)
            If m_pctFileNames(1 + 1, 0) <> "" Then
                m_pctIn1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(1 + 1, 0)))
            End If
        End If

        'Create a new picture box (Input Picture 2)
        If (m_pctFileNames(2 + 1, 0) <> "") Or (m_pctFileNames(2 + 1, 1) <> "") Then
            CreateNewPCT(m_pctIn2, Nothing, "Input", 2)
            m_InUsed(2) = True
            m_pctIn2.Width = PCTInDetails(2, 0)
            m_pctIn2.Height = PCTInDetails(2, 1)
            m_pctIn2.Left = PCTInDetails(2, 2)
            m_pctIn2.Top = PCTInDetails(2, 3)
            If m_pctFileNames(2 + 1, 0) <> "" Then
                m_pctIn2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(2 + 1, 0)))
            End If
        End If

        'Create a new picture box (Input Picture 3)
        If (m_pctFileNames(3 + 1, 0) <> "") Or (m_pctFileNames(3 + 1, 1) <> "") Then
            CreateNewPCT(m_pctIn3, Nothing, "Input", 3)
            m_InUsed(3) = True
            m_pctIn3.Width = PCTInDetails(3, 0)
            m_pctIn3.Height = PCTInDetails(3, 1)
            m_pctIn3.Left = PCTInDetails(3, 2)
            m_pctIn3.Top = PCTInDetails(3, 3)
            If m_pctFileNames(3 + 1, 0) <> "" Then
                m_pctIn3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(3 + 1, 0)))
            End If
        End If

        'Create a new picture box (Input Picture 4)
        If (m_pctFileNames(4 + 1, 0) <> "") Or (m_pctFileNames(4 + 1, 1) <> "") Then
            CreateNewPCT(m_pctIn4, Nothing, "Input", 4)
            m_InUsed(4) = True
            m_pctIn4.Width = PCTInDetails(4, 0)
            m_pctIn4.Height = PCTInDetails(4, 1)
            m_pctIn4.Left = PCTInDetails(4, 2)
            m_pctIn4.Top = PCTInDetails(4, 3)
            If m_pctFileNames(4 + 1, 0) <> "" Then
                m_pctIn4.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(4 + 1, 0)))
            End If
        End If

        'Create a new picture box (Input Picture 5)
        If (m_pctFileNames(5 + 1, 0) <> "") Or (m_pctFileNames(5 + 1, 1) <> "") Then
            CreateNewPCT(m_pctIn5, Nothing, "Input", 5)
            m_InUsed(5) = True
            m_pctIn5.Width = PCTInDetails(5, 0)
            m_pctIn5.Height = PCTInDetails(5, 1)
            m_pctIn5.Left = PCTInDetails(5, 2)
            m_pctIn5.Top = PCTInDetails(5, 3)
            If m_pctFileNames(5 + 1, 0) <> "" Then
                m_pctIn5.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(5 + 1, 0)))
            End If
        End If

        'Create a new picture box (Input Picture 6)
        If (m_pctFileNames(6 + 1, 0) <> "") Or (m_pctFileNames(6 + 1, 1) <> "") Then
            CreateNewPCT(m_pctIn6, Nothing, "Input", 6)
            m_InUsed(6) = True
            m_pctIn6.Width = PCTInDetails(6, 0)
            m_pctIn6.Height = PCTInDetails(6, 1)
            m_pctIn6.Left = PCTInDetails(6, 2)
            m_pctIn6.Top = PCTInDetails(6, 3)
            If m_pctFileNames(6 + 1, 0) <> "" Then
                m_pctIn6.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(6 + 1, 0)))
            End If
        End If

        'Create a new picture box (Input Picture 7)
        If (m_pctFileNames(7 + 1, 0) <> "") Or (m_pctFileNames(7 + 1, 1) <> "") Then
            CreateNewPCT(m_pctIn7, Nothing, "Input", 7)
            m_InUsed(7) = True
            m_pctIn7.Width = PCTInDetails(7, 0)
            m_pctIn7.Height = PCTInDetails(7, 1)
            m_pctIn7.Left = PCTInDetails(7, 2)
            m_pctIn7.Top = PCTInDetails(7, 3)
            If m_pctFileNames(7 + 1, 0) <> "" Then
                m_pctIn7.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(7 + 1, 0)))
            End If
        End If

        'Create Input Button Controls  **********************

        'Create a new button (Input Button 0)
        If BTNInDetails(0, 0) <> 0 Then
            ' A button is created only when its width is nonzero. This test does not depend on the
            ' picture names, so a slot can have a picture, a button, both or neither.
            CreateNewButton(m_btnIn0, Nothing, 0)
            ' For a slot that already has a picture, this sets a flag that is already True. For a
            ' slot with only a button, this is what marks it as used.
            m_InUsed(0) = True
            m_btnIn0.Width = BTNInDetails(0, 0)
            m_btnIn0.Height = BTNInDetails(0, 1)
            m_btnIn0.Left = BTNInDetails(0, 2)
            m_btnIn0.Top = BTNInDetails(0, 3)
            ' The integer is converted to the FlatStyle enum, where 0 is Flat, 1 Popup, 2 Standard
            ' and 3 System.
            m_btnIn0.FlatStyle = BTNInDetails(0, 4)
            m_btnIn0.ForeColor = GetColor(m_btnColors(0, 0))
            ' Both colours come from the text stored in the first loop, converted here by
            ' GetColor.
            m_btnIn0.BackColor = GetColor(m_btnColors(0, 1))
            m_btnIn0.Text = BTNText(0)
        End If

        'Create a new button (Input Button 1)
        If BTNInDetails(1, 0) <> 0 Then
            CreateNewButton(m_btnIn1, Nothing, 1)
            m_InUsed(1) = True
            m_btnIn1.Width = BTNInDetails(1, 0)
            m_btnIn1.Height = BTNInDetails(1, 1)
            m_btnIn1.Left = BTNInDetails(1, 2)
            m_btnIn1.Top = BTNInDetails(1, 3)
            m_btnIn1.FlatStyle = BTNInDetails(1, 4)
            m_btnIn1.ForeColor = GetColor(m_btnColors(1, 0))
            m_btnIn1.BackColor = GetColor(m_btnColors(1, 1))
            m_btnIn1.Text = BTNText(1)
        End If

        'Create a new button (Input Button 2)
        If BTNInDetails(2, 0) <> 0 Then
            CreateNewButton(m_btnIn2, Nothing, 2)
            m_InUsed(2) = True
            m_btnIn2.Width = BTNInDetails(2, 0)
            m_btnIn2.Height = BTNInDetails(2, 1)
            m_btnIn2.Left = BTNInDetails(2, 2)
            m_btnIn2.Top = BTNInDetails(2, 3)
            m_btnIn2.FlatStyle = BTNInDetails(2, 4)
            m_btnIn2.ForeColor = GetColor(m_btnColors(2, 0))
            m_btnIn2.BackColor = GetColor(m_btnColors(2, 1))
            m_btnIn2.Text = BTNText(2)
        End If

        'Create a new button (Input Button 3)
        If BTNInDetails(3, 0) <> 0 Then
            CreateNewButton(m_btnIn3, Nothing, 3)
            m_InUsed(3) = True
            m_btnIn3.Width = BTNInDetails(3, 0)
            m_btnIn3.Height = BTNInDetails(3, 1)
            m_btnIn3.Left = BTNInDetails(3, 2)
            m_btnIn3.Top = BTNInDetails(3, 3)
            m_btnIn3.FlatStyle = BTNInDetails(3, 4)
            m_btnIn3.ForeColor = GetColor(m_btnColors(3, 0))
            m_btnIn3.BackColor = GetColor(m_btnColors(3, 1))
            m_btnIn3.Text = BTNText(3)
        End If

        'Create a new button (Input Button 4)
        If BTNInDetails(4, 0) <> 0 Then
            CreateNewButton(m_btnIn4, Nothing, 4)
            m_InUsed(4) = True
            m_btnIn4.Width = BTNInDetails(4, 0)
            m_btnIn4.Height = BTNInDetails(4, 1)
            m_btnIn4.Left = BTNInDetails(4, 2)
            m_btnIn4.Top = BTNInDetails(4, 3)
            m_btnIn4.FlatStyle = BTNInDetails(4, 4)
            m_btnIn4.ForeColor = GetColor(m_btnColors(4, 0))
            m_btnIn4.BackColor = GetColor(m_btnColors(4, 1))
            m_btnIn4.Text = BTNText(4)
        End If

        'Create a new button (Input Button 5)
        If BTNInDetails(5, 0) <> 0 Then
            CreateNewButton(m_btnIn5, Nothing, 5)
            m_InUsed(5) = True
            m_btnIn5.Width = BTNInDetails(5, 0)
            m_btnIn5.Height = BTNInDetails(5, 1)
            m_btnIn5.Left = BTNInDetails(5, 2)
            m_btnIn5.Top = BTNInDetails(5, 3)
            m_btnIn5.FlatStyle = BTNInDetails(5, 4)
            m_btnIn5.ForeColor = GetColor(m_btnColors(5, 0))
            m_btnIn5.BackColor = GetColor(m_btnColors(5, 1))
            m_btnIn5.Text = BTNText(5)
        End If

        'Create a new button (Input Button 6)
        If BTNInDetails(6, 0) <> 0 Then
            CreateNewButton(m_btnIn6, Nothing, 6)
            m_InUsed(6) = True
            m_btnIn6.Width = BTNInDetails(6, 0)
            m_btnIn6.Height = BTNInDetails(6, 1)
            m_btnIn6.Left = BTNInDetails(6, 2)
            m_btnIn6.Top = BTNInDetails(6, 3)
            m_btnIn6.FlatStyle = BTNInDetails(6, 4)
            m_btnIn6.ForeColor = GetColor(m_btnColors(6, 0))
            m_btnIn6.BackColor = GetColor(m_btnColors(6, 1))
            m_btnIn6.Text = BTNText(6)
        End If

        'Create a new button (Input Button 7)
        If BTNInDetails(7, 0) <> 0 Then
            CreateNewButton(m_btnIn7, Nothing, 7)
            m_InUsed(7) = True
            m_btnIn7.Width = BTNInDetails(7, 0)
            m_btnIn7.Height = BTNInDetails(7, 1)
            m_btnIn7.Left = BTNInDetails(7, 2)
            m_btnIn7.Top = BTNInDetails(7, 3)
            m_btnIn7.FlatStyle = BTNInDetails(7, 4)
            m_btnIn7.ForeColor = GetColor(m_btnColors(7, 0))
            m_btnIn7.BackColor = GetColor(m_btnColors(7, 1))
            m_btnIn7.Text = BTNText(7)
        End If

        'Create Input Tracker Bar Controls  **********************

        'Create a new tracker bar (Input TRK Bar A0)
        If TRKInDetails(0, 0) <> 0 Then
            ' Track bars mark m_AnaUsed rather than m_InUsed, so their slots 0 to 3 are counted
            ' apart from the eight input slots.
            CreateNewTRK(m_trkA0, Nothing, 0)
            m_AnaUsed(0) = True
            ' The integer is converted to the Orientation enum: 0 is Horizontal and 1 is Vertical.
            ' It is set before the size, because a new Orientation swaps Width and Height.
            m_trkA0.Orientation = TRKInDetails(0, 4)
            m_trkA0.Width = TRKInDetails(0, 0)
            m_trkA0.Height = TRKInDetails(0, 1)
            m_trkA0.Left = TRKInDetails(0, 2)
            m_trkA0.Top = TRKInDetails(0, 3)
            ' The back colour uses m_TRKColors(0), read in the second loop.
            m_trkA0.BackColor = GetColor(m_TRKColors(0))
        End If

        'Create a new tracker bar (Input TRK Bar A1)
        If TRKInDetails(1, 0) <> 0 Then
            CreateNewTRK(m_trkA1, Nothing, 1)
            m_AnaUsed(1) = True
            m_trkA1.Orientation = TRKInDetails(1, 4)
            m_trkA1.Width = TRKInDetails(1, 0)
            m_trkA1.Height = TRKInDetails(1, 1)
            m_trkA1.Left = TRKInDetails(1, 2)
            m_trkA1.Top = TRKInDetails(1, 3)
            m_trkA1.BackColor = GetColor(m_TRKColors(1))
        End If

        'Create a new tracker bar (Input TRK Bar A2)
        If TRKInDetails(2, 0) <> 0 Then
            CreateNewTRK(m_trkA2, Nothing, 2)
            m_AnaUsed(2) = True
            m_trkA2.Orientation = TRKInDetails(2, 4)
            m_trkA2.Width = TRKInDetails(2, 0)
            m_trkA2.Height = TRKInDetails(2, 1)
            m_trkA2.Left = TRKInDetails(2, 2)
            m_trkA2.Top = TRKInDetails(2, 3)
            m_trkA2.BackColor = GetColor(m_TRKColors(2))
        End If

        'Create a new tracker bar (Input TRK Bar A3)
        If TRKInDetails(3, 0) <> 0 Then
            CreateNewTRK(m_trkA3, Nothing, 3)
            m_AnaUsed(3) = True
            m_trkA3.Orientation = TRKInDetails(3, 4)
            m_trkA3.Width = TRKInDetails(3, 0)
            m_trkA3.Height = TRKInDetails(3, 1)
            m_trkA3.Left = TRKInDetails(3, 2)
            m_trkA3.Top = TRKInDetails(3, 3)
            m_trkA3.BackColor = GetColor(m_TRKColors(3))
        End If

        ' These calls run only when every step above has succeeded. An early False return or an
        ' exception during control creation skips them.
        UpdatePreview()
        ClearHighlight()

        ' SetupUndo is called last, after every array and control from the file is in place.
        SetupUndo()
        ' This is the only place the function returns True.
        LoadFile = True

    End Function

End Class
