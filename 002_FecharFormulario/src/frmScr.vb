' Plays a closing animation for form1 by first copying the screen pixels under form1 into a bitmap
' and then moving pieces of that picture or form1 itself. The shared value direcao picks the
' effect. With 1, four borderless windows each show one quadrant and fly outward. With 11, four
' quadrant pictures slide apart inside FrmPrtScr. With 2 to 9, form1 is moved off screen in one
' direction. Timers drive every effect, and each one finishes in a prompt that either ends the
' program or puts form1 back at its saved position p and closes this form.
Imports System.Drawing.Imaging
Public Class frmScr
    ''' <summary>
    ''' Takes the snapshot, sizes this form like form1 and lays out the pieces for direcao 1 or 11
    ''' before any timer starts. For direcao 2 to 9 it only records the geometry that Timer1 uses.
    ''' </summary>
    Private Sub frmScr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ScreenCapture for screenshotting the specified region
        Dim screen_capture As Rectangle = form1.Bounds
        ' The bitmap has exactly form1's outer size, so every later half-size and offset can come
        ' from Me.Width and Me.Height.
        Dim bmp As Bitmap = _
        New Bitmap(screen_capture.Width, _
                   screen_capture.Height, _
            PixelFormat.Format32bppArgb)
        Dim gfx As Graphics = Graphics.FromImage(bmp)
        ' CopyFromScreen copies whatever is visible at form1's screen rectangle into the bitmap's
        ' origin. The picture shows form1 only while form1 is still on screen and uncovered at
        ' this moment.
        gfx.CopyFromScreen(screen_capture.X, _
                           screen_capture.Y, 0, 0, _
                           screen_capture.Size, _
                           CopyPixelOperation.SourceCopy)
        ' Only the drawing surface is released here. The bitmap itself stays in use as the
        ' background of the picture boxes below.
        gfx.Dispose()


        ' p keeps form1's starting corner, which the move steps are measured from and to which
        ' form1 is returned after the prompt.
        p = form1.Location
        Debug.Print(p.X)
        Debug.Print(p.Y)
        Me.Width = form1.Width
        Me.Height = form1.Height

        If direcao = 1 Then

            frmTopLeft.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            ' Width / 2 is a floating value converted to an integer on assignment, so an odd width
            ' such as 301 gives 150.5, which rounds to the even value 150.
            frmTopLeft.Size = New Size(Me.Width / 2, Me.Height / 2)
            ' The window is shown before Location is set, so the position given afterwards is the
            ' one it ends up at rather than a start position applied when it first appears.
            frmTopLeft.Show()
            frmTopLeft.Location = New Point(p.X, p.Y)

            ' Each picture box holds the whole snapshot at full size, and its half-size window
            ' clips it so only one quadrant shows.
            frmTopLeft.PictureBox1.Size = New Size(Me.Width, Me.Height)
            frmTopLeft.PictureBox1.Location = New Point(0, 0)
            frmTopLeft.PictureBox1.BackgroundImage = bmp
            With frmTopLeft.PictureBox1
                .Left = 0
                .Top = 0
            End With


            frmTopRright.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmTopRright.Size = New Size(Me.Width / 2, Me.Height / 2)
            frmTopRright.Show()
            frmTopRright.Location = New Point(p.X + (Me.Width / 2), p.Y)

            frmTopRright.PictureBox1.Size = New Size(Me.Width, Me.Height)
            frmTopRright.PictureBox1.Location = New Point(0, 0)
            frmTopRright.PictureBox1.BackgroundImage = bmp
            With frmTopRright.PictureBox1
                ' Shifting the picture left by half the width, for example -200 for a 400-pixel
                ' form, brings the right half of the snapshot into this window.
                .Left = (0 - Me.Width) / 2
                .Top = 0
            End With

            frmBottomLeft.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmBottomLeft.Size = New Size(Me.Width / 2, Me.Height / 2)
            frmBottomLeft.Show()
            frmBottomLeft.Location = New Point(p.X, p.Y + (Me.Height / 2))

            frmBottomLeft.PictureBox1.Size = New Size(Me.Width, Me.Height)
            frmBottomLeft.PictureBox1.Location = New Point(0, 0)
            frmBottomLeft.PictureBox1.BackgroundImage = bmp
            With frmBottomLeft.PictureBox1
                .Left = 0
                .Top = (0 - Me.Height) / 2
            End With

            frmBottomRight.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            frmBottomRight.Size = New Size(Me.Width / 2, Me.Height / 2)
            frmBottomRight.Show()
            frmBottomRight.Location = New Point(p.X + (Me.Width / 2), p.Y + (Me.Height / 2))

            frmBottomRight.PictureBox1.Size = New Size(Me.Width, Me.Height)
            frmBottomRight.PictureBox1.Location = New Point(0, 0)
            frmBottomRight.PictureBox1.BackgroundImage = bmp
            With frmBottomRight.PictureBox1
                .Left = (0 - Me.Width) / 2
                .Top = (0 - Me.Height) / 2
            End With

        End If


        ' This effect uses one window, FrmPrtScr, the size of form1, whose four half-size panels
        ' act as the clipping quadrants instead of four separate windows.
        If direcao = 11 Then

            FrmPrtScr.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            FrmPrtScr.Size = New Size(Me.Width, Me.Height)
            FrmPrtScr.Show()
            FrmPrtScr.Location = New Point(p.X, p.Y)


            FrmPrtScr.Panel1.Size = New Size(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.Panel1.Location = New Point(0, 0)
            FrmPrtScr.PictureBox1.BackgroundImage = bmp
            ' The picture boxes are twice the form's size, so they still cover their panel after
            ' sliding outward by up to a panel's width or height.
            FrmPrtScr.PictureBox1.Size = New Size(Me.Width * 2, Me.Height * 2)
            FrmPrtScr.PictureBox1.Location = New Point(0, 0)
            With FrmPrtScr.PictureBox1
                .Left = 0
                .Top = 0
            End With

            FrmPrtScr.Panel2.Size = New Size(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.Panel2.Location = New Point(Me.Width / 2, 0)
            FrmPrtScr.PictureBox2.BackgroundImage = bmp
            FrmPrtScr.PictureBox2.Size = New Size(Me.Width * 2, Me.Height * 2)
            FrmPrtScr.PictureBox2.Location = New Point(0, 0)
            With FrmPrtScr.PictureBox2
                .Left = (0 - Me.Width) / 2
                .Top = 0
            End With

            FrmPrtScr.Panel3.Size = New Size(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.Panel3.Location = New Point(0, Me.Height / 2)
            FrmPrtScr.PictureBox3.BackgroundImage = bmp
            FrmPrtScr.PictureBox3.Size = New Size(Me.Width * 2, Me.Height * 2)
            FrmPrtScr.PictureBox3.Location = New Point(0, 0)
            With FrmPrtScr.PictureBox3
                .Left = 0
                .Top = (0 - Me.Height) / 2
            End With

            FrmPrtScr.Panel4.Size = New Size(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.Panel4.Location = New Point(Me.Width / 2, Me.Height / 2)
            FrmPrtScr.PictureBox4.BackgroundImage = bmp
            FrmPrtScr.PictureBox4.Size = New Size(Me.Width * 2, Me.Height * 2)
            FrmPrtScr.PictureBox4.Location = New Point(0, 0)
            With FrmPrtScr.PictureBox4
                .Left = (0 - Me.Width) / 2
                .Top = (0 - Me.Height) / 2
            End With

            ' These thresholds tell Timer3 or Timer4 how far the picture must slide along the
            ' longer side before the diagonal phase. For a 600x300 form the panels are 300x150, so
            ' Larger_X is 150 and Larger_Y is -150.
            Larger_X = FrmPrtScr.Panel1.Width - FrmPrtScr.Panel1.Height
            Larger_Y = FrmPrtScr.Panel1.Height - FrmPrtScr.Panel1.Width

            getProgres()

        End If
        ' Timer1 is started for every direcao. With 11 its Select Case matches no branch, so the
        ' quadrant timers chosen by getProgres do the animating.
        Timer1.Enabled = True
        Timer1.Interval = 1
        Timer1.Start()

    End Sub


    ''' <summary>
    ''' Picks the quadrant timer by aspect ratio. A square form goes straight to Timer2, while a
    ''' wide or tall form first runs Timer3 or Timer4, which then hand over to Timer2.
    ''' </summary>
    Private Sub getProgres()

        ' The / operator gives a floating result here, so 400/400 is exactly 1 while 401/400
        ' counts as wider.
        If (Me.Width / Me.Height = 1) Then

            Timer2.Enabled = True
            Timer2.Interval = 1
            Timer2.Start()

        ElseIf (Me.Width / Me.Height > 1) Then

            Timer3.Enabled = True
            Timer3.Interval = 1
            Timer3.Start()

        ElseIf (Me.Width / Me.Height < 1) Then

            Timer4.Enabled = True
            Timer4.Interval = 1
            Timer4.Start()
        End If
    End Sub

    ''' <summary>
    ''' Runs when an animation driven by Timer1 ends.
    ''' </summary>
    Private Sub Refechamento()

        ' Answering No runs End, which terminates the whole program at once.
        If MsgBox("Deseja reFechar o formulário ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Quer repetir ? ") = MsgBoxResult.No Then

            End


        End If


        ' form1 goes back to the saved corner p because every effect has moved or hidden it.
        form1.Location = New Point(p.X, p.Y)
        form1.Show()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Hides the direcao 1 quadrant windows, which cases 2 to 9 call on every tick.
    ''' </summary>
    Private Sub hideforms()
        frmTopLeft.Visible = False
        frmTopRright.Visible = False
        frmBottomLeft.Visible = False
        frmBottomRight.Visible = False
    End Sub
    ''' <summary>
    ''' Runs every tick with an interval of 1 ms. For direcao 1 it moves the four windows, and for 2
    ''' to 9 it moves form1 one step and checks whether it has left the screen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If direcao = 1 Then form1.Hide()

        ' Smaller forms move faster. For a 1920x1080 screen and a 400x300 form, 3000/700*10 is
        ' about 42.86, which is stored as 43 pixels per tick.
        Dim speed As Integer = (screenWidth + screenHeight) / (Me.Width + Me.Height) * 10

        Dim step_width As Integer = 1
        ' The vertical step grows with how tall the form is. A 300x900 form gives 3, while 400x300
        ' gives 0.75, which rounds to 1, and the clamp keeps it at least 1.
        Dim step_height As Integer = Me.Height / Me.Width

        If step_height < 1 Then step_height = 1

        Select Case direcao

            Case 1

                ' Each window moves outward toward its own corner, while its picture drifts 3 and
                ' 2 pixels the other way, so the quadrant image slides inside its window as it
                ' flies.
                frmTopLeft.Location = New Point(frmTopLeft.Location.X - step_width * speed, frmTopLeft.Location.Y - step_height * speed)
                frmTopLeft.PictureBox1.Location = New Point(frmTopLeft.PictureBox1.Location.X + 3, frmTopLeft.PictureBox1.Location.Y + 2)

                frmTopRright.Location = New Point(frmTopRright.Location.X + step_width * speed, frmTopRright.Location.Y - step_height * speed)
                frmTopRright.PictureBox1.Location = New Point(frmTopRright.PictureBox1.Location.X - 3, frmTopRright.PictureBox1.Location.Y + 2)

                frmBottomLeft.Location = New Point(frmBottomLeft.Location.X - step_width * speed, frmBottomLeft.Location.Y + step_height * speed)
                frmBottomLeft.PictureBox1.Location = New Point(frmBottomLeft.PictureBox1.Location.X + 3, frmBottomLeft.PictureBox1.Location.Y - 2)

                frmBottomRight.Location = New Point(frmBottomRight.Location.X + step_width * speed, frmBottomRight.Location.Y + step_height * speed)
                frmBottomRight.PictureBox1.Location = New Point(frmBottomRight.PictureBox1.Location.X - 3, frmBottomRight.PictureBox1.Location.Y - 2)

                ' The animation ends only once the windows are past the left edge, right edge and
                ' bottom edge by a full form size, as checked here.
                If frmTopLeft.Location.X < 0 - Me.Width And frmBottomRight.Location.Y > screenHeight + Me.Height Then
                    If frmTopRright.Location.X > screenWidth + Me.Width And frmBottomLeft.Location.Y > screenHeight + Me.Height Then
                        Timer1.Stop()
                        Refechamento()
                    End If
                End If

            Case 2

                ' Cases 2 to 9 move form1 itself, so the quadrant windows are kept hidden.
                hideforms()

                end_X_location = screenWidth
                end_y_location = screenHeight

                ' The step is a hundredth of the distance from p to the screen's far corner. For p
                ' = (500, 300) on 1920x1080, that is 14.2 and 7.8, so form1 moves about 48 left
                ' and 23 up per tick.
                X_progres = (p.X - end_X_location) / 100 * -1
                Y_progres = (p.Y - end_y_location) / 100 * -1
                form1.Location = New Point(form1.Location.X - X_progres * 3.4, form1.Location.Y - Y_progres * 3)

                If form1.Location.X < 0 - form1.Width And form1.Location.Y < 0 - form1.Height Then
                    Timer1.Stop()
                    Refechamento()
                End If

            Case 3

                hideforms()

                end_y_location = 0 - form1.Height
                X_progres = 0
                ' The step is measured to just above the top edge, whatever move ran before.
                Y_progres = (p.Y - end_y_location) / 10
                form1.Location = New Point(form1.Location.X - X_progres * 0.9, form1.Location.Y - Y_progres)

                ' The stop test also accepts a form below the screen, so this ending is shared
                ' with the downward move in case 8.
                If form1.Location.Y < 0 - form1.Height Or form1.Location.Y > screenHeight + Me.Height Then
                    Timer1.Stop()
                    Refechamento()
                End If


            Case 4

                hideforms()
                end_X_location = 0 - form1.Width
                end_y_location = 0 - form1.Height

                ' X_progres is positive and Y_progres is negative, so adding them moves form1
                ' right and up, each step being a hundredth of the distance to just past the
                ' top-left edge.
                X_progres = (p.X - end_X_location) / 100
                Y_progres = (p.Y - end_y_location) / 100 * -1
                form1.Location = New Point(form1.Location.X + X_progres * 3.4, form1.Location.Y + Y_progres * 3)


                If form1.Location.Y < 0 - form1.Height And form1.Location.X > screenWidth + form1.Height Then
                    Timer1.Stop()
                    Refechamento()
                End If

            Case 5

                hideforms()
                ' The step scales with how far form1's right edge is across the screen. For p.X
                ' 500 and width 400 on a 1920-wide screen, 900/1920*100 is 46.875, so form1 moves
                ' about 42 pixels left per tick.
                X_progres = (p.X + form1.Width) / screenWidth * 100
                Y_progres = 0
                form1.Location = New Point(form1.Location.X - X_progres * 0.9, form1.Location.Y - Y_progres)

                If form1.Location.X < 0 - form1.Width Then
                    Timer1.Stop()
                    Refechamento()
                End If

            Case 6

                hideforms()
                Y_progres = 0
                ' This is a fixed move of 30 pixels right per tick, independent of screen or form
                ' size.
                X_progres = 30
                form1.Location = New Point(form1.Location.X + X_progres, form1.Location.Y + Y_progres)

                If form1.Location.X > screenWidth + form1.Width Then
                    Timer1.Stop()
                    Refechamento()
                End If

            Case 7

                hideforms()
                end_X_location = 0 - form1.Width
                end_y_location = 0 - form1.Height
                ' This mirrors case 4 with the signs swapped, so form1 moves left and down.
                X_progres = (p.X - end_X_location) / 100 * -1
                Y_progres = (p.Y - end_y_location) / 100


                form1.Location = New Point(form1.Location.X + X_progres * 3.4, form1.Location.Y + Y_progres * 3)


                If form1.Location.X < 0 - form1.Width And form1.Location.Y > screenHeight + form1.Height Then
                    Timer1.Stop()
                    Refechamento()
                End If


            Case 8

                hideforms()
                end_y_location = 0 - form1.Height
                X_progres = 0
                ' The step is the same tenth-of-distance value as in case 3, but it is added here,
                ' so form1 moves down until it passes the bottom test.
                Y_progres = (p.Y - end_y_location) / 10
                form1.Location = New Point(form1.Location.X + X_progres, form1.Location.Y + Y_progres)


                If form1.Location.Y < 0 - form1.Height Or form1.Location.Y > screenHeight + Me.Height Then
                    Timer1.Stop()
                    Refechamento()
                End If

            Case 9

                hideforms()
                end_X_location = screenWidth
                end_y_location = screenHeight

                ' Both steps are positive, a hundredth of the distance from p to the bottom-right
                ' corner, so form1 moves right and down.
                X_progres = (p.X - end_X_location) / 100 * -1
                Y_progres = (p.Y - end_y_location) / 100 * -1

                form1.Location = New Point(form1.Location.X + X_progres * 3.4, form1.Location.Y + Y_progres * 3)

                If form1.Location.X > screenWidth + form1.Width And form1.Location.Y > screenHeight + form1.Height Then
                    Timer1.Stop()
                    Refechamento()
                End If

        End Select
    End Sub


    ''' <summary>
    ''' This is the diagonal phase of the direcao 11 effect. Each quadrant picture moves 7 pixels
    ''' outward on both axes per tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        form1.Hide()
        X_progres = 7
        Y_progres = 7


        FrmPrtScr.PictureBox1.Location = New Point(FrmPrtScr.PictureBox1.Location.X + X_progres, FrmPrtScr.PictureBox1.Location.Y + Y_progres)
        FrmPrtScr.PictureBox2.Location = New Point(FrmPrtScr.PictureBox2.Location.X - X_progres, FrmPrtScr.PictureBox2.Location.Y + Y_progres)
        FrmPrtScr.PictureBox3.Location = New Point(FrmPrtScr.PictureBox3.Location.X + X_progres, FrmPrtScr.PictureBox3.Location.Y - Y_progres)
        FrmPrtScr.PictureBox4.Location = New Point(FrmPrtScr.PictureBox4.Location.X - X_progres, FrmPrtScr.PictureBox4.Location.Y - Y_progres)

        ' Only PictureBox1 is tested. Because all four move by the same amounts, it marks when the
        ' picture has slid past its panel's width or height.
        If FrmPrtScr.PictureBox1.Location.X > FrmPrtScr.Panel1.Width Or FrmPrtScr.PictureBox1.Location.Y > FrmPrtScr.Panel1.Height Then
            Timer2.Stop()
            reclose2()
        End If

    End Sub

    ''' <summary>
    ''' Does the same as Refechamento for the direcao 11 effect, and it must also close FrmPrtScr.
    ''' </summary>
    Private Sub reclose2()

        If MsgBox("Deseja verificar outra forma de fechar um formulário ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, " Quer repetir ? ") = MsgBoxResult.No Then

            End

        End If

        ' FrmPrtScr is closed before form1 reappears so the snapshot does not stay on top of the
        ' restored form.
        FrmPrtScr.Close()
        form1.Location = New Point(p.X, p.Y)
        form1.Visible = True


        form1.Show()
        Me.Close()
    End Sub


    ''' <summary>
    ''' For wide forms the pictures first slide 12 pixels sideways and 1 down per tick. For a
    ''' 600x300 form, PictureBox1 passes Larger_X 150 after 13 ticks, at (156, 13).
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        form1.Hide()
        X_progres = 12
        Y_progres = 1
        FrmPrtScr.PictureBox1.Location = New Point(FrmPrtScr.PictureBox1.Location.X + X_progres, FrmPrtScr.PictureBox1.Location.Y + Y_progres)
        FrmPrtScr.PictureBox2.Location = New Point(FrmPrtScr.PictureBox2.Location.X - X_progres, FrmPrtScr.PictureBox2.Location.Y + Y_progres)
        FrmPrtScr.PictureBox3.Location = New Point(FrmPrtScr.PictureBox3.Location.X + X_progres, FrmPrtScr.PictureBox3.Location.Y - Y_progres)
        FrmPrtScr.PictureBox4.Location = New Point(FrmPrtScr.PictureBox4.Location.X - X_progres, FrmPrtScr.PictureBox4.Location.Y - Y_progres)

        ' Timer2 then continues from the current offsets. In the 600x300 example it stops after 20
        ' more ticks, when Y reaches 153 and exceeds the panel height of 150.
        If FrmPrtScr.PictureBox1.Location.X > Larger_X Then
            Timer3.Stop()
            Timer3.Enabled = False
            Timer2.Enabled = True
            Timer2.Interval = 1
            Timer2.Start()

        End If


    End Sub


    ''' <summary>
    ''' Does the same as Timer3 for tall forms, sliding 12 pixels vertically and 1 sideways per
    ''' tick.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        form1.Hide()

        X_progres = 1
        Y_progres = 12

        FrmPrtScr.PictureBox1.Location = New Point(FrmPrtScr.PictureBox1.Location.X + X_progres, FrmPrtScr.PictureBox1.Location.Y + Y_progres)
        FrmPrtScr.PictureBox2.Location = New Point(FrmPrtScr.PictureBox2.Location.X - X_progres, FrmPrtScr.PictureBox2.Location.Y + Y_progres)
        FrmPrtScr.PictureBox3.Location = New Point(FrmPrtScr.PictureBox3.Location.X + X_progres, FrmPrtScr.PictureBox3.Location.Y - Y_progres)
        FrmPrtScr.PictureBox4.Location = New Point(FrmPrtScr.PictureBox4.Location.X - X_progres, FrmPrtScr.PictureBox4.Location.Y - Y_progres)

        ' Larger_Y is the panel height minus its width, so the vertical slide lasts until the
        ' picture has moved that far before the diagonal phase in Timer2 takes over.
        If FrmPrtScr.PictureBox1.Location.Y > Larger_Y Then
            Timer4.Stop()
            Timer4.Enabled = False
            Timer2.Enabled = True
            Timer2.Interval = 1
            Timer2.Start()

        End If


    End Sub


End Class
