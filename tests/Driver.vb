Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives a main window as a user does and checks each closing, in either program.
Module Driver
    ''' <summary>
    ''' Set only by ShowAtStart; slides are measured from it and every closing must return the
    ''' window here.
    ''' </summary>
    Dim start As Point

    ''' <summary>
    ''' Size and location are set after Show so a start position applied on first showing cannot
    ''' override them; y is always 300.
    ''' </summary>
    Function ShowAtStart(Of T As Form)(main As T, size As Size, Optional x As Integer = 500) As T
        start = New Point(x, 300)
        main.Show()
        main.Size = size
        main.Location = start
        ' Lets the pending size and move messages run before a test reads the window.
        Application.DoEvents()
        Return main
    End Function

    ' Clicks the button and answers the repeat question Yes, after atQuestion has looked at the screen.
    Function ClickAndAnswerYes(button As Button, title As String, atQuestion As Action) As Boolean
        Dim asked As Boolean = False
        ' A Forms timer ticks on the UI thread, so it keeps firing inside the question's modal
        ' loop and can answer it.
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler answer.Tick,
            Sub()
                ' The open-forms list is copied first so it is not read while windows open or
                ' close.
                Dim box As Form = Application.OpenForms.Cast(Of Form).ToList().FirstOrDefault(Function(f) f.Text = title)
                ' The flag makes atQuestion run once, even if the box is still open on a later
                ' tick.
                If box IsNot Nothing AndAlso Not asked Then
                    asked = True
                    atQuestion()
                    ' Setting DialogResult on a modal form closes it and makes its ShowDialog
                    ' return Yes.
                    box.DialogResult = DialogResult.Yes
                End If
            End Sub
        answer.Start()
        button.PerformClick()
        Dim limit As DateTime = DateTime.Now.AddSeconds(60)
        ' Waits until the question was answered and no form named frmScr is open, or 60 seconds
        ' pass; a false return means no question came.
        While Not (asked AndAlso Application.OpenForms.Cast(Of Form).ToList().All(Function(f) f.Name <> "frmScr")) AndAlso DateTime.Now < limit
            Application.DoEvents()
            Thread.Sleep(2)
        End While
        ' Stopped and disposed so it cannot answer a later test's question.
        answer.Stop()
        answer.Dispose()
        Return asked
    End Function

    ''' <summary>
    ''' Edges that only touch do not intersect: a 450-wide window at X -450 spans -450 to 0 and
    ''' counts as outside.
    ''' </summary>
    Function Outside(bounds As Rectangle) As Boolean
        Return Not bounds.IntersectsWith(Screen.PrimaryScreen.Bounds)
    End Function

    ' Each split picture shows the captured image at its own location; out of its panel, it shows nothing there.
    Function OutOfPanel(picture As PictureBox) As Boolean
        ' Uses the image's size, not the box's, against the parent's client area from 0,0; e.g. an
        ' image 200 wide at X 200 in a 200-wide panel is out.
        Return Not New Rectangle(picture.Location, picture.BackgroundImage.Size).IntersectsWith(New Rectangle(Point.Empty, picture.Parent.ClientSize))
    End Function

    Sub AssertBackAtStart(main As Form)
        Assert.True(main.Visible)
        Assert.Equal(start, main.Location)
    End Sub

    ' dx and dy give the edge the slide heads for: -1 left or up, 1 right or down, 0 neither.
    Sub AssertSlide(main As Form, button As Button, title As String, dx As Integer, dy As Integer)
        Dim seen As Rectangle
        Assert.True(ClickAndAnswerYes(button, title, Sub() seen = main.Bounds), button.Text)
        Assert.True(Outside(seen), button.Text & " ended at " & seen.ToString())
        ' Sign of the move, e.g. an end X of 1920 from a start of 500 gives 1, as right expects.
        Assert.Equal(dx, Math.Sign(seen.X - start.X))
        Assert.Equal(dy, Math.Sign(seen.Y - start.Y))
        AssertBackAtStart(main)
    End Sub

    Sub AssertBurst(main As Form, button As Button, title As String, quarters As Form())
        ' mainVisible starts True so the check fails if the callback never ran.
        Dim allOutside As Boolean, mainVisible As Boolean = True
        Assert.True(ClickAndAnswerYes(button, title, Sub()
                                                         allOutside = quarters.All(Function(q) Outside(q.Bounds))
                                                         mainVisible = main.Visible
                                                     End Sub))
        Assert.True(allOutside)
        Assert.False(mainVisible)
        AssertBackAtStart(main)
    End Sub

    Sub AssertSplit(main As Form, button As Button, title As String, split As Form, pictures As PictureBox())
        Dim allOut As Boolean
        Assert.True(ClickAndAnswerYes(button, title, Sub() allOut = pictures.All(AddressOf OutOfPanel)), main.Size.ToString())
        Assert.True(allOut, main.Size.ToString())
        ' The split window must have been closed and disposed once the answer is given.
        Assert.True(split.IsDisposed)
        AssertBackAtStart(main)
    End Sub
End Module
