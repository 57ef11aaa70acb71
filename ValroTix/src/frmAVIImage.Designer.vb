<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAVIImage
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
	Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
	Friend WithEvents btnBrowse As Infragistics.Win.Misc.UltraButton
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
	Friend WithEvents txtFileNameOFF As System.Windows.Forms.TextBox
	Friend WithEvents txtFileNameON As System.Windows.Forms.TextBox
	Friend WithEvents nmrWidthOFF As System.Windows.Forms.NumericUpDown
	Friend WithEvents nmrHeightOFF As System.Windows.Forms.NumericUpDown
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtFilenameSnd As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents chkSound As System.Windows.Forms.CheckBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents nmrFrame As System.Windows.Forms.NumericUpDown
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.txtFileNameOFF = New System.Windows.Forms.TextBox()
		Me.btnOK = New Infragistics.Win.Misc.UltraButton()
		Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
		Me.btnBrowse = New Infragistics.Win.Misc.UltraButton()
		Me.nmrWidthOFF = New System.Windows.Forms.NumericUpDown()
		Me.nmrHeightOFF = New System.Windows.Forms.NumericUpDown()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.chkSound = New System.Windows.Forms.CheckBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton()
		Me.txtFilenameSnd = New System.Windows.Forms.TextBox()
		Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
		Me.txtFileNameON = New System.Windows.Forms.TextBox()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.nmrFrame = New System.Windows.Forms.NumericUpDown()
		Me.Label4 = New System.Windows.Forms.Label()
		CType(Me.nmrWidthOFF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nmrHeightOFF, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		CType(Me.nmrFrame, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.Title = "Add Images"
		'
		'txtFileNameOFF
		'
		Me.txtFileNameOFF.Location = New System.Drawing.Point(224, 16)
		Me.txtFileNameOFF.Name = "txtFileNameOFF"
		Me.txtFileNameOFF.Size = New System.Drawing.Size(168, 21)
		Me.txtFileNameOFF.TabIndex = 0
		Me.txtFileNameOFF.Text = "filename..."
		Me.txtFileNameOFF.Visible = False
		'
		'btnOK
		'
		Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.btnOK.Enabled = False
		Me.btnOK.Location = New System.Drawing.Point(128, 320)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(72, 23)
		Me.btnOK.TabIndex = 1
		Me.btnOK.Text = "OK"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Location = New System.Drawing.Point(216, 320)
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
		Me.btnBrowse.Visible = False
		'
		'nmrWidthOFF
		'
		Me.nmrWidthOFF.Location = New System.Drawing.Point(64, 24)
		Me.nmrWidthOFF.Maximum = New Decimal(New Integer() {1600, 0, 0, 0})
		Me.nmrWidthOFF.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
		Me.nmrWidthOFF.Name = "nmrWidthOFF"
		Me.nmrWidthOFF.Size = New System.Drawing.Size(56, 21)
		Me.nmrWidthOFF.TabIndex = 4
		Me.nmrWidthOFF.Value = New Decimal(New Integer() {75, 0, 0, 0})
		'
		'nmrHeightOFF
		'
		Me.nmrHeightOFF.Location = New System.Drawing.Point(208, 24)
		Me.nmrHeightOFF.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
		Me.nmrHeightOFF.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
		Me.nmrHeightOFF.Name = "nmrHeightOFF"
		Me.nmrHeightOFF.Size = New System.Drawing.Size(56, 21)
		Me.nmrHeightOFF.TabIndex = 5
		Me.nmrHeightOFF.Value = New Decimal(New Integer() {23, 0, 0, 0})
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(16, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(40, 23)
		Me.Label1.TabIndex = 6
		Me.Label1.Text = "Width"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.nmrFrame)
		Me.GroupBox1.Controls.Add(Me.btnBrowse)
		Me.GroupBox1.Controls.Add(Me.txtFileNameOFF)
		Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(288, 72)
		Me.GroupBox1.TabIndex = 12
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "OFF State"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.chkSound)
		Me.GroupBox2.Controls.Add(Me.Label2)
		Me.GroupBox2.Controls.Add(Me.UltraButton2)
		Me.GroupBox2.Controls.Add(Me.txtFilenameSnd)
		Me.GroupBox2.Controls.Add(Me.UltraButton1)
		Me.GroupBox2.Controls.Add(Me.txtFileNameON)
		Me.GroupBox2.Location = New System.Drawing.Point(8, 88)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(288, 160)
		Me.GroupBox2.TabIndex = 13
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "ON State"
		'
		'chkSound
		'
		Me.chkSound.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkSound.Location = New System.Drawing.Point(24, 128)
		Me.chkSound.Name = "chkSound"
		Me.chkSound.Size = New System.Drawing.Size(184, 24)
		Me.chkSound.TabIndex = 7
		Me.chkSound.Text = "Loop continuously"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 72)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(144, 23)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "Sound file (optional)"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'UltraButton2
		'
		Me.UltraButton2.Location = New System.Drawing.Point(200, 96)
		Me.UltraButton2.Name = "UltraButton2"
		Me.UltraButton2.Size = New System.Drawing.Size(72, 23)
		Me.UltraButton2.TabIndex = 5
		Me.UltraButton2.Text = "Browse..."
		'
		'txtFilenameSnd
		'
		Me.txtFilenameSnd.Location = New System.Drawing.Point(24, 96)
		Me.txtFilenameSnd.Name = "txtFilenameSnd"
		Me.txtFilenameSnd.Size = New System.Drawing.Size(168, 21)
		Me.txtFilenameSnd.TabIndex = 4
		Me.txtFilenameSnd.Text = "filename..."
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
		Me.GroupBox3.Controls.Add(Me.Label3)
		Me.GroupBox3.Controls.Add(Me.nmrWidthOFF)
		Me.GroupBox3.Controls.Add(Me.nmrHeightOFF)
		Me.GroupBox3.Controls.Add(Me.Label1)
		Me.GroupBox3.Location = New System.Drawing.Point(8, 256)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(288, 56)
		Me.GroupBox3.TabIndex = 14
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Image Size"
		Me.GroupBox3.Visible = False
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(144, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(48, 23)
		Me.Label3.TabIndex = 7
		Me.Label3.Text = "Height"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'nmrFrame
		'
		Me.nmrFrame.Location = New System.Drawing.Point(112, 32)
		Me.nmrFrame.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
		Me.nmrFrame.Name = "nmrFrame"
		Me.nmrFrame.Size = New System.Drawing.Size(72, 21)
		Me.nmrFrame.TabIndex = 4
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(32, 32)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(80, 24)
		Me.Label4.TabIndex = 5
		Me.Label4.Text = "Off Frame:"
		'
		'frmAVIImage
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(306, 352)
		Me.ControlBox = False
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.GroupBox2)
		Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAVIImage"
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Load AVI"
		CType(Me.nmrWidthOFF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nmrHeightOFF, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		CType(Me.nmrFrame, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
