Public Class frmTrackBar

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub trkX_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkX.Scroll
        TrackBar3.Width = trkX.Value
    End Sub

    Private Sub trkY_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkY.Scroll
        ' Vertical sliders run upward, so height is Maximum minus Value: the starting Value 155
        ' gives 200 - 155 = 45, the preview's designed height.
        TrackBar3.Height = trkY.Maximum - trkY.Value
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TrackBar3.Orientation = Orientation.Vertical
        Else
            TrackBar3.Orientation = Orientation.Horizontal
        End If
        ' Re-sync both sliders to the preview's size, which the new orientation swaps. A size
        ' outside the sliders' range sets them to their nearer end, as setting Value there throws.
        trkY.Value = Math.Min(Math.Max(trkY.Maximum - TrackBar3.Height, trkY.Minimum), trkY.Maximum)
        trkX.Value = Math.Min(Math.Max(TrackBar3.Width, trkX.Minimum), trkX.Maximum)
    End Sub

    Private Sub btnFore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFore.Click
        ' Seeded so that Cancel leaves Color unchanged.
        Me.ColorDialog1.Color = Me.btnFore.BackColor

        'display colordialog
        Me.ColorDialog1.ShowDialog()

        'reset the backcolor
        Me.btnFore.BackColor = Me.ColorDialog1.Color


        TrackBar3.BackColor = Me.ColorDialog1.Color
    End Sub

    Private Sub frmTrackBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TrackBar3.BackColor = btnFore.BackColor
        trkY.Value = Math.Min(Math.Max(trkY.Maximum - TrackBar3.Height, trkY.Minimum), trkY.Maximum)
        trkX.Value = Math.Min(Math.Max(TrackBar3.Width, trkX.Minimum), trkX.Maximum)

    End Sub
End Class
