Partial Class frmSettings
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public lstLangs As System.Windows.Forms.ListBox
	Public lstSkin As System.Windows.Forms.ListBox
	Public cmdExit As System.Windows.Forms.Button
	Public cmdOk As System.Windows.Forms.Button
	Public cmdCancel As System.Windows.Forms.Button
	Public lblLanguage As System.Windows.Forms.Label
	Public lblSkin As System.Windows.Forms.Label
	Public lblSettings As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstLangs = New System.Windows.Forms.ListBox()
        Me.lstSkin = New System.Windows.Forms.ListBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.lblSkin = New System.Windows.Forms.Label()
        Me.lblSettings = New System.Windows.Forms.Label()
        Me.lblOther = New System.Windows.Forms.Label()
        Me.btnFileTypes = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstLangs
        '
        Me.lstLangs.BackColor = System.Drawing.Color.Black
        Me.lstLangs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstLangs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstLangs.ForeColor = System.Drawing.Color.White
        Me.lstLangs.Location = New System.Drawing.Point(8, 72)
        Me.lstLangs.Name = "lstLangs"
        Me.lstLangs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstLangs.Size = New System.Drawing.Size(217, 30)
        Me.lstLangs.TabIndex = 6
        '
        'lstSkin
        '
        Me.lstSkin.BackColor = System.Drawing.Color.Black
        Me.lstSkin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSkin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstSkin.ForeColor = System.Drawing.Color.White
        Me.lstSkin.Location = New System.Drawing.Point(8, 144)
        Me.lstSkin.Name = "lstSkin"
        Me.lstSkin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSkin.Size = New System.Drawing.Size(217, 30)
        Me.lstSkin.TabIndex = 5
        '
        'cmdExit
        '
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(208, 0)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(18, 18)
        Me.cmdExit.TabIndex = 1
        AddHandler Me.cmdExit.Click, AddressOf Me.cmdExit_Click
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(28, 314)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 22)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "Ok"
        AddHandler Me.cmdOk.Click, AddressOf Me.cmdOk_Click
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(130, 314)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 22)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        AddHandler Me.cmdCancel.Click, AddressOf Me.cmdCancel_Click
        '
        'lblLanguage
        '
        Me.lblLanguage.BackColor = System.Drawing.Color.Transparent
        Me.lblLanguage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLanguage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLanguage.ForeColor = System.Drawing.Color.White
        Me.lblLanguage.Location = New System.Drawing.Point(8, 48)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLanguage.Size = New System.Drawing.Size(217, 15)
        Me.lblLanguage.TabIndex = 7
        Me.lblLanguage.Text = "Language:"
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSkin
        '
        Me.lblSkin.BackColor = System.Drawing.Color.Transparent
        Me.lblSkin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSkin.ForeColor = System.Drawing.Color.White
        Me.lblSkin.Location = New System.Drawing.Point(8, 119)
        Me.lblSkin.Name = "lblSkin"
        Me.lblSkin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkin.Size = New System.Drawing.Size(217, 15)
        Me.lblSkin.TabIndex = 2
        Me.lblSkin.Text = "Skin:"
        Me.lblSkin.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSettings
        '
        Me.lblSettings.AutoSize = True
        Me.lblSettings.BackColor = System.Drawing.Color.Transparent
        Me.lblSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSettings.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSettings.ForeColor = System.Drawing.Color.Red
        Me.lblSettings.Location = New System.Drawing.Point(78, 18)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSettings.Size = New System.Drawing.Size(76, 19)
        Me.lblSettings.TabIndex = 0
        Me.lblSettings.Text = "Settings"
        Me.lblSettings.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOther
        '
        Me.lblOther.BackColor = System.Drawing.Color.Transparent
        Me.lblOther.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblOther.ForeColor = System.Drawing.Color.White
        Me.lblOther.Location = New System.Drawing.Point(8, 192)
        Me.lblOther.Name = "lblOther"
        Me.lblOther.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOther.Size = New System.Drawing.Size(217, 15)
        Me.lblOther.TabIndex = 8
        Me.lblOther.Text = "Other Settings:"
        Me.lblOther.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnFileTypes
        '
        Me.btnFileTypes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFileTypes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFileTypes.Location = New System.Drawing.Point(69, 238)
        Me.btnFileTypes.Name = "btnFileTypes"
        Me.btnFileTypes.Size = New System.Drawing.Size(95, 22)
        Me.btnFileTypes.TabIndex = 9
        Me.btnFileTypes.Text = "File Types"
        AddHandler Me.btnFileTypes.Click, AddressOf Me.btnFileTypes_Click
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(233, 338)
        Me.Controls.Add(Me.btnFileTypes)
        Me.Controls.Add(Me.lblOther)
        Me.Controls.Add(Me.lstLangs)
        Me.Controls.Add(Me.lstSkin)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.lblSkin)
        Me.Controls.Add(Me.lblSettings)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BHplayer"
        AddHandler Me.Load, AddressOf Me.frmSettings_Load
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public lblOther As System.Windows.Forms.Label
	Public btnFileTypes As System.Windows.Forms.Button
#End Region 
End Class
