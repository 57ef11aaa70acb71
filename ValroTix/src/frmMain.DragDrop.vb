' Turns an item dragged onto PictureBox1 into a new control on frmMain_Fill_Panel that is bound to
' a numbered I/O channel. The drop handler reads DragDropImage.Text to decide the kind of control.
' It then picks a free channel number from the usage array for that kind (m_OutUsed, m_MotorUsed,
' m_InUsed or m_AnaUsed) and passes the matching per-number field ByRef to one of the CreateNew
' helpers. Each helper builds the control, sets its tooltip and makes it the current selection.
' GiveFeedback saves the pointer cursor into m_CursorStash during the drag, and the drop handler
' restores it when it resets the drag state.
#Region "Imports"

Imports System.Runtime.InteropServices
Imports AxSHDocVw

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control kind comes from DragDropImage.Text, not from the dropped string, which is only
    ''' tested for presence. m_DropNumber is set elsewhere: it holds the channel of the existing
    ''' control the drop landed on, or -1 for a blank area. If the drop carries no string, no
    ''' control is created, but the cleanup at the end still runs.
    ''' </summary>
    Private Sub picturebox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragDrop

        ' Top-left corner for the new control, in PictureBox1 client coordinates, so that the
        ' control is centred on the drop point.
        Dim newLoc As Point
        ' Shared index for every free-slot search below.
        Dim H As Integer

        ' The wait cursor stays until the end of the handler, where it is replaced by the cursor
        ' saved in m_CursorStash.
        PictureBox1.Cursor = Cursors.WaitCursor

        ' See if we can find a string on the drop.
        If e.Data.GetDataPresent(GetType(System.String)) Then

            ' Clear the PictureBox.
            If Not (DragDropImage Is Nothing) Then
                ' The drag image is hidden before Me.Refresh so that the repaint does not include
                ' it.
                DragDropImage.Hide()
            End If

            ' Make sure that the PictureBox is completely redrawn.
            Me.Refresh()

            ' Draw the drag/drop image into the PictureBox.
            newLoc = PictureBox1.PointToClient(New Point(e.X, e.Y))
            ' "/" is floating-point division, and the result is converted back to Integer on
            ' assignment. A drop at client (200,150) with a 64x32 image gives (168,134). With an
            ' odd width of 65, the shift is 32.5, which rounds to the even value 32.
            newLoc.X -= DragDropImage.Width / 2
            newLoc.Y -= DragDropImage.Height / 2


            ' A Text value that matches none of these labels creates nothing, but the cleanup
            ' below still runs.
            Select Case DragDropImage.Text

                ' Picture outputs and AVI outputs both use m_OutUsed, so together they can hold
                ' at most 8 output numbers.
                Case "Digital Output", "Output Picture"

                    ' -1 means that no output number has been chosen yet. It stays -1 when every
                    ' slot is taken, which leads to the Case Else message.
                    Dim NewOut As Integer = -1

                    ' On this path m_DropNumber is used directly as an index into the 8-element
                    ' m_OutUsed, with no upper-bound check, unlike the motor and track bar cases.
                    If m_DropNumber <> -1 Then    'dropped on preexisting picture/button

                        ' The requested number is taken, so the user is offered a different free
                        ' one instead.
                        If m_OutUsed(m_DropNumber) = True Then

                            ' The scan starts at 0, so the offer is the lowest free number, not
                            ' the next one after m_DropNumber. For example, if m_DropNumber is 5
                            ' and is used, and 0 to 2 are used but 3 is free, Output 3 is offered.
                            For H = 0 To 7    'search for the next available out if the first is taken

                                If m_OutUsed(H) = False Then

                                    NewOut = H

                                    ' Only the first free slot is offered. Answering Yes marks it
                                    ' used. If no slot is free, the loop ends with NewOut still
                                    ' -1.
                                    If MsgBox("Output " & m_DropNumber.ToString & " is already used, do you wish to use" & ControlChars.CrLf & "Output " & NewOut & " instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                                        m_OutUsed(H) = True

                                    Else

                                        ' This Exit Select leaves the outer Select on
                                        ' DragDropImage.Text, not the inner Select on NewOut. So
                                        ' declining creates no control and marks no slot, and
                                        ' control jumps to the Invalidate and the cleanup.
                                        Exit Select

                                    End If

                                    ' Stops after the first free slot, whether the user accepted
                                    ' it or not.
                                    Exit For

                                End If

                            Next H

                        Else    'picture/button is unused

                            ' The control under the drop had an unused number, so that number is
                            ' taken without asking.
                            NewOut = m_DropNumber
                            m_OutUsed(m_DropNumber) = True

                        End If

                    Else   'dropped on blank section of panel

                        ' For a blank area, the lowest free number is taken without any prompt.
                        For H = 0 To 7    'search for the next available out

                            If m_OutUsed(H) = False Then

                                NewOut = H
                                m_OutUsed(H) = True
                                Exit For

                            End If

                        Next H

                    End If

                    ' Each number has its own field, which is passed ByRef so that the helper's
                    ' new control is stored there. m_LastOutClick records the chosen number.
                    Select Case NewOut

                        Case 0

                            m_LastOutClick = 0
                            ' The "Output" type gives the tooltip "Digital Output 0. Double click
                            ' to Edit."
                            CreateNewPCT(m_pctOut0, newLoc, "Output", NewOut)
                            statBar.Text = "Picture Box - Output 0"

                        Case 1

                            m_LastOutClick = 1
                            CreateNewPCT(m_pctOut1, newLoc, "Output", NewOut)
                            statBar.Text = "Picture Box - Output 1"

                        Case 2

                            m_LastOutClick = 2
                            CreateNewPCT(m_pctOut2, newLoc, "Output", NewOut)
                            statBar.Text = "Picture Box - Output 2"

                        Case 3

                            m_LastOutClick = 3
                            CreateNewPCT(m_pctOut3, newLoc, "Output", NewOut)
                            statBar.Text = "Picture Box - Output 3"

                        Case 4

                            m_LastOutClick = 4
                            CreateNewPCT(m_pctOut4, newLoc, "Output", NewOut)
                            statBar.Text = "Picture Box - Output 4"

                        Case 5

                            m_LastOutClick = 5
                            CreateNewPCT(m_pctOut5, newLoc, "Output", NewOut)
                            statBar.Text = "Picture Box - Output 5"

                        Case 6

                            m_LastOutClick = 6
                            CreateNewPCT(m_pctOut6, newLoc, "Output", NewOut)
                            statBar.Text = "Picture Box - Output 6"

                        Case 7

                            m_LastOutClick = 7
                            CreateNewPCT(m_pctOut7, newLoc, "Output", NewOut)
                            statBar.Text = "Picture Box - Output 7"

                        Case Else

                            ' This is reached only when NewOut is still -1, meaning all 8 slots
                            ' are used. Nothing is created, and m_OutUsed is unchanged.
                            MsgBox("You have used all the available Digital Outputs (maximum 8).", MsgBoxStyle.Critical)

                    End Select

                ' This uses the same m_OutUsed as picture outputs, so an AVI cannot take a number
                ' a picture output already holds.
                Case "Output AVI", "Output AVI Animation"

                    ' This is the same selection logic as picture outputs. The created controls go
                    ' into the m_aviOut fields instead.
                    Dim NewOut As Integer = -1

                    If m_DropNumber <> -1 Then    'dropped on preexisting picture/button

                        If m_OutUsed(m_DropNumber) = True Then

                            For H = 0 To 7    'search for the next available out if the first is taken

                                If m_OutUsed(H) = False Then

                                    NewOut = H
                                    If MsgBox("Output " & m_DropNumber.ToString & " is already used, do you wish to use" & ControlChars.CrLf & "Output " & NewOut & " instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                                        m_OutUsed(H) = True

                                    Else

                                        Exit Select

                                    End If

                                    Exit For

                                End If

                            Next H

                        Else    'picture/button is unused

                            NewOut = m_DropNumber
                            m_OutUsed(m_DropNumber) = True

                        End If

                    Else   'dropped on blank section of panel

                        For H = 0 To 7    'search for the next available out

                            If m_OutUsed(H) = False Then

                                NewOut = H
                                m_OutUsed(H) = True
                                Exit For

                            End If

                        Next H

                    End If

                    Select Case NewOut

                        Case 0

                            m_LastOutClick = 0
                            ' CreateNewAVI with type "Output" gives the tooltip "AVI Output n".
                            CreateNewAVI(m_aviOut0, newLoc, "Output", NewOut)
                            statBar.Text = "AVI Box - Output 0"

                        Case 1

                            m_LastOutClick = 1
                            CreateNewAVI(m_aviOut1, newLoc, "Output", NewOut)
                            statBar.Text = "AVI Box - Output 1"

                        Case 2

                            m_LastOutClick = 2
                            CreateNewAVI(m_aviOut2, newLoc, "Output", NewOut)
                            statBar.Text = "AVI Box - Output 2"

                        Case 3

                            m_LastOutClick = 3
                            CreateNewAVI(m_aviOut3, newLoc, "Output", NewOut)
                            statBar.Text = "AVI Box - Output 3"

                        Case 4

                            m_LastOutClick = 4
                            CreateNewAVI(m_aviOut4, newLoc, "Output", NewOut)
                            statBar.Text = "AVI Box - Output 4"

                        Case 5

                            m_LastOutClick = 5
                            CreateNewAVI(m_aviOut5, newLoc, "Output", NewOut)
                            statBar.Text = "AVI Box - Output 5"

                        Case 6

                            m_LastOutClick = 6
                            CreateNewAVI(m_aviOut6, newLoc, "Output", NewOut)
                            statBar.Text = "AVI Box - Output 6"

                        Case 7

                            m_LastOutClick = 7
                            CreateNewAVI(m_aviOut7, newLoc, "Output", NewOut)
                            statBar.Text = "AVI Box - Output 7"

                        Case Else

                            MsgBox("You have used all the available Digital Outputs (maximum 8).", MsgBoxStyle.Critical)

                    End Select

                ' Motors have their own 4-slot array, m_MotorUsed, separate from the digital
                ' outputs.
                Case "Motor Output"

                    Dim NewMotor As Integer = -1

                    ' A drop number of 4 to 7 fails the < 4 test, so it is handled like a
                    ' blank-area drop. For example, dropping on a control numbered 6 takes the
                    ' lowest free motor, without a prompt.
                    If m_DropNumber <> -1 And m_DropNumber < 4 Then    'dropped on preexisting picture/button

                        If m_MotorUsed(m_DropNumber) = True Then

                            For H = 0 To 3    'search for the next available out if the first is taken

                                If m_MotorUsed(H) = False Then

                                    NewMotor = H
                                    If MsgBox("Motor " & m_DropNumber.ToString & " is already used, do you wish to use" & ControlChars.CrLf & "Motor " & NewMotor & " instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                                        m_MotorUsed(H) = True

                                    Else

                                        Exit Select

                                    End If

                                    Exit For

                                End If

                            Next H

                        Else    'picture/button is unused

                            NewMotor = m_DropNumber
                            m_MotorUsed(m_DropNumber) = True

                        End If

                    Else   'dropped on blank section of panel

                        For H = 0 To 3    'search for the next available out

                            If m_MotorUsed(H) = False Then

                                NewMotor = H
                                m_MotorUsed(H) = True
                                Exit For

                            End If

                        Next H

                    End If

                    ' Motor numbers 0 to 3 are shown to the user as letters A to D, both here and
                    ' in the tooltip built by CreateNewPCT.
                    Select Case NewMotor

                        Case 0

                            m_LastMotorClick = 0
                            CreateNewPCT(m_pctMot0, newLoc, "Motor", NewMotor)
                            statBar.Text = "Picture Box - Motor A"

                        Case 1

                            m_LastMotorClick = 1
                            CreateNewPCT(m_pctMot1, newLoc, "Motor", NewMotor)
                            statBar.Text = "Picture Box - Motor B"

                        Case 2

                            m_LastMotorClick = 2
                            CreateNewPCT(m_pctMot2, newLoc, "Motor", NewMotor)
                            statBar.Text = "Picture Box - Motor C"

                        Case 3

                            m_LastMotorClick = 3
                            CreateNewPCT(m_pctMot3, newLoc, "Motor", NewMotor)
                            statBar.Text = "Picture Box - Motor D"

                        Case Else

                            MsgBox("You have used all the available Motor Outputs (maximum 4).", MsgBoxStyle.Critical)

                    End Select

                ' Buttons and input pictures both use m_InUsed, so the 8 digital inputs are
                ' shared between the two kinds.
                Case "Button"

                    ' The selection logic is the same as for outputs, but it uses m_InUsed and the
                    ' m_btnIn fields.
                    Dim NewButt As Integer = -1

                    If m_DropNumber <> -1 Then    'dropped on preexisting picture/button

                        If m_InUsed(m_DropNumber) = True Then

                            For H = 0 To 7    'search for the next available out if the first is taken

                                If m_InUsed(H) = False Then

                                    NewButt = H
                                    If MsgBox("Input " & m_DropNumber.ToString & " is already used, do you wish to use" & ControlChars.CrLf & "Input " & NewButt & " instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                                        m_InUsed(H) = True

                                    Else

                                        Exit Select

                                    End If

                                    Exit For

                                End If

                            Next H

                        Else    'picture/button is unused

                            NewButt = m_DropNumber
                            m_InUsed(m_DropNumber) = True

                        End If

                    Else   'dropped on blank section of panel

                        For H = 0 To 7    'search for the next available out

                            If m_InUsed(H) = False Then

                                NewButt = H
                                m_InUsed(H) = True
                                Exit For

                            End If

                        Next H

                    End If

                    Select Case NewButt

                        Case 0

                            m_LastInClick = 0
                            ' Buttons get their tooltip text from CreateNewButton itself; there is
                            ' no type string.
                            CreateNewButton(m_btnIn0, newLoc, NewButt)
                            statBar.Text = "Button - Input 0"

                        Case 1

                            m_LastInClick = 1
                            CreateNewButton(m_btnIn1, newLoc, NewButt)
                            statBar.Text = "Button - Input 1"

                        Case 2

                            m_LastInClick = 2
                            CreateNewButton(m_btnIn2, newLoc, NewButt)
                            statBar.Text = "Button - Input 2"

                        Case 3

                            m_LastInClick = 3
                            CreateNewButton(m_btnIn3, newLoc, NewButt)
                            statBar.Text = "Button - Input 3"

                        Case 4

                            m_LastInClick = 4
                            CreateNewButton(m_btnIn4, newLoc, NewButt)
                            statBar.Text = "Button - Input 4"

                        Case 5

                            m_LastInClick = 5
                            CreateNewButton(m_btnIn5, newLoc, NewButt)
                            statBar.Text = "Button - Input 5"

                        Case 6

                            m_LastInClick = 6
                            CreateNewButton(m_btnIn6, newLoc, NewButt)
                            statBar.Text = "Button - Input 6"

                        Case 7

                            m_LastInClick = 7
                            CreateNewButton(m_btnIn7, newLoc, NewButt)
                            statBar.Text = "Button - Input 7"

                        Case Else

                            MsgBox("You have used all the available Digital Inputs (maximum 8).", MsgBoxStyle.Critical)

                    End Select

                ' This case shares m_InUsed with buttons. An input picture and a button can never
                ' hold the same input number.
                Case "Input Picture"

                    Dim NewPicture As Integer = -1

                    If m_DropNumber <> -1 Then    'dropped on preexisting picture/button

                        If m_InUsed(m_DropNumber) = True Then

                            For H = 0 To 7    'search for the next available out if the first is taken

                                If m_InUsed(H) = False Then

                                    NewPicture = H
                                    If MsgBox("Input " & m_DropNumber.ToString & " is already used, do you wish to use" & ControlChars.CrLf & "Input " & NewPicture & " instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                                        m_InUsed(H) = True

                                    Else

                                        Exit Select

                                    End If

                                    Exit For

                                End If

                            Next H

                        Else   'picture/button is unused

                            NewPicture = m_DropNumber
                            m_InUsed(m_DropNumber) = True

                        End If

                    Else  'dropped on blank section of panel

                        For H = 0 To 7        'search for the next available out

                            If m_InUsed(H) = False Then

                                NewPicture = H
                                m_InUsed(H) = True
                                Exit For

                            End If

                        Next H

                    End If

                    Select Case NewPicture

                        Case 0

                            m_LastInClick = 0
                            ' The "Input" type gives the tooltip "Digital Input n".
                            CreateNewPCT(m_pctIn0, newLoc, "Input", NewPicture)
                            statBar.Text = "Picture Box - Input 0"

                        Case 1

                            m_LastInClick = 1
                            CreateNewPCT(m_pctIn1, newLoc, "Input", NewPicture)
                            statBar.Text = "Picture Box - Input 1"

                        Case 2

                            m_LastInClick = 2
                            CreateNewPCT(m_pctIn2, newLoc, "Input", NewPicture)
                            statBar.Text = "Picture Box - Input 2"

                        Case 3

                            m_LastInClick = 3
                            CreateNewPCT(m_pctIn3, newLoc, "Input", NewPicture)
                            statBar.Text = "Picture Box - Input 3"

                        Case 4

                            m_LastInClick = 4
                            CreateNewPCT(m_pctIn4, newLoc, "Input", NewPicture)
                            statBar.Text = "Picture Box - Input 4"

                        Case 5

                            m_LastInClick = 5
                            CreateNewPCT(m_pctIn5, newLoc, "Input", NewPicture)
                            statBar.Text = "Picture Box - Input 5"

                        Case 6

                            m_LastInClick = 6
                            CreateNewPCT(m_pctIn6, newLoc, "Input", NewPicture)
                            statBar.Text = "Picture Box - Input 6"

                        Case 7

                            m_LastInClick = 7
                            CreateNewPCT(m_pctIn7, newLoc, "Input", NewPicture)
                            statBar.Text = "Picture Box - Input 7"

                        Case Else

                            MsgBox("You have used all the available Digital Inputs (maximum 8).", MsgBoxStyle.Critical)

                    End Select

                ' Track bars use their own 4-slot array, m_AnaUsed, and the m_trkA fields.
                Case "Track Bar"

                    Dim NewAna As Integer = -1

                    ' As with motors, a drop number of 4 or more is handled like a blank-area
                    ' drop.
                    If m_DropNumber <> -1 And m_DropNumber < 4 Then    'dropped on preexisting picture/button

                        If m_AnaUsed(m_DropNumber) = True Then

                            For H = 0 To 3    'search for the next available out if the first is taken

                                If m_AnaUsed(H) = False Then

                                    NewAna = H
                                    If MsgBox("Analogue Input " & m_DropNumber.ToString & " is already used, do you wish to use" & ControlChars.CrLf & "Analogue Input " & NewAna & " instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                                        m_AnaUsed(H) = True

                                    Else

                                        Exit Select

                                    End If

                                    Exit For

                                End If

                            Next H

                        Else   'picture/button is unused

                            NewAna = m_DropNumber
                            m_AnaUsed(m_DropNumber) = True

                        End If

                    Else  'dropped on blank section of panel

                        For H = 0 To 3    'search for the next available track

                            If m_AnaUsed(H) = False Then

                                NewAna = H
                                m_AnaUsed(H) = True
                                Exit For

                            End If

                        Next H

                    End If

                    ' Analogue input numbers are shown with an "A" prefix, giving A0 to A3.
                    Select Case NewAna

                        Case 0

                            m_LastAnaClick = 0
                            ' CreateNewTRK also calls UpdatePreview, which the other helpers do
                            ' not.
                            CreateNewTRK(m_trkA0, newLoc, NewAna)
                            statBar.Text = "Track Bar - Analogue Input A0"

                        Case 1

                            m_LastAnaClick = 1
                            CreateNewTRK(m_trkA1, newLoc, NewAna)
                            statBar.Text = "Track Bar - Analogue Input A1"

                        Case 2

                            m_LastAnaClick = 2
                            CreateNewTRK(m_trkA2, newLoc, NewAna)
                            statBar.Text = "Track Bar - Analogue Input A2"

                        Case 3

                            m_LastAnaClick = 3
                            CreateNewTRK(m_trkA3, newLoc, NewAna)
                            statBar.Text = "Track Bar - Analogue Input A3"

                        Case Else

                            MsgBox("You have used all the available Analogue Inputs (maximum 4).", MsgBoxStyle.Critical)

                    End Select

            End Select

            'Make the PictureBox redraw itself.
            PictureBox1.Invalidate()

        End If

        ' Clear the dragging variables.
        DragDrop_BoxFromMouseDown = Rectangle.Empty
        ' The cleanup runs for every drop, including one with no string data and one the user
        ' declined.
        m_fContinueDrag = False
        ' This is reset so that the next drop is treated as a blank-area drop unless m_DropNumber
        ' is set again.
        m_DropNumber = -1

        'Reset the cursor for all.
        DragDropImage.Dispose()
        ' Setting this to Nothing means the next drag has to create a new DragDropImage before its
        ' Width or Text are read.
        DragDropImage = Nothing

        ' Removes every child control of PictureBox1. The new controls were added to
        ' frmMain_Fill_Panel, so they are not affected.
        PictureBox1.Controls.Clear()
        ' Restores the cursor that GiveFeedback saved. If GiveFeedback never ran during this drag,
        ' whatever m_CursorStash last held is used.
        PictureBox1.Cursor = m_CursorStash
        ' Marks the layout as changed on every drop, even when no control was created.
        SetDirty()

    End Sub

    ''' <summary>
    ''' Creates a digital-input button at Location and stores it in the caller's field through
    ''' ByRef. It becomes the last-clicked control, and the other last-clicked fields are cleared so
    ''' that only one selection stays active.
    ''' </summary>
    Private Sub CreateNewButton(ByRef NewButton As Button, ByVal Location As Point, ByVal Number As Integer)

        NewButton = New Button
        NewButton.Location = Location
        ' Keeps the new button out of the form's tab order.
        NewButton.TabStop = False
        frmMain_Fill_Panel.Controls.Add(NewButton)
        NewButton.Visible = True
        ' Places the new button above the controls already on the panel, so it is not hidden under
        ' an earlier one.
        NewButton.BringToFront()
        ToolTip1.SetToolTip(NewButton, "Digital Input " & Number & ". Double click to Edit.")
        ' m_btnMouseDown holds the new button only until the end of this method, around the
        ' Invalidate below.
        m_btnMouseDown = NewButton
        m_pctLastMouseClick = Nothing
        m_btnLastMouseClick = NewButton
        m_TrkLastMouseClick = Nothing
        m_aviLastMouseClick = Nothing
        ' Buttons and track bars call ClearHighlight. Picture boxes and animations instead set
        ' m_BorderSize and m_BorderPos to their own bounds.
        ClearHighlight()
        PictureBox1.Invalidate()
        m_btnMouseDown = Nothing

    End Sub

    ''' <summary>
    ''' Creates a picture box at Location and stores it in the caller's field through ByRef. Type
    ''' picks the tooltip text: "Motor" turns Number 0 to 3 into A to D, while "Input" and "Output"
    ''' show the number itself.
    ''' </summary>
    Private Sub CreateNewPCT(ByRef PictureBox As PictureBox, ByVal Location As Point, ByVal Type As String, ByVal Number As Integer)

        Dim MotorLetter As String

        PictureBox = New PictureBox

        ' StretchImage scales whatever image is assigned later to fit the control's size.
        PictureBox.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox.Location = Location
        frmMain_Fill_Panel.Controls.Add(PictureBox)
        PictureBox.Visible = True
        PictureBox.BringToFront()

        ' A Type other than these three labels leaves the new picture box with no tooltip.
        Select Case Type

            Case "Motor"

                ' If Number is not 0 to 3, MotorLetter stays Nothing and the tooltip reads "Motor .
                ' Double click to Edit."
                Select Case Number

                    Case 0

                        MotorLetter = "A"

                    Case 1

                        MotorLetter = "B"

                    Case 2

                        MotorLetter = "C"

                    Case 3

                        MotorLetter = "D"

                End Select

                ToolTip1.SetToolTip(PictureBox, "Motor " & MotorLetter & ". Double click to Edit.")

            Case "Input"

                ToolTip1.SetToolTip(PictureBox, "Digital Input " & Number & ". Double click to Edit.")

            Case "Output"

                ToolTip1.SetToolTip(PictureBox, "Digital Output " & Number & ". Double click to Edit.")

        End Select

        ' The new picture box becomes the only last-clicked control. Its size and location are
        ' read through m_pctMouseDown into the border fields before that field is cleared again.
        m_pctMouseDown = PictureBox
        m_pctLastMouseClick = PictureBox
        m_btnLastMouseClick = Nothing
        m_TrkLastMouseClick = Nothing
        m_aviLastMouseClick = Nothing
        m_BorderSize = m_pctMouseDown.Size
        m_BorderPos = m_pctMouseDown.Location
        PictureBox1.Invalidate()
        m_pctMouseDown = Nothing

    End Sub

    ''' <summary>
    ''' Creates an ActiveX animation control and stores it in the caller's field through ByRef. The
    ''' drop handler only passes "Output", which gives the tooltip "AVI Output n". The "Motor" and
    ''' "Input" branches follow CreateNewPCT.
    ''' </summary>
    Private Sub CreateNewAVI(ByRef Animation As AxMSComCtl2.AxAnimation, ByVal Location As Point, ByVal Type As String, ByVal Number As Integer)

        Dim MotorLetter As String

        ' AxAnimation is the Windows Forms wrapper around the ActiveX animation control.
        Animation = New AxMSComCtl2.AxAnimation

        Animation.Location = Location
        frmMain_Fill_Panel.Controls.Add(Animation)
        Animation.Visible = True
        Animation.BringToFront()

        Select Case Type

            Case "Motor"

                ' If Number is not 0 to 3, MotorLetter stays Nothing and the motor tooltip has no
                ' letter.
                Select Case Number

                    Case 0

                        MotorLetter = "A"

                    Case 1

                        MotorLetter = "B"

                    Case 2

                        MotorLetter = "C"

                    Case 3

                        MotorLetter = "D"

                End Select

                ToolTip1.SetToolTip(Animation, "Motor " & MotorLetter & ". Double click to Edit.")

            Case "Input"

                ToolTip1.SetToolTip(Animation, "Digital Input " & Number & ". Double click to Edit.")

            Case "Output"

                ToolTip1.SetToolTip(Animation, "AVI Output " & Number & ". Double click to Edit.")

        End Select

        ' The new animation becomes the only last-clicked control, and its bounds go into
        ' m_BorderSize and m_BorderPos.
        m_pctLastMouseClick = Nothing
        m_aviMouseDown = Animation
        m_aviLastMouseClick = Animation
        m_btnLastMouseClick = Nothing
        m_TrkLastMouseClick = Nothing
        m_BorderSize = m_aviMouseDown.Size
        m_BorderPos = m_aviMouseDown.Location
        PictureBox1.Invalidate()
        m_aviMouseDown = Nothing

    End Sub

    ''' <summary>
    ''' Creates a track bar for an analogue input and stores it in the caller's field through ByRef.
    ''' It then clears the highlight and refreshes the preview.
    ''' </summary>
    Private Sub CreateNewTRK(ByRef TrackBar As TrackBar, ByVal Location As Point, ByVal Number As Integer)

        TrackBar = New System.Windows.Forms.TrackBar
        TrackBar.TabStop = False
        ' With AutoSize off, the track bar's height can be set freely instead of staying at its
        ' fixed default height.
        TrackBar.AutoSize = False
        TrackBar.Location = Location
        frmMain_Fill_Panel.Controls.Add(TrackBar)
        TrackBar.Visible = True
        TrackBar.BringToFront()
        ' The number is shown as "A" plus the number, for example "Analogue Input A2".
        ToolTip1.SetToolTip(TrackBar, "Analogue Input A" & Number & ". Double click to Edit.")
        m_TrkMouseDown = TrackBar
        m_pctLastMouseClick = Nothing
        m_btnLastMouseClick = Nothing
        ' The new track bar becomes the only last-clicked control; the other last-clicked fields
        ' are cleared.
        m_TrkLastMouseClick = TrackBar
        m_aviLastMouseClick = Nothing
        ClearHighlight()
        PictureBox1.Invalidate()
        m_TrkMouseDown = Nothing
        ' Among these helpers, only the track bar path calls UpdatePreview.
        UpdatePreview()

    End Sub

    ''' <summary>
    ''' Leaving PictureBox1 during a drag does not restore the cursor or clear the drag state; only
    ''' the DragDrop handler does that.
    ''' </summary>
    Private Sub picturebox1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DragLeave

    End Sub

    ''' <summary>
    ''' Raised repeatedly while the drag is in progress. It replaces the standard drag cursors with
    ''' the hand cursor over PictureBox1.
    ''' </summary>
    Private Sub picturebox1_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles PictureBox1.GiveFeedback

        'If the target is willing to accept my data change cursor.
        e.UseDefaultCursors = False
        ' The check stops later calls from overwriting the saved cursor with Hand. Without it, the
        ' cursor restored at drop time would stay as the hand.
        If PictureBox1.Cursor IsNot Cursors.Hand Then
            m_CursorStash = PictureBox1.Cursor
            PictureBox1.Cursor = Cursors.Hand
        End If

    End Sub

End Class
