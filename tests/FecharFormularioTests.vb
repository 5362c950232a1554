Imports Xunit
Imports FecharFormulario.My

Public Class FecharFormularioTests

    <Fact>
    Public Sub SlidesEndPastTheEdgeTheyHeadFor()
        Dim main = ShowAtStart(MyProject.Forms.form1, New Size(450, 180))
        ' Down right after up-left: a slide must not depend on the one before it.
        AssertSlide(main, main.btnCimaEsquerda, "Quer repetir ? ", -1, -1)
        AssertSlide(main, main.btnBaixo, "Quer repetir ? ", 0, 1)
        AssertSlide(main, main.btnCimaDireita, "Quer repetir ? ", 1, -1)
        AssertSlide(main, main.btnBaixoEsquerda, "Quer repetir ? ", -1, 1)
        ' Nearer the left edge than its own width, left must still end with no part on screen.
        ShowAtStart(main, main.Size, 100)
        AssertSlide(main, main.btnEsquerda, "Quer repetir ? ", -1, 0)
    End Sub

    <Fact>
    Public Sub BurstSendsTheFourQuartersOffScreenWhileForm1IsHidden()
        Dim main = ShowAtStart(MyProject.Forms.form1, New Size(450, 180))
        AssertBurst(main, main.btnExplodir, "Quer repetir ? ", {MyProject.Forms.frmTopLeft, MyProject.Forms.frmTopRright, MyProject.Forms.frmBottomLeft, MyProject.Forms.frmBottomRight})
    End Sub

    <Fact>
    Public Sub SplitSlidesEachPictureOutOfItsPanel()
        Dim main = ShowAtStart(MyProject.Forms.form1, New Size(450, 180))
        Dim split = MyProject.Forms.FrmPrtScr
        AssertSplit(main, main.btnDividir, " Quer repetir ? ", split, {split.PictureBox1, split.PictureBox2, split.PictureBox3, split.PictureBox4})
    End Sub
End Class
