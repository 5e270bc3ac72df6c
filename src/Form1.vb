''' <summary>
''' Runs a radar-style simulation on a panel. The Create button builds a chosen number of bogeys
''' with random positions and headings, lists them, and draws the target at the panel centre. The Go
''' button then toggles a timer. Each tick shifts every bogey's 41-point trail history, calls the
''' Flight object's UpdatePosition with the current target coordinates, and redraws the bogey and
''' target. The arrow buttons move the target in 15-pixel steps through DrawTarget. Selecting a list
''' entry shows that bogey's details and draws its marker in khaki.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Slots 1 to BogerCount are used; slot 0 is never filled.
    ''' </summary>
    Public Bogers(128) As Flight
    Public BogerCount As Integer 'number of active bogies
    Private CenterX As Single 'target position controlled by the direction buttons
    Private CenterY As Single
    Private selectedBoger As Integer = 0
    ''' <summary>
    ''' Each bogey's trail history: index 0 is the newest position, 1 the previous one, and 40 the
    ''' oldest.
    ''' </summary>
    Private pnt(128, 40) As Point

    ' =================================================
    ' is Exit button clicked? if yes then exit program
    ' =================================================
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        End

    End Sub
    ' ==================================================
    ' is create button clicked? if yes disable and fill
    ' the bogey list box 
    ' ==================================================
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click


        ' The controls below are disabled so the bogeys are only created once.
        CreateBogers()

        nUdBogerCount.Enabled = False
        btnCreate.Enabled = False
        btnUpdate.Enabled = True

    End Sub
    ' =====================================
    ' create #of bogers from input consider 
    '======================================
    Sub CreateBogers()

        BogerCount = nUdBogerCount.Value

        Dim i As Integer
        For i = 1 To BogerCount

            Dim Name As String = "B-" & i


            Bogers(i) = New Flight(Name)


            Randomize()
            ' Int(Rnd() * Width) gives a whole pixel from 0 to Width - 1, so every bogey starts
            ' inside the panel.
            Bogers(i).Xposition = Int(Rnd() * panel1.Width)
            Randomize()
            Bogers(i).Yposition = Int(Rnd() * panel1.Height)
            Randomize()
            ' Rnd() - 0.5 lies in [-0.5, 0.5), so each step component lies in [-10, 10).
            Bogers(i).DeltaX = (Rnd() - 0.5) * 20
            Randomize()
            Bogers(i).DeltaY = (Rnd() - 0.5) * 20


            ' Entries are added in bogey order, so list index k always maps to Bogers(k + 1).
            ListBox1.Items.Add("B-" & i & ": (" & Bogers(i).Xposition & " , " & Bogers(i).Yposition & ")")

            DrawBogerInit(i)

        Next
        ' A value of 0 falls to Case Else, which places the target at the panel centre.
        DrawTarget(0)
    End Sub
    ' ==================================================
    ' draw bogey initialy with 40 point to make trail 
    ' ==================================================
    Sub DrawBogerInit(ByVal selection As Integer)
        Dim g As Graphics = panel1.CreateGraphics
        Dim Pn As New Pen(Color.Red)
        Pn.Width = 1.0
        Dim x As Integer
        ' All 41 slots start at the spawn point, so early trail segments have zero length and draw
        ' nothing visible.
        For x = 0 To 40
            pnt(selection, x).X = Bogers(selection).Xposition
            pnt(selection, x).Y = Bogers(selection).Yposition
        Next x
        g.DrawEllipse(Pn, pnt(selection, 0).X, pnt(selection, 0).Y, 2, 2)
        Pn.Dispose()
        g.Dispose()
    End Sub
    ' ==================================================
    ' create a boger with different color and point base
    ' on  its direction moving so that give a detail pic
    ' of its moving
    ' ==================================================
    Sub DrawBoger(ByVal selection As Integer)
        Dim g As Graphics = panel1.CreateGraphics
        Dim Pn As New Pen(Color.Black)
        Pn.Width = 3.2
        Dim Pn1 As New Pen(Color.Red)
        Pn1.Width = 2.9
        Dim Pn2 As New Pen(Color.Khaki)
        Pn2.Width = 2.9
        Dim pts(1) As Point
        Dim x As Integer
        Dim y As Single


        ' The black pen first covers the marker at the previous position. The new position is then
        ' drawn in khaki if selected, otherwise red.
        If selection = selectedBoger Then
            g.DrawEllipse(Pn, pnt(selection, 1).X, pnt(selection, 1).Y, 2, 2)
            g.DrawEllipse(Pn2, pnt(selection, 0).X, pnt(selection, 0).Y, 2, 2)
        Else
            g.DrawEllipse(Pn, pnt(selection, 1).X, pnt(selection, 1).Y, 2, 2)
            g.DrawEllipse(Pn1, pnt(selection, 0).X, pnt(selection, 0).Y, 2, 2)
        End If

        'draws trail for plane
        'first line is black to offset the red trail
        pts(0).X = pnt(selection, 39).X
        pts(0).Y = pnt(selection, 39).Y

        pts(1).X = pnt(selection, 40).X
        pts(1).Y = pnt(selection, 40).Y

        ' The oldest segment, 39 to 40, is drawn in black to erase the tail that has just moved
        ' past the trail length.
        g.DrawPolygon(Pn, pts)
        y = 6
        ' Red intensity is y + 8, with y growing by 10% per segment. It runs from 14 at segment 38
        ' to about 232 at segment 0, so the trail brightens toward the bogey and stays under 255.
        For x = 38 To 0 Step -1
            Dim PnTrail2 As New Pen(Color.FromArgb(CInt(y + 8), 0, 0))
            PnTrail2.Width = 2
            pts(0).X = pnt(selection, x + 1).X
            pts(0).Y = pnt(selection, x + 1).Y
            pts(1).X = pnt(selection, x).X
            pts(1).Y = pnt(selection, x).Y
            g.DrawPolygon(PnTrail2, pts)
            PnTrail2.Dispose()
            y = y * 1.1
        Next
        Pn.Dispose()
        Pn1.Dispose()
        Pn2.Dispose()
        g.Dispose()

    End Sub
    ' ================================================
    ' draw direction of bogey of target
    ' ================================================
    Sub DrawTarget(ByVal dir)
        Dim Pn1 As New Pen(Color.CornflowerBlue)
        Pn1.Width = 6
        Dim PnBlack As New Pen(Color.Black)
        PnBlack.Width = 6
        Dim g As Graphics = panel1.CreateGraphics
        ' Any move request first blacks out the old dot, because the panel is never cleared.
        If dir <> 0 Then
            g.DrawEllipse(PnBlack, CenterX, CenterY, 3, 3)
        End If

        Select Case dir
            Case 1
                CenterX = CenterX + 15
            Case 2
                CenterX = CenterX - 15
            Case 3
                CenterY = CenterY + 15
            Case 4
                CenterY = CenterY - 15
            ' Case 5 leaves the position unchanged and only redraws the target dot.
            Case 5
            Case Else
                CenterX = panel1.Width / 2
                CenterY = panel1.Height / 2

        End Select

        g.DrawEllipse(Pn1, CenterX, CenterY, 3, 3)
        Pn1.Dispose()
        PnBlack.Dispose()
        g.Dispose()
    End Sub

    ' ==============================
    ' is Go button clicked 
    ' ===============================
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        ' The same button works as Go and Pause, flipping the timer and its own caption.
        If Timer1.Enabled = True Then
            Timer1.Enabled = False
            btnUpdate.Text = "Go!"

        Else
            Timer1.Enabled = True
            btnUpdate.Text = "Pause"
        End If
    End Sub


    ''' <summary>
    ''' The direction codes are: 1 is right, 2 is left, 3 is down (screen Y grows downward) and 4 is
    ''' up.
    ''' </summary>
    Private Sub cmdU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdU.Click

        DrawTarget(4)

    End Sub

    Private Sub cmdL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdL.Click

        DrawTarget(2)

    End Sub

    Private Sub cmdR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdR.Click

        DrawTarget(1)
    End Sub

    Private Sub cmdD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdD.Click

        DrawTarget(3)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i As Integer
        Dim x As Integer
        For i = 1 To BogerCount
            ' Shifting from the end backwards keeps each value from being overwritten before it is
            ' copied.
            For x = 40 To 2 Step -1
                pnt(i, x).X = pnt(i, x - 1).X
                pnt(i, x).Y = pnt(i, x - 1).Y
            Next x
            ' The position before the update goes to slot 1, where DrawBoger blacks out the old
            ' marker.
            pnt(i, 1).X = Bogers(i).Xposition
            pnt(i, 1).Y = Bogers(i).Yposition
            Bogers(i).UpdatePosition(CenterX, CenterY)
            pnt(i, 0).X = Bogers(i).Xposition
            pnt(i, 0).Y = Bogers(i).Yposition

            DrawBoger(i)
            ' The target is redrawn after each bogey so that trails drawn over it do not hide it.
            DrawTarget(5)
            If ListBox1.SelectedIndex >= 0 Then
                TextBox1.Text = "Bogie " & ListBox1.SelectedIndex + 1
                TextBox4.Text = "(" & CInt(Bogers(ListBox1.SelectedIndex + 1).Xposition) & " , " & CInt(Bogers(ListBox1.SelectedIndex + 1).Yposition) & ")"
                TextBox2.Text = CInt(Bogers(ListBox1.SelectedIndex + 1).Heads) & "'"
                ' The displayed speed is the Speed property scaled by 25.
                TextBox3.Text = CInt(Bogers(ListBox1.SelectedIndex + 1).Speed * 25) & " kts"
                selectedBoger = ListBox1.SelectedIndex + 1
            End If


        Next i


    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        panel1.Left = 1
        ' The panel fills the form below a 200-pixel band reserved for the controls.
        panel1.Width = Me.Width - 10
        panel1.Top = 200
        panel1.Height = Me.Height - 200

    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        panel1.Left = 1
        panel1.Width = Me.Width - 10
        panel1.Top = 200
        panel1.Height = Me.Height - 200

    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' A higher trackbar value means a shorter interval and faster movement. For example, a
        ' value of 100 gives 1 ms and a value of 1 gives 100 ms.
        Timer1.Interval = 101 - TrackBar1.Value
    End Sub
End Class
