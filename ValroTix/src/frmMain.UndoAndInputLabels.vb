' Restores the form's editing state from a one-level snapshot held in the fields ending in UD,
' then puts the restored picture, animation, button and trackbar controls back on
' frmMain_Fill_Panel and refreshes the preview. It also handles mouse down and up on the input
' labels lblIn0 to lblIn5. Each press shows the input's "pressed" image, sets its RA flag and
' calls WriteDigital; each release shows the "released" image and calls ResetInputs. Both parts
' share the m_pctFileNames table. Its row is the input number plus one and its column is 0 for the
' released image and 1 for the pressed one. ApplyUndo only gives a meaningful result after the UD
' fields have been filled with a snapshot.
Imports System.IO
Imports Microsoft.Win32
Imports System.Math
Imports AxSHDocVw

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Undo"
    ''' <summary>
    ''' Copies every UD snapshot field back into its live field, re-parents the restored controls
    ''' that are off the panel, raises the buttons and trackbars, and finally refreshes the preview.
    ''' The steps run in that order because the re-parenting tests read fields that the copy has
    ''' just set.
    ''' </summary>
    Private Sub ApplyUndo()
        'we need to basically undo the undo
        UltraToolbarsManager1.Tools("mnuUndo").SharedProps.Enabled = False

        Dim iLoop As Integer
        Dim iLoops As Integer

        ' The image file name table is 21 rows by 4 columns, indices 0 to 20 and 0 to 3. The
        ' labels below read row input+1, column 0 for released and column 1 for pressed.
        For iLoop = 0 To 20
            For iLoops = 0 To 3
                m_pctFileNames(iLoop, iLoops) = m_pctFileNamesUD(iLoop, iLoops)
            Next
        Next
        For iLoop = 0 To 20
            For iLoops = 0 To 3
                m_pctFileNames(iLoop, iLoops) = m_pctFileNamesUD(iLoop, iLoops)
            Next
        Next
        ' There are eight digital outputs and inputs, indices 0 to 7, and their used and action
        ' flags are restored together.
        For iLoop = 0 To 7
            m_OutUsed(iLoop) = m_OutUsedUD(iLoop)
            m_InUsed(iLoop) = m_InUsedUD(iLoop)
            m_InAction(iLoop) = m_InActionUD(iLoop)
        Next
        ' The four motors, four analog channels and four trackbar colours share one loop because
        ' each array has indices 0 to 3.
        For iLoop = 0 To 3
            m_MotorUsed(iLoop) = m_MotorUsedUD(iLoop)
            m_AnaUsed(iLoop) = m_AnaUsedUD(iLoop)
            m_TRKColors(iLoop) = m_TRKColorsUD(iLoop)
        Next

        ' Motor feedback is a 4 by 4 table, one row for each motor.
        For iLoop = 0 To 3
            For iLoops = 0 To 3
                m_MotFeedBack(iLoop, iLoops) = m_MotFeedBackUD(iLoop, iLoops)
            Next
        Next
        ' Button details and colours are 8 by 2 tables, one row for each of the eight input
        ' buttons.
        For iLoop = 0 To 7
            For iLoops = 0 To 1
                m_btnDetails(iLoop, iLoops) = m_btnDetailsUD(iLoop, iLoops)
                m_btnColors(iLoop, iLoops) = m_btnColorsUD(iLoop, iLoops)
            Next
        Next

        ' The mouse-down and last-click trackers are restored too, so a drag or selection that
        ' starts after the undo uses the snapshot's state instead of whatever happened after it
        ' was taken.
        m_pctMouseDown = m_pctMouseDownUD
        m_pctLastMouseClick = m_pctLastMouseClickUD

        m_TrkMouseDown = m_TrkMouseDownUD
        m_TrkLastMouseClick = m_TrkLastMouseClickUD
        m_btnMouseDown = m_btnMouseDownUD
        m_btnLastMouseClick = m_btnLastMouseClickUD


        ' Last-click indices for each kind of control are restored so the current selection
        ' matches the snapshot.
        m_LastOutClick = m_LastOutClickUD
        m_LastInClick = m_LastInClickUD
        m_LastMotorClick = m_LastMotorClickUD
        m_LastAnaClick = m_LastAnaClickUD

        ' These are object reference assignments, so afterwards the live field and its UD field
        ' point at the same control instance rather than at two copies.
        m_pctOut0 = m_pctOut0UD
        m_pctOut1 = m_pctOut1UD
        m_pctOut2 = m_pctOut2UD
        m_pctOut3 = m_pctOut3UD
        m_pctOut4 = m_pctOut4UD
        m_pctOut5 = m_pctOut5UD
        m_pctOut6 = m_pctOut6UD
        m_pctOut7 = m_pctOut7UD

        ' The animation controls are restored the same way as the output pictures, slot by slot
        ' for 0 to 7.
        m_aviOut0 = m_aviOut0UD
        m_aviOut1 = m_aviOut1UD
        m_aviOut2 = m_aviOut2UD
        m_aviOut3 = m_aviOut3UD
        m_aviOut4 = m_aviOut4UD
        m_aviOut5 = m_aviOut5UD
        m_aviOut6 = m_aviOut6UD
        m_aviOut7 = m_aviOut7UD


        ' Only four motor picture slots exist, 0 to 3.
        m_pctMot0 = m_pctMot0UD
        m_pctMot1 = m_pctMot1UD
        m_pctMot2 = m_pctMot2UD
        m_pctMot3 = m_pctMot3UD

        ' The input pictures come in eight slots, 0 to 7, matching the eight input buttons
        ' restored next.
        m_pctIn0 = m_pctIn0UD
        m_pctIn1 = m_pctIn1UD
        m_pctIn2 = m_pctIn2UD
        m_pctIn3 = m_pctIn3UD
        m_pctIn4 = m_pctIn4UD
        m_pctIn5 = m_pctIn5UD
        m_pctIn6 = m_pctIn6UD
        m_pctIn7 = m_pctIn7UD

        m_btnIn0 = m_btnIn0UD
        m_btnIn1 = m_btnIn1UD
        m_btnIn2 = m_btnIn2UD
        m_btnIn3 = m_btnIn3UD
        m_btnIn4 = m_btnIn4UD
        m_btnIn5 = m_btnIn5UD
        m_btnIn6 = m_btnIn6UD
        m_btnIn7 = m_btnIn7UD

        ' The four analog trackbars are restored last among the references.
        m_trkA0 = m_trkA0UD
        m_trkA1 = m_trkA1UD
        m_trkA2 = m_trkA2UD
        m_trkA3 = m_trkA3UD

        'then make all the undo controls visible
        If Not m_pctOut0UD Is Nothing Then
            ' The live field was just set from the UD field, so testing the UD field for Nothing
            ' also guards the live one. Contains is true for any child of the panel, so a control
            ' still on the panel is left alone. Only a control that is off the panel gets added,
            ' shown and raised.
            If Not frmMain_Fill_Panel.Contains(m_pctOut0) Then
                frmMain_Fill_Panel.Controls.Add(m_pctOut0)
                m_pctOut0.Visible = True
                m_pctOut0.BringToFront()
            End If
        End If
        If Not m_pctOut1UD Is Nothing Then
            ' Same re-parenting rule as slot 0, applied to output picture 1.
            If Not frmMain_Fill_Panel.Contains(m_pctOut1) Then
                frmMain_Fill_Panel.Controls.Add(m_pctOut1)
                m_pctOut1.Visible = True
                m_pctOut1.BringToFront()
            End If
        End If
        If Not m_pctOut2UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctOut2) Then
                frmMain_Fill_Panel.Controls.Add(m_pctOut2)
                m_pctOut2.Visible = True
                m_pctOut2.BringToFront()
            End If
        End If
        If Not m_pctOut3UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctOut3) Then
                frmMain_Fill_Panel.Controls.Add(m_pctOut3)
                m_pctOut3.Visible = True
                m_pctOut3.BringToFront()
            End If
        End If
        If Not m_pctOut4UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctOut4) Then
                frmMain_Fill_Panel.Controls.Add(m_pctOut4)
                m_pctOut4.Visible = True
                m_pctOut4.BringToFront()
            End If
        End If
        If Not m_pctOut5UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctOut5) Then
                frmMain_Fill_Panel.Controls.Add(m_pctOut5)
                m_pctOut5.Visible = True
                m_pctOut5.BringToFront()
            End If
        End If
        If Not m_pctOut6UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctOut6) Then
                frmMain_Fill_Panel.Controls.Add(m_pctOut6)
                m_pctOut6.Visible = True
                m_pctOut6.BringToFront()
            End If
        End If
        If Not m_pctOut7UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctOut7) Then
                frmMain_Fill_Panel.Controls.Add(m_pctOut7)
                m_pctOut7.Visible = True
                m_pctOut7.BringToFront()
            End If
        End If

        'avi's
        If Not m_aviOut0UD Is Nothing Then
            ' The animation controls use the same rule. A restored animation is added after the
            ' output pictures, so it ends up above them.
            If Not frmMain_Fill_Panel.Contains(m_aviOut0) Then
                frmMain_Fill_Panel.Controls.Add(m_aviOut0)
                m_aviOut0.Visible = True
                m_aviOut0.BringToFront()
            End If
        End If
        If Not m_aviOut1UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_aviOut1) Then
                frmMain_Fill_Panel.Controls.Add(m_aviOut1)
                m_aviOut1.Visible = True
                m_aviOut1.BringToFront()
            End If
        End If
        If Not m_aviOut2UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_aviOut2) Then
                frmMain_Fill_Panel.Controls.Add(m_aviOut2)
                m_aviOut2.Visible = True
                m_aviOut2.BringToFront()
            End If
        End If
        If Not m_aviOut3UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_aviOut3) Then
                frmMain_Fill_Panel.Controls.Add(m_aviOut3)
                m_aviOut3.Visible = True
                m_aviOut3.BringToFront()
            End If
        End If
        If Not m_aviOut4UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_aviOut4) Then
                frmMain_Fill_Panel.Controls.Add(m_aviOut4)
                m_aviOut4.Visible = True
                m_aviOut4.BringToFront()
            End If
        End If
        If Not m_aviOut5UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_aviOut5) Then
                frmMain_Fill_Panel.Controls.Add(m_aviOut5)
                m_aviOut5.Visible = True
                m_aviOut5.BringToFront()
            End If
        End If
        If Not m_aviOut6UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_aviOut6) Then
                frmMain_Fill_Panel.Controls.Add(m_aviOut6)
                m_aviOut6.Visible = True
                m_aviOut6.BringToFront()
            End If
        End If
        If Not m_aviOut7UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_aviOut7) Then
                frmMain_Fill_Panel.Controls.Add(m_aviOut7)
                m_aviOut7.Visible = True
                m_aviOut7.BringToFront()
            End If
        End If


        ' The input pictures are re-parented after the outputs and animations. BringToFront puts
        ' the most recently raised control on top, so input pictures that were off the panel land
        ' above those.
        If Not m_pctIn0UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctIn0) Then
                frmMain_Fill_Panel.Controls.Add(m_pctIn0)
                m_pctIn0.Visible = True
                m_pctIn0.BringToFront()
            End If
        End If
        If Not m_pctIn1UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctIn1) Then
                frmMain_Fill_Panel.Controls.Add(m_pctIn1)
                m_pctIn1.Visible = True
                m_pctIn1.BringToFront()
            End If
        End If
        If Not m_pctIn2UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctIn2) Then
                frmMain_Fill_Panel.Controls.Add(m_pctIn2)
                m_pctIn2.Visible = True
                m_pctIn2.BringToFront()
            End If
        End If
        If Not m_pctIn3UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctIn3) Then
                frmMain_Fill_Panel.Controls.Add(m_pctIn3)
                m_pctIn3.Visible = True
                m_pctIn3.BringToFront()
            End If
        End If
        If Not m_pctIn4UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctIn4) Then
                frmMain_Fill_Panel.Controls.Add(m_pctIn4)
                m_pctIn4.Visible = True
                m_pctIn4.BringToFront()
            End If
        End If
        If Not m_pctIn5UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctIn5) Then
                frmMain_Fill_Panel.Controls.Add(m_pctIn5)
                m_pctIn5.Visible = True
                m_pctIn5.BringToFront()
            End If
        End If
        If Not m_pctIn6UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctIn6) Then
                frmMain_Fill_Panel.Controls.Add(m_pctIn6)
                m_pctIn6.Visible = True
                m_pctIn6.BringToFront()
            End If
        End If
        If Not m_pctIn7UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctIn7) Then
                frmMain_Fill_Panel.Controls.Add(m_pctIn7)
                m_pctIn7.Visible = True
                m_pctIn7.BringToFront()
            End If
        End If

        ' Input buttons are re-parented after the input pictures, so a re-added button sits above
        ' its picture.
        If Not m_btnIn0UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_btnIn0) Then
                frmMain_Fill_Panel.Controls.Add(m_btnIn0)
                m_btnIn0.Visible = True
                m_btnIn0.BringToFront()
            End If
        End If
        If Not m_btnIn1UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_btnIn1) Then
                frmMain_Fill_Panel.Controls.Add(m_btnIn1)
                m_btnIn1.Visible = True
                m_btnIn1.BringToFront()
            End If
        End If
        If Not m_btnIn2UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_btnIn2) Then
                frmMain_Fill_Panel.Controls.Add(m_btnIn2)
                m_btnIn2.Visible = True
                m_btnIn2.BringToFront()
            End If
        End If
        If Not m_btnIn3UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_btnIn3) Then
                frmMain_Fill_Panel.Controls.Add(m_btnIn3)
                m_btnIn3.Visible = True
                m_btnIn3.BringToFront()
            End If
        End If
        If Not m_btnIn4UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_btnIn4) Then
                frmMain_Fill_Panel.Controls.Add(m_btnIn4)
                m_btnIn4.Visible = True
                m_btnIn4.BringToFront()
            End If
        End If
        If Not m_btnIn5UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_btnIn5) Then
                frmMain_Fill_Panel.Controls.Add(m_btnIn5)
                m_btnIn5.Visible = True
                m_btnIn5.BringToFront()
            End If
        End If
        If Not m_btnIn6UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_btnIn6) Then
                frmMain_Fill_Panel.Controls.Add(m_btnIn6)
                m_btnIn6.Visible = True
                m_btnIn6.BringToFront()
            End If
        End If
        If Not m_btnIn7UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_btnIn7) Then
                frmMain_Fill_Panel.Controls.Add(m_btnIn7)
                m_btnIn7.Visible = True
                m_btnIn7.BringToFront()
            End If
        End If

        ' Motor pictures use the same add-show-raise rule for slots 0 to 3.
        If Not m_pctMot0UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctMot0) Then
                frmMain_Fill_Panel.Controls.Add(m_pctMot0)
                m_pctMot0.Visible = True
                m_pctMot0.BringToFront()
            End If
        End If
        If Not m_pctMot1UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctMot1) Then
                frmMain_Fill_Panel.Controls.Add(m_pctMot1)
                m_pctMot1.Visible = True
                m_pctMot1.BringToFront()
            End If
        End If
        If Not m_pctMot2UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctMot2) Then
                frmMain_Fill_Panel.Controls.Add(m_pctMot2)
                m_pctMot2.Visible = True
                m_pctMot2.BringToFront()
            End If
        End If
        If Not m_pctMot3UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_pctMot3) Then
                frmMain_Fill_Panel.Controls.Add(m_pctMot3)
                m_pctMot3.Visible = True
                m_pctMot3.BringToFront()
            End If
        End If

        ' Trackbars are the last group to be re-parented.
        If Not m_trkA0UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_trkA0) Then
                frmMain_Fill_Panel.Controls.Add(m_trkA0)
                m_trkA0.Visible = True
                m_trkA0.BringToFront()
            End If
        End If
        If Not m_trkA1UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_trkA1) Then
                frmMain_Fill_Panel.Controls.Add(m_trkA1)
                m_trkA1.Visible = True
                m_trkA1.BringToFront()
            End If
        End If
        If Not m_trkA2UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_trkA2) Then
                frmMain_Fill_Panel.Controls.Add(m_trkA2)
                m_trkA2.Visible = True
                m_trkA2.BringToFront()
            End If
        End If
        If Not m_trkA3UD Is Nothing Then
            If Not frmMain_Fill_Panel.Contains(m_trkA3) Then
                frmMain_Fill_Panel.Controls.Add(m_trkA3)
                m_trkA3.Visible = True
                m_trkA3.BringToFront()
            End If
        End If

        'then bring all the buttons to the front
        If Not m_btnIn0 Is Nothing Then
            ' This second pass raises every existing button and trackbar, including those that
            ' never left the panel, so no re-added picture can cover them. Each call moves that
            ' control to the top, so trkA3, raised last, ends topmost.
            m_btnIn0.BringToFront()
        End If
        If Not m_btnIn1 Is Nothing Then
            m_btnIn1.BringToFront()
        End If
        If Not m_btnIn2 Is Nothing Then
            m_btnIn2.BringToFront()
        End If
        If Not m_btnIn3 Is Nothing Then
            m_btnIn3.BringToFront()
        End If
        If Not m_btnIn4 Is Nothing Then
            m_btnIn4.BringToFront()
        End If
        If Not m_btnIn5 Is Nothing Then
            m_btnIn5.BringToFront()
        End If
        If Not m_btnIn6 Is Nothing Then
            m_btnIn6.BringToFront()
        End If
        If Not m_btnIn7 Is Nothing Then
            m_btnIn7.BringToFront()
        End If
        ' Trackbars are raised after the buttons, so a trackbar that overlaps a button is drawn
        ' over it.
        If Not m_trkA0 Is Nothing Then
            m_trkA0.BringToFront()
        End If
        If Not m_trkA1 Is Nothing Then
            m_trkA1.BringToFront()
        End If
        If Not m_trkA2 Is Nothing Then
            m_trkA2.BringToFront()
        End If

        If Not m_trkA3 Is Nothing Then
            m_trkA3.BringToFront()
        End If

        ' The preview is refreshed only after every field and control has been restored, so it
        ' reads the final state.
        UpdatePreview()
    End Sub

#End Region


#Region "Labels"


    ''' <summary>
    ''' Pressing input label 0 shows the pressed image from row 1, column 1 of the file name table
    ''' and then signals the input through RA(0) and WriteDigital.
    ''' </summary>
    Private Sub lblIn0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn0.MouseDown
        ' In Visual Basic a string compared with Nothing by <> is treated as an empty string, so
        ' both an unset entry and "" skip the image change. The RA flag and the write still
        ' happen.
        If m_pctFileNames(1, 1) <> Nothing Then
            If Not m_pctIn0 Is Nothing Then
                ' A missing file leaves the current image in place and raises no error. A file
                ' that exists but is not a valid image still makes Image.FromFile throw.
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(1, 1)) = True Then
                    ' Image.FromFile keeps the file open for as long as the returned image is
                    ' alive.
                    m_pctIn0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(1, 1)))
                End If
            End If
        End If
        ' The flag is set before WriteDigital, so the write sees this input as pressed. Index 0
        ' here pairs with table row 1.
        RA(0) = True
        WriteDigital(True, False)
    End Sub

    ''' <summary>
    ''' On release, label 0 puts back the released image from row 1, column 0. It does not clear
    ''' RA(0) itself; it calls ResetInputs instead.
    ''' </summary>
    Private Sub lblIn0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn0.MouseUp
        If m_pctFileNames(1, 0) <> Nothing Then
            If Not m_pctIn0 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(1, 0)) = True Then
                    m_pctIn0.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(1, 0)))
                End If
            End If
        End If
        ' ResetInputs runs whether or not an image was found, so the release is handled even if no
        ' picture is set up.
        ResetInputs()
    End Sub


    ''' <summary>
    ''' For input 1 the table row is 2 and the flag is RA(1). For example, lblIn1 pressed loads
    ''' m_pctFileNames(2, 1) into m_pctIn1.
    ''' </summary>
    Private Sub lblIn1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn1.MouseDown
        If m_pctFileNames(2, 1) <> Nothing Then
            If Not m_pctIn1 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(2, 1)) = True Then
                    m_pctIn1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(2, 1)))
                End If
            End If
        End If
        ' The same ordering holds: the flag is set first, then WriteDigital(True, False) is
        ' called.
        RA(1) = True
        WriteDigital(True, False)
    End Sub

    ''' <summary>
    ''' On release, input 1 loads m_pctFileNames(2, 0) and then calls ResetInputs.
    ''' </summary>
    Private Sub lblIn1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn1.MouseUp
        If m_pctFileNames(2, 0) <> Nothing Then
            If Not m_pctIn1 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(2, 0)) = True Then
                    m_pctIn1.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(2, 0)))
                End If
            End If
        End If
        ResetInputs()
    End Sub


    ''' <summary>
    ''' For input 2 the table row is 3 and the flag is RA(2).
    ''' </summary>
    Private Sub lblIn2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn2.MouseDown
        If m_pctFileNames(3, 1) <> Nothing Then
            If Not m_pctIn2 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(3, 1)) = True Then
                    m_pctIn2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(3, 1)))
                End If
            End If
        End If
        RA(2) = True
        WriteDigital(True, False)
    End Sub

    ''' <summary>
    ''' On release, input 2 uses row 3, column 0, then calls ResetInputs.
    ''' </summary>
    Private Sub lblIn2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn2.MouseUp
        If m_pctFileNames(3, 0) <> Nothing Then
            If Not m_pctIn2 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(3, 0)) = True Then
                    m_pctIn2.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(3, 0)))
                End If
            End If
        End If
        ResetInputs()
    End Sub


    ''' <summary>
    ''' For input 3 the table row is 4 and the flag is RA(3).
    ''' </summary>
    Private Sub lblIn3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn3.MouseDown
        If m_pctFileNames(4, 1) <> Nothing Then
            If Not m_pctIn3 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(4, 1)) = True Then
                    m_pctIn3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(4, 1)))
                End If
            End If
        End If
        RA(3) = True
        WriteDigital(True, False)
    End Sub

    ''' <summary>
    ''' On release, input 3 uses row 4, column 0, then calls ResetInputs.
    ''' </summary>
    Private Sub lblIn3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn3.MouseUp
        If m_pctFileNames(4, 0) <> Nothing Then
            If Not m_pctIn3 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(4, 0)) = True Then
                    m_pctIn3.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(4, 0)))
                End If
            End If
        End If
        ResetInputs()
    End Sub

    ''' <summary>
    ''' For input 4 the table row is 5 and the flag is RA(4).
    ''' </summary>
    Private Sub lblIn4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn4.MouseDown
        If m_pctFileNames(5, 1) <> Nothing Then
            If Not m_pctIn4 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(5, 1)) = True Then
                    m_pctIn4.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(5, 1)))
                End If
            End If
        End If
        RA(4) = True
        WriteDigital(True, False)
    End Sub

    ''' <summary>
    ''' On release, input 4 uses row 5, column 0, then calls ResetInputs.
    ''' </summary>
    Private Sub lblIn4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn4.MouseUp
        If m_pctFileNames(5, 0) <> Nothing Then
            If Not m_pctIn4 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(5, 0)) = True Then
                    m_pctIn4.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(5, 0)))
                End If
            End If
        End If
        ResetInputs()
    End Sub


    ''' <summary>
    ''' For input 5 the table row is 6 and the flag is RA(5). Rows 7 and 8 of the table are not read
    ''' by any handler here.
    ''' </summary>
    Private Sub lblIn5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn5.MouseDown
        If m_pctFileNames(6, 1) <> Nothing Then
            If Not m_pctIn5 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(6, 1)) = True Then
                    m_pctIn5.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(6, 1)))
                End If
            End If
        End If
        ' Setting RA(5) before the write matches every other press handler.
        RA(5) = True
        WriteDigital(True, False)
    End Sub

    ''' <summary>
    ''' On release, input 5 uses row 6, column 0, then calls ResetInputs like the other release
    ''' handlers.
    ''' </summary>
    Private Sub lblIn5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn5.MouseUp
        If m_pctFileNames(6, 0) <> Nothing Then
            If Not m_pctIn5 Is Nothing Then
                If System.IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(6, 0)) = True Then
                    m_pctIn5.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(6, 0)))
                End If
            End If
        End If
        ResetInputs()
    End Sub


#End Region
End Class
