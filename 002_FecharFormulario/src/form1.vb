Public Class form1

    Private Sub Move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCimaEsquerda.Click, btnCima.Click, btnCimaDireita.Click, btnEsquerda.Click, btnExplodir.Click, btnDireita.Click, btnBaixoEsquerda.Click, btnBaixo.Click, btnBaixoDireita.Click, btnDividir.Click
        ' Each button's Tag holds its move, numbered as frmScr reads it.
        direcao = CType(sender, Button).Tag
        frmScr.Show()
    End Sub
End Class
