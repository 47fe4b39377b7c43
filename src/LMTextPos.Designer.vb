Partial Class LMTextPos
	Inherits System.Windows.Forms.UserControl 'UserControl overrides dispose to clean up the component list.

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LMTextPos))
        Me.ImageListPosition = New System.Windows.Forms.ImageList(Me.components)
        Me.pbTL = New System.Windows.Forms.PictureBox()
        Me.pbTC = New System.Windows.Forms.PictureBox()
        Me.pbCL = New System.Windows.Forms.PictureBox()
        Me.pbCC = New System.Windows.Forms.PictureBox()
        Me.pbTR = New System.Windows.Forms.PictureBox()
        Me.pbCR = New System.Windows.Forms.PictureBox()
        Me.pbBL = New System.Windows.Forms.PictureBox()
        Me.pbBC = New System.Windows.Forms.PictureBox()
        Me.pbBR = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'ImageListPosition
        '
        Me.ImageListPosition.ImageSize = New System.Drawing.Size(15, 15)
        Me.ImageListPosition.ImageStream = CType(resources.GetObject("ImageListPosition.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPosition.TransparentColor = System.Drawing.Color.Fuchsia
        '
        'pbTL
        '
        Me.pbTL.Location = New System.Drawing.Point(0, 0)
        Me.pbTL.Name = "pbTL"
        Me.pbTL.Size = New System.Drawing.Size(15, 15)
        Me.pbTL.TabIndex = 133
        Me.pbTL.TabStop = False
        '
        'pbTC
        '
        Me.pbTC.Location = New System.Drawing.Point(15, 0)
        Me.pbTC.Name = "pbTC"
        Me.pbTC.Size = New System.Drawing.Size(15, 15)
        Me.pbTC.TabIndex = 134
        Me.pbTC.TabStop = False
        '
        'pbCL
        '
        Me.pbCL.Location = New System.Drawing.Point(0, 15)
        Me.pbCL.Name = "pbCL"
        Me.pbCL.Size = New System.Drawing.Size(15, 15)
        Me.pbCL.TabIndex = 135
        Me.pbCL.TabStop = False
        '
        'pbCC
        '
        Me.pbCC.Location = New System.Drawing.Point(15, 15)
        Me.pbCC.Name = "pbCC"
        Me.pbCC.Size = New System.Drawing.Size(15, 15)
        Me.pbCC.TabIndex = 136
        Me.pbCC.TabStop = False
        '
        'pbTR
        '
        Me.pbTR.Location = New System.Drawing.Point(30, 0)
        Me.pbTR.Name = "pbTR"
        Me.pbTR.Size = New System.Drawing.Size(15, 15)
        Me.pbTR.TabIndex = 137
        Me.pbTR.TabStop = False
        '
        'pbCR
        '
        Me.pbCR.Location = New System.Drawing.Point(30, 15)
        Me.pbCR.Name = "pbCR"
        Me.pbCR.Size = New System.Drawing.Size(15, 15)
        Me.pbCR.TabIndex = 138
        Me.pbCR.TabStop = False
        '
        'pbBL
        '
        Me.pbBL.Location = New System.Drawing.Point(0, 30)
        Me.pbBL.Name = "pbBL"
        Me.pbBL.Size = New System.Drawing.Size(15, 15)
        Me.pbBL.TabIndex = 139
        Me.pbBL.TabStop = False
        '
        'pbBC
        '
        Me.pbBC.Location = New System.Drawing.Point(15, 30)
        Me.pbBC.Name = "pbBC"
        Me.pbBC.Size = New System.Drawing.Size(15, 15)
        Me.pbBC.TabIndex = 140
        Me.pbBC.TabStop = False
        '
        'pbBR
        '
        Me.pbBR.Location = New System.Drawing.Point(30, 30)
        Me.pbBR.Name = "pbBR"
        Me.pbBR.Size = New System.Drawing.Size(15, 15)
        Me.pbBR.TabIndex = 141
        Me.pbBR.TabStop = False
        '
        'LMTextPos
        '
        Me.Controls.Add(Me.pbBR)
        Me.Controls.Add(Me.pbBC)
        Me.Controls.Add(Me.pbBL)
        Me.Controls.Add(Me.pbCR)
        Me.Controls.Add(Me.pbTR)
        Me.Controls.Add(Me.pbCC)
        Me.Controls.Add(Me.pbCL)
        Me.Controls.Add(Me.pbTC)
        Me.Controls.Add(Me.pbTL)
        Me.Name = "LMTextPos"
        Me.Size = New System.Drawing.Size(45, 45)
        Me.ResumeLayout(False)

	End Sub
#Region "Controls"
	Friend WithEvents ImageListPosition As System.Windows.Forms.ImageList
    Friend WithEvents pbTL As System.Windows.Forms.PictureBox
    Friend WithEvents pbTC As System.Windows.Forms.PictureBox
    Friend WithEvents pbCL As System.Windows.Forms.PictureBox
    Friend WithEvents pbCC As System.Windows.Forms.PictureBox
    Friend WithEvents pbTR As System.Windows.Forms.PictureBox
    Friend WithEvents pbCR As System.Windows.Forms.PictureBox
    Friend WithEvents pbBL As System.Windows.Forms.PictureBox
    Friend WithEvents pbBC As System.Windows.Forms.PictureBox
    Friend WithEvents pbBR As System.Windows.Forms.PictureBox
#End Region
End Class
