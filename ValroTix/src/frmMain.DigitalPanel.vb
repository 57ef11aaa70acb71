Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The image column, 0 to 3, that each running motor shows.
    ''' </summary>
    Private m_MotorStep(3) As Integer

#Region "Input Labels"
    ''' <summary>
    ''' Inputs 6 and 7 follow inputs 0 to 5: row N+1 of m_pctFileNames, column 1 pressed and
    ''' column 0 released.
    ''' </summary>
    Private Sub lblIn6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn6.MouseDown
        ShowDesignImage(m_pctIn6, 7, 1)
        RA(6) = True
        WriteDigital(True, False)
    End Sub

    Private Sub lblIn6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn6.MouseUp
        ShowDesignImage(m_pctIn6, 7, 0)
        ResetInputs()
    End Sub

    Private Sub lblIn7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn7.MouseDown
        ShowDesignImage(m_pctIn7, 8, 1)
        RA(7) = True
        WriteDigital(True, False)
    End Sub

    Private Sub lblIn7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIn7.MouseUp
        ShowDesignImage(m_pctIn7, 8, 0)
        ResetInputs()
    End Sub

    ''' <summary>
    ''' Shows the image named in m_pctFileNames(Row, Column) on the picture; an unset name or a
    ''' missing file leaves the current image.
    ''' </summary>
    Private Sub ShowDesignImage(ByVal Picture As PictureBox, ByVal Row As Integer, ByVal Column As Integer)
        If Picture Is Nothing Or m_pctFileNames(Row, Column) = Nothing Then Exit Sub
        Dim file As String = System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(Row, Column))
        If System.IO.File.Exists(file) Then Picture.Image = Image.FromFile(file)
    End Sub
#End Region

#Region "Output Labels"
    Private Sub lblOut0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut0.MouseDown
        SetOutput(0, m_pctOut0, m_aviOut0, True)
    End Sub
    Private Sub lblOut0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut0.MouseUp
        SetOutput(0, m_pctOut0, m_aviOut0, False)
    End Sub
    Private Sub lblOut1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut1.MouseDown
        SetOutput(1, m_pctOut1, m_aviOut1, True)
    End Sub
    Private Sub lblOut1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut1.MouseUp
        SetOutput(1, m_pctOut1, m_aviOut1, False)
    End Sub
    Private Sub lblOut2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut2.MouseDown
        SetOutput(2, m_pctOut2, m_aviOut2, True)
    End Sub
    Private Sub lblOut2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut2.MouseUp
        SetOutput(2, m_pctOut2, m_aviOut2, False)
    End Sub
    Private Sub lblOut3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut3.MouseDown
        SetOutput(3, m_pctOut3, m_aviOut3, True)
    End Sub
    Private Sub lblOut3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut3.MouseUp
        SetOutput(3, m_pctOut3, m_aviOut3, False)
    End Sub
    Private Sub lblOut4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut4.MouseDown
        SetOutput(4, m_pctOut4, m_aviOut4, True)
    End Sub
    Private Sub lblOut4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut4.MouseUp
        SetOutput(4, m_pctOut4, m_aviOut4, False)
    End Sub
    Private Sub lblOut5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut5.MouseDown
        SetOutput(5, m_pctOut5, m_aviOut5, True)
    End Sub
    Private Sub lblOut5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut5.MouseUp
        SetOutput(5, m_pctOut5, m_aviOut5, False)
    End Sub
    Private Sub lblOut6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut6.MouseDown
        SetOutput(6, m_pctOut6, m_aviOut6, True)
    End Sub
    Private Sub lblOut6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut6.MouseUp
        SetOutput(6, m_pctOut6, m_aviOut6, False)
    End Sub
    Private Sub lblOut7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut7.MouseDown
        SetOutput(7, m_pctOut7, m_aviOut7, True)
    End Sub
    Private Sub lblOut7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOut7.MouseUp
        SetOutput(7, m_pctOut7, m_aviOut7, False)
    End Sub

    ''' <summary>
    ''' Sets output Number on (State True) or off and repaints the outputs. On shows the ON image
    ''' (column 1 of row Number+9), or plays the AVI, and starts the output's sound; off shows the
    ''' OFF image (column 0), or parks the AVI on its Off Frame, and stops a looping sound.
    ''' </summary>
    Private Sub SetOutput(ByVal Number As Integer, ByVal Picture As PictureBox, ByVal AVI As AxMSComCtl2.AxAnimation, ByVal State As Boolean)
        RB(Number) = State
        WriteDigital(False, True)
        If m_OutAVI(Number) Then
            If Not AVI Is Nothing Then
                If State Then
                    AVI.Play(-1, 0, -1)
                Else
                    AVI.Play(1, m_OutAVIoff(Number), m_OutAVIoff(Number))
                End If
            End If
        Else
            ShowDesignImage(Picture, Number + 9, IIf(State, 1, 0))
        End If
        If State And m_OutSound(Number) <> "" Then
            If m_OutSoundLoop(Number) Then
                WAVLoop(System.IO.Path.Combine(gWorkingFolder, m_OutSound(Number)))
            Else
                WAVPlay(System.IO.Path.Combine(gWorkingFolder, m_OutSound(Number)))
            End If
        ElseIf Not State And m_OutSoundLoop(Number) Then
            WAVStop()
        End If
    End Sub
#End Region

#Region "Motor Labels"
    Private Sub lblMotA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotA.MouseDown
        RunMotor(lblMotA, True)
    End Sub
    Private Sub lblMotA_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotA.MouseUp
        RunMotor(lblMotA, False)
    End Sub
    Private Sub lblMotB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotB.MouseDown
        RunMotor(lblMotB, True)
    End Sub
    Private Sub lblMotB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotB.MouseUp
        RunMotor(lblMotB, False)
    End Sub
    Private Sub lblMotC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotC.MouseDown
        RunMotor(lblMotC, True)
    End Sub
    Private Sub lblMotC_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotC.MouseUp
        RunMotor(lblMotC, False)
    End Sub
    Private Sub lblMotD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotD.MouseDown
        RunMotor(lblMotD, True)
    End Sub
    Private Sub lblMotD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotD.MouseUp
        RunMotor(lblMotD, False)
    End Sub

    ''' <summary>
    ''' A motor runs while its label does not read "Stopped"; tmrMotor steps the running motors and
    ''' stops when none is left.
    ''' </summary>
    Private Sub RunMotor(ByVal MotorLabel As Label, ByVal Running As Boolean)
        If Running Then
            MotorLabel.Text = "Running"
            tmrMotor.Enabled = True
        Else
            MotorLabel.Text = "Stopped"
            tmrMotor.Enabled = lblMotA.Text <> "Stopped" Or lblMotB.Text <> "Stopped" Or lblMotC.Text <> "Stopped" Or lblMotD.Text <> "Stopped"
        End If
    End Sub

    ''' <summary>
    ''' Steps each running motor to its next image (rows 17 to 20, columns 0 to 3, wrapping as
    ''' PageUp does), and sets its feedback inputs: the one of the image shown on, the others off.
    ''' </summary>
    Private Sub tmrMotor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMotor.Tick
        Dim labels() As Label = {lblMotA, lblMotB, lblMotC, lblMotD}
        Dim motors() As PictureBox = {m_pctMot0, m_pctMot1, m_pctMot2, m_pctMot3}
        Dim m As Integer
        Dim k As Integer
        For m = 0 To 3
            If labels(m).Text <> "Stopped" Then
                If m_MotorStep(m) < 3 Then m_MotorStep(m) += 1 Else m_MotorStep(m) = 0
                If Not motors(m) Is Nothing Then
                    Dim name As String = m_pctFileNames(m + 17, m_MotorStep(m))
                    If name <> Nothing AndAlso System.IO.File.Exists(System.IO.Path.Combine(gWorkingFolder, name)) Then
                        motors(m).Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, name))
                    Else
                        motors(m).Image = Nothing
                    End If
                End If
                For k = 0 To 3
                    If m_MotFeedBack(m, k) <> -1 Then RA(m_MotFeedBack(m, k)) = (k = m_MotorStep(m))
                Next
            End If
        Next
        WriteDigital(True, False)
    End Sub
#End Region

    ''' <summary>
    ''' Ends the double-click window that a button or track bar press opened, so a later press
    ''' counts as a new first click.
    ''' </summary>
    Private Sub tmrDblClick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDblClick.Tick
        mDblClick = False
        tmrDblClick.Enabled = False
    End Sub

End Class
