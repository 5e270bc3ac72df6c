' Each test drives Form1 the way the program joins it: shown, clicked with PerformClick, the
' timer's tick and the slider's scroll raised as Windows Forms raises them.
Public Class FormTests

    ''' <summary>
    ''' Sets the count only after the first paints, with the window already on screen for the pixel
    ''' checks.
    ''' </summary>
    Private Shared Function Shown(ByVal count As Integer) As Form1
        Dim f As New Form1()
        f.Show()
        ' Let the window's first paints pass, as they do before a user's first click.
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        f.nUdBogerCount.Value = count
        Return f
    End Function

    Private Shared Sub Raise(ByVal control As Object, ByVal handler As String)
        ' OnTick and OnScroll are the protected members that raise Tick and Scroll, so they are
        ' reached by reflection. DoEvents then lets any repaint they queue reach the screen.
        control.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Shared Function Field(ByVal f As Form1, ByVal name As String) As Object
        ' Reads a private field of the form by name. A misspelt name makes GetField return
        ' Nothing, and the call then throws.
        Return GetType(Form1).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
    End Function

    ''' <summary>
    ''' Overwrites a bogey's place and step so that a tick starts from known numbers instead of the
    ''' random ones Create gives.
    ''' </summary>
    Private Shared Sub Place(ByVal b As Flight, ByVal x As Single, ByVal y As Single, ByVal dX As Single, ByVal dY As Single)
        b.Xposition = x
        b.Yposition = y
        b.DeltaX = dX
        b.DeltaY = dY
    End Sub

    ' True when a pixel of the panel near (x, y), as it stands on the screen, is of that colour.
    Private Shared Function Drawn(ByVal f As Form1, ByVal x As Single, ByVal y As Single, ByVal colour As Func(Of Color, Boolean)) As Boolean
        Application.DoEvents()
        ' Copies the 5 by 5 block from x - 1 to x + 3 straight off the screen. The form must
        ' therefore be visible and uncovered while it runs.
        Using shot As New Bitmap(5, 5)
            Using g As Graphics = Graphics.FromImage(shot)
                g.CopyFromScreen(f.panel1.PointToScreen(New Point(CInt(x) - 1, CInt(y) - 1)), Point.Empty, shot.Size)
            End Using
            For px As Integer = 0 To 4
                For py As Integer = 0 To 4
                    If colour(shot.GetPixel(px, py)) Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    ''' <summary>
    ''' Loose thresholds, so antialiased edges of a dot still match.
    ''' </summary>
    Private Shared ReadOnly Red As Func(Of Color, Boolean) = Function(c) c.R > 150 AndAlso c.G < 80
    Private Shared ReadOnly Khaki As Func(Of Color, Boolean) = Function(c) c.R > 180 AndAlso c.G > 180
    Private Shared ReadOnly Blue As Func(Of Color, Boolean) = Function(c) c.B > 200 AndAlso c.R < 150

    <Fact>
    Public Sub StartShowsTheMainWindowWithItsControls()
        Using f As Form1 = Shown(1)
            Assert.StartsWith("Vector Intercept program", f.Text)
            Assert.Equal("Create", f.btnCreate.Text)
            Assert.Equal(1D, f.nUdBogerCount.Minimum)
            Assert.Equal(100D, f.nUdBogerCount.Maximum)
            Assert.Equal("Exit", f.btnExit.Text)
            Assert.Equal("Go!", f.btnUpdate.Text)
            Assert.False(f.btnUpdate.Enabled)
            Assert.Equal("ULRD", f.cmdU.Text & f.cmdL.Text & f.cmdR.Text & f.cmdD.Text)
            Assert.Equal("Initial Coordinates", f.Label1.Text)
            Assert.Equal("Bogie Name Position Heading Speed", String.Join(" ", f.Label4.Text, f.Label5.Text, f.Label7.Text, f.Label8.Text))
            Assert.Equal(Color.Black.ToArgb(), f.panel1.BackColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub CreateMakesListsAndDrawsTheBogeysOnce()
        Using f As Form1 = Shown(5)
            f.btnCreate.PerformClick()
            ' Bogers is read from index 1, so the loop runs 1 To 5 while ListBox1 rows run 0 To 4.
            Assert.Equal(5, f.BogerCount)
            For i As Integer = 1 To 5
                Dim b As Flight = f.Bogers(i)
                Assert.Equal("B-" & i, b.BogerID)
                ' Each list row pairs the name with the place in the Single's default text, for
                ' example "B-3: (120 , 45)".
                Assert.Equal("B-" & i & ": (" & b.Xposition & " , " & b.Yposition & ")", f.ListBox1.Items(i - 1))
                Assert.InRange(b.Xposition, 0, f.panel1.Width - 1)
                Assert.InRange(b.Yposition, 0, f.panel1.Height - 1)
                Assert.InRange(CSng(b.DeltaX), -10, 10)
                Assert.InRange(CSng(b.DeltaY), -10, 10)
                ' The panel runs below the window's client area, and the target is drawn last: a place
                ' there can't be seen.
                If f.panel1.Top + b.Yposition + 3 < f.ClientSize.Height AndAlso (Math.Abs(b.Xposition - f.panel1.Width \ 2) > 8 OrElse Math.Abs(b.Yposition - f.panel1.Height \ 2) > 8) Then
                    Assert.True(Drawn(f, b.Xposition, b.Yposition, Red), "B-" & i & " is not drawn at its place")
                End If
            Next
            ' A dot here would mean a bogey drawn before its place was set.
            Assert.False(Drawn(f, 0, 0, Red), "a dot stands at the panel's corner")
            ' The target sits at the panel's centre after Create, before any direction button.
            Assert.True(Drawn(f, f.panel1.Width \ 2, f.panel1.Height \ 2, Blue))
            Assert.False(f.btnCreate.Enabled)
            Assert.False(f.nUdBogerCount.Enabled)
            Assert.True(f.btnUpdate.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GoStartsAndPauseStopsTheTimer()
        Using f As Form1 = Shown(1)
            f.btnCreate.PerformClick()
            f.btnUpdate.PerformClick()
            Assert.True(f.Timer1.Enabled)
            Assert.Equal("Pause", f.btnUpdate.Text)
            f.btnUpdate.PerformClick()
            Assert.False(f.Timer1.Enabled)
            Assert.Equal("Go!", f.btnUpdate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EachTickTurnsTheBogeysTowardTheTargetAndKeepsTheirTrail()
        Using f As Form1 = Shown(1)
            f.btnCreate.PerformClick()
            Dim b As Flight = f.Bogers(1)
            ' Kept before Place so the test can find the created place further back in the trail.
            Dim created As New Point(b.Xposition, b.Yposition)
            Place(b, 100, 100, -8, 0)
            Dim places As New List(Of Point)
            For t As Integer = 1 To 3
                Raise(f.Timer1, "OnTick")
                ' Inserting at 0 keeps places newest first, the same order as the trail row.
                places.Insert(0, New Point(b.Xposition, b.Yposition))
                Assert.Equal(8.0, CDbl(b.Speed), 3)
            Next
            ' Heading west with the target to the east and below: 7 degrees anticlockwise each tick.
            Assert.Equal(249.0, CDbl(b.Heads), 2)
            ' Row 1 is bogey 1's trail: the three tick places newest first, then the placed start.
            ' Column 40 still holds the created place.
            Dim pnt(,) As Point = Field(f, "pnt")
            Assert.Equal(places(0), pnt(1, 0))
            Assert.Equal(places(1), pnt(1, 1))
            Assert.Equal(places(2), pnt(1, 2))
            Assert.Equal(New Point(100, 100), pnt(1, 3))
            Assert.Equal(created, pnt(1, 40))
            Assert.True(Drawn(f, places(0).X, places(0).Y, Red))
            Assert.True(Drawn(f, f.panel1.Width \ 2, f.panel1.Height \ 2, Blue))
        End Using
    End Sub

    <Fact>
    Public Sub EachTickShowsTheSelectedBogeyAndDrawsItInKhaki()
        Using f As Form1 = Shown(2)
            f.btnCreate.PerformClick()
            Place(f.Bogers(1), 100, 100, 3, 4)
            Place(f.Bogers(2), 300, 100, 3, 4)
            ' SelectedIndex 1 is the second row, which is Bogers(2), shown as "Bogie 2".
            f.ListBox1.SelectedIndex = 1
            Raise(f.Timer1, "OnTick")
            Dim b As Flight = f.Bogers(2)
            Assert.Equal("Bogie 2", f.TextBox1.Text)
            ' CInt rounds the Single place to the nearest whole number for the text.
            Assert.Equal("(" & CInt(b.Xposition) & " , " & CInt(b.Yposition) & ")", f.TextBox4.Text)
            Assert.Equal(CInt(b.Heads) & "'", f.TextBox2.Text)
            ' The step (3, 4) has speed 5, and the test expects it shown as 125 kts.
            Assert.Equal("125 kts", f.TextBox3.Text)
            Assert.True(Drawn(f, b.Xposition, b.Yposition, Khaki))
            ' Only the selected bogey turns khaki. Bogey 1 stays red at the same speed and
            ' heading.
            Assert.False(Drawn(f, f.Bogers(1).Xposition, f.Bogers(1).Yposition, Khaki))
        End Using
    End Sub

    <Fact>
    Public Sub DirectionButtonsMoveTheTargetAndTheBogeysSteerToIt()
        Using f As Form1 = Shown(1)
            f.btnCreate.PerformClick()
            ' The target starts at half the panel's width and height.
            Dim x As Single = f.panel1.Width / 2, y As Single = f.panel1.Height / 2
            Assert.Equal(x, Field(f, "CenterX"))
            Assert.Equal(y, Field(f, "CenterY"))
            ' Each press moves the target by 15 pixels. U lowers CenterY because Y grows downward,
            ' and D restores it.
            f.cmdU.PerformClick()
            Assert.Equal(y - 15, Field(f, "CenterY"))
            f.cmdL.PerformClick()
            Assert.Equal(x - 15, Field(f, "CenterX"))
            f.cmdD.PerformClick()
            Assert.Equal(y, Field(f, "CenterY"))
            f.cmdR.PerformClick()
            f.cmdR.PerformClick()
            Assert.Equal(x + 15, Field(f, "CenterX"))
            ' The target is drawn at its new place, and the place it left is not redrawn blue.
            Assert.True(Drawn(f, x + 15, y, Blue))
            Assert.False(Drawn(f, x - 15, y, Blue))

            Dim b As Flight = f.Bogers(1)
            Place(b, x, y + 100, 0, -10)
            ' A detached flight with the same start shows what one UpdatePosition toward the moved
            ' target gives. The tick must land exactly there, so it steers to CenterX and CenterY.
            Dim alone As New Flight("copy")
            Place(alone, x, y + 100, 0, -10)
            alone.UpdatePosition(x + 15, y)
            Raise(f.Timer1, "OnTick")
            Assert.Equal(alone.Xposition, b.Xposition)
            Assert.Equal(alone.Yposition, b.Yposition)
        End Using
    End Sub

    <Fact>
    Public Sub SpeedSliderSetsTheTimersInterval()
        Using f As Form1 = Shown(1)
            Assert.Equal(51, f.Timer1.Interval)
            ' Setting Value raises no Scroll event, so the handler is raised after it. The test
            ' expects an interval of 21 for a value of 80.
            f.TrackBar1.Value = 80
            Raise(f.TrackBar1, "OnScroll")
            Assert.Equal(21, f.Timer1.Interval)
        End Using
    End Sub

    <Fact>
    Public Sub PanelFillsTheWindowBelowTheControlsOnLoadAndResize()
        Using f As Form1 = Shown(1)
            ' The panel starts at (1, 200), 10 pixels narrower than the window and as tall as the
            ' window less 200. A 900 by 600 window gives 890 by 400.
            Assert.Equal(New Rectangle(1, 200, f.Width - 10, f.Height - 200), f.panel1.Bounds)
            f.Size = New Size(900, 600)
            Application.DoEvents()
            Assert.Equal(New Rectangle(1, 200, 890, 400), f.panel1.Bounds)
        End Using
    End Sub

End Class
