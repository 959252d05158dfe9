Partial Class frmVideo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public wmp As AxWMPLib.AxWindowsMediaPlayer
    Private mnuDVD As System.Windows.Forms.ContextMenuStrip
    Private mnuDVDBack As System.Windows.Forms.ToolStripMenuItem
    Private mnuDVDResume As System.Windows.Forms.ToolStripMenuItem
    Private mnuDVDLine As System.Windows.Forms.ToolStripMenuItem
    Private mnuDVDTitle As System.Windows.Forms.ToolStripMenuItem
    Private mnuDVDTop As System.Windows.Forms.ToolStripMenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVideo))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.wmp = New AxWMPLib.AxWindowsMediaPlayer
        Me.mnuDVD = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDVDBack = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDVDResume = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDVDLine = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDVDTitle = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDVDTop = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.wmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuDVD.SuspendLayout()
        Me.SuspendLayout()
        '
        'wmp
        '
        Me.wmp.Enabled = True
        Me.wmp.Location = New System.Drawing.Point(0, 0)
        Me.wmp.Name = "wmp"
        Me.wmp.OcxState = CType(resources.GetObject("wmp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmp.Size = New System.Drawing.Size(425, 240)
        Me.wmp.TabIndex = 0
        AddHandler Me.wmp.DoubleClickEvent, AddressOf wmp_DoubleClickEvent
        AddHandler Me.wmp.Enter, AddressOf wmp_Enter
        AddHandler Me.wmp.ClickEvent, AddressOf wmp_ClickEvent
        '
        'mnuDVD
        '
        Me.mnuDVD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDVDBack, Me.mnuDVDResume, Me.mnuDVDLine, Me.mnuDVDTitle, Me.mnuDVDTop})
        Me.mnuDVD.Name = "mnuDVD"
        Me.mnuDVD.Size = New System.Drawing.Size(124, 114)
        '
        'mnuDVDBack
        '
        Me.mnuDVDBack.Name = "mnuDVDBack"
        Me.mnuDVDBack.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDBack.Text = "Back"
        AddHandler Me.mnuDVDBack.Click, AddressOf mnuDVDBack_Click
        '
        'mnuDVDResume
        '
        Me.mnuDVDResume.Name = "mnuDVDResume"
        Me.mnuDVDResume.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDResume.Text = "Resume"
        AddHandler Me.mnuDVDResume.Click, AddressOf mnuDVDResume_Click
        '
        'mnuDVDLine
        '
        Me.mnuDVDLine.Name = "mnuDVDLine"
        Me.mnuDVDLine.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDLine.Text = "-"
        '
        'mnuDVDTitle
        '
        Me.mnuDVDTitle.Name = "mnuDVDTitle"
        Me.mnuDVDTitle.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDTitle.Text = "Title Menu"
        AddHandler Me.mnuDVDTitle.Click, AddressOf mnuDVDTitle_Click
        '
        'mnuDVDTop
        '
        Me.mnuDVDTop.Name = "mnuDVDTop"
        Me.mnuDVDTop.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDTop.Text = "Top Menu"
        AddHandler Me.mnuDVDTop.Click, AddressOf mnuDVDTop_Click
        '
        'frmVideo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(425, 239)
        Me.Controls.Add(Me.wmp)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(300, 230)
        Me.Name = "frmVideo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.wmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuDVD.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
