''' <summary>
''' Drives Form1 through xUnit facts without real input. Raise calls the protected On... handlers by
''' reflection, Pump lets queued messages and timer ticks run, and AssertHand reads hand positions
''' off a painted 200 by 200 bitmap. Most facts show the default My.Forms instance, act on it and
''' close it before ending. The first fact instead runs the whole application through
''' My.Application.Run and leaves it from inside its message loop.
''' </summary>
Public Class Form1Tests

    ' Calls a control's protected On... method, as the window system does for its messages.
    Private Shared Sub Raise(target As Object, name As String, args As EventArgs)
        ' The method is found by the runtime type of args, so args must be exactly the declared
        ' parameter type, such as PaintEventArgs for OnPaint.
        target.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ' Runs the message loop for a while, so that Timer1 ticks.
    Private Shared Sub Pump(milliseconds As Integer)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        Do While DateTime.Now < until
            ' DoEvents handles what is queued and returns at once, so the loop spins until the
            ' deadline instead of sleeping.
            Application.DoEvents()
        Loop
    End Sub

    ' The face is white; a hand drawn at this angle (degrees clockwise from 12) darkens the pixel at this distance from the centre.
    Private Shared Sub AssertHand(face As Bitmap, degrees As Double, radius As Integer)
        ' The bitmap's centre is (100, 100) and screen y grows downward, hence the minus on
        ' cosine; for example 90 degrees at radius 82 gives (182, 100).
        Dim x = CInt(100 + radius * Math.Sin(degrees * Math.PI / 180))
        Dim y = CInt(100 - radius * Math.Cos(degrees * Math.PI / 180))
        Dim darkest = 255
        ' Checking the 3 by 3 neighbourhood allows for rounding of the computed point, and reading
        ' only red is enough against a white face.
        For dx = -1 To 1
            For dy = -1 To 1
                darkest = Math.Min(darkest, CInt(face.GetPixel(x + dx, y + dy).R))
            Next
        Next
        Assert.True(darkest < 128, $"no hand at {degrees} degrees, {radius} from the centre")
    End Sub

    <Fact>
    Public Sub StartShowsForm1AndExitEndsTheMessageLoop()
        Dim mainForm As Form = Nothing
        Dim stillRunning = False
        ' If exit fails to end the loop, after 3 seconds the watchdog records it and closes the
        ' main form, so Run returns and the fact fails instead of hanging.
        Using watchdog As New Timer With {.Interval = 3000}
            AddHandler watchdog.Tick, Sub()
                                          stillRunning = True
                                          mainForm.Close()
                                      End Sub
            Dim chooseExit As EventHandler = Sub()
                                                 ' Idle fires repeatedly, so removing the handler
                                                 ' first makes the menu click happen once, after Run
                                                 ' has shown the main form.
                                                 RemoveHandler Application.Idle, chooseExit
                                                 mainForm = Application.OpenForms(0)
                                                 watchdog.Start()
                                                 My.Forms.Form1.終了XToolStripMenuItem.PerformClick()
                                             End Sub
            AddHandler Application.Idle, chooseExit
            My.Application.Run(New String() {})
        End Using
        Assert.IsType(Of Form1)(mainForm)
        Assert.False(stillRunning)
    End Sub

    <Fact>
    Public Sub TickAndPaintDrawEachHandTowardTheCurrentTime()
        Dim form = My.Forms.Form1
        form.Show()
        Dim face As New Bitmap(200, 200)
        Dim now As DateTime
        Do
            now = DateTime.Now
            Pump(250)
            Using g = Graphics.FromImage(face)
                Raise(form, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, 200, 200)))
            End Using
        Loop Until DateTime.Now.ToString("T") = now.ToString("T")
        ' Each paint releases the face picture it loads, so repaints don't pile up memory.
        Dim before = Process.GetCurrentProcess().WorkingSet64
        Using g = Graphics.FromImage(face)
            For i = 1 To 500
                Raise(form, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, 200, 200)))
            Next
        End Using
        ' Growth must stay under 20,000,000 bytes, and a shrinking working set also passes because
        ' the lower bound is Long.MinValue.
        Assert.InRange(Process.GetCurrentProcess().WorkingSet64 - before, Long.MinValue, 20000000)
        form.Close()
        ' The three hands are probed at radii 82, 62 and 42; the hour angle adds half a degree per
        ' minute, so 3:20 gives 90 + 10 = 100 degrees.
        AssertHand(face, now.Second * 6, 82)
        AssertHand(face, now.Minute * 6, 62)
        AssertHand(face, (now.Hour Mod 12) * 30 + now.Minute / 2, 42)
    End Sub

    <Fact>
    Public Sub PressAndReleaseMoveTheWindowByTheOffset()
        Dim form = My.Forms.Form1
        form.Show()
        Dim start = form.Location
        Raise(form, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Raise(form, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 50, 30, 0))
        ' Pressing at (10, 10) and releasing at (50, 30) is an offset of (40, 20), which the form
        ' must add to its location.
        Assert.Equal(New Point(start.X + 40, start.Y + 20), form.Location)
        form.Close()
    End Sub

    <Fact>
    Public Sub RightClickOpensTheMenuAtTheCursorAndLeftClickDoesNot()
        Dim form = My.Forms.Form1
        form.Show()
        Raise(form, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 20, 30, 0))
        Assert.False(form.CMS.Visible)
        Raise(form, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 20, 30, 0))
        Assert.True(form.CMS.Visible)
        ' The expected menu position is the click coordinates (20, 30) added to the form's
        ' location.
        Assert.Equal(New Point(form.Location.X + 20, form.Location.Y + 30), form.CMS.Location)
        form.CMS.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub AlwaysOnTopTogglesItsCheckAndTopMost()
        Dim form = My.Forms.Form1
        form.Show()
        ' The first click clears both the check and TopMost, so the form is expected to start with
        ' both set.
        form.FS.PerformClick()
        Assert.False(form.FS.Checked)
        Assert.False(form.TopMost)
        form.FS.PerformClick()
        Assert.True(form.FS.Checked)
        Assert.True(form.TopMost)
        form.Close()
    End Sub

    <Fact>
    Public Sub VersionItemOpensAboutBox1WithNameAndVersionAndOkClosesIt()
        Dim form = My.Forms.Form1
        form.Show()
        form.バージョン情報OToolStripMenuItem.PerformClick()
        Dim about = My.Forms.AboutBox1
        Assert.True(about.Visible)
        Dim name = GetType(Form1).Assembly.GetName()
        Assert.Equal(name.Name, about.LabelProductName.Text)
        Assert.Contains(name.Version.ToString(), about.LabelVersion.Text)
        about.OKButton.PerformClick()
        ' OK must dispose the dialog; the second menu click then shows a new instance, because
        ' My.Forms creates one again once the old one is disposed.
        Assert.True(about.IsDisposed)
        form.バージョン情報OToolStripMenuItem.PerformClick()
        Assert.True(My.Forms.AboutBox1.Visible)
        My.Forms.AboutBox1.Close()
        form.Close()
    End Sub
End Class
