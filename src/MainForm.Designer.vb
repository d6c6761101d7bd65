Partial Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Private compiler As System.Windows.Forms.Button
	Private label3 As System.Windows.Forms.Label
	Private openFileDialog2 As System.Windows.Forms.OpenFileDialog
	Private openFileDialog1 As System.Windows.Forms.OpenFileDialog
	Private buttonLOB As System.Windows.Forms.Button
	Private buttonLIP As System.Windows.Forms.Button
	Private label2 As System.Windows.Forms.Label
	Private label1 As System.Windows.Forms.Label
	Private textBox2 As System.Windows.Forms.TextBox
	Private textBox1 As System.Windows.Forms.TextBox
	Private copySYN As System.Windows.Forms.Button
	Private checkBox1 As System.Windows.Forms.CheckBox
	Private groupBox1 As System.Windows.Forms.GroupBox
	Private pictureBox1 As System.Windows.Forms.PictureBox
	Private linkLabel1 As System.Windows.Forms.LinkLabel
	'
	' Do not modify the contents of this method with the code editor.
	'
	Private Sub InitializeComponent()
		Me.pictureBox1 = New System.Windows.Forms.PictureBox()
		Me.linkLabel1 = New System.Windows.Forms.LinkLabel()
		Me.groupBox1 = New System.Windows.Forms.GroupBox()
		Me.label3 = New System.Windows.Forms.Label()
		Me.checkBox1 = New System.Windows.Forms.CheckBox()
		Me.copySYN = New System.Windows.Forms.Button()
		Me.textBox1 = New System.Windows.Forms.TextBox()
		Me.textBox2 = New System.Windows.Forms.TextBox()
		Me.label1 = New System.Windows.Forms.Label()
		Me.label2 = New System.Windows.Forms.Label()
		Me.buttonLIP = New System.Windows.Forms.Button()
		Me.buttonLOB = New System.Windows.Forms.Button()
		Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.openFileDialog2 = New System.Windows.Forms.OpenFileDialog()
		Me.compiler = New System.Windows.Forms.Button()
		CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit
		Me.groupBox1.SuspendLayout
		Me.SuspendLayout
		'
		'pictureBox1
		'
		Me.pictureBox1.InitialImage = Nothing
		Me.pictureBox1.Location = New System.Drawing.Point(27, 139)
		Me.pictureBox1.Name = "pictureBox1"
		Me.pictureBox1.Size = New System.Drawing.Size(98, 139)
		Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.pictureBox1.TabIndex = 1
		Me.pictureBox1.TabStop = false
		'
		'linkLabel1
		'
		Me.linkLabel1.Location = New System.Drawing.Point(27, 281)
		Me.linkLabel1.Name = "linkLabel1"
		Me.linkLabel1.Size = New System.Drawing.Size(98, 22)
		Me.linkLabel1.TabIndex = 0
		Me.linkLabel1.TabStop = true
		Me.linkLabel1.Text = "Bluefield Labs"
		Me.linkLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		AddHandler Me.linkLabel1.LinkClicked, AddressOf Me.LinkLabel1LinkClicked
		'
		'groupBox1
		'
		Me.groupBox1.Controls.Add(Me.label3)
		Me.groupBox1.Controls.Add(Me.linkLabel1)
		Me.groupBox1.Controls.Add(Me.pictureBox1)
		Me.groupBox1.Location = New System.Drawing.Point(334, 12)
		Me.groupBox1.Name = "groupBox1"
		Me.groupBox1.Size = New System.Drawing.Size(151, 306)
		Me.groupBox1.TabIndex = 2
		Me.groupBox1.TabStop = false
		Me.groupBox1.Text = "About"
		'
		'label3
		'
		Me.label3.Location = New System.Drawing.Point(12, 22)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(127, 113)
		Me.label3.TabIndex = 2
		Me.label3.Text = "Topsolid LTL it's a small program to quickly compile *. lip files"
		'
		'checkBox1
		'
		Me.checkBox1.AutoCheck = false
		Me.checkBox1.Enabled = false
		Me.checkBox1.Location = New System.Drawing.Point(13, 128)
		Me.checkBox1.Name = "checkBox1"
		Me.checkBox1.Size = New System.Drawing.Size(121, 31)
		Me.checkBox1.TabIndex = 3
		Me.checkBox1.Text = "toplip.syn oc C:\ ?"
		Me.checkBox1.UseVisualStyleBackColor = true
		'
		'copySYN
		'
		Me.copySYN.Location = New System.Drawing.Point(140, 129)
		Me.copySYN.Name = "copySYN"
		Me.copySYN.Size = New System.Drawing.Size(87, 30)
		Me.copySYN.TabIndex = 4
		Me.copySYN.Text = "Copy to c:\"
		Me.copySYN.UseVisualStyleBackColor = true
		AddHandler Me.copySYN.Click, AddressOf Me.Button1Click
		'
		'textBox1
		'
		Me.textBox1.Location = New System.Drawing.Point(13, 31)
		Me.textBox1.Name = "textBox1"
		Me.textBox1.Size = New System.Drawing.Size(249, 20)
		Me.textBox1.TabIndex = 5
		Me.textBox1.Text = "D:\_TOPSOLID\Config_6_19\API\test.lip"
		AddHandler Me.textBox1.TextChanged, AddressOf Me.TextBox1TextChanged
		'
		'textBox2
		'
		Me.textBox2.Enabled = false
		Me.textBox2.Location = New System.Drawing.Point(13, 87)
		Me.textBox2.Name = "textBox2"
		Me.textBox2.Size = New System.Drawing.Size(249, 20)
		Me.textBox2.TabIndex = 6
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(13, 11)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(65, 17)
		Me.label1.TabIndex = 7
		Me.label1.Text = "Lip"
		'
		'label2
		'
		Me.label2.Location = New System.Drawing.Point(13, 67)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(65, 17)
		Me.label2.TabIndex = 8
		Me.label2.Text = "Lob"
		'
		'buttonLIP
		'
		Me.buttonLIP.Location = New System.Drawing.Point(277, 31)
		Me.buttonLIP.Name = "buttonLIP"
		Me.buttonLIP.Size = New System.Drawing.Size(52, 21)
		Me.buttonLIP.TabIndex = 11
		Me.buttonLIP.Text = "browse"
		Me.buttonLIP.UseVisualStyleBackColor = true
		AddHandler Me.buttonLIP.Click, AddressOf Me.ButtonLIPClick
		'
		'buttonLOB
		'
		Me.buttonLOB.Location = New System.Drawing.Point(277, 87)
		Me.buttonLOB.Name = "buttonLOB"
		Me.buttonLOB.Size = New System.Drawing.Size(52, 21)
		Me.buttonLOB.TabIndex = 9
		Me.buttonLOB.Text = "browse"
		Me.buttonLOB.UseVisualStyleBackColor = true
		AddHandler Me.buttonLOB.Click, AddressOf Me.ButtonLOBClick
		'
		'openFileDialog1
		'
		Me.openFileDialog1.FileName = "openFileDialog1"
		'
		'openFileDialog2
		'
		Me.openFileDialog2.FileName = "openFileDialog2"
		'
		'compiler
		'
		Me.compiler.Location = New System.Drawing.Point(15, 184)
		Me.compiler.Name = "compiler"
		Me.compiler.Size = New System.Drawing.Size(313, 30)
		Me.compiler.TabIndex = 12
		Me.compiler.Text = "Compile lip to lob"
		Me.compiler.UseVisualStyleBackColor = true
		AddHandler Me.compiler.Click, AddressOf Me.CompilerClick
		'
		'MainForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(497, 330)
		Me.Controls.Add(Me.compiler)
		Me.Controls.Add(Me.buttonLOB)
		Me.Controls.Add(Me.buttonLIP)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.textBox2)
		Me.Controls.Add(Me.textBox1)
		Me.Controls.Add(Me.copySYN)
		Me.Controls.Add(Me.checkBox1)
		Me.Controls.Add(Me.groupBox1)
		Me.Name = "MainForm"
		Me.Text = "Topsolid_LTL(lip_to_lob)"
		AddHandler Load, AddressOf Me.MainFormLoad
		CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit
		Me.groupBox1.ResumeLayout(false)
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
End Class
