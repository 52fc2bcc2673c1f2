''' <summary>
''' Tests Form1 by calling its key and timer handlers directly and reading its Friend fields, with
''' Rnd seeded so that random choices repeat. NewGame starts a game the way Enter does, BombCannon
''' costs a life, and EndGame forces GameOver with a chosen score while recording whether a name was
''' asked for. SetTable and Table write and read the top five in My.Settings, which persists between
''' tests, so each table test sets it up first.
''' </summary>
Public Class UnitTest1
    ''' <summary>
    ''' Exposes the protected OnCreateMainForm so a test can see which form the application starts.
    ''' </summary>
    Private Class App
        Inherits Global.MyInvaders.My.MyApplication

        Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Private Shared Function NewGame() As Form1
        Dim f As New Form1()
        ' The seed is set before Enter so that every random draw in the game repeats from run to
        ' run.
        f.Rnd = New Random(1)
        f.Form1_KeyDown(f, New KeyEventArgs(Keys.Enter))
        Return f
    End Function

    Private Shared Sub Press(f As Form1, key As Keys)
        f.Form1_KeyDown(f, New KeyEventArgs(key))
    End Sub

    Private Shared Sub Tick(f As Form1)
        f.Timer1_Tick(f, EventArgs.Empty)
    End Sub

    ''' <summary>A bomb just above the cannon, and the tick that brings it down.</summary>
    Private Shared Sub BombCannon(f As Form1)
        ' Places the bomb 10 px in from the cannon's left edge and 10 px above its top line; the
        ' tick moves it 5 px down.
        f.Bombs.Add(New Point(f.CannonX + 10, 440))
        Tick(f)
    End Sub

    Private Shared Sub SetTable(ParamArray entries() As Object)
        For i = 1 To 5
            ' Entries alternate name and score for places 1 to 5.
            Global.MyInvaders.My.Settings("Name" & i) = entries(2 * i - 2)
            Global.MyInvaders.My.Settings("Score" & i) = entries(2 * i - 1)
        Next
    End Sub

    Private Shared Function Table() As String
        Dim s = ""
        For i = 1 To 5
            s &= Global.MyInvaders.My.Settings("Name" & i) & " " & Global.MyInvaders.My.Settings("Score" & i) & ";"
        Next
        Return s
    End Function

    Private Shared Function EndGame(score As Integer, name As String) As Boolean
        Dim asked = False
        Dim f = NewGame()
        ' AskName records that it was called and returns the given name.
        f.AskName = Function()
                        asked = True
                        Return name
                    End Function
        ' Set after NewGame, because StartGame zeroes Score.
        Module1.Score = score
        f.Lives = 1
        ' With one life left, this bomb triggers GameOver with the chosen score.
        BombCannon(f)
        Assert.False(f.Playing)
        Return asked
    End Function

    <Fact>
    Public Sub ProgramOpensForm1WithItsIconAndTitle()
        Dim app As New App()
        Dim f = app.CreateMainForm()
        f.Show()
        Assert.IsType(Of Form1)(f)
        Assert.Equal("MyInvaders", f.Text)
        ' Compares a single centre pixel of the icons.
        Assert.Equal(Global.MyInvaders.My.Resources.Icon.ToBitmap().GetPixel(16, 16), f.Icon.ToBitmap().GetPixel(16, 16))
        Assert.True(app.SaveMySettingsOnExit)
        f.Close()
    End Sub

    <Fact>
    Public Sub FiringAtTheFormationScoresTheRowOfTheInvaderHit()
        Dim f = NewGame()
        ' Fires whenever no missile is in flight, until the first invader scores.
        For i = 1 To 500
            If Not f.MissileOn Then Press(f, Keys.Space)
            Tick(f)
            If Module1.Score > 0 Then Exit For
        Next
        ' The hit invader's row is the only row with fewer than 11 survivors.
        Dim row = f.Invaders().GroupBy(Function(p) p.Y).First(Function(g) g.Count() < 11).Key
        Assert.Equal({30, 20, 20, 10, 10}(row), Module1.Score)
        Assert.Equal(54, f.Invaders().Count)
    End Sub

    <Fact>
    Public Sub EachRowScoresItsValueAndTheLastHitBringsANewFormation()
        For row = 0 To 4
            Dim f = NewGame()
            ' Leaves one invader alive and puts the missile 5 px below it, so one 10 px rise hits
            ' it; a count of 55 shows the new formation.
            Array.Clear(f.Alive, 0, f.Alive.Length)
            f.Alive(row, 5) = True
            Dim target = f.InvaderRect(New Point(5, row))
            f.MissileOn = True
            f.Missile = New Point(target.X + 5, target.Bottom + 5)
            Tick(f)
            Assert.Equal({30, 20, 20, 10, 10}(row), Module1.Score)
            Assert.Equal(55, f.Invaders().Count)
            Assert.Equal(3, f.Lives)
        Next
    End Sub

    <Fact>
    Public Sub FormationStepsDownAndTurnsAtTheEdge()
        Dim f = NewGame()
        Dim y = f.FormY
        ' A fresh formation moves right, so row 2 uses the right-moving frames.
        Assert.Contains(f.RowImage(2), {Row3Right1, Row3Right2})
        Do While f.FormY = y
            Assert.True(f.Invaders().Max(Function(p) f.InvaderRect(p).Right) <= f.ClientSize.Width)
            f.March()
        Loop
        Assert.Equal(y + 16, f.FormY)
        Assert.False(f.MovingRight)
        Assert.Contains(f.RowImage(2), {Row3Left1, Row3Left2})
        Dim frame = f.RowImage(2)
        Dim x = f.FormX
        f.March()
        Assert.NotSame(frame, f.RowImage(2))
        Assert.Equal(x - 8, f.FormX)
    End Sub

    <Fact>
    Public Sub FormationReachingTheCannonEndsTheGame()
        Dim f = NewGame()
        ' Puts the bottom row's top at 314 + 4 * 28 = 426; the first March only moves sideways,
        ' and 8 px lower the bottom row must reach the cannon line.
        f.FormY = 450 - 4 * 28 - 16 - 8
        f.March()
        Assert.True(f.Playing)
        f.FormY += 8
        f.March()
        Assert.False(f.Playing)
    End Sub

    <Fact>
    Public Sub CannonStaysInsideTheWindowAndFiresOneMissileAtATime()
        Dim f = NewGame()
        ' A hundred 8 px steps are more than enough to reach each edge.
        For i = 1 To 100
            Press(f, Keys.Left)
        Next
        Assert.Equal(0, f.CannonX)
        For i = 1 To 100
            Press(f, Keys.Right)
        Next
        Assert.Equal(f.ClientSize.Width - Global.MyInvaders.My.Resources.Cannon.Width, f.CannonX)
        Press(f, Keys.Space)
        Tick(f)
        Dim m = f.Missile
        ' A second Space while the missile flies must not replace it.
        Press(f, Keys.Space)
        Assert.Equal(m, f.Missile)
    End Sub

    <Fact>
    Public Sub BombCostsALifeAndTheLastLifeEndsTheGame()
        Dim f = NewGame()
        BombCannon(f)
        Assert.Equal(2, f.Lives)
        Assert.True(f.Playing)
        f.Lives = 1
        BombCannon(f)
        Assert.Equal(0, f.Lives)
        Assert.False(f.Playing)
    End Sub

    <Fact>
    Public Sub SaucerHitAddsAShownBonusOfOneTwoOrThreeHundred()
        Dim seen As New HashSet(Of Integer)
        ' Each seed draws its own bonus, and over 20 seeds all three amounts must appear.
        For seed = 1 To 20
            Dim f = NewGame()
            f.Rnd = New Random(seed)
            f.SaucerOn = True
            f.SaucerX = 200
            f.MissileOn = True
            ' Starts inside the saucer's columns; one 10 px rise reaches the saucer at y 30.
            f.Missile = New Point(210, 50)
            Tick(f)
            Assert.False(f.SaucerOn)
            Assert.Contains(Module1.Score, {100, 200, 300})
            ' Score \ 100 - 1 maps 100, 200 and 300 to Bonus images 0, 1 and 2.
            Assert.Same(f.Bonus(Module1.Score \ 100 - 1), f.Flashes.Last().Image)
            seen.Add(Module1.Score)
        Next
        Assert.Equal(3, seen.Count)
    End Sub

    <Fact>
    Public Sub ShieldStopsShotsUntilItIsWornThrough()
        Dim f = NewGame()
        Dim s = f.ShieldRect(0)
        Dim shots = 0
        Do
            shots += 1
            f.MissileOn = True
            ' Each shot starts at the shield's bottom; the inner loop runs until the shot stops or
            ' climbs above the shield's top.
            f.Missile = New Point(s.X + 20, s.Bottom)
            Do While f.MissileOn AndAlso f.Missile.Y >= s.Top
                Tick(f)
            Loop
        Loop Until f.MissileOn OrElse shots = 20
        Assert.InRange(shots, 2, 19)
    End Sub

    <Fact>
    Public Sub TopFiveScoreTakesItsPlaceAndMovesTheLowerEntriesDown()
        ' Places are given in order, and moved entries must keep their names.
        SetTable("A", 500, "B", 400, "C", 300, "D", 200, "E", 100)
        Assert.True(EndGame(600, "Zed"))
        Assert.Equal("Zed 600;A 500;B 400;C 300;D 200;", Table())
        Assert.True(EndGame(350, "Mid"))
        Assert.Equal("Zed 600;A 500;B 400;Mid 350;C 300;", Table())
    End Sub

    <Fact>
    Public Sub ScoreNotAboveTheFifthLeavesTheTableAndAsksNothing()
        SetTable("A", 500, "B", 400, "C", 300, "D", 200, "E", 100)
        Assert.False(EndGame(100, "X"))
        Assert.Equal("A 500;B 400;C 300;D 200;E 100;", Table())
    End Sub

    <Fact>
    Public Sub EmptyNameIsKeptAsDash()
        SetTable("A", 500, "B", 400, "C", 300, "D", 200, "E", 100)
        EndGame(150, "")
        Assert.Equal("A 500;B 400;C 300;D 200;- 150;", Table())
    End Sub
End Class
