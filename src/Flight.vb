''' <summary>
''' Tracks one aircraft's screen position and its per-step velocity, and derives its speed and
''' compass-style heading from that velocity. UpdatePosition steers toward a given point by at most
''' 7 degrees per call, keeps the speed unchanged, and then moves the aircraft one step. Position
''' and velocity must be set before the first update, because a zero velocity gives zero speed and
''' the aircraft stays where it is.
''' </summary>
Public Class Flight

    Public BogerID As String
    Private X, Y As Single
    Private dX, dY As Single
    Private H, S As Single

    Sub New(ByVal value As String)
        BogerID = value
    End Sub

    Public Property Xposition() As Single

        Get
            Return X
        End Get
        Set(ByVal value As Single)
            X = value
        End Set

    End Property

    Public Property Yposition() As Single

        Get
            Return Y
        End Get
        Set(ByVal value As Single)
            Y = value
        End Set

    End Property

    Public Property DeltaX()
        Get
            Return dX
        End Get
        Set(ByVal value)
            dX = value
        End Set
    End Property

    Public Property DeltaY()
        Get
            Return dY
        End Get
        Set(ByVal value)
            dY = value
        End Set
    End Property

    Public Property Speed()
        Get
            ' The getter always recomputes speed as the length of the velocity vector, so it
            ' tracks the current dX and dY.
            S = ((dX ^ 2) + (dY ^ 2)) ^ 0.5
            Return S
        End Get
        Set(ByVal Value)
            S = Value
        End Set
    End Property

    Public Property Heads()
        Get
            ' Heading is measured clockwise from screen-up, because Y grows downward: velocity
            ' (0,-2) gives 0, (2,0) gives 90 and (0,2) gives 180. A negative result such as -90
            ' for (-2,0) is shifted to 270.
            H = Math.Atan2(dX, -dY) * 180 / Math.PI
            If H < 0 Then
                H = 360 + H
            End If
            Return H
        End Get
        Set(ByVal value)
            H = value
        End Set
    End Property

    Public Function UpdatePosition(ByVal CenterX As Single, ByVal CenterY As Single)

        Dim Xdirection(3) As Single
        Dim Ydirection(3) As Single
        Dim AngleDirection(3) As Single
        Dim Xpossition(3) As Single
        Dim Ypossition(3) As Single
        Dim i As Integer
        Dim XdirectionRes, YdirectionRes As Single
        ' The three candidates keep the current heading, turn 7 degrees right or turn 7 degrees
        ' left, and all use the same step length.
        AngleDirection(1) = Heads
        AngleDirection(2) = Heads + 7
        AngleDirection(3) = Heads - 7


        For i = 1 To 3

            ' Every branch works out to X = sin(a)*Speed and Y = -cos(a)*Speed, so headings pushed
            ' below 0 or above 360 still give the right direction.
            If AngleDirection(i) <= 90 Then
                Xdirection(i) = Math.Sin(AngleDirection(i) * (Math.PI / 180)) * Speed
                Ydirection(i) = Math.Cos(AngleDirection(i) * (Math.PI / 180)) * Speed * -1
            ElseIf AngleDirection(i) <= 180 Then
                Dim f As Single = AngleDirection(i) - 90
                Xdirection(i) = Math.Cos(f * (Math.PI / 180)) * Speed
                Ydirection(i) = Math.Sin(f * (Math.PI / 180)) * Speed
            ElseIf AngleDirection(i) <= 270 Then
                Dim f As Single = AngleDirection(i) - 180
                Xdirection(i) = Math.Sin(f * (Math.PI / 180)) * Speed * -1
                Ydirection(i) = Math.Cos(f * (Math.PI / 180)) * Speed
            Else
                Dim f As Single = AngleDirection(i) - 270
                Xdirection(i) = Math.Cos(f * (Math.PI / 180)) * Speed * -1
                Ydirection(i) = Math.Sin(f * (Math.PI / 180)) * Speed * -1
            End If

        Next


        Xpossition(2) = X + Xdirection(2)
        Ypossition(2) = Y + Ydirection(2)
        Xpossition(3) = X + Xdirection(3)
        Ypossition(3) = Y + Ydirection(3)
        Xpossition(1) = X + Xdirection(1)
        Ypossition(1) = Y + Ydirection(1)


        ' Each candidate's next point is scored by its straight-line distance to the target.
        Dim MainVersionDistance As Single = Math.Sqrt((CenterX - Xpossition(1)) ^ 2 + (CenterY - Ypossition(1)) ^ 2)
        Dim RigthVersionDistance As Single = Math.Sqrt((CenterX - Xpossition(2)) ^ 2 + (CenterY - Ypossition(2)) ^ 2)
        Dim LeftVersionDistance As Single = Math.Sqrt((CenterX - Xpossition(3)) ^ 2 + (CenterY - Ypossition(3)) ^ 2)

        ' A turn wins only if it is strictly closer than the current heading, and the left turn
        ' beats the right turn only if it is strictly closer. For example, from (0,0) heading 0 at
        ' speed 10 with the target at (100,0), the distances are 100.5 straight ahead, about 99.3
        ' turning right and about 101.7 turning left, so the aircraft turns right.
        If RigthVersionDistance < MainVersionDistance Then
            If LeftVersionDistance < RigthVersionDistance Then
                XdirectionRes = Xdirection(3)
                YdirectionRes = Ydirection(3)
            Else
                XdirectionRes = Xdirection(2)
                YdirectionRes = Ydirection(2)
            End If
        Else
            If LeftVersionDistance < MainVersionDistance Then
                XdirectionRes = Xdirection(3)
                YdirectionRes = Ydirection(3)
            Else
                XdirectionRes = Xdirection(1)
                YdirectionRes = Ydirection(1)
            End If
        End If

        ' Storing the chosen step as the new velocity means the next call's Heads and Speed
        ' reflect this turn.
        dX = XdirectionRes
        dY = YdirectionRes
        X = X + dX
        Y = Y + dY

    End Function

End Class
