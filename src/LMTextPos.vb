Public Class LMTextPos
	'=========================================================================================================================
	'CONSTANT 
	''' <summary>
	''' The codes do not follow grid order: centre is 0 and the corners are 5 to 8. Position reads
	''' and writes these codes.
	''' </summary>
	Private Const POS_TOP_LEFT = 5
	Private Const POS_TOP_CENTER = 2
	Private Const POS_TOP_RIGHT = 6
	Private Const POS_CENTER_RIGHT = 3
	Private Const POS_CENTER_CENTER = 0
	Private Const POS_CENTER_LEFT = 1
	Private Const POS_BOTTOM_LEFT = 7
	Private Const POS_BOTTOM_CENTER = 4
	Private Const POS_BOTTOM_RIGHT = 8

    ''' <summary>
    ''' This starts at 0, so the centre cell shows as selected until Position is set or a cell is
    ''' clicked.
    ''' </summary>
    Private m_position As Integer
    Public Event PositionChanged()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This is the list the cells draw from, so changes to it show on the next redraw.
    ''' </summary>
    Public ReadOnly Property propImageList As ImageList
        Get
            Return ImageListPosition
        End Get
    End Property

    '******************************************************************
	'NAME: ResetAll
	'ROLE: Shows each cell's image for the current Position.
	'*****************************************************************
	Private Sub ResetAll()

		' Each cell uses an image pair in grid reading order (TL, TC, TR, CL, CC, CR, BL, BC, BR),
		' with the unselected image at the even index and the selected one at the next odd index.
		' For example, top right uses 4 and 5 although its code is 6. The list must hold at least
		' 18 images. The list hands out a new copy on each read, so the copies replaced here are
		' disposed at the end.
		Dim oldImages = {pbTL.Image, pbTC.Image, pbTR.Image, pbCL.Image, pbCC.Image, pbCR.Image, pbBL.Image, pbBC.Image, pbBR.Image}
		If m_position = POS_TOP_LEFT Then
			pbTL.Image = ImageListPosition.Images(1)
		Else
			pbTL.Image = ImageListPosition.Images(0)
        End If

        If m_position = POS_TOP_CENTER Then
            pbTC.Image = ImageListPosition.Images(3)
        Else
            pbTC.Image = ImageListPosition.Images(2)
        End If

        If m_position = POS_TOP_RIGHT Then
            pbTR.Image = ImageListPosition.Images(5)
        Else
            pbTR.Image = ImageListPosition.Images(4)
        End If

        If m_position = POS_CENTER_LEFT Then
            pbCL.Image = ImageListPosition.Images(7)
        Else
            pbCL.Image = ImageListPosition.Images(6)
        End If

        If m_position = POS_CENTER_CENTER Then
            pbCC.Image = ImageListPosition.Images(9)
        Else
            pbCC.Image = ImageListPosition.Images(8)
        End If

        If m_position = POS_CENTER_RIGHT Then
            pbCR.Image = ImageListPosition.Images(11)
        Else
            pbCR.Image = ImageListPosition.Images(10)
        End If

        If m_position = POS_BOTTOM_LEFT Then
            pbBL.Image = ImageListPosition.Images(13)
        Else
            pbBL.Image = ImageListPosition.Images(12)
        End If

        If m_position = POS_BOTTOM_CENTER Then
            pbBC.Image = ImageListPosition.Images(15)
        Else
            pbBC.Image = ImageListPosition.Images(14)
        End If

        If m_position = POS_BOTTOM_RIGHT Then
            pbBR.Image = ImageListPosition.Images(17)
        Else
            pbBR.Image = ImageListPosition.Images(16)
        End If

        For Each oldImage In oldImages
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Next
    End Sub

    Public Property Position As Integer
        Get
            Return m_position
        End Get
        Set(value As Integer)
            ' This does not raise PositionChanged; only clicks do. A value outside 0 to 8 leaves
            ' every cell unselected.
            m_position = value
            ResetAll()
        End Set
    End Property

    '******************************************************************
    'NAME: LMTextPos_Load
    'ROLE: Shows the images for the current Position when the control loads.
    '*****************************************************************
    Private Sub LMTextPos_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		' The designer gives the picture boxes no image, so this fills all nine.
		ResetAll()
	End Sub

	'User clicked Position
	Private Sub pbTL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbTL.Click
		m_position = POS_TOP_LEFT
		ResetAll()
		' This is raised after the images update, even when the clicked cell was already selected.
		RaiseEvent PositionChanged()
	End Sub

	'User clicked Position
	Private Sub pbTC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbTC.Click
		m_position = POS_TOP_CENTER
		ResetAll()
		RaiseEvent PositionChanged()
	End Sub

	'User clicked Position
	Private Sub pbTR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbTR.Click
		m_position = POS_TOP_RIGHT
		ResetAll()
		RaiseEvent PositionChanged()
	End Sub

	'User clicked Position
	Private Sub pbCL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCL.Click
		m_position = POS_CENTER_LEFT
		ResetAll()
		RaiseEvent PositionChanged()
	End Sub

	'User clicked Position
	Private Sub pbCC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCC.Click
		m_position = POS_CENTER_CENTER
		ResetAll()
		RaiseEvent PositionChanged()
	End Sub

	'User clicked Position
	Private Sub pbCR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCR.Click
		m_position = POS_CENTER_RIGHT
		ResetAll()
		RaiseEvent PositionChanged()
	End Sub

	'User clicked Position
	Private Sub pbBL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbBL.Click
		m_position = POS_BOTTOM_LEFT
		ResetAll()
		RaiseEvent PositionChanged()
	End Sub

	'User clicked Position
	Private Sub pbBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbBC.Click
		m_position = POS_BOTTOM_CENTER
		ResetAll()
		RaiseEvent PositionChanged()
    End Sub

    'User clicked Position
    Private Sub pbBR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbBR.Click
        m_position = POS_BOTTOM_RIGHT
        ResetAll()
        RaiseEvent PositionChanged()
    End Sub
End Class
