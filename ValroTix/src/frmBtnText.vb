Public Class frmBtnText

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Button1.Text = txtName.Text
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Button1.Width = TrackBar1.Value
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        ' Inverted the same way the caller sets it: Value is Maximum minus the height, so the
        ' starting Value 77 gives 100 - 77 = 23, the preview's designed height.
        Button1.Height = TrackBar2.Maximum - TrackBar2.Value
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The caller fills the list with Flat, Popup and Standard.
        Select Case ComboBox1.Text
            Case "Flat"
                Button1.FlatStyle = FlatStyle.Flat
            Case "Popup"
                Button1.FlatStyle = FlatStyle.Popup
            Case "Standard"
                Button1.FlatStyle = FlatStyle.Standard
        End Select
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Seeded so that Cancel leaves Color unchanged.
        Me.ColorDialog1.Color = Me.btnBack.BackColor

        'display colordialog
        Me.ColorDialog1.ShowDialog()

        'reset the backcolor
        Me.btnBack.BackColor = Me.ColorDialog1.Color

        Button1.BackColor = Me.ColorDialog1.Color
    End Sub

    Private Sub btnFore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFore.Click
        ' Seeded so that Cancel leaves Color unchanged.
        Me.ColorDialog1.Color = Me.btnFore.BackColor

        'display colordialog
        Me.ColorDialog1.ShowDialog()

        'reset the backcolor
        Me.btnFore.BackColor = Me.ColorDialog1.Color

        Button1.ForeColor = Me.ColorDialog1.Color
    End Sub

    Private Sub frmBtnText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form's auto scaling has just resized the preview the caller set, so it is sized
        ' again from the sliders, which hold the caller's width and inverted height unscaled.
        Button1.Width = TrackBar1.Value
        Button1.Height = TrackBar2.Maximum - TrackBar2.Value
        ' The caller sets the colour buttons but not the preview's colours, and an empty name
        ' raises no TextChanged.
        Button1.Text = txtName.Text
        Button1.BackColor = btnBack.BackColor
        Button1.ForeColor = btnFore.BackColor

    End Sub
End Class
