<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMain
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdPlayPouse As System.Windows.Forms.Button
	Public WithEvents scrollTiming As System.Windows.Forms.HScrollBar
	Public WithEvents tmrTiming As System.Windows.Forms.Timer
	Public WithEvents cdlOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents cmdPrev As System.Windows.Forms.Button
	Public WithEvents cmdStop As System.Windows.Forms.Button
	Public WithEvents cmdFastForward As System.Windows.Forms.Button
	Public WithEvents cmdFastReverse As System.Windows.Forms.Button
	Public WithEvents cmdBrowse As System.Windows.Forms.Button
	Public WithEvents scrollVolume As System.Windows.Forms.HScrollBar
	Public WithEvents lblMinutes As System.Windows.Forms.Label
	Public WithEvents lblFilename As System.Windows.Forms.Label
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents lblSeconds As System.Windows.Forms.Label
	Public WithEvents lblSep2 As System.Windows.Forms.Label
	Public WithEvents lblSep1 As System.Windows.Forms.Label
	Public WithEvents lblHours As System.Windows.Forms.Label
	Public WithEvents lblTiming As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdPlayPouse = New System.Windows.Forms.Button
        Me.scrollTiming = New System.Windows.Forms.HScrollBar
        Me.tmrTiming = New System.Windows.Forms.Timer(Me.components)
        Me.cdlOpen = New System.Windows.Forms.OpenFileDialog
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdStop = New System.Windows.Forms.Button
        Me.cmdFastForward = New System.Windows.Forms.Button
        Me.cmdFastReverse = New System.Windows.Forms.Button
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.scrollVolume = New System.Windows.Forms.HScrollBar
        Me.lblMinutes = New System.Windows.Forms.Label
        Me.lblFilename = New System.Windows.Forms.Label
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.lblSeconds = New System.Windows.Forms.Label
        Me.lblSep2 = New System.Windows.Forms.Label
        Me.lblSep1 = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.lblTiming = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPlayPouse
        '
        Me.cmdPlayPouse.Image = CType(resources.GetObject("cmdPlayPouse.Image"), System.Drawing.Image)
        Me.cmdPlayPouse.Location = New System.Drawing.Point(51, 7)
        Me.cmdPlayPouse.Name = "cmdPlayPouse"
        Me.cmdPlayPouse.Size = New System.Drawing.Size(36, 20)
        Me.cmdPlayPouse.TabIndex = 7
        '
        'scrollTiming
        '
        Me.scrollTiming.Cursor = System.Windows.Forms.Cursors.Default
        Me.scrollTiming.LargeChange = 1
        Me.scrollTiming.Location = New System.Drawing.Point(136, 52)
        Me.scrollTiming.Name = "scrollTiming"
        Me.scrollTiming.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrollTiming.Size = New System.Drawing.Size(280, 9)
        Me.scrollTiming.TabIndex = 6
        Me.scrollTiming.TabStop = True
        '
        'tmrTiming
        '
        Me.tmrTiming.Interval = 1000
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(2, 2)
        Me.Picture1.TabIndex = 8
        Me.Picture1.TabStop = False
        '
        'cmdNext
        '
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.Location = New System.Drawing.Point(93, 7)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(20, 20)
        Me.cmdNext.TabIndex = 9
        '
        'cmdPrev
        '
        Me.cmdPrev.Image = CType(resources.GetObject("cmdPrev.Image"), System.Drawing.Image)
        Me.cmdPrev.Location = New System.Drawing.Point(24, 7)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(20, 20)
        Me.cmdPrev.TabIndex = 10
        '
        'cmdStop
        '
        Me.cmdStop.Image = CType(resources.GetObject("cmdStop.Image"), System.Drawing.Image)
        Me.cmdStop.Location = New System.Drawing.Point(51, 28)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(36, 20)
        Me.cmdStop.TabIndex = 11
        '
        'cmdFastForward
        '
        Me.cmdFastForward.Image = CType(resources.GetObject("cmdFastForward.Image"), System.Drawing.Image)
        Me.cmdFastForward.Location = New System.Drawing.Point(93, 28)
        Me.cmdFastForward.Name = "cmdFastForward"
        Me.cmdFastForward.Size = New System.Drawing.Size(20, 20)
        Me.cmdFastForward.TabIndex = 12
        '
        'cmdFastReverse
        '
        Me.cmdFastReverse.Image = CType(resources.GetObject("cmdFastReverse.Image"), System.Drawing.Image)
        Me.cmdFastReverse.Location = New System.Drawing.Point(24, 28)
        Me.cmdFastReverse.Name = "cmdFastReverse"
        Me.cmdFastReverse.Size = New System.Drawing.Size(20, 20)
        Me.cmdFastReverse.TabIndex = 13
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Image = CType(resources.GetObject("cmdBrowse.Image"), System.Drawing.Image)
        Me.cmdBrowse.Location = New System.Drawing.Point(136, 30)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(65, 17)
        Me.cmdBrowse.TabIndex = 14
        '
        'scrollVolume
        '
        Me.scrollVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.scrollVolume.LargeChange = 1
        Me.scrollVolume.Location = New System.Drawing.Point(24, 52)
        Me.scrollVolume.Name = "scrollVolume"
        Me.scrollVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrollVolume.Size = New System.Drawing.Size(89, 9)
        Me.scrollVolume.TabIndex = 0
        Me.scrollVolume.TabStop = True
        '
        'lblMinutes
        '
        Me.lblMinutes.AutoSize = True
        Me.lblMinutes.BackColor = System.Drawing.Color.Transparent
        Me.lblMinutes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMinutes.Font = New System.Drawing.Font("Pocket Calculator", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinutes.ForeColor = System.Drawing.Color.White
        Me.lblMinutes.Location = New System.Drawing.Point(264, 28)
        Me.lblMinutes.Name = "lblMinutes"
        Me.lblMinutes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMinutes.Size = New System.Drawing.Size(32, 24)
        Me.lblMinutes.TabIndex = 16
        Me.lblMinutes.Text = "00"
        Me.lblMinutes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFilename
        '
        Me.lblFilename.BackColor = System.Drawing.Color.Transparent
        Me.lblFilename.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFilename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFilename.ForeColor = System.Drawing.Color.White
        Me.lblFilename.Location = New System.Drawing.Point(136, 11)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(281, 15)
        Me.lblFilename.TabIndex = 15
        Me.lblFilename.Text = "[No File]"
        Me.lblFilename.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Image2
        '
        Me.Image2.BackColor = System.Drawing.Color.Transparent
        Me.Image2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(8, 48)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(16, 15)
        Me.Image2.TabIndex = 17
        Me.Image2.TabStop = False
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.Transparent
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(112, 48)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(16, 15)
        Me.Image1.TabIndex = 18
        Me.Image1.TabStop = False
        '
        'lblSeconds
        '
        Me.lblSeconds.AutoSize = True
        Me.lblSeconds.BackColor = System.Drawing.Color.Transparent
        Me.lblSeconds.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSeconds.Font = New System.Drawing.Font("Pocket Calculator", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeconds.ForeColor = System.Drawing.Color.White
        Me.lblSeconds.Location = New System.Drawing.Point(300, 28)
        Me.lblSeconds.Name = "lblSeconds"
        Me.lblSeconds.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSeconds.Size = New System.Drawing.Size(32, 24)
        Me.lblSeconds.TabIndex = 5
        Me.lblSeconds.Text = "00"
        Me.lblSeconds.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSep2
        '
        Me.lblSep2.AutoSize = True
        Me.lblSep2.BackColor = System.Drawing.Color.Transparent
        Me.lblSep2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSep2.Font = New System.Drawing.Font("Pocket Calculator", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSep2.ForeColor = System.Drawing.Color.White
        Me.lblSep2.Location = New System.Drawing.Point(291, 27)
        Me.lblSep2.Name = "lblSep2"
        Me.lblSep2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSep2.Size = New System.Drawing.Size(16, 24)
        Me.lblSep2.TabIndex = 4
        Me.lblSep2.Text = ":"
        Me.lblSep2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSep1
        '
        Me.lblSep1.AutoSize = True
        Me.lblSep1.BackColor = System.Drawing.Color.Transparent
        Me.lblSep1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSep1.Font = New System.Drawing.Font("Pocket Calculator", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSep1.ForeColor = System.Drawing.Color.White
        Me.lblSep1.Location = New System.Drawing.Point(255, 27)
        Me.lblSep1.Name = "lblSep1"
        Me.lblSep1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSep1.Size = New System.Drawing.Size(16, 24)
        Me.lblSep1.TabIndex = 3
        Me.lblSep1.Text = ":"
        Me.lblSep1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHours
        '
        Me.lblHours.AutoSize = True
        Me.lblHours.BackColor = System.Drawing.Color.Transparent
        Me.lblHours.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHours.Font = New System.Drawing.Font("Pocket Calculator", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.ForeColor = System.Drawing.Color.White
        Me.lblHours.Location = New System.Drawing.Point(230, 28)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHours.Size = New System.Drawing.Size(32, 24)
        Me.lblHours.TabIndex = 2
        Me.lblHours.Text = "00"
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTiming
        '
        Me.lblTiming.BackColor = System.Drawing.Color.Transparent
        Me.lblTiming.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTiming.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTiming.ForeColor = System.Drawing.Color.White
        Me.lblTiming.Location = New System.Drawing.Point(354, 31)
        Me.lblTiming.Name = "lblTiming"
        Me.lblTiming.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTiming.Size = New System.Drawing.Size(63, 16)
        Me.lblTiming.TabIndex = 1
        Me.lblTiming.Text = "(00:00:00)"
        Me.lblTiming.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Line1.Location = New System.Drawing.Point(132, 7)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1, 57)
        Me.Line1.TabIndex = 19
        '
        'frmMain
        '
        Me.AcceptButton = Me.cmdPlayPouse
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(425, 71)
        Me.Controls.Add(Me.cmdPlayPouse)
        Me.Controls.Add(Me.scrollTiming)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdFastForward)
        Me.Controls.Add(Me.cmdFastReverse)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.scrollVolume)
        Me.Controls.Add(Me.lblMinutes)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.lblSeconds)
        Me.Controls.Add(Me.lblSep2)
        Me.Controls.Add(Me.lblSep1)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.lblTiming)
        Me.Controls.Add(Me.Line1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(212, 192)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "BHplayer"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
