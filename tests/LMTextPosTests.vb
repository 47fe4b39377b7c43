''' <summary>
''' Checks LMTextPos by hosting it on a form, then driving it either by setting Position or by
''' clicking its cell PictureBoxes, which are found by name in the control's Controls. Each cell's
''' image is read at pixel (7, 7). With the shipped images, a red value of 0 marks the selected
''' cell. After UseNumberedImages, the red value divided by 10 gives the index of the list image
''' shown. Cells and Codes are parallel arrays, so Codes(i) is the Position that Cells(i) stands
''' for.
''' </summary>
Public Class LMTextPosTests
    ' Cells in grid reading order, which is also the order of their image pairs, and their codes.
    Private Shared ReadOnly Cells As String() = {"pbTL", "pbTC", "pbTR", "pbCL", "pbCC", "pbCR", "pbBL", "pbBC", "pbBR"}
    ''' <summary>
    ''' For example, pbTR is at index 2, so clicking it gives Position 6, and pbCC at index 4 has
    ''' code 0.
    ''' </summary>
    Private Shared ReadOnly Codes As Integer() = {5, 2, 6, 1, 0, 3, 7, 4, 8}

    ' A form that holds the control, as a host program does; showing it loads the control.
    Private Shared Function Host() As LMTextPos
        Dim form As New Form()
        Dim pos As New LMTextPos()
        form.Controls.Add(pos)
        form.Show()
        Return pos
    End Function

    Private Shared Function Cell(pos As LMTextPos, name As String) As PictureBox
        Return CType(pos.Controls(name), PictureBox)
    End Function

    Private Shared Sub Click(pos As LMTextPos, name As String)
        ' OnClick is protected on Control, so it is reached through reflection and invoked on the
        ' named cell, which raises that cell's Click the way a user click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Cell(pos, name), {EventArgs.Empty})
    End Sub

    ' The shipped placeholders: unselected cells are white, the selected one black.
    Private Shared Function SelectedCells(pos As LMTextPos) As String()
        Return Cells.Where(Function(n) CType(Cell(pos, n).Image, Bitmap).GetPixel(7, 7).R = 0).ToArray()
    End Function

    ' Puts 18 distinct images into the list; image i has red value 10 * i, so a cell tells which it shows.
    Private Shared Sub UseNumberedImages(pos As LMTextPos)
        pos.propImageList.Images.Clear()
        For i = 0 To 17
            Dim bmp As New Bitmap(15, 15)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.FromArgb(10 * i, 100, 100))
            End Using
            pos.propImageList.Images.Add(bmp)
        Next
    End Sub

    Private Shared Function ShownIndex(pos As LMTextPos, name As String) As Integer
        ' Integer division undoes the 10 * i colouring, so a red value of 90 gives index 9.
        Return CType(Cell(pos, name).Image, Bitmap).GetPixel(7, 7).R \ 10
    End Function

    <Fact>
    Public Sub LoadShowsAllCellsWithCentreSelected()
        Dim pos = Host()
        Assert.All(Cells, Sub(n) Assert.NotNull(Cell(pos, n).Image))
        Assert.Equal(0, pos.Position)
        Assert.Equal({"pbCC"}, SelectedCells(pos))
    End Sub

    <Fact>
    Public Sub ClickPicksThatCellAndRaisesPositionChanged()
        Dim pos = Host()
        Dim raised = 0
        AddHandler pos.PositionChanged, Sub() raised += 1
        Dim shownBefore = Cell(pos, "pbTL").Image
        Click(pos, "pbTR")
        Assert.Equal(6, pos.Position)
        Assert.Equal({"pbTR"}, SelectedCells(pos))
        Assert.Equal(1, raised)
        ' The redraw disposes the image copy that it replaces.
        Assert.Throws(Of ArgumentException)(Function() shownBefore.Width)
    End Sub

    <Fact>
    Public Sub SettingPositionUpdatesImagesWithoutRaisingPositionChanged()
        Dim pos = Host()
        Dim raised = 0
        AddHandler pos.PositionChanged, Sub() raised += 1
        pos.Position = 7
        Assert.Equal({"pbBL"}, SelectedCells(pos))
        Assert.Equal(0, raised)
    End Sub

    <Fact>
    Public Sub CellsDrawFromPropImageListOnNextRedraw()
        Dim pos = Host()
        UseNumberedImages(pos)
        ' Filling the list does not redraw the cells by itself, so the old placeholder images
        ' still show the centre as selected.
        Assert.Equal({"pbCC"}, SelectedCells(pos))
        pos.Position = 0
        ' Position 0 selects pbCC, which is cell 4 in reading order, so it shows image 2 * 4 + 1 =
        ' 9.
        Assert.Equal(9, ShownIndex(pos, "pbCC"))
        Assert.Equal(0, ShownIndex(pos, "pbTL"))
    End Sub

    <Fact>
    Public Sub EachCellClickSetsItsCodeAndRaisesEvenWhenAlreadySelected()
        Dim pos = Host()
        Dim raised = 0
        AddHandler pos.PositionChanged, Sub() raised += 1
        For i = 0 To 8
            Click(pos, Cells(i))
            Assert.Equal(Codes(i), pos.Position)
            Assert.Equal({Cells(i)}, SelectedCells(pos))
        Next
        Click(pos, "pbBR")
        Assert.Equal(8, pos.Position)
        ' Nine clicks in the loop plus the repeat click on the already selected pbBR give ten
        ' events.
        Assert.Equal(10, raised)
    End Sub

    <Fact>
    Public Sub EachCellShowsItsPairSelectedAtOddIndexUnselectedAtEven()
        Dim pos = Host()
        UseNumberedImages(pos)
        For i = 0 To 8
            pos.Position = Codes(i)
            For j = 0 To 8
                ' For example, with Position 6 (i = 2, pbTR), pbTR shows image 5 and pbCC shows
                ' image 8.
                Assert.Equal(2 * j + If(i = j, 1, 0), ShownIndex(pos, Cells(j)))
            Next
        Next
    End Sub

    <Fact>
    Public Sub PositionOutsideZeroToEightLeavesNoCellSelected()
        Dim pos = Host()
        For Each value In {-1, 9}
            pos.Position = value
            ' The value is kept as given, even though no cell matches it.
            Assert.Equal(value, pos.Position)
            Assert.Empty(SelectedCells(pos))
        Next
    End Sub
End Class
