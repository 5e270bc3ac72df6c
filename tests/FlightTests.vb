''' <summary>
''' Checks Flight's step arithmetic. Speed and Heads are read from DeltaX and DeltaY. UpdatePosition
''' is expected to turn the step by 7 degrees or not at all toward a target, at the same speed, and
''' then move by the new step.
''' </summary>
Public Class FlightTests

    ''' <summary>
    ''' Builds a flight named B-1 with the given step. The UpdatePosition theory compares the moved
    ''' position with the step, so it expects a new flight to start at the origin.
    ''' </summary>
    Private Shared Function Bogey(ByVal dX As Single, ByVal dY As Single) As Flight
        Dim b As New Flight("B-1")
        b.DeltaX = dX
        b.DeltaY = dY
        Return b
    End Function

    <Fact>
    Public Sub SpeedIsTheLengthOfTheStep()
        ' A 3-4-5 step: sqrt(9 + 16) = 5, compared to four decimals.
        Assert.Equal(5.0, CDbl(Bogey(3, 4).Speed), 4)
    End Sub

    ''' <summary>
    ''' Y grows downward as on the screen, so (1, -1) points up and right, at 45, and (0, 1) points
    ''' straight down, at 180.
    ''' </summary>
    <Theory>
    <InlineData(1, -1, 45)>
    <InlineData(1, 1, 135)>
    <InlineData(-1, 1, 225)>
    <InlineData(-1, -1, 315)>
    <InlineData(0, -1, 0)>
    <InlineData(0, 1, 180)>
    Public Sub HeadsIsClockwiseFromUpInEachQuadrant(ByVal dX As Single, ByVal dY As Single, ByVal heading As Double)
        Assert.Equal(heading, CDbl(Bogey(dX, dY).Heads), 3)
    End Sub

    ' Heading east at speed 10 from (0, 0). The far targets make the Single distances equal:
    ' behind, both turns tie and the clockwise one wins; far ahead, all three tie and straight on wins.
    <Theory>
    <InlineData(100, 0, 90)>
    <InlineData(100, 100, 97)>
    <InlineData(100, -100, 83)>
    <InlineData(-1000000, 0, 97)>
    <InlineData(100000000, 0, 90)>
    Public Sub UpdatePositionKeepsTheCandidateNearestTheTargetAtTheSameSpeed(ByVal targetX As Single, ByVal targetY As Single, ByVal heading As Double)
        ' Step (10, 0) heads 90, so the expected headings 83, 90 and 97 are the three candidates.
        ' The target (100, 100) lies below and to the right, so 97 wins.
        Dim b As Flight = Bogey(10, 0)
        b.UpdatePosition(targetX, targetY)
        Assert.Equal(heading, CDbl(b.Heads), 2)
        Assert.Equal(10.0, CDbl(b.Speed), 3)
        Assert.Equal(CDbl(b.DeltaX), CDbl(b.Xposition), 4)
        Assert.Equal(CDbl(b.DeltaY), CDbl(b.Yposition), 4)
    End Sub

    <Fact>
    Public Sub UpdatePositionLeavesABogeyWithNoStepInPlace()
        ' A zero step has no heading to turn, and the flight must not move.
        Dim b As Flight = Bogey(0, 0)
        b.UpdatePosition(100, 100)
        Assert.Equal(0.0F, b.Xposition)
        Assert.Equal(0.0F, b.Yposition)
    End Sub

End Class
