Imports Xunit
Imports close_app.My

Public Class CloseappTests
    Private Const Question As String = "Want Repeat the exercise ? "
    Private ReadOnly start As New Point(500, 300)

    Private Function ShowMain(size As Size) As close_app.Form1
        Dim main As close_app.Form1 = MyProject.Forms.Form1
        main.Show()
        main.Size = size
        main.Location = start
        Application.DoEvents()
        Return main
    End Function

    Private Sub AssertBackAtStart(main As Form)
        Assert.True(main.Visible)
        Assert.Equal(start, main.Location)
    End Sub

    <Fact>
    Public Sub SlidesEndPastTheEdgeTheyHeadFor()
        Dim main = ShowMain(New Size(450, 180))
        ' Up right after down-right: a slide must not depend on the one before it.
        For Each move In {(main.btnRight, 1, 0), (main.btnDownRight, 1, 1), (main.btnUp, 0, -1), (main.btnLeft, -1, 0)}
            Dim seen As Rectangle
            Assert.True(ClickAndAnswerYes(move.Item1, Question, Sub() seen = main.Bounds), move.Item1.Text)
            Assert.True(Outside(seen), move.Item1.Text & " ended at " & seen.ToString())
            Assert.Equal(move.Item2, Math.Sign(seen.X - start.X))
            Assert.Equal(move.Item3, Math.Sign(seen.Y - start.Y))
            AssertBackAtStart(main)
        Next
    End Sub

    <Fact>
    Public Sub BurstSendsTheFourQuartersOffScreenWhileForm1IsHidden()
        Dim main = ShowMain(New Size(450, 180))
        Dim quarters As Form() = {MyProject.Forms.frmTopLeft, MyProject.Forms.frmTopRright, MyProject.Forms.frmBottomLeft, MyProject.Forms.frmBottomRight}
        Dim allOutside As Boolean, mainVisible As Boolean = True
        Assert.True(ClickAndAnswerYes(main.btnBurst, Question, Sub()
                                                                    allOutside = quarters.All(Function(q) Outside(q.Bounds))
                                                                    mainVisible = main.Visible
                                                                End Sub))
        Assert.True(allOutside)
        Assert.False(mainVisible)
        AssertBackAtStart(main)
    End Sub

    Private Sub SplitAndCheck(size As Size)
        Dim main = ShowMain(size)
        Dim split = MyProject.Forms.FrmPrtScr
        Dim allOut As Boolean
        Assert.True(ClickAndAnswerYes(main.btnSplit, Question, Sub() allOut = {split.PictureBox1, split.PictureBox2, split.PictureBox3, split.PictureBox4}.All(AddressOf OutOfPanel)), size.ToString())
        Assert.True(allOut, size.ToString())
        Assert.True(split.IsDisposed)
        AssertBackAtStart(main)
    End Sub

    <Fact>
    Public Sub SplitSlidesEachPictureOutOfItsPanel()
        SplitAndCheck(New Size(450, 180))
    End Sub

    <Fact>
    Public Sub SplitEndsOnTallAndSquareWindowsToo()
        SplitAndCheck(New Size(180, 450))
        SplitAndCheck(New Size(300, 300))
    End Sub
End Class
