''' <summary>
''' Runs a shooting game on the form, in which a grid of 5 rows by 11 columns of invaders marches
''' sideways and down and drops bombs on a cannon that the player moves and fires with the keys.
''' Timer1_Tick drives play: it advances Ticks, expires Flashes, calls March every StepTicks ticks,
''' moves the missile and bombs, spawns bombs and the saucer, then invalidates so Form1_Paint
''' redraws from the shared fields. Collisions go through the rectangle helpers, and HitShield wears
''' holes into the per-game shield bitmaps. StartGame must run first, since it sets Playing, lives,
''' shields and the formation. GameOver clears Playing, stops the timer and may insert Score into
''' the top-five table kept in My.Settings.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Every random choice of the game (bombs, saucer, bonus) is drawn from Rnd, so a test can seed it.
    ''' </summary>
    Friend Rnd As New Random()
    ''' <summary>
    ''' Called only by GameOver for a top-five score; being a replaceable delegate, it lets the
    ''' tests answer without a dialog.
    ''' </summary>
    Friend AskName As Func(Of String) = Function() InputBox("A top-five score! Your name:", "MyInvaders")
    Friend Playing As Boolean
    ''' <summary>
    ''' Ticks counts every tick and is never reset, HitTicks counts down the cannon's hit animation,
    ''' FormX/FormY is the pixel position of column 0 row 0, and Frame alternates 0 and 1.
    ''' </summary>
    Friend Lives, CannonX, HitTicks, Ticks, FormX, FormY, Frame, SaucerX As Integer
    Friend MovingRight, MissileOn, SaucerOn As Boolean
    Friend Missile As Point
    ''' <summary>
    ''' Indexed (row, column) with rows 0 to 4 and columns 0 to 10; row 0 is the top row.
    ''' </summary>
    Friend Alive(4, 10) As Boolean
    Friend Bombs As New List(Of Point)
    ''' <summary>
    ''' Rebuilt by StartGame from the resource each game, so holes made by HitShield do not carry
    ''' over.
    ''' </summary>
    Friend Shields(3) As Bitmap
    Friend Flashes As New List(Of Flash)
    Friend ReadOnly RowPoints() As Integer = {30, 20, 20, 10, 10}
    Friend ReadOnly Bonus() As Image = {My.Resources.OneHundred, My.Resources.TwoHundred, My.Resources.Threehundred}
    ''' <summary>
    ''' Per row, index 0 and 1 are the left-moving frames and 2 and 3 the right-moving ones;
    ''' RowImage adds Frame to the direction's base.
    ''' </summary>
    Private ReadOnly RowImages(,) As Image = {{Row1Left1, Row1Left2, Row1Right1, Row1Right2},
        {Row2Left1, Row2Left2, Row2Right1, Row2Right2}, {Row3Left1, Row3Left2, Row3Right1, Row3Right2},
        {Row4Left1, Row4Left2, Row4Right1, Row4Right2}, {Row5Left1, Row5Left2, Row5Right1, Row5Right2}}
    Private ReadOnly CannonImages() As Image = {My.Resources.Cannon, My.Resources.CannonHit, My.Resources.CannonHit2}
    Private ReadOnly PopImage As Image = My.Resources.Pop
    Private ReadOnly LifeImage As Image = My.Resources.SmallCannon
    Private ReadOnly Banner As Image = My.Resources.MyinvadersBanner
    Private ReadOnly Logo As Image = My.Resources.RenteVo_logo_SMALL
    ''' <summary>
    ''' Columns sit 36 px apart and rows 28 px apart, and the formation steps once every 15 ticks.
    ''' </summary>
    Private Const ColGap = 36, RowGap = 28, CannonY = 450, ShieldY = 380, SaucerY = 30, StepTicks = 15

    ''' <summary>
    ''' A picture shown at a place until the tick Until: Pop where an invader was hit, the saucer's bonus.
    ''' </summary>
    Friend Class Flash
        Public Image As Image, At As Point, Until As Integer
    End Class

    ''' <summary>
    ''' Resets Score, lives, cannon, missile, saucer, bombs and shields for a new game; Enter on the
    ''' title screen calls it.
    ''' </summary>
    Friend Sub StartGame()
        Score = 0
        Lives = 3
        ' Centres the cannon, so a 640 px client and a 30 px image give x = 305.
        CannonX = (ClientSize.Width - CannonImages(0).Width) \ 2
        MissileOn = False
        SaucerOn = False
        Bombs.Clear()
        For i = 0 To 3
            ' A separate bitmap per shield, because HitShield paints transparent holes into it.
            Shields(i) = New Bitmap(My.Resources.Shield2)
        Next
        NewFormation()
        Playing = True
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Revives all 55 invaders at (40, 60) moving right; it is used at game start and when the last
    ''' invader falls, and Score and Lives are left as they are.
    ''' </summary>
    Private Sub NewFormation()
        For r = 0 To 4
            For c = 0 To 10
                Alive(r, c) = True
            Next
        Next
        FormX = 40
        FormY = 60
        MovingRight = True
    End Sub

    ''' <summary>
    ''' The living invaders, each as Point(column, row).
    ''' </summary>
    Friend Function Invaders() As List(Of Point)
        Dim list As New List(Of Point)
        For r = 0 To 4
            For c = 0 To 10
                If Alive(r, c) Then list.Add(New Point(c, r))
            Next
        Next
        Return list
    End Function

    Friend Function InvaderRect(p As Point) As Rectangle
        ' Column 3 of row 2 with FormX 40 and FormY 60 lands at (148, 116), sized like the row's
        ' first image.
        Return New Rectangle(New Point(FormX + p.X * ColGap, FormY + p.Y * RowGap), RowImages(p.Y, 0).Size)
    End Function

    Friend Function RowImage(row As Integer) As Image
        ' Moving right with Frame 1 gives index 3, the second right-moving frame.
        Return RowImages(row, If(MovingRight, 2, 0) + Frame)
    End Function

    Friend Function ShieldRect(i As Integer) As Rectangle
        ' Centres shield i at (2i+1)/8 of the width, with the product taken before the integer
        ' division; at a width of 640, shield 1 is centred at 1920 \ 8 = 240.
        Return New Rectangle(ClientSize.Width * (2 * i + 1) \ 8 - Shields(i).Width \ 2, ShieldY, Shields(i).Width, Shields(i).Height)
    End Function

    Private Function CannonRect() As Rectangle
        Return New Rectangle(New Point(CannonX, CannonY), CannonImages(0).Size)
    End Function

    Private Function SaucerRect() As Rectangle
        Return New Rectangle(New Point(SaucerX, SaucerY), SaucerImage.Size)
    End Function

    Private Sub Play(sound As IO.Stream)
        ' Plays in the background so the tick is not held up while the sound runs.
        My.Computer.Audio.Play(sound, AudioPlayMode.Background)
    End Sub

    Friend Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Outside a game only Enter matters, and it starts one.
        If Not Playing Then
            If e.KeyCode = Keys.Enter Then StartGame()
            Return
        End If
        Select Case e.KeyCode
            Case Keys.Left
                ' Each press moves the cannon 8 px, clamped so its image stays within the client
                ' width.
                CannonX = Math.Max(0, CannonX - 8)
            Case Keys.Right
                CannonX = Math.Min(ClientSize.Width - CannonImages(0).Width, CannonX + 8)
            Case Keys.Space
                ' Only one missile can be in flight; Space is ignored until MoveMissile clears
                ' MissileOn.
                If Not MissileOn Then
                    MissileOn = True
                    ' The missile is centred over the cannon with its bottom on the cannon's top
                    ' line.
                    Missile = New Point(CannonX + (CannonImages(0).Width - MyMissileImage.Width) \ 2, CannonY - MyMissileImage.Height)
                    Play(My.Resources.Gun2)
                End If
        End Select
    End Sub

    Friend Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Ticks += 1
        ' A flash made at tick T with Until = T + 10 stays through tick T + 10 and is gone at T +
        ' 11.
        Flashes.RemoveAll(Function(f) f.Until < Ticks)
        If HitTicks > 0 Then HitTicks -= 1
        ' March, the flash expiry and HitTicks run before the Playing check, so only the moves
        ' below depend on a game being on.
        If Ticks Mod StepTicks = 0 Then March()
        If Not Playing Then Return
        If MissileOn Then MoveMissile()
        MoveBombs()
        ' Each tick has one chance in 40 to drop a bomb from the bottom centre of a randomly
        ' picked living invader.
        If Rnd.Next(40) = 0 Then
            Dim living = Invaders()
            If living.Count > 0 Then
                Dim r = InvaderRect(living(Rnd.Next(living.Count)))
                Bombs.Add(New Point(r.X + r.Width \ 2, r.Bottom))
            End If
        End If
        ' The saucer enters from just off the left edge with one chance in 500 per tick, moves 3
        ' px per tick, and is switched off once its left edge passes the width.
        If SaucerOn Then
            SaucerX += 3
            SaucerOn = SaucerX < ClientSize.Width
        ElseIf Rnd.Next(500) = 0 Then
            SaucerOn = True
            SaucerX = -SaucerImage.Width
            Play(My.Resources.Saucer1)
        End If
        Invalidate()
    End Sub

    ''' <summary>
    ''' One step of the formation: sideways, or down and about when an invader would pass a side.
    ''' </summary>
    Friend Sub March()
        ' Min and Max need at least one living invader; MoveMissile renews the formation at once
        ' when the last one dies, which keeps that true during play.
        Dim rects = Invaders().Select(AddressOf InvaderRect).ToList()
        Dim dx = If(MovingRight, 8, -8)
        ' The edge test includes the pending step: if it would cross a side, the formation drops
        ' 16 px and turns instead of moving sideways on that step.
        If rects.Min(Function(r) r.Left) + dx < 0 OrElse rects.Max(Function(r) r.Right) + dx > ClientSize.Width Then
            FormY += 16
            MovingRight = Not MovingRight
        Else
            FormX += dx
        End If
        Frame = 1 - Frame
        Play(My.Resources.March4)
        ' The game ends once the lowest living invader's bottom reaches the cannon's top line at y
        ' 450.
        If Invaders().Max(Function(p) InvaderRect(p).Bottom) >= CannonY Then GameOver()
    End Sub

    Private Sub MoveMissile()
        ' The missile rises 10 px per tick; it is stopped by the top edge or by a shield, which it
        ' also wears.
        Missile.Y -= 10
        Dim m As New Rectangle(Missile, MyMissileImage.Size)
        If m.Bottom < 0 OrElse HitShield(m) Then
            MissileOn = False
            Return
        End If
        ' Invaders are tested top row first, and the first hit ends the missile, so one shot
        ' scores at most one invader.
        For Each p In Invaders()
            Dim r = InvaderRect(p)
            If r.IntersectsWith(m) Then
                Alive(p.Y, p.X) = False
                Score += RowPoints(p.Y)
                Flashes.Add(New Flash With {.Image = PopImage, .At = r.Location, .Until = Ticks + 10})
                Play(My.Resources.AlienHitSound)
                MissileOn = False
                ' Clearing the last invader brings a fresh formation at once, while score and
                ' lives carry on.
                If Invaders().Count = 0 Then NewFormation()
                Return
            End If
        Next
        ' The saucer is tested only when no invader was hit this tick.
        If SaucerOn AndAlso SaucerRect().IntersectsWith(m) Then
            ' k of 0, 1 or 2 gives 100, 200 or 300 points and the matching Bonus image, shown for
            ' 30 ticks.
            Dim k = Rnd.Next(3)
            Score += 100 * (k + 1)
            Flashes.Add(New Flash With {.Image = Bonus(k), .At = SaucerRect().Location, .Until = Ticks + 30})
            SaucerOn = False
            MissileOn = False
        End If
    End Sub

    Private Sub MoveBombs()
        ' The loop walks backwards so that RemoveAt does not shift bombs that are still to be
        ' visited.
        For i = Bombs.Count - 1 To 0 Step -1
            Bombs(i) = New Point(Bombs(i).X, Bombs(i).Y + 5)
            Dim b As New Rectangle(Bombs(i), InvMissileImage.Size)
            ' Bombs fall 5 px per tick and vanish below the window or on a shield; a shield hit
            ' also wears the shield.
            If b.Top > ClientSize.Height OrElse HitShield(b) Then
                Bombs.RemoveAt(i)
            ElseIf b.IntersectsWith(CannonRect()) Then
                Bombs.RemoveAt(i)
                Lives -= 1
                ' Gives 30 ticks of the hit animation that Form1_Paint draws.
                HitTicks = 30
                Play(My.Resources.explosion1)
                If Lives = 0 Then
                    GameOver()
                    ' After GameOver the remaining bombs are not moved on this tick.
                    Return
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' True when r touches what is left of a shield; that spot is then worn away.
    ''' </summary>
    Private Function HitShield(r As Rectangle) As Boolean
        For i = 0 To 3
            ' Rectangle.Intersect returns an empty rectangle when there is no overlap, so the
            ' pixel loops then do nothing; coordinates are shifted by the shield's position to
            ' index the bitmap.
            Dim s = ShieldRect(i), hit = Rectangle.Intersect(r, s)
            For x = hit.Left To hit.Right - 1
                For y = hit.Top To hit.Bottom - 1
                    ' The first pixel with any opacity counts as a hit, so each call makes at most
                    ' one hole.
                    If Shields(i).GetPixel(x - s.X, y - s.Y).A > 0 Then
                        Using g = Graphics.FromImage(Shields(i))
                            ' With SourceCopy the transparent brush replaces the pixels; normal
                            ' blending would leave them unchanged.
                            g.CompositingMode = Drawing2D.CompositingMode.SourceCopy
                            g.FillEllipse(Brushes.Transparent, x - s.X - 4, y - s.Y - 4, 8, 8)
                        End Using
                        Return True
                    End If
                Next
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' Ends the game; a Score above Score5 takes its place in the top-five table, under the name asked for.
    ''' </summary>
    Friend Sub GameOver()
        Playing = False
        Timer1.Stop()
        ' Only a score strictly above the fifth enters, so a tie with the fifth leaves the table
        ' unchanged.
        If Score > My.Settings.Score5 Then
            Dim name = AskName()
            If name = "" Then name = "-"
            Dim place = 5
            ' Works upward from place 5, moving each lower entry down one place while Score beats
            ' the entry above, which drops the old fifth. With 500, 400, 300, 200, 100 and a score
            ' of 350, entries 4 and 3 move down and 350 takes place 3.
            Do While place > 1 AndAlso Score > My.Settings("Score" & place - 1)
                My.Settings("Name" & place) = My.Settings("Name" & place - 1)
                My.Settings("Score" & place) = My.Settings("Score" & place - 1)
                place -= 1
            Loop
            My.Settings("Name" & place) = name
            My.Settings("Score" & place) = Score
        End If
        Invalidate()
    End Sub

    Private Sub Form1_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim g = e.Graphics
        ' The title screen shows the banner, the logo, the top five and the start prompt.
        If Not Playing Then
            g.DrawImage(Banner, (ClientSize.Width - Banner.Width) \ 2, 20)
            g.DrawImage(Logo, (ClientSize.Width - Logo.Width) \ 2, 110)
            For i = 1 To 5
                g.DrawString(i & ".   " & My.Settings("Name" & i) & "   " & My.Settings("Score" & i), Font, Brushes.White, 230, 190 + 24 * i)
            Next
            g.DrawString("Press Enter to start a game", Font, Brushes.White, 220, 360)
            Return
        End If
        For Each p In Invaders()
            g.DrawImage(RowImage(p.Y), InvaderRect(p))
        Next
        For i = 0 To 3
            g.DrawImage(Shields(i), ShieldRect(i))
        Next
        ' While hit, the cannon alternates images 2 and 1 every 4 ticks, because \ binds tighter
        ' than Mod: HitTicks 29 gives 1 + 7 Mod 2 = 2, and 27 gives 1 + 6 Mod 2 = 1.
        g.DrawImage(CannonImages(If(HitTicks > 0, 1 + HitTicks \ 4 Mod 2, 0)), CannonRect())
        If MissileOn Then g.DrawImage(MyMissileImage, New Rectangle(Missile, MyMissileImage.Size))
        For Each b In Bombs
            g.DrawImage(InvMissileImage, New Rectangle(b, InvMissileImage.Size))
        Next
        If SaucerOn Then g.DrawImage(SaucerImage, SaucerRect())
        ' Flashes are drawn last, so they sit on top of everything else.
        For Each f In Flashes
            g.DrawImage(f.Image, New Rectangle(f.At, f.Image.Size))
        Next
        g.DrawString("Score " & Score & "     Best " & My.Settings.Score1, Font, Brushes.White, 8, 6)
        For i = 1 To Lives
            ' Life icons are laid out leftward from the right edge, 22 px apart.
            g.DrawImage(LifeImage, New Rectangle(ClientSize.Width - 22 * i, 6, LifeImage.Width, LifeImage.Height))
        Next
    End Sub
End Class
