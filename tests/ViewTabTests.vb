''' <summary>
''' Tests for the view tab that drive one form through OnUI and check its GL view's state. The
''' helpers Square and ThreeFrames load small models with SetModel, and Mouse fires the view's
''' protected mouse handlers through Raise. The tests then read back picking, camera angles and
''' position, polygon selection in CurModel, and the shared GLView frame values. These frame values
''' are set by the form's timers, track bar and checkboxes.
''' </summary>
Public Class ViewTabTests

    ' A square of two triangles facing the camera, and a third triangle behind them facing away.
    Private Shared Function Square(ByVal form As Form1) As Model
        ' One frame of four corners split along the diagonal into triangles (0,1,2) and (0,2,3).
        ' The camera is reset before SetModel, so the model loads with a known view.
        Dim m As Model = MakeModel({New Vector() {New Vector(-50, -50, 0), New Vector(50, -50, 0), New Vector(50, 50, 0), New Vector(-50, 50, 0)}}, Tri(0, 1, 2), Tri(0, 2, 3))
        form.myGLView.ResetCamera()
        form.SetModel(m)
        Return m
    End Function

    ''' <summary>
    ''' Each call builds a single click with zero wheel delta and invokes the named protected
    ''' handler by name.
    ''' </summary>
    Private Shared Sub Mouse(ByVal view As GLViewControl, ByVal what As String, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        Raise(view, what, New MouseEventArgs(button, 1, x, y, 0))
    End Sub

    <Fact>
    Public Sub TwoSidedBoxShowsPolygonsFacingAway()
        OnUI(Sub(form)
                 Square(form)
                 ' turned round, the camera sees the backs of the square
                 form.myGLView.CameraRotationH = 180
                 ' From z = -256, turned 180 degrees, the camera faces the square's backs. The
                 ' point 10 px right of centre falls inside the square, so picking finds nothing
                 ' until two-sided drawing is enabled.
                 form.myGLView.CameraPosition = New Vector(0, 0, -256)
                 Dim centre As New Point(form.myGLView.Width \ 2 + 10, form.myGLView.Height \ 2)
                 Assert.Equal(0UI, form.myGLView.GetPolyUnderPoint(centre))
                 form.cbViewTwoSided.Checked = True
                 Assert.True(form.myGLView.ViewTwoSided)
                 Assert.NotEqual(0UI, form.myGLView.GetPolyUnderPoint(centre))
                 ' Returns the option to its unchecked state after the assertions.
                 form.cbViewTwoSided.Checked = False
             End Sub)
    End Sub

    <Fact>
    Public Sub AxesBoxHidesTheAxes()
        OnUI(Sub(form)
                 form.SetModel(New Model())
                 form.myGLView.ResetCamera()
                 form.cbXYZ.Checked = False
                 Dim bmp As Bitmap = StartTests.Render(form.myGLView)
                 form.cbXYZ.Checked = True
                 ' The bitmap was captured while the axes were off, so re-checking the box does
                 ' not affect it. The pixel 40 px right of centre must not be red.
                 Assert.False(StartTests.ColourNear(bmp, form.myGLView.Width \ 2 + 40, form.myGLView.Height \ 2, Color.Red))
             End Sub)
    End Sub

    <Fact>
    Public Sub DragsTurnAndMoveTheCamera()
        OnUI(Sub(form)
                 Dim view As GLViewControl = form.myGLView
                 Square(form)
                 Mouse(view, "OnMouseDown", MouseButtons.Left, 100, 100)
                 Mouse(view, "OnMouseMove", MouseButtons.Left, 110, 95)
                 Mouse(view, "OnMouseUp", MouseButtons.Left, 110, 95)
                 ' A left drag of +10 px across and -5 px down turns the camera 0.3 degrees per
                 ' pixel: 10 × 0.3 = 3 and -5 × 0.3 = -1.5.
                 Assert.Equal(3.0F, view.CameraRotationH, 3)
                 Assert.Equal(-1.5F, view.CameraRotationV, 3)

                 view.ResetCamera()
                 Mouse(view, "OnMouseDown", MouseButtons.Right, 100, 100)
                 Mouse(view, "OnMouseMove", MouseButtons.Right, 105, 90)
                 Mouse(view, "OnMouseUp", MouseButtons.Right, 105, 90)
                 ' up is forward, towards the origin; right is +X
                 Assert.True(view.CameraPosition = New Vector(5, 0, 246))
                 ' Neither drag may select a polygon, even though the left button went down and up
                 ' over the model.
                 Assert.False(CurModel.PolyList.Any(Function(t) t.IsSelected))
             End Sub)
    End Sub

    <Fact>
    Public Sub ClickTogglesThePolygonUnderThePointer()
        OnUI(Sub(form)
                 Dim view As GLViewControl = form.myGLView
                 Square(form)
                 ' Twenty px right of and ten px below centre lies in the first triangle only, so
                 ' one click selects it alone.
                 Dim x As Integer = view.Width \ 2 + 20, y As Integer = view.Height \ 2 + 10
                 Mouse(view, "OnMouseDown", MouseButtons.Left, x, y)
                 Mouse(view, "OnMouseUp", MouseButtons.Left, x, y)
                 Assert.Equal({True, False}, CurModel.PolyList.Select(Function(t) t.IsSelected).ToArray())
                 Mouse(view, "OnMouseDown", MouseButtons.Left, x, y)
                 Mouse(view, "OnMouseUp", MouseButtons.Left, x, y)
                 ' A second click on the same point deselects it, and a click in the corner hits
                 ' nothing, leaving every polygon unselected.
                 Mouse(view, "OnMouseDown", MouseButtons.Left, 2, 2)
                 Mouse(view, "OnMouseUp", MouseButtons.Left, 2, 2)
                 Assert.Equal({False, False}, CurModel.PolyList.Select(Function(t) t.IsSelected).ToArray())
             End Sub)
    End Sub

    Private Shared Function ThreeFrames(ByVal form As Form1) As Model
        ' Three frames, each with a single vertex at x = 0, 8 and 16 and one degenerate triangle,
        ' give the track bar frames 0 to 2.
        Dim m As Model = MakeModel(Enumerable.Range(0, 3).Select(Function(f) New Vector() {New Vector(f * 8, 0, 0)}).ToArray(), Tri(0, 0, 0))
        form.SetModel(m)
        Return m
    End Function

    <Fact>
    Public Sub FrameTimerStepsToTheNextFrameAndWraps()
        OnUI(Sub(form)
                 ThreeFrames(form)
                 form.tbarAnimFrame.Value = 1
                 ' From frame 1 one tick reaches frame 2. The next tick wraps to 0 because there
                 ' are only three frames, and the track bar follows.
                 Raise(form.FrameTimer, "OnTick", EventArgs.Empty)
                 Assert.Equal(2UI, GLView.FrameToDraw)
                 Assert.Equal("2", form.labCurFrame.Text)
                 Raise(form.FrameTimer, "OnTick", EventArgs.Empty)
                 Assert.Equal(0UI, GLView.FrameToDraw)
                 Assert.Equal(0, form.tbarAnimFrame.Value)
             End Sub)
    End Sub

    <Fact>
    Public Sub TrackBarShowsItsFrame()
        OnUI(Sub(form)
                 ThreeFrames(form)
                 ' Moving the track bar alone updates the drawn frame and its label, without any
                 ' timer tick.
                 form.tbarAnimFrame.Value = 2
                 Assert.Equal(2UI, GLView.FrameToDraw)
                 Assert.Equal("2", form.labCurFrame.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub SmoothAnimationBlendsTowardsTheNextFrame()
        OnUI(Sub(form)
                 ThreeFrames(form)
                 ' At 10 frames per second the frame timer's interval is 1000 / 10 = 100 ms.
                 form.nuAnimFPS.Value = 10
                 Assert.Equal(100, form.FrameTimer.Interval)
                 form.cbSmoothAnim.Checked = True
                 form.cbPlayAnim.Checked = True
                 Assert.True(form.FrameTimer.Enabled And form.SubFrameTimer.Enabled)
                 ' Waiting 30 ms into the 100 ms frame lets the sub-frame tick compute a fraction
                 ' above 0.01.
                 Threading.Thread.Sleep(30)
                 Raise(form.SubFrameTimer, "OnTick", EventArgs.Empty)
                 Dim subFrame As Single = GLView.SubFrameToDraw
                 ' the next frame is drawn from its own pose, not blended nearly to the one after it
                 Raise(form.FrameTimer, "OnTick", EventArgs.Empty)
                 Dim atFrameChange As Single = GLView.SubFrameToDraw
                 ' Play is stopped before the final checks, which require the sub-frame to be
                 ' reset and both timers off.
                 form.cbPlayAnim.Checked = False
                 form.nuAnimFPS.Value = 20
                 Assert.InRange(subFrame, 0.01F, 1.0F)
                 Assert.Equal(0.0F, atFrameChange)
                 Assert.Equal(0.0F, GLView.SubFrameToDraw)
                 Assert.False(form.FrameTimer.Enabled Or form.SubFrameTimer.Enabled)
             End Sub)
    End Sub

End Class
