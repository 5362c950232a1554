Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Clicks a main window's button as a user does and answers the repeat question Yes.
Module Driver
    Function ClickAndAnswerYes(button As Button, title As String, atQuestion As Action) As Boolean
        Dim asked As Boolean = False
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler answer.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.Cast(Of Form).ToList().FirstOrDefault(Function(f) f.Text = title)
                If box IsNot Nothing AndAlso Not asked Then
                    asked = True
                    atQuestion()
                    box.DialogResult = DialogResult.Yes
                End If
            End Sub
        answer.Start()
        button.PerformClick()
        Dim limit As DateTime = DateTime.Now.AddSeconds(60)
        While Not (asked AndAlso Application.OpenForms.Cast(Of Form).ToList().All(Function(f) f.Name <> "frmScr")) AndAlso DateTime.Now < limit
            Application.DoEvents()
            Thread.Sleep(2)
        End While
        answer.Stop()
        answer.Dispose()
        Return asked
    End Function

    Function Outside(bounds As Rectangle) As Boolean
        Return Not bounds.IntersectsWith(Screen.PrimaryScreen.Bounds)
    End Function

    ' Each split picture shows the captured image at its own location; out of its panel, it shows nothing there.
    Function OutOfPanel(picture As PictureBox) As Boolean
        Return Not New Rectangle(picture.Location, picture.BackgroundImage.Size).IntersectsWith(New Rectangle(Point.Empty, picture.Parent.ClientSize))
    End Function
End Module
