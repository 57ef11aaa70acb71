Partial Class frmInputImage : Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtFileNameOFF As System.Windows.Forms.TextBox
    Friend WithEvents txtFileNameON As System.Windows.Forms.TextBox
    Friend WithEvents nmrWidthOFF As System.Windows.Forms.NumericUpDown
    Friend WithEvents nmrHeightOFF As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdClick As System.Windows.Forms.RadioButton
    Friend WithEvents rdMouseDown As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtFileNameOFF = New System.Windows.Forms.TextBox
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnBrowse = New Infragistics.Win.Misc.UltraButton
        Me.nmrWidthOFF = New System.Windows.Forms.NumericUpDown
        Me.nmrHeightOFF = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.txtFileNameON = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.rdClick = New System.Windows.Forms.RadioButton
        Me.rdMouseDown = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        CType(Me.nmrWidthOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmrHeightOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "Add Images"
        '
        'txtFileNameOFF
        '
        Me.txtFileNameOFF.Location = New System.Drawing.Point(24, 32)
        Me.txtFileNameOFF.Name = "txtFileNameOFF"
        Me.txtFileNameOFF.Size = New System.Drawing.Size(168, 21)
        Me.txtFileNameOFF.TabIndex = 0
        Me.txtFileNameOFF.Text = "filename..."
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(136, 296)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(224, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(200, 32)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(72, 23)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "Browse..."
        '
        'nmrWidthOFF
        '
        Me.nmrWidthOFF.Location = New System.Drawing.Point(72, 24)
        Me.nmrWidthOFF.Maximum = New Decimal(New Integer() {1600, 0, 0, 0})
        Me.nmrWidthOFF.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nmrWidthOFF.Name = "nmrWidthOFF"
        Me.nmrWidthOFF.Size = New System.Drawing.Size(56, 21)
        Me.nmrWidthOFF.TabIndex = 4
        Me.nmrWidthOFF.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'nmrHeightOFF
        '
        Me.nmrHeightOFF.Location = New System.Drawing.Point(200, 24)
        Me.nmrHeightOFF.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.nmrHeightOFF.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nmrHeightOFF.Name = "nmrHeightOFF"
        Me.nmrHeightOFF.Size = New System.Drawing.Size(56, 21)
        Me.nmrHeightOFF.TabIndex = 5
        Me.nmrHeightOFF.Value = New Decimal(New Integer() {23, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Controls.Add(Me.txtFileNameOFF)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 72)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "OFF State Image"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.UltraButton1)
        Me.GroupBox2.Controls.Add(Me.txtFileNameON)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 72)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ON State Image"
        '
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(200, 32)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(72, 23)
        Me.UltraButton1.TabIndex = 3
        Me.UltraButton1.Text = "Browse..."
        '
        'txtFileNameON
        '
        Me.txtFileNameON.Location = New System.Drawing.Point(24, 32)
        Me.txtFileNameON.Name = "txtFileNameON"
        Me.txtFileNameON.Size = New System.Drawing.Size(168, 21)
        Me.txtFileNameON.TabIndex = 0
        Me.txtFileNameON.Text = "filename..."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.nmrWidthOFF)
        Me.GroupBox3.Controls.Add(Me.nmrHeightOFF)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(288, 56)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Image Size"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(144, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 23)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Height"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 23)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Width"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdClick
        '
        Me.rdClick.Location = New System.Drawing.Point(152, 24)
        Me.rdClick.Name = "rdClick"
        Me.rdClick.TabIndex = 7
        Me.rdClick.Text = "Click"
        '
        'rdMouseDown
        '
        Me.rdMouseDown.Checked = True
        Me.rdMouseDown.Location = New System.Drawing.Point(32, 24)
        Me.rdMouseDown.Name = "rdMouseDown"
        Me.rdMouseDown.TabIndex = 8
        Me.rdMouseDown.TabStop = True
        Me.rdMouseDown.Text = "Mouse Down"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdMouseDown)
        Me.GroupBox4.Controls.Add(Me.rdClick)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(288, 56)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Behaviour"
        '
        'frmInputImage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(306, 328)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputImage"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Load Image"
        CType(Me.nmrWidthOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmrHeightOFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
