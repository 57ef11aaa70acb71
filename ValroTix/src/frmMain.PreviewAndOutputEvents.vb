' Refreshes the preview picture boxes from the image file names held in m_pctFileNames and handles
' the mouse events of output picture boxes 0 to 5. UpdatePreview walks rows 1 to 8 (inputs) and
' rows 9 to 16 (outputs), each with two state columns, then rows 17 to 20 (motors) with four
' columns. Each name is loaded relative to gWorkingFolder, or the box is cleared. It ends by
' tinting each input's two boxes with that input's button colour. Each output box's MouseDown
' records which output was pressed, clears the input and motor markers, updates the status bar and
' hands off to HandlePCTMouseDown. MouseMove goes to MovePct and MouseUp clears m_pctMouseDown.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinToolbars


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Preview Mode"
    ''' <summary>
    ''' Rebuilds the previews from m_pctFileNames on each call, so it can run after any change to
    ''' the names. Blank or missing entries normally leave the box empty rather than showing an old
    ''' picture; the exceptions are noted below.
    ''' </summary>
    Private Sub UpdatePreview()
        ' lPtr is the zero-based slot 0 to 7; the file-name rows are offset from it, +1 for inputs
        ' and +9 for outputs.
        Dim lPtr As Integer
        ' The handler is armed for the whole sub, so a load error in the inputs, outputs or motors
        ' is resumed.
        On Error GoTo ErrH

        ' Each pass handles input lPtr and output lPtr together; for example lPtr = 3 reads row 4
        ' for input 3 and row 12 for output 3.
        For lPtr = 0 To 7
            ' In VB, comparing a String to Nothing with = is also True for an empty string, so a
            ' blank first-state name clears both boxes of this input. The second state is looked
            ' at only when the first is set.
            If m_pctFileNames(lPtr + 1, 0) = Nothing Or m_pctFileNames(lPtr + 1, 0) = "" Then

                ' The picture boxes are separate controls, not an array, so each slot needs its
                ' own Case; adding a slot means extending every one of these Select blocks.
                Select Case lPtr
                    Case 0
                        pctI0S0.Image = Nothing
                    Case 1
                        pctI1S0.Image = Nothing
                    Case 2
                        pctI2S0.Image = Nothing
                    Case 3
                        pctI3S0.Image = Nothing
                    Case 4
                        pctI4S0.Image = Nothing
                    Case 5
                        pctI5S0.Image = Nothing
                    Case 6
                        pctI6S0.Image = Nothing
                    Case 7
                        pctI7S0.Image = Nothing
                End Select

                ' Second Select empties the S1 box of the same slot, so a blank first state leaves
                ' the input with no picture in either state.
                Select Case lPtr
                    Case 0
                        pctI0S1.Image = Nothing
                    Case 1
                        pctI1S1.Image = Nothing
                    Case 2
                        pctI2S1.Image = Nothing
                    Case 3
                        pctI3S1.Image = Nothing
                    Case 4
                        pctI4S1.Image = Nothing
                    Case 5
                        pctI5S1.Image = Nothing
                    Case 6
                        pctI6S1.Image = Nothing
                    Case 7
                        pctI7S1.Image = Nothing
                End Select
            Else
                ' The name must refer to an existing file in gWorkingFolder; a name whose file is
                ' gone clears the box instead of reaching Image.FromFile.
                If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(lPtr + 1, 0)) Then
                    Select Case lPtr
                        Case 0
                            ' Image.FromFile keeps the source file locked until the Image is
                            ' disposed.
                            pctI0S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 0)))
                        Case 1
                            pctI1S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 0)))
                        Case 2
                            pctI2S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 0)))
                        Case 3
                            pctI3S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 0)))
                        Case 4
                            pctI4S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 0)))
                        Case 5
                            pctI5S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 0)))
                        Case 6
                            pctI6S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 0)))
                        Case 7
                            pctI7S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 0)))
                    End Select
                Else
                    ' Name is set but the file does not exist, so only the first-state box is
                    ' emptied and the second state is still checked below.
                    Select Case lPtr
                        Case 0
                            pctI0S0.Image = Nothing
                        Case 1
                            pctI1S0.Image = Nothing
                        Case 2
                            pctI2S0.Image = Nothing
                        Case 3
                            pctI3S0.Image = Nothing
                        Case 4
                            pctI4S0.Image = Nothing
                        Case 5
                            pctI5S0.Image = Nothing
                        Case 6
                            pctI6S0.Image = Nothing
                        Case 7
                            pctI7S0.Image = Nothing
                    End Select
                End If

                ' <> Nothing is False for an empty string too, so a blank second-state name leaves
                ' the S1 box exactly as it was rather than clearing it.
                If m_pctFileNames(lPtr + 1, 1) <> Nothing Then
                    ' Same existence check as the first state, with column 1 of the same row.
                    If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(lPtr + 1, 1)) Then
                        Select Case lPtr
                            Case 0
                                pctI0S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 1)))
                            Case 1
                                pctI1S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 1)))
                            Case 2
                                pctI2S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 1)))
                            Case 3
                                pctI3S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 1)))
                            Case 4
                                pctI4S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 1)))
                            Case 5
                                pctI5S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 1)))
                            Case 6
                                pctI6S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 1)))
                            Case 7
                                pctI7S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 1, 1)))
                        End Select
                    Else
                        ' Second-state file is missing, so its box is cleared while the
                        ' first-state box keeps whatever was loaded above.
                        Select Case lPtr
                            Case 0
                                pctI0S1.Image = Nothing
                            Case 1
                                pctI1S1.Image = Nothing
                            Case 2
                                pctI2S1.Image = Nothing
                            Case 3
                                pctI3S1.Image = Nothing
                            Case 4
                                pctI4S1.Image = Nothing
                            Case 5
                                pctI5S1.Image = Nothing
                            Case 6
                                pctI6S1.Image = Nothing
                            Case 7
                                pctI7S1.Image = Nothing
                        End Select
                    End If

                End If

            End If


            ' Outputs use rows 9 to 16; a blank first-state name clears both output boxes, the two
            ' assignments sharing one line per case.
            If m_pctFileNames(lPtr + 9, 0) = Nothing Or m_pctFileNames(lPtr + 9, 0) = "" Then               'Output

                Select Case lPtr
                    Case 0
                        pctO0S0.Image = Nothing : pctO0S1.Image = Nothing
                    Case 1
                        pctO1S0.Image = Nothing : pctO1S1.Image = Nothing
                    Case 2
                        pctO2S0.Image = Nothing : pctO2S1.Image = Nothing
                    Case 3
                        pctO3S0.Image = Nothing : pctO3S1.Image = Nothing
                    Case 4
                        pctO4S0.Image = Nothing : pctO4S1.Image = Nothing
                    Case 5
                        pctO5S0.Image = Nothing : pctO5S1.Image = Nothing
                    Case 6
                        pctO6S0.Image = Nothing : pctO6S1.Image = Nothing
                    Case 7
                        pctO7S0.Image = Nothing : pctO7S1.Image = Nothing
                End Select
            Else

                ' The output file must exist before the extension is checked; a missing file falls
                ' through to the Else that clears the box.
                If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(lPtr + 9, 0)) Then
                    'We can't preview an AVI in a Picture box.
                    If LCase(gWorkingFolder & "\" & m_pctFileNames(lPtr + 9, 0)).EndsWith("avi") Then
                        ' LCase makes the extension test case-insensitive, so a name such as
                        ' Clip.AVI also leaves the box empty instead of going to Image.FromFile.
                        Select Case lPtr
                            Case 0
                                pctO0S0.Image = Nothing
                            Case 1
                                pctO1S0.Image = Nothing
                            Case 2
                                pctO2S0.Image = Nothing
                            Case 3
                                pctO3S0.Image = Nothing
                            Case 4
                                pctO4S0.Image = Nothing
                            Case 5
                                pctO5S0.Image = Nothing
                            Case 6
                                pctO6S0.Image = Nothing
                            Case 7
                                pctO7S0.Image = Nothing
                        End Select
                    Else
                        ' Any other extension is handed to Image.FromFile. If the file cannot be
                        ' read as an image, the call raises an error and ErrH resumes after this
                        ' Select with the box left as it was.
                        Select Case lPtr
                            Case 0
                                pctO0S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 0)))
                            Case 1
                                pctO1S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 0)))
                            Case 2
                                pctO2S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 0)))
                            Case 3
                                pctO3S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 0)))
                            Case 4
                                pctO4S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 0)))
                            Case 5
                                pctO5S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 0)))
                            Case 6
                                pctO6S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 0)))
                            Case 7
                                pctO7S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 0)))
                        End Select
                    End If
                Else
                    ' First-state output file does not exist, so its box is emptied; the second
                    ' state is still evaluated afterwards.
                    Select Case lPtr
                        Case 0
                            pctO0S0.Image = Nothing
                        Case 1
                            pctO1S0.Image = Nothing
                        Case 2
                            pctO2S0.Image = Nothing
                        Case 3
                            pctO3S0.Image = Nothing
                        Case 4
                            pctO4S0.Image = Nothing
                        Case 5
                            pctO5S0.Image = Nothing
                        Case 6
                            pctO6S0.Image = Nothing
                        Case 7
                            pctO7S0.Image = Nothing
                    End Select
                End If

                ' As with inputs, an empty or unset second-state name leaves the output's S1 box
                ' untouched.
                If m_pctFileNames(lPtr + 9, 1) <> Nothing Then
                    If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(lPtr + 9, 1)) Then
                        'We can't preview an AVI in a Picture box.
                        If LCase(gWorkingFolder & "\" & m_pctFileNames(lPtr + 9, 1)).EndsWith("avi") Then
                            ' An AVI second state is not loaded either; the box is cleared so it
                            ' shows nothing rather than raising a load error.
                            Select Case lPtr
                                Case 0
                                    pctO0S1.Image = Nothing
                                Case 1
                                    pctO1S1.Image = Nothing
                                Case 2
                                    pctO2S1.Image = Nothing
                                Case 3
                                    pctO3S1.Image = Nothing
                                Case 4
                                    pctO4S1.Image = Nothing
                                Case 5
                                    pctO5S1.Image = Nothing
                                Case 6
                                    pctO6S1.Image = Nothing
                                Case 7
                                    pctO7S1.Image = Nothing
                            End Select
                        Else
                            ' Non-AVI second-state file is loaded from gWorkingFolder in the same
                            ' way as the first state.
                            Select Case lPtr
                                Case 0
                                    pctO0S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 1)))
                                Case 1
                                    pctO1S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 1)))
                                Case 2
                                    pctO2S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 1)))
                                Case 3
                                    pctO3S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 1)))
                                Case 4
                                    pctO4S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 1)))
                                Case 5
                                    pctO5S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 1)))
                                Case 6
                                    pctO6S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 1)))
                                Case 7
                                    pctO7S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(lPtr + 9, 1)))
                            End Select
                        End If
                    Else

                        ' Second-state output file is missing, so only the S1 box is cleared.
                        Select Case lPtr
                            Case 0
                                pctO0S1.Image = Nothing
                            Case 1
                                pctO1S1.Image = Nothing
                            Case 2
                                pctO2S1.Image = Nothing
                            Case 3
                                pctO3S1.Image = Nothing
                            Case 4
                                pctO4S1.Image = Nothing
                            Case 5
                                pctO5S1.Image = Nothing
                            Case 6
                                pctO6S1.Image = Nothing
                            Case 7
                                pctO7S1.Image = Nothing
                        End Select
                    End If
                End If
            End If

        Next

        ' Motors use rows 17 to 20, with four state columns each instead of two. There is no
        ' File.Exists or AVI check here, so a missing or unreadable file raises an error. ErrH
        ' resumes past that error, leaving the box with its previous image.
        If m_pctFileNames(17, 0) <> Nothing Then                       'Motor 0
            pctM0S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(17, 0)))
        Else
            pctM0S0.Image = Nothing
        End If
        ' Column 1 of motor 0, handled the same way as column 0.
        If m_pctFileNames(17, 1) <> Nothing Then
            pctM0S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(17, 1)))
        Else
            pctM0S1.Image = Nothing
        End If
        ' Columns 2 and 3 are read only for motor rows; input and output rows use columns 0 and 1
        ' here.
        If m_pctFileNames(17, 2) <> Nothing Then
            pctM0S2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(17, 2)))
        Else
            pctM0S2.Image = Nothing
        End If
        If m_pctFileNames(17, 3) <> Nothing Then
            pctM0S3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(17, 3)))
        Else
            pctM0S3.Image = Nothing
        End If

        ' Motor 1 is row 18, the motor number plus 17; the same four-column pattern repeats.
        If m_pctFileNames(18, 0) <> Nothing Then                        'Motor 1
            pctM1S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(18, 0)))
        Else
            pctM1S0.Image = Nothing
        End If
        If m_pctFileNames(18, 1) <> Nothing Then
            pctM1S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(18, 1)))
        Else
            pctM1S1.Image = Nothing
        End If
        If m_pctFileNames(18, 2) <> Nothing Then
            pctM1S2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(18, 2)))
        Else
            pctM1S2.Image = Nothing
        End If
        If m_pctFileNames(18, 3) <> Nothing Then
            pctM1S3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(18, 3)))
        Else
            pctM1S3.Image = Nothing
        End If

        ' Motor 2 is row 19, same pattern.
        If m_pctFileNames(19, 0) <> Nothing Then                        'Motor 2
            pctM2S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(19, 0)))
        Else
            pctM2S0.Image = Nothing
        End If
        If m_pctFileNames(19, 1) <> Nothing Then
            pctM2S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(19, 1)))
        Else
            pctM2S1.Image = Nothing
        End If
        If m_pctFileNames(19, 2) <> Nothing Then
            pctM2S2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(19, 2)))
        Else
            pctM2S2.Image = Nothing
        End If
        If m_pctFileNames(19, 3) <> Nothing Then
            pctM2S3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(19, 3)))
        Else
            pctM2S3.Image = Nothing
        End If

        ' Motor 3 is row 20, the last row this sub reads.
        If m_pctFileNames(20, 0) <> Nothing Then                        'Motor 3
            pctM3S0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(20, 0)))
        Else
            pctM3S0.Image = Nothing
        End If
        If m_pctFileNames(20, 1) <> Nothing Then
            pctM3S1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(20, 1)))
        Else
            pctM3S1.Image = Nothing
        End If
        If m_pctFileNames(20, 2) <> Nothing Then
            pctM3S2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(20, 2)))
        Else
            pctM3S2.Image = Nothing
        End If
        If m_pctFileNames(20, 3) <> Nothing Then
            pctM3S3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(20, 3)))
        Else
            pctM3S3.Image = Nothing
        End If

        ' And evaluates both sides, so m_InUsed(0) is always indexed even when m_btnIn0 is
        ' Nothing. Both state boxes take the button colour only when the button exists and
        ' m_InUsed is True; otherwise they fall back to Gainsboro.
        If m_btnIn0 IsNot Nothing And m_InUsed(0) = True Then
            ' Both branches give S0 and S1 the same colour, so the two state boxes of an input
            ' always match.
            pctI0S0.BackColor = m_btnIn0.BackColor
            pctI0S1.BackColor = m_btnIn0.BackColor
        Else
            pctI0S0.BackColor = System.Drawing.Color.Gainsboro
            pctI0S1.BackColor = System.Drawing.Color.Gainsboro
        End If
        ' Each input n pairs m_btnInn with m_InUsed(n); the index and the button name must match.
        If m_btnIn1 IsNot Nothing And m_InUsed(1) = True Then
            ' Input 1 follows the same rule as input 0, reading m_btnIn1 and m_InUsed(1).
            pctI1S0.BackColor = m_btnIn1.BackColor
            pctI1S1.BackColor = m_btnIn1.BackColor
        Else
            pctI1S0.BackColor = System.Drawing.Color.Gainsboro
            pctI1S1.BackColor = System.Drawing.Color.Gainsboro
        End If
        If m_btnIn2 IsNot Nothing And m_InUsed(2) = True Then
            pctI2S0.BackColor = m_btnIn2.BackColor
            pctI2S1.BackColor = m_btnIn2.BackColor
        Else
            pctI2S0.BackColor = System.Drawing.Color.Gainsboro
            pctI2S1.BackColor = System.Drawing.Color.Gainsboro
        End If

        If m_btnIn3 IsNot Nothing And m_InUsed(3) = True Then
            pctI3S0.BackColor = m_btnIn3.BackColor
            pctI3S1.BackColor = m_btnIn3.BackColor
        Else
            pctI3S0.BackColor = System.Drawing.Color.Gainsboro
            pctI3S1.BackColor = System.Drawing.Color.Gainsboro
        End If

        If m_btnIn4 IsNot Nothing And m_InUsed(4) = True Then
            pctI4S0.BackColor = m_btnIn4.BackColor
            pctI4S1.BackColor = m_btnIn4.BackColor
        Else
            pctI4S0.BackColor = System.Drawing.Color.Gainsboro
            pctI4S1.BackColor = System.Drawing.Color.Gainsboro
        End If

        If m_btnIn5 IsNot Nothing And m_InUsed(5) = True Then
            pctI5S0.BackColor = m_btnIn5.BackColor
            pctI5S1.BackColor = m_btnIn5.BackColor
        Else
            pctI5S0.BackColor = System.Drawing.Color.Gainsboro
            pctI5S1.BackColor = System.Drawing.Color.Gainsboro
        End If

        If m_btnIn6 IsNot Nothing And m_InUsed(6) = True Then
            pctI6S0.BackColor = m_btnIn6.BackColor
            pctI6S1.BackColor = m_btnIn6.BackColor
        Else
            pctI6S0.BackColor = System.Drawing.Color.Gainsboro
            pctI6S1.BackColor = System.Drawing.Color.Gainsboro
        End If

        If m_btnIn7 IsNot Nothing And m_InUsed(7) = True Then
            pctI7S0.BackColor = m_btnIn7.BackColor
            pctI7S1.BackColor = m_btnIn7.BackColor
        Else
            pctI7S0.BackColor = System.Drawing.Color.Gainsboro
            pctI7S1.BackColor = System.Drawing.Color.Gainsboro
        End If

        ' Exit Sub keeps normal completion from running into ErrH, where Resume Next with no
        ' active error would itself raise an error.
        Exit Sub
' Any runtime error in the sub jumps here, whether from a failed Image.FromFile, a bad
' m_pctFileNames index or a Nothing button reference.
ErrH:
        ' Assigns lPtr to itself, so the loop counter is unchanged when execution resumes.
        lPtr = lPtr

        ' Resume Next continues at the statement after the one that failed, so one bad file skips
        ' only that single assignment. The remaining previews and colours are still processed.
        Resume Next

    End Sub
#End Region

#Region "PctBox MouseDown/MouseUp Events"

    ''' <summary>
    ''' Passes the clicked control as the sender. The same call serves each output box, so the
    ''' sender is the only thing that tells them apart.
    ''' </summary>
    Private Sub m_pctOut0_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_pctOut0.DoubleClick
        LoadandDisplayDualImage(eventSender)
    End Sub

    ''' <summary>
    ''' Marks output 0 as the last clicked box. The input and motor markers go to -1, so only the
    ''' output index is non-negative, and all three are set before HandlePCTMouseDown runs.
    ''' </summary>
    Private Sub m_pctOut0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut0.MouseDown
        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 0
        ' Status text names the box so the user can see which output picture box took the click.
        statBar.Text = "Picture Box - Output 0"
        ' Sender and mouse arguments are passed on unchanged, so the shared handler receives the
        ' button and position of this press.
        HandlePCTMouseDown(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Clears m_pctMouseDown on release; each of outputs 0 to 5 does the same in its MouseUp.
    ''' </summary>
    Private Sub m_pctOut0_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut0.MouseUp
        m_pctMouseDown = Nothing
    End Sub


#End Region

#Region "PctBox - MouseMove Event"


    ''' <summary>
    ''' Only the mouse arguments go to MovePct, not the sender, so this call itself does not say
    ''' which box the pointer is over.
    ''' </summary>
    Private Sub m_pctOut0_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut0.MouseMove
        MovePct(eventArgs)
    End Sub


#End Region

#Region "PCT 1 Events"

    ''' <summary>
    ''' Output 1 double-click uses the same shared loader as output 0, distinguished only by the
    ''' sender.
    ''' </summary>
    Private Sub m_pctOut1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_pctOut1.DoubleClick
        LoadandDisplayDualImage(eventSender)
    End Sub


    ''' <summary>
    ''' Output 1 press: the same three markers are reset in the same order as for output 0, with the
    ''' output index 1.
    ''' </summary>
    Private Sub m_pctOut1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut1.MouseDown
        m_LastInClick = -1
        m_LastMotorClick = -1
        ' m_LastOutClick takes this box's output number; it has to agree with the number in the
        ' status text and in the Handles clause.
        m_LastOutClick = 1
        statBar.Text = "Picture Box - Output 1"

        HandlePCTMouseDown(eventSender, eventArgs)
    End Sub


    ''' <summary>
    ''' Output 1 release clears the shared m_pctMouseDown field.
    ''' </summary>
    Private Sub m_pctOut1_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut1.MouseUp
        m_pctMouseDown = Nothing
    End Sub


    ''' <summary>
    ''' Output 1 movement is forwarded to MovePct like the others.
    ''' </summary>
    Private Sub m_pctOut1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut1.MouseMove
        MovePct(eventArgs)
    End Sub

#End Region

#Region "PCT 2 Events"

    ''' <summary>
    ''' Output 2 double-click goes to the shared loader with this box as sender.
    ''' </summary>
    Private Sub m_pctOut2_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_pctOut2.DoubleClick
        LoadandDisplayDualImage(eventSender)
    End Sub
    ''' <summary>
    ''' Output 2 press sets m_LastOutClick to 2 and the input and motor markers to -1 before calling
    ''' the shared handler.
    ''' </summary>
    Private Sub m_pctOut2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut2.MouseDown
        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 2
        statBar.Text = "Picture Box - Output 2"

        HandlePCTMouseDown(eventSender, eventArgs)
    End Sub


    ''' <summary>
    ''' Output 2 release clears m_pctMouseDown.
    ''' </summary>
    Private Sub m_pctOut2_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut2.MouseUp
        m_pctMouseDown = Nothing
    End Sub


    ''' <summary>
    ''' Output 2 movement is forwarded to MovePct.
    ''' </summary>
    Private Sub m_pctOut2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut2.MouseMove
        MovePct(eventArgs)
    End Sub

#End Region

#Region "PCT 3 Events"

    ''' <summary>
    ''' Output 3 double-click goes to the shared loader.
    ''' </summary>
    Private Sub m_pctOut3_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_pctOut3.DoubleClick
        LoadandDisplayDualImage(eventSender)
    End Sub
    ''' <summary>
    ''' Output 3 press follows the same order: markers, status text, then HandlePCTMouseDown.
    ''' </summary>
    Private Sub m_pctOut3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut3.MouseDown
        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 3
        statBar.Text = "Picture Box - Output 3"

        HandlePCTMouseDown(eventSender, eventArgs)
    End Sub


    ''' <summary>
    ''' Output 3 release clears m_pctMouseDown.
    ''' </summary>
    Private Sub m_pctOut3_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut3.MouseUp
        m_pctMouseDown = Nothing
    End Sub


    ''' <summary>
    ''' Output 3 movement is forwarded to MovePct.
    ''' </summary>
    Private Sub m_pctOut3_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut3.MouseMove
        MovePct(eventArgs)
    End Sub

#End Region

#Region "PCT 4 Events"

    ''' <summary>
    ''' Output 4 double-click goes to the shared loader.
    ''' </summary>
    Private Sub m_pctOut4_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_pctOut4.DoubleClick
        LoadandDisplayDualImage(eventSender)
    End Sub
    ''' <summary>
    ''' Output 4 press records index 4 and resets the other two markers before the shared handler
    ''' runs.
    ''' </summary>
    Private Sub m_pctOut4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut4.MouseDown

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 4
        statBar.Text = "Picture Box - Output 4"
        HandlePCTMouseDown(eventSender, eventArgs)
    End Sub


    ''' <summary>
    ''' Output 4 release clears m_pctMouseDown.
    ''' </summary>
    Private Sub m_pctOut4_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut4.MouseUp
        m_pctMouseDown = Nothing
    End Sub


    ''' <summary>
    ''' Output 4 movement is forwarded to MovePct.
    ''' </summary>
    Private Sub m_pctOut4_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut4.MouseMove
        MovePct(eventArgs)
    End Sub

#End Region

#Region "PCT 5 Events"

    ''' <summary>
    ''' Output 5 double-click goes to the shared loader.
    ''' </summary>
    Private Sub m_pctOut5_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_pctOut5.DoubleClick
        LoadandDisplayDualImage(eventSender)
    End Sub
    ''' <summary>
    ''' Output 5 press records index 5; it is the highest output index handled in this part of the
    ''' class.
    ''' </summary>
    Private Sub m_pctOut5_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut5.MouseDown
        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 5
        statBar.Text = "Picture Box - Output 5"

        HandlePCTMouseDown(eventSender, eventArgs)
    End Sub


    ''' <summary>
    ''' Output 5 release clears m_pctMouseDown.
    ''' </summary>
    Private Sub m_pctOut5_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut5.MouseUp
        m_pctMouseDown = Nothing
    End Sub


    ''' <summary>
    ''' Output 5 movement is forwarded to MovePct.
    ''' </summary>
    Private Sub m_pctOut5_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles m_pctOut5.MouseMove
        MovePct(eventArgs)
    End Sub

#End Region

End Class
