Partial Class frmPopup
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
    Public mnuDVDBack As System.Windows.Forms.ToolStripMenuItem
    Public mnuDVDResume As System.Windows.Forms.ToolStripMenuItem
    Public mnuDVDLine As System.Windows.Forms.ToolStripSeparator
    Public mnuDVDTitle As System.Windows.Forms.ToolStripMenuItem
    Public mnuDVDTop As System.Windows.Forms.ToolStripMenuItem
    Public mnuDVD As System.Windows.Forms.ToolStripMenuItem
    Public MainMenu1 As System.Windows.Forms.MenuStrip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDVD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDVDBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDVDResume = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDVDLine = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDVDTitle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDVDTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDVD})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(292, 24)
        Me.MainMenu1.TabIndex = 0
        AddHandler Me.MainMenu1.ItemClicked, AddressOf Me.MainMenu1_ItemClicked
        '
        'mnuDVD
        '
        Me.mnuDVD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDVDBack, Me.mnuDVDResume, Me.mnuDVDLine, Me.mnuDVDTitle, Me.mnuDVDTop})
        Me.mnuDVD.Name = "mnuDVD"
        Me.mnuDVD.Size = New System.Drawing.Size(39, 20)
        Me.mnuDVD.Text = "DVD"
        '
        'mnuDVDBack
        '
        Me.mnuDVDBack.Name = "mnuDVDBack"
        Me.mnuDVDBack.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDBack.Text = "Back"
        AddHandler Me.mnuDVDBack.Click, AddressOf Me.mnuDVDBack_Click
        '
        'mnuDVDResume
        '
        Me.mnuDVDResume.Name = "mnuDVDResume"
        Me.mnuDVDResume.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDResume.Text = "Resume"
        AddHandler Me.mnuDVDResume.Click, AddressOf Me.mnuDVDResume_Click
        '
        'mnuDVDLine
        '
        Me.mnuDVDLine.Name = "mnuDVDLine"
        Me.mnuDVDLine.Size = New System.Drawing.Size(120, 6)
        '
        'mnuDVDTitle
        '
        Me.mnuDVDTitle.Name = "mnuDVDTitle"
        Me.mnuDVDTitle.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDTitle.Text = "Title Menu"
        AddHandler Me.mnuDVDTitle.Click, AddressOf Me.mnuDVDTitle_Click
        '
        'mnuDVDTop
        '
        Me.mnuDVDTop.Name = "mnuDVDTop"
        Me.mnuDVDTop.Size = New System.Drawing.Size(123, 22)
        Me.mnuDVDTop.Text = "Top Menu"
        AddHandler Me.mnuDVDTop.Click, AddressOf Me.mnuDVDTop_Click
        '
        'frmPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(292, 16)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(11, 57)
        Me.Name = "frmPopup"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        AddHandler Me.Load, AddressOf Me.frmPopup_Load
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
