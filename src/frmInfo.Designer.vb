Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As IContainer

    Public lblSizeCaption As System.Windows.Forms.Label
    Public lblGenreCaption As System.Windows.Forms.Label
    Public lblAlbumCaption As System.Windows.Forms.Label
    Public lblGenre As System.Windows.Forms.Label
    Public lblSize As System.Windows.Forms.Label
    Public lblAlbum As System.Windows.Forms.Label
    Public lblTitle As System.Windows.Forms.Label
    Public lblArtist As System.Windows.Forms.Label
    Public lblArtistCaption As System.Windows.Forms.Label
    Public lblInfo As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(frmInfo))
        Me.lblSizeCaption = New System.Windows.Forms.Label
        Me.lblGenreCaption = New System.Windows.Forms.Label
        Me.lblAlbumCaption = New System.Windows.Forms.Label
        Me.lblGenre = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblAlbum = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblArtist = New System.Windows.Forms.Label
        Me.lblArtistCaption = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblSizeCaption
        '
        Me.lblSizeCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblSizeCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSizeCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSizeCaption.ForeColor = System.Drawing.Color.White
        Me.lblSizeCaption.Location = New System.Drawing.Point(150, 144)
        Me.lblSizeCaption.Name = "lblSizeCaption"
        Me.lblSizeCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSizeCaption.Size = New System.Drawing.Size(71, 13)
        Me.lblSizeCaption.TabIndex = 9
        Me.lblSizeCaption.Text = "Size: "
        Me.lblSizeCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGenreCaption
        '
        Me.lblGenreCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblGenreCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGenreCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblGenreCaption.ForeColor = System.Drawing.Color.White
        Me.lblGenreCaption.Location = New System.Drawing.Point(18, 144)
        Me.lblGenreCaption.Name = "lblGenreCaption"
        Me.lblGenreCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGenreCaption.Size = New System.Drawing.Size(77, 13)
        Me.lblGenreCaption.TabIndex = 8
        Me.lblGenreCaption.Text = "Genre: "
        Me.lblGenreCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlbumCaption
        '
        Me.lblAlbumCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblAlbumCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlbumCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAlbumCaption.ForeColor = System.Drawing.Color.White
        Me.lblAlbumCaption.Location = New System.Drawing.Point(12, 104)
        Me.lblAlbumCaption.Name = "lblAlbumCaption"
        Me.lblAlbumCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlbumCaption.Size = New System.Drawing.Size(209, 13)
        Me.lblAlbumCaption.TabIndex = 7
        Me.lblAlbumCaption.Text = "Album: "
        Me.lblAlbumCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGenre
        '
        Me.lblGenre.BackColor = System.Drawing.Color.Transparent
        Me.lblGenre.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGenre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblGenre.ForeColor = System.Drawing.Color.White
        Me.lblGenre.Location = New System.Drawing.Point(18, 160)
        Me.lblGenre.Name = "lblGenre"
        Me.lblGenre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGenre.Size = New System.Drawing.Size(77, 13)
        Me.lblGenre.TabIndex = 6
        Me.lblGenre.Text = "N/A"
        Me.lblGenre.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSize
        '
        Me.lblSize.BackColor = System.Drawing.Color.Transparent
        Me.lblSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSize.ForeColor = System.Drawing.Color.White
        Me.lblSize.Location = New System.Drawing.Point(150, 160)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSize.Size = New System.Drawing.Size(71, 13)
        Me.lblSize.TabIndex = 5
        Me.lblSize.Text = "N/A"
        Me.lblSize.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlbum
        '
        Me.lblAlbum.BackColor = System.Drawing.Color.Transparent
        Me.lblAlbum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlbum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAlbum.ForeColor = System.Drawing.Color.White
        Me.lblAlbum.Location = New System.Drawing.Point(13, 120)
        Me.lblAlbum.Name = "lblAlbum"
        Me.lblAlbum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlbum.Size = New System.Drawing.Size(206, 14)
        Me.lblAlbum.TabIndex = 4
        Me.lblAlbum.Text = "N/A"
        Me.lblAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 40)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(209, 13)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "N/A"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArtist
        '
        Me.lblArtist.BackColor = System.Drawing.Color.Transparent
        Me.lblArtist.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArtist.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblArtist.ForeColor = System.Drawing.Color.White
        Me.lblArtist.Location = New System.Drawing.Point(12, 80)
        Me.lblArtist.Name = "lblArtist"
        Me.lblArtist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblArtist.Size = New System.Drawing.Size(209, 15)
        Me.lblArtist.TabIndex = 2
        Me.lblArtist.Text = "N/A"
        Me.lblArtist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArtistCaption
        '
        Me.lblArtistCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblArtistCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArtistCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblArtistCaption.ForeColor = System.Drawing.Color.White
        Me.lblArtistCaption.Location = New System.Drawing.Point(12, 64)
        Me.lblArtistCaption.Name = "lblArtistCaption"
        Me.lblArtistCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblArtistCaption.Size = New System.Drawing.Size(209, 13)
        Me.lblArtistCaption.TabIndex = 1
        Me.lblArtistCaption.Text = "Artist: "
        Me.lblArtistCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Red
        Me.lblInfo.Location = New System.Drawing.Point(12, 17)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo.Size = New System.Drawing.Size(209, 19)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "File Information"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(233, 201)
        Me.Controls.Add(Me.lblSizeCaption)
        Me.Controls.Add(Me.lblGenreCaption)
        Me.Controls.Add(Me.lblAlbumCaption)
        Me.Controls.Add(Me.lblGenre)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.lblAlbum)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblArtist)
        Me.Controls.Add(Me.lblArtistCaption)
        Me.Controls.Add(Me.lblInfo)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmInfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "BHplayer"
        AddHandler MyBase.Load, AddressOf Me.frmInfo_Load
        Me.ResumeLayout(False)

    End Sub
End Class
