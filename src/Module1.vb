''' <summary>
''' Holds program-wide state as module fields: an integer score, five rows of four images each, and
''' three single images, all loaded from the project's resources. Module members can be read or
''' replaced from anywhere in the program without qualification.
''' </summary>
Module Module1
    ''' <summary>
    ''' Starts at the Integer default of 0 until some code assigns it.
    ''' </summary>
    Public Score As Integer
    Public Row1Left1 As Image = My.Resources.FrenchShirt1
    Public Row1Left2 As Image = My.Resources.FrenchShirt2
    Public Row1Right1 As Image = My.Resources.FrenchShirt1
    Public Row1Right2 As Image = My.Resources.FrenchShirt2
    Public Row2Left1 As Image = My.Resources.Napoleon1
    Public Row2Left2 As Image = My.Resources.Napoleon2
    Public Row2Right1 As Image = My.Resources.Napoleon1
    Public Row2Right2 As Image = My.Resources.Napoleon2
    ''' <summary>
    ''' Row 3 is the only row whose left and right fields load different resources. The other rows
    ''' use the same two resources for both sides.
    ''' </summary>
    Public Row3Left1 As Image = My.Resources.CockFaceLeft1
    Public Row3Left2 As Image = My.Resources.CockFaceLeft2
    Public Row3Right1 As Image = My.Resources.CockFaceRight1
    Public Row3Right2 As Image = My.Resources.CockFaceRight2
    Public Row4Left1 As Image = My.Resources.Frog1
    Public Row4Left2 As Image = My.Resources.Frog2
    Public Row4Right1 As Image = My.Resources.Frog1
    Public Row4Right2 As Image = My.Resources.Frog2
    Public Row5Left1 As Image = My.Resources.Wine1
    Public Row5Left2 As Image = My.Resources.Wine2
    Public Row5Right1 As Image = My.Resources.Wine1
    Public Row5Right2 As Image = My.Resources.Wine2
    Public SaucerImage As Image = My.Resources.French_Saucer
    Public MyMissileImage As Image = My.Resources.MyMissile
    Public InvMissileImage As Image = My.Resources.InvaderBomb
End Module
