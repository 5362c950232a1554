Public Class Form1

    Private Sub Move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpLeft.Click, btnUp.Click, btnUpRight.Click, btnLeft.Click, btnBurst.Click, btnRight.Click, btnDownLeft.Click, btnDown.Click, btnDownRight.Click, btnSplit.Click
        ' Each button's Tag holds its move, numbered as frmScr reads it.
        direction = CType(sender, Button).Tag
        frmScr.Show()
    End Sub
End Class
