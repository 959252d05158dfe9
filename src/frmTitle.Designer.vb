Imports System.ComponentModel
Partial Class frmTitle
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
    Private components As IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public cmdExit As System.Windows.Forms.Button
    Public cmdPlaylist As System.Windows.Forms.Button
    Public cmdHelp As System.Windows.Forms.Button
    Public cmdAbout As System.Windows.Forms.Button
    Public cmdSettings As System.Windows.Forms.Button
    Public cmdScreen As System.Windows.Forms.Button
    Public cmdInfo As System.Windows.Forms.Button
    Public imgIcon As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(frmTitle))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdPlaylist = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdAbout = New System.Windows.Forms.Button
        Me.cmdSettings = New System.Windows.Forms.Button
        Me.cmdScreen = New System.Windows.Forms.Button
        Me.cmdInfo = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.PictureBox
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(376, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(22, 22)
        Me.cmdExit.TabIndex = 0
        AddHandler Me.cmdExit.Click, AddressOf Me.cmdExit_Click
        '
        'cmdPlaylist
        '
        Me.cmdPlaylist.Image = CType(resources.GetObject("cmdPlaylist.Image"), System.Drawing.Image)
        Me.cmdPlaylist.Location = New System.Drawing.Point(399, 3)
        Me.cmdPlaylist.Name = "cmdPlaylist"
        Me.cmdPlaylist.Size = New System.Drawing.Size(22, 22)
        Me.cmdPlaylist.TabIndex = 1
        AddHandler Me.cmdPlaylist.Click, AddressOf Me.cmdPlaylist_Click
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(64, 3)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(22, 22)
        Me.cmdHelp.TabIndex = 2
        AddHandler Me.cmdHelp.Click, AddressOf Me.cmdHelp_Click
        '
        'cmdAbout
        '
        Me.cmdAbout.Image = CType(resources.GetObject("cmdAbout.Image"), System.Drawing.Image)
        Me.cmdAbout.Location = New System.Drawing.Point(40, 3)
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(22, 22)
        Me.cmdAbout.TabIndex = 3
        AddHandler Me.cmdAbout.Click, AddressOf Me.cmdAbout_Click
        '
        'cmdSettings
        '
        Me.cmdSettings.Image = CType(resources.GetObject("cmdSettings.Image"), System.Drawing.Image)
        Me.cmdSettings.Location = New System.Drawing.Point(321, 3)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(22, 22)
        Me.cmdSettings.TabIndex = 4
        AddHandler Me.cmdSettings.Click, AddressOf Me.cmdSettings_Click
        '
        'cmdScreen
        '
        Me.cmdScreen.Image = CType(resources.GetObject("cmdScreen.Image"), System.Drawing.Image)
        Me.cmdScreen.Location = New System.Drawing.Point(352, 3)
        Me.cmdScreen.Name = "cmdScreen"
        Me.cmdScreen.Size = New System.Drawing.Size(22, 22)
        Me.cmdScreen.TabIndex = 5
        AddHandler Me.cmdScreen.Click, AddressOf Me.cmdScreen_Click
        '
        'cmdInfo
        '
        Me.cmdInfo.Image = CType(resources.GetObject("cmdInfo.Image"), System.Drawing.Image)
        Me.cmdInfo.Location = New System.Drawing.Point(88, 3)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(22, 22)
        Me.cmdInfo.TabIndex = 6
        AddHandler Me.cmdInfo.Click, AddressOf Me.cmdInfo_Click
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.imgIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIcon.Image = CType(resources.GetObject("imgIcon.Image"), System.Drawing.Image)
        Me.imgIcon.Location = New System.Drawing.Point(0, 0)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(33, 28)
        Me.imgIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgIcon.TabIndex = 7
        Me.imgIcon.TabStop = False
        '
        'frmTitle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(425, 28)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPlaylist)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdAbout)
        Me.Controls.Add(Me.cmdSettings)
        Me.Controls.Add(Me.cmdScreen)
        Me.Controls.Add(Me.cmdInfo)
        Me.Controls.Add(Me.imgIcon)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTitle"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "BHplayer"
        AddHandler MyBase.Load, AddressOf Me.frmTitle_Load
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
