Imports Xunit
Imports FecharFormulario.My

Public Class FecharFormularioTests
    Private ReadOnly start As New Point(500, 300)

    Private Function ShowMain() As FecharFormulario.form1
        Dim main As FecharFormulario.form1 = MyProject.Forms.form1
        main.Show()
        main.Size = New Size(450, 180)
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
        Dim main = ShowMain()
        ' Down right after up-left: a slide must not depend on the one before it.
        For Each move In {(main.btnCimaEsquerda, -1, -1), (main.btnBaixo, 0, 1), (main.btnCimaDireita, 1, -1), (main.btnBaixoEsquerda, -1, 1)}
            Dim seen As Rectangle
            Assert.True(ClickAndAnswerYes(move.Item1, "Quer repetir ? ", Sub() seen = main.Bounds), move.Item1.Text)
            Assert.True(Outside(seen), move.Item1.Text & " ended at " & seen.ToString())
            Assert.Equal(move.Item2, Math.Sign(seen.X - start.X))
            Assert.Equal(move.Item3, Math.Sign(seen.Y - start.Y))
            AssertBackAtStart(main)
        Next
    End Sub

    <Fact>
    Public Sub BurstSendsTheFourQuartersOffScreenWhileForm1IsHidden()
        Dim main = ShowMain()
        Dim quarters As Form() = {MyProject.Forms.frmTopLeft, MyProject.Forms.frmTopRright, MyProject.Forms.frmBottomLeft, MyProject.Forms.frmBottomRight}
        Dim allOutside As Boolean, mainVisible As Boolean = True
        Assert.True(ClickAndAnswerYes(main.btnExplodir, "Quer repetir ? ", Sub()
                                                                               allOutside = quarters.All(Function(q) Outside(q.Bounds))
                                                                               mainVisible = main.Visible
                                                                           End Sub))
        Assert.True(allOutside)
        Assert.False(mainVisible)
        AssertBackAtStart(main)
    End Sub

    <Fact>
    Public Sub SplitSlidesEachPictureOutOfItsPanel()
        Dim main = ShowMain()
        Dim split = MyProject.Forms.FrmPrtScr
        Dim allOut As Boolean
        Assert.True(ClickAndAnswerYes(main.btnDividir, " Quer repetir ? ", Sub() allOut = {split.PictureBox1, split.PictureBox2, split.PictureBox3, split.PictureBox4}.All(AddressOf OutOfPanel)))
        Assert.True(allOut)
        Assert.True(split.IsDisposed)
        AssertBackAtStart(main)
    End Sub
End Class
