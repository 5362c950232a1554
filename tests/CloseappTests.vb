Imports Xunit
Imports close_app.My

Public Class CloseappTests
    ''' <summary>
    ''' Must equal the question window's title exactly, trailing space included, because
    ''' ClickAndAnswerYes finds the box by its Text.
    ''' </summary>
    Private Const Question As String = "Want Repeat the exercise ? "

    <Fact>
    Public Sub SlidesEndPastTheEdgeTheyHeadFor()
        ' The window is wider than tall and starts at (500, 300), the point every later check
        ' measures against.
        Dim main = ShowAtStart(MyProject.Forms.Form1, New Size(450, 180))
        ' Up right after down-right: a slide must not depend on the one before it.
        AssertSlide(main, main.btnRight, Question, 1, 0)
        ' dx and dy are the signs the end place must differ from the start by, so down-right must
        ' end right of and below it.
        AssertSlide(main, main.btnDownRight, Question, 1, 1)
        AssertSlide(main, main.btnUp, Question, 0, -1)
        AssertSlide(main, main.btnLeft, Question, -1, 0)
        ' From the left edge itself, left must still move and end off screen.
        ShowAtStart(main, main.Size, 0)
        AssertSlide(main, main.btnLeft, Question, -1, 0)
    End Sub

    <Fact>
    Public Sub BurstSendsTheFourQuartersOffScreenWhileForm1IsHidden()
        Dim main = ShowAtStart(MyProject.Forms.Form1, New Size(450, 180))
        ' The four quarter windows are read at the moment the question appears, not after the
        ' answer.
        AssertBurst(main, main.btnBurst, Question, {MyProject.Forms.frmTopLeft, MyProject.Forms.frmTopRright, MyProject.Forms.frmBottomLeft, MyProject.Forms.frmBottomRight})
    End Sub

    ''' <summary>
    ''' Each call shows Form1 again at the start point with the given size, so earlier runs leave no
    ''' effect.
    ''' </summary>
    Private Sub SplitAndCheck(size As Size)
        Dim main = ShowAtStart(MyProject.Forms.Form1, size)
        Dim split = MyProject.Forms.FrmPrtScr
        AssertSplit(main, main.btnSplit, Question, split, {split.PictureBox1, split.PictureBox2, split.PictureBox3, split.PictureBox4})
    End Sub

    <Fact>
    Public Sub SplitSlidesEachPictureOutOfItsPanel()
        SplitAndCheck(New Size(450, 180))
    End Sub

    <Fact>
    Public Sub SplitEndsOnTallAndSquareWindowsToo()
        ' Tall and square sizes check that the split still ends when height is not the smaller
        ' side.
        SplitAndCheck(New Size(180, 450))
        SplitAndCheck(New Size(300, 300))
    End Sub
End Class
