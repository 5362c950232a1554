''' <summary>
''' Plays a closing animation for Form1. It captures the screen pixels under Form1's bounds into one
''' bitmap, then acts on the shared value direction: 1 splits the picture into four borderless
''' quarter forms that fly apart, 2 to 9 slide Form1 itself off screen, and 11 slides four quarter
''' images apart inside FrmPrtScr. Form1's start position is kept in the shared p, and its size is
''' copied to this form, so every step is computed from Me.Width and Me.Height. Timer1 drives the
''' quarter-form and whole-form moves, while getProgres starts Timer2, Timer3 or Timer4 for
''' direction 11. Each animation ends by asking whether to repeat: No ends the application, and Yes
''' puts Form1 back at p and closes this form.
''' </summary>
Public Class frmScr

    Private Sub frmScr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form1 is hidden only later, in the tick handlers, so if it is showing now its own pixels
        ' are part of the capture.
        Dim screenBox As System.Drawing.Rectangle = Form1.Bounds
        Dim screenBm As New System.Drawing.Bitmap(screenBox.Width, screenBox.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim screenGr As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(screenBm)

        ' Pixels are copied from the form's screen coordinates to the bitmap's origin. The
        ' Graphics is disposed right away, but the bitmap itself is kept, because every picture
        ' box below shows this one shared instance.
        screenGr.CopyFromScreen(screenBox.X, screenBox.Y, 0, 0, screenBox.Size, System.Drawing.CopyPixelOperation.SourceCopy)
        screenGr.Dispose()

        ' p is read again by the placement of the pieces, the off-screen tests and the restore in
        ' reclosing and reclose2.
        p = Form1.Location
        Debug.Print(p.X)
        Debug.Print(p.Y)
        ' Copying Form1's size here lets the half sizes, offsets and step sizes below all work
        ' from Me.Width and Me.Height.
        Me.Width = Form1.Width
        Me.Height = Form1.Height

        If direction = 1 Then

            ' Each quarter form is half as wide and high as Form1 and holds a full-size picture
            ' box. That box is shifted by minus the quarter's own offset, so the four forms
            ' together rebuild the capture at p. The / operator yields a Double that is rounded
            ' when stored, so a width of 301 gives 150.5, which rounds to even and makes 150-pixel
            ' halves.
            frmTopLeft.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmTopLeft.Size = New System.Drawing.Size(Me.Width / 2, Me.Height / 2)
            ' Location is set after Show, so the form's start-position handling on first show
            ' cannot move it off its quadrant.
            frmTopLeft.Show()
            frmTopLeft.Location = New Point(p.X, p.Y)
            frmTopLeft.PictureBox1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frmTopLeft.PictureBox1.Location = New Point(0, 0)
            frmTopLeft.PictureBox1.BackgroundImage = screenBm
            With frmTopLeft.PictureBox1
                .Left = 0
                .Top = 0
            End With

            frmTopRright.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmTopRright.Size = New System.Drawing.Size(Me.Width / 2, Me.Height / 2)
            frmTopRright.Show()
            frmTopRright.Location = New Point(p.X + Me.Width / 2, p.Y)
            frmTopRright.PictureBox1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frmTopRright.PictureBox1.Location = New Point(0, 0)
            frmTopRright.PictureBox1.BackgroundImage = screenBm
            With frmTopRright.PictureBox1
                .Left = -Me.Width / 2
                .Top = 0
            End With

            frmBottomLeft.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmBottomLeft.Size = New System.Drawing.Size(Me.Width / 2, Me.Height / 2)
            frmBottomLeft.Show()
            frmBottomLeft.Location = New Point(p.X, p.Y + Me.Height / 2)
            frmBottomLeft.PictureBox1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frmBottomLeft.PictureBox1.Location = New Point(0, 0)
            frmBottomLeft.PictureBox1.BackgroundImage = screenBm
            With frmBottomLeft.PictureBox1
                .Left = 0
                .Top = -Me.Height / 2
            End With

            frmBottomRight.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmBottomRight.Size = New System.Drawing.Size(Me.Width / 2, Me.Height / 2)
            frmBottomRight.Show()
            frmBottomRight.Location = New Point(p.X + Me.Width / 2, p.Y + Me.Height / 2)
            frmBottomRight.PictureBox1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            frmBottomRight.PictureBox1.Location = New Point(0, 0)
            frmBottomRight.PictureBox1.BackgroundImage = screenBm
            With frmBottomRight.PictureBox1
                .Left = -Me.Width / 2
                .Top = -Me.Height / 2
            End With

        End If
        If direction = 11 Then
            ' FrmPrtScr covers the whole area at p. Its four panels are the quarters and clip
            ' their picture boxes, which are twice the form's size and start offset the same way
            ' as the quarter forms.
            FrmPrtScr.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            FrmPrtScr.Size = New System.Drawing.Size(Me.Width, Me.Height)
            FrmPrtScr.Show()
            FrmPrtScr.Location = New Point(p.X, p.Y)

            FrmPrtScr.Panel1.Size = New System.Drawing.Size(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.Panel1.Location = New Point(0, 0)
            FrmPrtScr.PictureBox1.BackgroundImage = screenBm
            FrmPrtScr.PictureBox1.Size = New System.Drawing.Size(Me.Width * 2, Me.Height * 2)
            FrmPrtScr.PictureBox1.Location = New Point(0, 0)
            With FrmPrtScr.PictureBox1
                .Left = 0
                .Top = 0
            End With

            FrmPrtScr.Panel2.Size = New System.Drawing.Size(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.Panel2.Location = New Point(Me.Width / 2, 0)
            FrmPrtScr.PictureBox2.BackgroundImage = screenBm
            FrmPrtScr.PictureBox2.Size = New System.Drawing.Size(Me.Width * 2, Me.Height * 2)
            FrmPrtScr.PictureBox2.Location = New Point(0, 0)
            With FrmPrtScr.PictureBox2
                .Left = -Me.Width / 2
                .Top = 0
            End With

            FrmPrtScr.Panel3.Size = New System.Drawing.Size(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.Panel3.Location = New Point(0, Me.Height / 2)
            FrmPrtScr.PictureBox3.BackgroundImage = screenBm
            FrmPrtScr.PictureBox3.Size = New System.Drawing.Size(Me.Width * 2, Me.Height * 2)
            FrmPrtScr.PictureBox3.Location = New Point(0, 0)
            With FrmPrtScr.PictureBox3
                .Left = 0
                .Top = -Me.Height / 2
            End With

            FrmPrtScr.Panel4.Size = New System.Drawing.Size(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.Panel4.Location = New Point(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.PictureBox4.BackgroundImage = screenBm
            FrmPrtScr.PictureBox4.Size = New System.Drawing.Size(Me.Width * 2, Me.Height * 2)
            FrmPrtScr.PictureBox4.Location = New Point(0, 0)
            With FrmPrtScr.PictureBox4
                .Left = -Me.Width / 2
                .Top = -Me.Height / 2
            End With

            ' These hold the panel's surplus width over height, and the reverse. For a 600x300
            ' form the panels are 300x150, so Larger_X is 150 and Larger_Y is -150.
            Larger_X = FrmPrtScr.Panel1.Width - FrmPrtScr.Panel1.Height
            Larger_Y = FrmPrtScr.Panel1.Height - FrmPrtScr.Panel1.Width

            getProgres()
        End If
        ' Timer1 starts in every mode. A 1 ms interval is only a request, since a Windows Forms
        ' timer ticks no faster than the system timer, so the pace comes from the pixels moved per
        ' tick.
        Timer1.Enabled = True
        Timer1.Interval = 1
        Timer1.Start()

    End Sub


    ''' <summary>
    ''' The choice is a Double division. Square forms go straight to Timer2's equal steps, wide
    ''' forms (600/300 = 2) go to Timer3 and tall forms go to Timer4, and both of those later hand
    ''' over to Timer2.
    ''' </summary>
    Private Sub getProgres()

        If (Me.Width / Me.Height = 1) Then ' ist quadratisch
            Timer2.Enabled = True
            Timer2.Interval = 1
            Timer2.Start()

        ElseIf (Me.Width / Me.Height > 1) Then ' ist breiter als hoch bzw. horizontal
            Timer3.Enabled = True
            Timer3.Interval = 1
            Timer3.Start()

        ElseIf (Me.Width / Me.Height < 1) Then ' ist höher als breit bzw. vertikal
            Timer4.Enabled = True
            Timer4.Interval = 1
            Timer4.Start()
        End If

    End Sub


    Private Sub reclosing()
        Dim msg As Integer
        ' Answering No ends the whole application at once through End, so no form closing events
        ' run.
        msg = MsgBox("Do you want to reclosing ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Want Repeat the exercise ? ")
        If msg = vbNo Then
            End
        End If
        ' Form1 is shown again at its saved start before this form closes, so a repeated run
        ' starts from the same spot.
        Form1.Location = New Point(p.X, p.Y)
        Form1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The quarter forms are hidden, not closed.
    ''' </summary>
    Private Sub hideforms()
        frmTopLeft.Visible = False
        frmTopRright.Visible = False
        frmBottomLeft.Visible = False
        frmBottomRight.Visible = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If direction = 1 Then
            Form1.Hide()
        End If
        Dim mod_speed As Integer
        Dim speed_X As Integer
        Dim speed_Y As Integer
        ' mod_speed scales the quarter forms' step to the screen: a 1920x1080 screen and a 300x200
        ' form give 3000/500*10 = 60. speed_Y is the height-to-width ratio rounded to an integer,
        ' so 200/300 = 0.67 becomes 1 and a 600-high, 300-wide form gets 2.
        mod_speed = (screenWidth + screenHeight) / (Me.Width + Me.Height) * 10
        speed_X = 1
        speed_Y = Me.Height / Me.Width

        ' A ratio that rounds to 0, such as 100/300, is raised to 1 so the quarters still move
        ' vertically.
        If speed_Y < 1 Then
            speed_Y = 1
        End If

        ' 11 matches no Case, so in the four-panel mode this timer moves nothing and Timer2 to
        ' Timer4 do the work.
        Select Case direction

            Case 1
                ' Each quarter form moves toward its own corner by speed times mod_speed.
                ' Meanwhile its picture box drifts 3 across and 2 up or down toward the centre, so
                ' the image also slides inside the moving window.
                frmTopLeft.Location = New Point(frmTopLeft.Location.X - speed_X * mod_speed, frmTopLeft.Location.Y - speed_Y * mod_speed)
                frmTopLeft.PictureBox1.Location = New Point(frmTopLeft.PictureBox1.Location.X + 3, frmTopLeft.PictureBox1.Location.Y + 2)

                frmTopRright.Location = New Point(frmTopRright.Location.X + speed_X * mod_speed, frmTopRright.Location.Y - speed_Y * mod_speed)
                frmTopRright.PictureBox1.Location = New Point(frmTopRright.PictureBox1.Location.X - 3, frmTopRright.PictureBox1.Location.Y + 2)

                frmBottomLeft.Location = New Point(frmBottomLeft.Location.X - speed_X * mod_speed, frmBottomLeft.Location.Y + speed_Y * mod_speed)
                frmBottomLeft.PictureBox1.Location = New Point(frmBottomLeft.PictureBox1.Location.X + 3, frmBottomLeft.PictureBox1.Location.Y - 2)

                frmBottomRight.Location = New Point(frmBottomRight.Location.X + speed_X * mod_speed, frmBottomRight.Location.Y + speed_Y * mod_speed)
                frmBottomRight.PictureBox1.Location = New Point(frmBottomRight.PictureBox1.Location.X - 3, frmBottomRight.PictureBox1.Location.Y - 2)


                '''' abfrage ob seiten verloren
                If frmTopLeft.Location.X < (0 - Me.Width) And frmBottomRight.Location.Y > (screenHeight + Me.Height) Then
                    ' With the outer test, the run ends only when the top-left is past the left
                    ' edge, the top-right is past the right edge, and both bottom quarters are
                    ' below screenHeight plus the height.
                    If frmTopRright.Location.X > screenWidth + Me.Width And frmBottomLeft.Location.Y > (screenHeight + Me.Height) Then
                        Timer1.Stop()
                        reclosing()

                    End If
                End If

            ' In cases 2 to 9 p never changes, so each case moves Form1 by the same amount on
            ' every tick.
            Case 2

                hideforms()


                end_X_location = screenWidth
                end_y_location = screenHeight
                ' The steps come from the distance between p and the bottom-right corner, and
                ' subtracting 3.4 and 3 times them moves Form1 up and left. With p at (480,300) on
                ' a 1920x1080 screen they are 14.4 and 7.8, about 49 left and 23 up per tick.
                X_progres = (p.X - end_X_location) / 100 * (-1)
                Y_progres = (p.Y - end_y_location) / 100 * (-1)

                Form1.Location = New Point(Form1.Location.X - X_progres * 3.4, Form1.Location.Y - Y_progres * 3)

                '''' abfrage ob seiten verloren
                If Form1.Location.X < 0 - Form1.Width And Form1.Location.Y < 0 - Form1.Height Then

                    Timer1.Stop()
                    reclosing()
                End If

            Case 3

                hideforms()

                end_y_location = 0 - Form1.Height
                X_progres = 0
                ' The upward step is a tenth of the way from p.Y to just above the top, so Form1
                ' leaves in about eleven ticks from any start. With p.Y 300 and a height of 200
                ' the step is 50, and Y passes -200 on the eleventh tick.
                Y_progres = (p.Y - end_y_location) / 10

                Form1.Location = New Point(Form1.Location.X - X_progres * 0.9, Form1.Location.Y - Y_progres)

                '''' abfrage ob seiten verloren
                If Form1.Location.Y < 0 - Form1.Height Or Form1.Location.Y > screenHeight + Me.Height Then
                    Timer1.Stop()
                    reclosing()
                End If

            Case 4

                hideforms()

                end_X_location = 0 - Form1.Width
                end_y_location = 0 - Form1.Height
                ' Per tick, Form1 moves right by 3.4 hundredths of p.X plus its width, and up by 3
                ' hundredths of p.Y plus its height, because Y_progres is negated. It stops once
                ' it is above the top and right of screenWidth plus Form1.Height.
                X_progres = (p.X - end_X_location) / 100
                Y_progres = (p.Y - end_y_location) / 100 * (-1)

                Form1.Location = New Point(Form1.Location.X + X_progres * 3.4, Form1.Location.Y + Y_progres * 3)

                '''' abfrage ob seiten verloren
                If Form1.Location.Y < 0 - Form1.Height And Form1.Location.X > (screenWidth + Form1.Height) Then

                    Timer1.Stop()
                    reclosing()
                End If

            Case 5

                hideforms()

                ' The step grows with the way to just past the left edge: with p.X of 480 and a
                ' width of 300 on a screen 1920 wide this is 40.6, a step of 36.6 px per tick.
                X_progres = (p.X + Form1.Width) / screenWidth * 100
                Y_progres = 0

                Form1.Location = New Point(Form1.Location.X - X_progres * 0.9, Form1.Location.Y - Y_progres)

                '''' abfrage ob seiten verloren
                If Form1.Location.X < 0 - Form1.Width Then

                    Timer1.Stop()
                    reclosing()
                End If

            Case 6

                hideforms()

                Y_progres = 0
                ' From p.X 480 with a width of 300 on a 1920-wide screen, X has to pass 2220,
                ' which takes 59 ticks of 30 pixels.
                X_progres = 30

                Form1.Location = New Point(Form1.Location.X + X_progres, Form1.Location.Y + Y_progres)

                '''' abfrage ob seiten verloren
                If Form1.Location.X > screenWidth + Form1.Width Then

                    Timer1.Stop()
                    reclosing()
                End If

            Case 7

                hideforms()

                end_X_location = 0 - Form1.Width
                end_y_location = 0 - Form1.Height
                ' The steps match case 4 with their signs swapped, so Form1 moves left and down
                ' until it is past the left edge and below the bottom.
                X_progres = (p.X - end_X_location) / 100 * (-1)
                Y_progres = (p.Y - end_y_location) / 100

                Form1.Location = New Point(Form1.Location.X + X_progres * 3.4, Form1.Location.Y + Y_progres * 3)

                '''' abfrage ob seiten verloren
                If Form1.Location.X < 0 - Form1.Width And Form1.Location.Y > (screenHeight + Form1.Height) Then

                    Timer1.Stop()
                    reclosing()
                End If

            Case 8

                hideforms()

                end_y_location = 0 - Form1.Height
                X_progres = 0
                ' The step matches case 3 but is added, so Form1 falls, and here the bottom test
                ' ends the move.
                Y_progres = (p.Y - end_y_location) / 10

                Form1.Location = New Point(Form1.Location.X + X_progres, Form1.Location.Y + Y_progres)

                '''' abfrage ob seiten verloren
                If Form1.Location.Y < 0 - Form1.Height Or Form1.Location.Y > screenHeight + Me.Height Then

                    Timer1.Stop()
                    reclosing()

                End If

            Case 9

                hideforms()

                end_X_location = screenWidth
                end_y_location = screenHeight
                ' The steps match case 2 but are added, so Form1 moves right and down until it is
                ' wholly past the bottom-right corner.
                X_progres = (p.X - end_X_location) / 100 * (-1)
                Y_progres = (p.Y - end_y_location) / 100 * (-1)

                Form1.Location = New Point(Form1.Location.X + X_progres * 3.4, Form1.Location.Y + Y_progres * 3)

                '''' abfrage ob seiten verloren
                If Form1.Location.X > screenWidth + Form1.Width And Form1.Location.Y > (screenHeight + Form1.Height) Then

                    Timer1.Stop()
                    reclosing()

                End If

        End Select

    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' In the four-panel mode this is where Form1 disappears; it is hidden again on each tick.
        Form1.Hide()


        X_progres = 7
        Y_progres = 7


        ' Each image slides 7 pixels per tick away from the centre of the whole area: box 1 toward
        ' bottom-right, 2 bottom-left, 3 top-right, 4 top-left.
        FrmPrtScr.PictureBox1.Location = New System.Drawing.Point(FrmPrtScr.PictureBox1.Location.X + X_progres, FrmPrtScr.PictureBox1.Location.Y + Y_progres)

        FrmPrtScr.PictureBox2.Location = New System.Drawing.Point(FrmPrtScr.PictureBox2.Location.X - X_progres, FrmPrtScr.PictureBox2.Location.Y + Y_progres)

        FrmPrtScr.PictureBox3.Location = New System.Drawing.Point(FrmPrtScr.PictureBox3.Location.X + X_progres, FrmPrtScr.PictureBox3.Location.Y - Y_progres)

        FrmPrtScr.PictureBox4.Location = New System.Drawing.Point(FrmPrtScr.PictureBox4.Location.X - X_progres, FrmPrtScr.PictureBox4.Location.Y - Y_progres)

        ' Only box 1 is tested. For a 400x400 form the panel is 200 wide, and X reaches 203 after
        ' 29 ticks.
        If FrmPrtScr.PictureBox1.Location.X > FrmPrtScr.Panel1.Width Or FrmPrtScr.PictureBox1.Location.Y > FrmPrtScr.Panel1.Height Then

            Timer2.Stop()
            reclose2()

        End If

    End Sub
    Private Sub reclose2()
        Dim msg As Integer
        msg = MsgBox("Do you want to reclosing ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Want Repeat the exercise ? ")
        If msg = vbNo Then
            End
        End If
        ' Unlike reclosing, this also closes FrmPrtScr before Form1 is restored at p.
        FrmPrtScr.Close()
        Form1.Location = New Point(p.X, p.Y)
        Form1.Visible = True
        Form1.Show()

        Me.Close()

    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Form1.Hide()


        ' For a 600x300 form, box 1 passes Larger_X 150 after 13 ticks at (156,13). Timer2 then
        ' finishes 20 ticks later, when Y reaches 153.
        X_progres = 12
        Y_progres = 1


        FrmPrtScr.PictureBox1.Location = New System.Drawing.Point(FrmPrtScr.PictureBox1.Location.X + X_progres, FrmPrtScr.PictureBox1.Location.Y + Y_progres)

        FrmPrtScr.PictureBox2.Location = New System.Drawing.Point(FrmPrtScr.PictureBox2.Location.X - X_progres, FrmPrtScr.PictureBox2.Location.Y + Y_progres)

        FrmPrtScr.PictureBox3.Location = New System.Drawing.Point(FrmPrtScr.PictureBox3.Location.X + X_progres, FrmPrtScr.PictureBox3.Location.Y - Y_progres)

        FrmPrtScr.PictureBox4.Location = New System.Drawing.Point(FrmPrtScr.PictureBox4.Location.X - X_progres, FrmPrtScr.PictureBox4.Location.Y - Y_progres)

        If FrmPrtScr.PictureBox1.Location.X > Larger_X Then

            Timer3.Stop()
            ' Timer3 stops before Timer2 starts, so the two never move the boxes on the same tick.
            Timer3.Enabled = False

            Timer2.Enabled = True
            Timer2.Interval = 1
            Timer2.Start()

        End If
    End Sub

    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Form1.Hide()


        ' Tall forms use mirrored steps of 1 across and 12 down until box 1's Y passes Larger_Y,
        ' and then Timer2 finishes.
        X_progres = 1
        Y_progres = 12


        FrmPrtScr.PictureBox1.Location = New System.Drawing.Point(FrmPrtScr.PictureBox1.Location.X + X_progres, FrmPrtScr.PictureBox1.Location.Y + Y_progres)

        FrmPrtScr.PictureBox2.Location = New System.Drawing.Point(FrmPrtScr.PictureBox2.Location.X - X_progres, FrmPrtScr.PictureBox2.Location.Y + Y_progres)

        FrmPrtScr.PictureBox3.Location = New System.Drawing.Point(FrmPrtScr.PictureBox3.Location.X + X_progres, FrmPrtScr.PictureBox3.Location.Y - Y_progres)

        FrmPrtScr.PictureBox4.Location = New System.Drawing.Point(FrmPrtScr.PictureBox4.Location.X - X_progres, FrmPrtScr.PictureBox4.Location.Y - Y_progres)

        If FrmPrtScr.PictureBox1.Location.Y > Larger_Y Then

            Timer4.Stop()
            Timer4.Enabled = False
            Timer2.Enabled = True
            Timer2.Interval = 1
            Timer2.Start()

        End If
    End Sub
End Class
